<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerLoyalityLog
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents lblCaption As System.Windows.Forms.Label
	Friend WithEvents grdTitlesList As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents Label25 As System.Windows.Forms.Label
	Public WithEvents dtpSalesOrderToDate As System.Windows.Forms.DateTimePicker
	Public WithEvents dtpSalesOrderFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmdConfirm As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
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
        Me.Panel1.SuspendLayout()
        CType(Me.grdTitlesList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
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
        Me.lblCaption.Size = New System.Drawing.Size(310, 24)
        Me.lblCaption.TabIndex = 4
        Me.lblCaption.Text = "Customer Loyality Settings Log Screen"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdTitlesList
        '
        Me.grdTitlesList.BackColor = System.Drawing.SystemColors.Window
        Me.grdTitlesList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdTitlesList.ColumnInfo = "9,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Caption:""Sr.No""" & _
            ";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:175;Caption:""Changed Column"";AllowEditing:False;DataType:System.S" & _
            "tring;TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:81;Caption:""Previous Value"";AllowEditing:False;DataType:System.Dec" & _
            "imal;Format:""0.0000"";TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Caption:""Current Value"";AllowEditing:False;}" & _
            Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:106;Caption:""Last Modified At"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Capt" & _
            "ion:""Modified By"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Visible:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Caption:""Standard"";Visibl" & _
            "e:False;AllowEditing:False;DataType:System.String;TextAlign:LeftCenter;ImageAlig" & _
            "n:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.grdTitlesList.ExtendLastCol = True
        Me.grdTitlesList.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdTitlesList.Location = New System.Drawing.Point(-3, 96)
        Me.grdTitlesList.Name = "grdTitlesList"
        Me.grdTitlesList.Rows.Count = 2
        Me.grdTitlesList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdTitlesList.Size = New System.Drawing.Size(654, 409)
        Me.grdTitlesList.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Alternate{BackColor:214, 241, 250;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:147, 20" & _
            "5, 230;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight" & _
            "{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highli" & _
            "ght;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyA" & _
            "rea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal" & _
            "{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDa" & _
            "rkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;Fore" & _
            "Color:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:Whit" & _
            "e;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4" & _
            "{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:C" & _
            "ontrolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9))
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
        'frmCustomerLoyality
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
        Me.Name = "frmCustomerLoyality"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        CType(Me.grdTitlesList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
