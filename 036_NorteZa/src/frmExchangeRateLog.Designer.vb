<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExchangeRateLog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents grdTitlesList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents dtpSalesOrderToDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtpSalesOrderFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmdConfirm As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExchangeRateLog))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblCaption = New System.Windows.Forms.Label
        Me.grdTitlesList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label25 = New System.Windows.Forms.Label
        Me.dtpSalesOrderToDate = New System.Windows.Forms.DateTimePicker
        Me.dtpSalesOrderFromDate = New System.Windows.Forms.DateTimePicker
        Me.Label30 = New System.Windows.Forms.Label
        Me.cmdConfirm = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdClose = New System.Windows.Forms.Button
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.grdTitlesList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblCaption)
        Me.Panel1.Location = New System.Drawing.Point(0, -1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(874, 34)
        Me.Panel1.TabIndex = 21
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.Location = New System.Drawing.Point(0, 6)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(216, 24)
        Me.lblCaption.TabIndex = 4
        Me.lblCaption.Text = "Exchange Rate Log Screen"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdTitlesList
        '
        Me.grdTitlesList.BackColor = System.Drawing.SystemColors.Window
        Me.grdTitlesList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Fixed3D
        Me.grdTitlesList.ColumnInfo = resources.GetString("grdTitlesList.ColumnInfo")
        Me.grdTitlesList.ExtendLastCol = True
        Me.grdTitlesList.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdTitlesList.Location = New System.Drawing.Point(-3, 96)
        Me.grdTitlesList.Name = "grdTitlesList"
        Me.grdTitlesList.Rows.Count = 2
        Me.grdTitlesList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdTitlesList.Size = New System.Drawing.Size(654, 409)
        Me.grdTitlesList.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdTitlesList.Styles"))
        Me.grdTitlesList.TabIndex = 24
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label25.Location = New System.Drawing.Point(227, 49)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(76, 24)
        Me.Label25.TabIndex = 139
        Me.Label25.Text = "To Date:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpSalesOrderToDate
        '
        Me.dtpSalesOrderToDate.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpSalesOrderToDate.CalendarTitleForeColor = System.Drawing.Color.White
        Me.dtpSalesOrderToDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpSalesOrderToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSalesOrderToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSalesOrderToDate.Location = New System.Drawing.Point(309, 50)
        Me.dtpSalesOrderToDate.Name = "dtpSalesOrderToDate"
        Me.dtpSalesOrderToDate.ShowCheckBox = True
        Me.dtpSalesOrderToDate.Size = New System.Drawing.Size(126, 22)
        Me.dtpSalesOrderToDate.TabIndex = 137
        Me.dtpSalesOrderToDate.Value = New Date(2003, 10, 24, 0, 0, 0, 0)
        '
        'dtpSalesOrderFromDate
        '
        Me.dtpSalesOrderFromDate.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpSalesOrderFromDate.CalendarTitleForeColor = System.Drawing.Color.White
        Me.dtpSalesOrderFromDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpSalesOrderFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSalesOrderFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSalesOrderFromDate.Location = New System.Drawing.Point(77, 50)
        Me.dtpSalesOrderFromDate.Name = "dtpSalesOrderFromDate"
        Me.dtpSalesOrderFromDate.ShowCheckBox = True
        Me.dtpSalesOrderFromDate.Size = New System.Drawing.Size(126, 22)
        Me.dtpSalesOrderFromDate.TabIndex = 136
        Me.dtpSalesOrderFromDate.Value = New Date(2003, 10, 24, 0, 0, 0, 0)
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label30.Location = New System.Drawing.Point(10, 49)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(83, 24)
        Me.Label30.TabIndex = 138
        Me.Label30.Text = "From Date:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdConfirm
        '
        Me.cmdConfirm.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdConfirm.Location = New System.Drawing.Point(451, 37)
        Me.cmdConfirm.Name = "cmdConfirm"
        Me.cmdConfirm.Size = New System.Drawing.Size(144, 48)
        Me.cmdConfirm.TabIndex = 140
        Me.cmdConfirm.Text = "&Show"
        Me.cmdConfirm.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cmdClose)
        Me.Panel2.Location = New System.Drawing.Point(-2, 506)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(654, 64)
        Me.Panel2.TabIndex = 141
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(8, 8)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(144, 48)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "&Close"
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmExchangeRateLog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(652, 569)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.cmdConfirm)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.dtpSalesOrderToDate)
        Me.Controls.Add(Me.dtpSalesOrderFromDate)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.grdTitlesList)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExchangeRateLog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        CType(Me.grdTitlesList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
