<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockAdjustment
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grdProductsList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents cmdAdjustmentByBarCode As System.Windows.Forms.Button
    Friend WithEvents cmdUploadHHT As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents cmdStockTake As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockAdjustment))
        Me.grdProductsList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.lblCaption = New System.Windows.Forms.Label
        Me.cmdAdjustmentByBarCode = New System.Windows.Forms.Button
        Me.cmdUploadHHT = New System.Windows.Forms.Button
        Me.cmdStockTake = New System.Windows.Forms.Button
        Me.btnclose = New System.Windows.Forms.Button
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        CType(Me.grdProductsList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdProductsList
        '
        Me.grdProductsList.BackColor = System.Drawing.SystemColors.Window
        Me.grdProductsList.ColumnInfo = resources.GetString("grdProductsList.ColumnInfo")
        Me.grdProductsList.ExtendLastCol = True
        Me.grdProductsList.Location = New System.Drawing.Point(0, 63)
        Me.grdProductsList.Name = "grdProductsList"
        Me.grdProductsList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdProductsList.Size = New System.Drawing.Size(898, 684)
        Me.grdProductsList.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdProductsList.Styles"))
        Me.grdProductsList.TabIndex = 4
        '
        'lblCaption
        '
        Me.lblCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(699, 17)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(188, 24)
        Me.lblCaption.TabIndex = 22
        Me.lblCaption.Text = "Stock Adjustment List"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdAdjustmentByBarCode
        '
        Me.cmdAdjustmentByBarCode.Location = New System.Drawing.Point(443, -1)
        Me.cmdAdjustmentByBarCode.Name = "cmdAdjustmentByBarCode"
        Me.cmdAdjustmentByBarCode.Size = New System.Drawing.Size(86, 65)
        Me.cmdAdjustmentByBarCode.TabIndex = 23
        Me.cmdAdjustmentByBarCode.Text = "Multi Products Adjustment      /     New Stock Upload"
        '
        'cmdUploadHHT
        '
        Me.cmdUploadHHT.Location = New System.Drawing.Point(347, -1)
        Me.cmdUploadHHT.Name = "cmdUploadHHT"
        Me.cmdUploadHHT.Size = New System.Drawing.Size(86, 65)
        Me.cmdUploadHHT.TabIndex = 26
        Me.cmdUploadHHT.Text = "Upload Through HHT"
        Me.cmdUploadHHT.Visible = False
        '
        'cmdStockTake
        '
        Me.cmdStockTake.Location = New System.Drawing.Point(541, -1)
        Me.cmdStockTake.Name = "cmdStockTake"
        Me.cmdStockTake.Size = New System.Drawing.Size(86, 65)
        Me.cmdStockTake.TabIndex = 27
        Me.cmdStockTake.Text = "Stock Take"
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(222, -1)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 65)
        Me.btnclose.TabIndex = 31
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(148, -1)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 65)
        Me.btnShowAll.TabIndex = 30
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(74, -1)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 65)
        Me.btnSearch.TabIndex = 29
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(0, -1)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 65)
        Me.btnAdd.TabIndex = 28
        Me.btnAdd.Text = "Adjust Stock"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmStockAdjustment
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(901, 748)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnShowAll)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.cmdStockTake)
        Me.Controls.Add(Me.cmdUploadHHT)
        Me.Controls.Add(Me.cmdAdjustmentByBarCode)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.grdProductsList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmStockAdjustment"
        CType(Me.grdProductsList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
