Partial Class frmProducts_MultiCurrency
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.chkAdmin = New System.Windows.Forms.CheckBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCounty = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.txtConditionsOfPurchase = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtSupplierCode = New System.Windows.Forms.TextBox
        Me.txtTown = New System.Windows.Forms.TextBox
        Me.txtContactPerson = New System.Windows.Forms.TextBox
        Me.txtSupplierName = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.grdVatPercentage = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.TabProducts = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmdProductHistory = New System.Windows.Forms.Button
        Me.chkHotProduct = New System.Windows.Forms.CheckBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.cmdSubCategory = New System.Windows.Forms.Button
        Me.cmbSubCategory = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.cmdBackOrders = New System.Windows.Forms.Button
        Me.lblBackOrder = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.lblCurrentStock = New System.Windows.Forms.Label
        Me.cmdUpdateStock = New System.Windows.Forms.Button
        Me.Label38 = New System.Windows.Forms.Label
        Me.chkHasExpiry = New System.Windows.Forms.CheckBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.cmdCategory2 = New System.Windows.Forms.Button
        Me.cmdCategory1 = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtDimension = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtWeight = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbVatPercentage = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.chkNottobeReordered = New System.Windows.Forms.CheckBox
        Me.chkNonStockableItem = New System.Windows.Forms.CheckBox
        Me.txtCatalogueDescription = New System.Windows.Forms.TextBox
        Me.cmbUnitOfSale = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtPopUpNotes = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtCataloguePageNo = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.cmbCategoryLevel2 = New System.Windows.Forms.ComboBox
        Me.cmbCategoryLevel1 = New System.Windows.Forms.ComboBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtCentralProductCode = New System.Windows.Forms.TextBox
        Me.txtReorderLevel = New System.Windows.Forms.TextBox
        Me.txtMaxLevel = New System.Windows.Forms.TextBox
        Me.txtProductName = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.cmdSelectImage = New System.Windows.Forms.Button
        Me.lblImagePath = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.PicProduct = New System.Windows.Forms.PictureBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.grdMultipleProducts = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtCostPrice = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.grdProductPricing = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.cmdGenerateBarCode = New System.Windows.Forms.Button
        Me.grdSupplierCodes = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdCategory4 = New System.Windows.Forms.Button
        Me.cmdCategory3 = New System.Windows.Forms.Button
        Me.cmbCategoryLevel4 = New System.Windows.Forms.ComboBox
        Me.cmbCategoryLevel3 = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblCaption = New System.Windows.Forms.Label
        Me.ImageDlg = New System.Windows.Forms.OpenFileDialog
        Me.Panel1.SuspendLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVatPercentage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabProducts.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.grdMultipleProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.grdProductPricing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.grdSupplierCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Location = New System.Drawing.Point(1, 633)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(952, 62)
        Me.Panel1.TabIndex = 25
        'cmdClose
        Me.cmdClose.Location = New System.Drawing.Point(13, 7)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(148, 48)
        Me.cmdClose.TabIndex = 17
        Me.cmdClose.Text = "&Close"
        'cmdSave
        Me.cmdSave.Location = New System.Drawing.Point(161, 7)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(148, 48)
        Me.cmdSave.TabIndex = 16
        Me.cmdSave.Text = "&Save"
        'CheckBox2
        Me.CheckBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.CheckBox2.Location = New System.Drawing.Point(135, 377)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 24)
        Me.CheckBox2.TabIndex = 102
        'Label10
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(26, 377)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 24)
        Me.Label10.TabIndex = 101
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'CheckBox1
        Me.CheckBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(522, 28)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 24)
        Me.CheckBox1.TabIndex = 100
        'chkAdmin
        Me.chkAdmin.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.chkAdmin.Location = New System.Drawing.Point(522, 70)
        Me.chkAdmin.Name = "chkAdmin"
        Me.chkAdmin.Size = New System.Drawing.Size(15, 14)
        Me.chkAdmin.TabIndex = 99
        'TextBox1
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(522, 140)
        Me.TextBox1.MaxLength = 50
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(233, 102)
        Me.TextBox1.TabIndex = 98
        Me.TextBox1.Text = ""
        'ComboBox4
        Me.ComboBox4.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.ItemHeight = 13
        Me.ComboBox4.Location = New System.Drawing.Point(135, 418)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(196, 21)
        Me.ComboBox4.TabIndex = 97
        'Label17
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(403, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(102, 24)
        Me.Label17.TabIndex = 96
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label16
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(403, 261)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 24)
        Me.Label16.TabIndex = 95
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label15
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(403, 28)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 24)
        Me.Label15.TabIndex = 94
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label13
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(26, 416)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(87, 24)
        Me.Label13.TabIndex = 93
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtCounty
        Me.txtCounty.BackColor = System.Drawing.SystemColors.Info
        Me.txtCounty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCounty.Location = New System.Drawing.Point(522, 102)
        Me.txtCounty.MaxLength = 50
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.TabIndex = 89
        Me.txtCounty.Text = ""
        'Label12
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(403, 140)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(122, 24)
        Me.Label12.TabIndex = 92
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label11
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(403, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(118, 24)
        Me.Label11.TabIndex = 91
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ComboBox3
        Me.ComboBox3.BackColor = System.Drawing.Color.White
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.ItemHeight = 13
        Me.ComboBox3.Location = New System.Drawing.Point(135, 339)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(196, 21)
        Me.ComboBox3.TabIndex = 88
        'ComboBox2
        Me.ComboBox2.BackColor = System.Drawing.Color.White
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.ItemHeight = 13
        Me.ComboBox2.Location = New System.Drawing.Point(135, 301)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(196, 21)
        Me.ComboBox2.TabIndex = 87
        'ComboBox1
        Me.ComboBox1.BackColor = System.Drawing.Color.White
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.ItemHeight = 13
        Me.ComboBox1.Location = New System.Drawing.Point(135, 263)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(196, 21)
        Me.ComboBox1.TabIndex = 86
        'txtConditionsOfPurchase
        Me.txtConditionsOfPurchase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConditionsOfPurchase.Location = New System.Drawing.Point(135, 106)
        Me.txtConditionsOfPurchase.MaxLength = 50
        Me.txtConditionsOfPurchase.Multiline = True
        Me.txtConditionsOfPurchase.Name = "txtConditionsOfPurchase"
        Me.txtConditionsOfPurchase.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtConditionsOfPurchase.Size = New System.Drawing.Size(233, 102)
        Me.txtConditionsOfPurchase.TabIndex = 76
        Me.txtConditionsOfPurchase.Text = ""
        'Label8
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(403, 416)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 24)
        Me.Label8.TabIndex = 84
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label7
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(403, 378)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 24)
        Me.Label7.TabIndex = 83
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtSupplierCode
        Me.txtSupplierCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtSupplierCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupplierCode.Location = New System.Drawing.Point(135, 32)
        Me.txtSupplierCode.MaxLength = 10
        Me.txtSupplierCode.Name = "txtSupplierCode"
        Me.txtSupplierCode.TabIndex = 71
        Me.txtSupplierCode.Text = ""
        'txtTown
        Me.txtTown.BackColor = System.Drawing.SystemColors.Info
        Me.txtTown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTown.Location = New System.Drawing.Point(522, 418)
        Me.txtTown.MaxLength = 50
        Me.txtTown.Name = "txtTown"
        Me.txtTown.TabIndex = 73
        Me.txtTown.Text = ""
        'txtContactPerson
        Me.txtContactPerson.BackColor = System.Drawing.SystemColors.Info
        Me.txtContactPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactPerson.Location = New System.Drawing.Point(522, 380)
        Me.txtContactPerson.MaxLength = 50
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.TabIndex = 74
        Me.txtContactPerson.Text = ""
        'txtSupplierName
        Me.txtSupplierName.BackColor = System.Drawing.SystemColors.Info
        Me.txtSupplierName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupplierName.Location = New System.Drawing.Point(135, 69)
        Me.txtSupplierName.MaxLength = 50
        Me.txtSupplierName.Name = "txtSupplierName"
        Me.txtSupplierName.Size = New System.Drawing.Size(192, 20)
        Me.txtSupplierName.TabIndex = 72
        Me.txtSupplierName.Text = ""
        'Label9
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(26, 337)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 24)
        Me.Label9.TabIndex = 82
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label6
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(26, 299)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 24)
        Me.Label6.TabIndex = 81
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label5
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(26, 261)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 24)
        Me.Label5.TabIndex = 80
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label4
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(26, 223)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 24)
        Me.Label4.TabIndex = 79
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(26, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 24)
        Me.Label3.TabIndex = 78
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(26, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 24)
        Me.Label2.TabIndex = 77
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label1
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(26, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 24)
        Me.Label1.TabIndex = 75
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'GroupBox1
        Me.GroupBox1.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(775, 469)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        'C1FlexGrid1
        Me.C1FlexGrid1.BackColor = System.Drawing.SystemColors.Window
        Me.C1FlexGrid1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.C1FlexGrid1.ColumnInfo = "4,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Caption:""Sr.No"";" & _
            "}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:123;Caption:""Quantity"";DataType:Syste" & _
            "m.Int32;TextAlign:RightCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:107;Capti" & _
            "on:""Price"";Format:""00.00"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.C1FlexGrid1.Location = New System.Drawing.Point(5, 14)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.Size = New System.Drawing.Size(324, 198)
        Me.C1FlexGrid1.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Alternate{BackColor:214, 241, 250;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColo" & _
            "r:147, 205, 230;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackC" & _
            "olor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:Highli" & _
            "ghtText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyA" & _
            "rea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor" & _
            ":Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subt" & _
            "otal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;F" & _
            "oreColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{Back" & _
            "Color:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:Whi" & _
            "te;}" & Global.Microsoft.VisualBasic.ChrW(9) & "")
        Me.C1FlexGrid1.TabIndex = 0
        'GroupBox3
        Me.GroupBox3.Location = New System.Drawing.Point(218, 241)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(336, 219)
        Me.GroupBox3.TabIndex = 47
        Me.GroupBox3.TabStop = False
        'grdVatPercentage
        Me.grdVatPercentage.BackColor = System.Drawing.SystemColors.Window
        Me.grdVatPercentage.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdVatPercentage.ColumnInfo = "11,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:39;Caption:""Sr.No""" & _
            ";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:123;Caption:""Bar Code"";Format:""00.00"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Caption:""Supplier Code"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:118;Capt" & _
            "ion:""Supplier Name"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:139;Caption:""Supplier Description"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:81;Capt" & _
            "ion:""Purchase Price"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:109;Caption:""Recomm. Retail Price"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:91;Caption:""Unit Of " & _
            "Purchase"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Caption:""Unit Of Sale"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "10{Caption:""Is Available"";DataType:System.Boolean;Ima" & _
            "geAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.grdVatPercentage.Location = New System.Drawing.Point(8, 16)
        Me.grdVatPercentage.Name = "grdVatPercentage"
        Me.grdVatPercentage.Size = New System.Drawing.Size(752, 208)
        Me.grdVatPercentage.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Alternate{BackColor:214, 241, 250;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColo" & _
            "r:147, 205, 230;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackC" & _
            "olor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:Highli" & _
            "ghtText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyA" & _
            "rea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor" & _
            ":Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subt" & _
            "otal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;F" & _
            "oreColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{Back" & _
            "Color:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:Whi" & _
            "te;}" & Global.Microsoft.VisualBasic.ChrW(9) & "")
        Me.grdVatPercentage.TabIndex = 0
        'GroupBox2
        Me.GroupBox2.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(767, 232)
        Me.GroupBox2.TabIndex = 46
        Me.GroupBox2.TabStop = False
        'Panel4
        Me.Panel4.Location = New System.Drawing.Point(7, 7)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(778, 468)
        Me.Panel4.TabIndex = 1
        'TabProducts
        Me.TabProducts.Controls.Add(Me.TabPage1)
        Me.TabProducts.Controls.Add(Me.TabPage2)
        Me.TabProducts.Location = New System.Drawing.Point(-2, 30)
        Me.TabProducts.Name = "TabProducts"
        Me.TabProducts.SelectedIndex = 0
        Me.TabProducts.Size = New System.Drawing.Size(794, 480)
        Me.TabProducts.TabIndex = 26
        'TabPage1
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(786, 454)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Product Details"
        'GroupBox4
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.cmdProductHistory)
        Me.GroupBox4.Controls.Add(Me.chkHotProduct)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.cmdSubCategory)
        Me.GroupBox4.Controls.Add(Me.cmbSubCategory)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.cmdBackOrders)
        Me.GroupBox4.Controls.Add(Me.lblBackOrder)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.lblCurrentStock)
        Me.GroupBox4.Controls.Add(Me.cmdUpdateStock)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.chkHasExpiry)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.cmdCategory2)
        Me.GroupBox4.Controls.Add(Me.cmdCategory1)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.txtDimension)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.txtWeight)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.cmbVatPercentage)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.Button3)
        Me.GroupBox4.Controls.Add(Me.chkNottobeReordered)
        Me.GroupBox4.Controls.Add(Me.chkNonStockableItem)
        Me.GroupBox4.Controls.Add(Me.txtCatalogueDescription)
        Me.GroupBox4.Controls.Add(Me.cmbUnitOfSale)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.txtPopUpNotes)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.txtCataloguePageNo)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.cmbCategoryLevel2)
        Me.GroupBox4.Controls.Add(Me.cmbCategoryLevel1)
        Me.GroupBox4.Controls.Add(Me.txtDescription)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.txtCentralProductCode)
        Me.GroupBox4.Controls.Add(Me.txtReorderLevel)
        Me.GroupBox4.Controls.Add(Me.txtMaxLevel)
        Me.GroupBox4.Controls.Add(Me.txtProductName)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(775, 444)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        'cmdProductHistory
        Me.cmdProductHistory.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdProductHistory.Location = New System.Drawing.Point(699, 370)
        Me.cmdProductHistory.Name = "cmdProductHistory"
        Me.cmdProductHistory.Size = New System.Drawing.Size(65, 31)
        Me.cmdProductHistory.TabIndex = 126
        Me.cmdProductHistory.Text = "Product &History"
        'chkHotProduct
        Me.chkHotProduct.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkHotProduct.Location = New System.Drawing.Point(527, 18)
        Me.chkHotProduct.Name = "chkHotProduct"
        Me.chkHotProduct.Size = New System.Drawing.Size(15, 14)
        Me.chkHotProduct.TabIndex = 9
        Me.chkHotProduct.Tag = "Non Stockable Item ¬~¬!"
        'Label42
        Me.Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(405, 13)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(109, 24)
        Me.Label42.TabIndex = 125
        Me.Label42.Text = "Hot Product"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cmdSubCategory
        Me.cmdSubCategory.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdSubCategory.Location = New System.Drawing.Point(318, 259)
        Me.cmdSubCategory.Name = "cmdSubCategory"
        Me.cmdSubCategory.Size = New System.Drawing.Size(57, 21)
        Me.cmdSubCategory.TabIndex = 123
        Me.cmdSubCategory.Text = "&New"
        'cmbSubCategory
        Me.cmbSubCategory.BackColor = System.Drawing.Color.White
        Me.cmbSubCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubCategory.ItemHeight = 13
        Me.cmbSubCategory.Location = New System.Drawing.Point(119, 259)
        Me.cmbSubCategory.Name = "cmbSubCategory"
        Me.cmbSubCategory.Size = New System.Drawing.Size(196, 21)
        Me.cmbSubCategory.TabIndex = 4
        Me.cmbSubCategory.Tag = "Category Level 1 ¬~¬!"
        'Label41
        Me.Label41.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(19, 259)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(87, 24)
        Me.Label41.TabIndex = 122
        Me.Label41.Text = "Sub Category"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cmdBackOrders
        Me.cmdBackOrders.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdBackOrders.Location = New System.Drawing.Point(629, 407)
        Me.cmdBackOrders.Name = "cmdBackOrders"
        Me.cmdBackOrders.Size = New System.Drawing.Size(92, 23)
        Me.cmdBackOrders.TabIndex = 19
        Me.cmdBackOrders.Text = "&View Orders"
        'lblBackOrder
        Me.lblBackOrder.BackColor = System.Drawing.Color.White
        Me.lblBackOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBackOrder.Location = New System.Drawing.Point(527, 407)
        Me.lblBackOrder.Name = "lblBackOrder"
        Me.lblBackOrder.TabIndex = 119
        'Label40
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(405, 407)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(90, 24)
        Me.Label40.TabIndex = 118
        Me.Label40.Text = "Back Order"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblCurrentStock
        Me.lblCurrentStock.BackColor = System.Drawing.Color.White
        Me.lblCurrentStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentStock.Location = New System.Drawing.Point(527, 374)
        Me.lblCurrentStock.Name = "lblCurrentStock"
        Me.lblCurrentStock.TabIndex = 117
        'cmdUpdateStock
        Me.cmdUpdateStock.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdUpdateStock.Location = New System.Drawing.Point(629, 370)
        Me.cmdUpdateStock.Name = "cmdUpdateStock"
        Me.cmdUpdateStock.Size = New System.Drawing.Size(65, 31)
        Me.cmdUpdateStock.TabIndex = 18
        Me.cmdUpdateStock.Text = "&Update Stock"
        'Label38
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(405, 373)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(90, 24)
        Me.Label38.TabIndex = 115
        Me.Label38.Text = "Current Stock"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'chkHasExpiry
        Me.chkHasExpiry.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.chkHasExpiry.Location = New System.Drawing.Point(717, 62)
        Me.chkHasExpiry.Name = "chkHasExpiry"
        Me.chkHasExpiry.Size = New System.Drawing.Size(15, 24)
        Me.chkHasExpiry.TabIndex = 16
        Me.chkHasExpiry.Visible = False
        'Label37
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(596, 62)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(102, 24)
        Me.Label37.TabIndex = 113
        Me.Label37.Text = "Has Expiry"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label37.Visible = False
        'cmdCategory2
        Me.cmdCategory2.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdCategory2.Location = New System.Drawing.Point(318, 293)
        Me.cmdCategory2.Name = "cmdCategory2"
        Me.cmdCategory2.Size = New System.Drawing.Size(57, 21)
        Me.cmdCategory2.TabIndex = 111
        Me.cmdCategory2.Text = "&New"
        'cmdCategory1
        Me.cmdCategory1.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdCategory1.Location = New System.Drawing.Point(318, 224)
        Me.cmdCategory1.Name = "cmdCategory1"
        Me.cmdCategory1.Size = New System.Drawing.Size(57, 21)
        Me.cmdCategory1.TabIndex = 110
        Me.cmdCategory1.Text = "&New"
        'Label35
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(224, 408)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(44, 24)
        Me.Label35.TabIndex = 109
        Me.Label35.Text = "Kgs"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtDimension
        Me.txtDimension.BackColor = System.Drawing.Color.White
        Me.txtDimension.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDimension.Location = New System.Drawing.Point(527, 46)
        Me.txtDimension.MaxLength = 20
        Me.txtDimension.Name = "txtDimension"
        Me.txtDimension.TabIndex = 10
        Me.txtDimension.Tag = "Dimensions ¬~¬!"
        Me.txtDimension.Text = ""
        'Label34
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(405, 44)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(87, 24)
        Me.Label34.TabIndex = 107
        Me.Label34.Text = "Dimensions"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtWeight
        Me.txtWeight.BackColor = System.Drawing.Color.White
        Me.txtWeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWeight.Location = New System.Drawing.Point(119, 410)
        Me.txtWeight.MaxLength = 20
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.TabIndex = 8
        Me.txtWeight.Tag = "Weight ¬~¬!"
        Me.txtWeight.Text = ""
        'Label14
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(19, 408)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 24)
        Me.Label14.TabIndex = 105
        Me.Label14.Text = "Weight"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cmbVatPercentage
        Me.cmbVatPercentage.BackColor = System.Drawing.Color.MintCream
        Me.cmbVatPercentage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVatPercentage.Location = New System.Drawing.Point(119, 335)
        Me.cmbVatPercentage.Name = "cmbVatPercentage"
        Me.cmbVatPercentage.Size = New System.Drawing.Size(86, 21)
        Me.cmbVatPercentage.TabIndex = 6
        Me.cmbVatPercentage.Tag = "VAT Percentage ¬~¬!"
        'Label33
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label33.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label33.Location = New System.Drawing.Point(19, 332)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(87, 24)
        Me.Label33.TabIndex = 104
        Me.Label33.Text = "VAT Percentage"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Button3
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Button3.Location = New System.Drawing.Point(318, 375)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(57, 21)
        Me.Button3.TabIndex = 102
        Me.Button3.Text = "&New"
        'chkNottobeReordered
        Me.chkNottobeReordered.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkNottobeReordered.Location = New System.Drawing.Point(527, 72)
        Me.chkNottobeReordered.Name = "chkNottobeReordered"
        Me.chkNottobeReordered.Size = New System.Drawing.Size(15, 24)
        Me.chkNottobeReordered.TabIndex = 11
        Me.chkNottobeReordered.Tag = "Not to be Reordered ¬~¬!"
        'chkNonStockableItem
        Me.chkNonStockableItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkNonStockableItem.Location = New System.Drawing.Point(527, 112)
        Me.chkNonStockableItem.Name = "chkNonStockableItem"
        Me.chkNonStockableItem.Size = New System.Drawing.Size(15, 14)
        Me.chkNonStockableItem.TabIndex = 12
        Me.chkNonStockableItem.Tag = "Non Stockable Item ¬~¬!"
        'txtCatalogueDescription
        Me.txtCatalogueDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCatalogueDescription.Location = New System.Drawing.Point(527, 168)
        Me.txtCatalogueDescription.MaxLength = 500
        Me.txtCatalogueDescription.Multiline = True
        Me.txtCatalogueDescription.Name = "txtCatalogueDescription"
        Me.txtCatalogueDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCatalogueDescription.Size = New System.Drawing.Size(233, 56)
        Me.txtCatalogueDescription.TabIndex = 14
        Me.txtCatalogueDescription.Tag = "Catalogue Description ¬~¬!"
        Me.txtCatalogueDescription.Text = ""
        'cmbUnitOfSale
        Me.cmbUnitOfSale.BackColor = System.Drawing.Color.MintCream
        Me.cmbUnitOfSale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnitOfSale.ItemHeight = 13
        Me.cmbUnitOfSale.Location = New System.Drawing.Point(119, 375)
        Me.cmbUnitOfSale.Name = "cmbUnitOfSale"
        Me.cmbUnitOfSale.Size = New System.Drawing.Size(196, 21)
        Me.cmbUnitOfSale.TabIndex = 7
        Me.cmbUnitOfSale.Tag = "Unit Of Sale ¬~¬!"
        'Label18
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(405, 107)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(109, 24)
        Me.Label18.TabIndex = 96
        Me.Label18.Text = "Non Stockable Item"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtPopUpNotes
        Me.txtPopUpNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPopUpNotes.Location = New System.Drawing.Point(527, 235)
        Me.txtPopUpNotes.MaxLength = 500
        Me.txtPopUpNotes.Multiline = True
        Me.txtPopUpNotes.Name = "txtPopUpNotes"
        Me.txtPopUpNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPopUpNotes.Size = New System.Drawing.Size(233, 56)
        Me.txtPopUpNotes.TabIndex = 15
        Me.txtPopUpNotes.Tag = "Pop Up Notes ¬~¬!"
        Me.txtPopUpNotes.Text = ""
        'Label19
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(405, 235)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(100, 24)
        Me.Label19.TabIndex = 95
        Me.Label19.Text = "Pop Up Notes"
        'Label20
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(405, 72)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(102, 24)
        Me.Label20.TabIndex = 94
        Me.Label20.Text = "Not to Re-Ordered"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label21
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(19, 373)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(87, 24)
        Me.Label21.TabIndex = 93
        Me.Label21.Text = "Unit Of Sale"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtCataloguePageNo
        Me.txtCataloguePageNo.BackColor = System.Drawing.Color.White
        Me.txtCataloguePageNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCataloguePageNo.Location = New System.Drawing.Point(527, 136)
        Me.txtCataloguePageNo.MaxLength = 20
        Me.txtCataloguePageNo.Name = "txtCataloguePageNo"
        Me.txtCataloguePageNo.TabIndex = 13
        Me.txtCataloguePageNo.Tag = "Catalogue Page No. ¬~¬!"
        Me.txtCataloguePageNo.Text = ""
        'Label22
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(405, 168)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(122, 24)
        Me.Label22.TabIndex = 92
        Me.Label22.Text = "Catalogue Description"
        'Label23
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(405, 136)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(118, 24)
        Me.Label23.TabIndex = 91
        Me.Label23.Text = "Catalogue Page No."
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cmbCategoryLevel2
        Me.cmbCategoryLevel2.BackColor = System.Drawing.Color.MintCream
        Me.cmbCategoryLevel2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel2.ItemHeight = 13
        Me.cmbCategoryLevel2.Location = New System.Drawing.Point(119, 293)
        Me.cmbCategoryLevel2.Name = "cmbCategoryLevel2"
        Me.cmbCategoryLevel2.Size = New System.Drawing.Size(196, 21)
        Me.cmbCategoryLevel2.TabIndex = 5
        Me.cmbCategoryLevel2.Tag = "Category Level 2 ¬~¬!"
        'cmbCategoryLevel1
        Me.cmbCategoryLevel1.BackColor = System.Drawing.Color.MintCream
        Me.cmbCategoryLevel1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel1.ItemHeight = 13
        Me.cmbCategoryLevel1.Location = New System.Drawing.Point(119, 224)
        Me.cmbCategoryLevel1.Name = "cmbCategoryLevel1"
        Me.cmbCategoryLevel1.Size = New System.Drawing.Size(196, 21)
        Me.cmbCategoryLevel1.TabIndex = 3
        Me.cmbCategoryLevel1.Tag = "Category Level 1 ¬~¬!"
        'txtDescription
        Me.txtDescription.BackColor = System.Drawing.Color.MintCream
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.Location = New System.Drawing.Point(119, 79)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDescription.Size = New System.Drawing.Size(233, 131)
        Me.txtDescription.TabIndex = 2
        Me.txtDescription.Tag = "Product Description ¬~¬!"
        Me.txtDescription.Text = ""
        'Label24
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(405, 334)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(90, 24)
        Me.Label24.TabIndex = 84
        Me.Label24.Text = "Re-Order Level"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label25
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(405, 303)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(90, 24)
        Me.Label25.TabIndex = 83
        Me.Label25.Text = "Max Level"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtCentralProductCode
        Me.txtCentralProductCode.BackColor = System.Drawing.Color.MintCream
        Me.txtCentralProductCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCentralProductCode.Location = New System.Drawing.Point(119, 11)
        Me.txtCentralProductCode.MaxLength = 20
        Me.txtCentralProductCode.Name = "txtCentralProductCode"
        Me.txtCentralProductCode.TabIndex = 0
        Me.txtCentralProductCode.Tag = "Central Code ¬~¬!"
        Me.txtCentralProductCode.Text = ""
        'txtReorderLevel
        Me.txtReorderLevel.BackColor = System.Drawing.Color.MintCream
        Me.txtReorderLevel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReorderLevel.Location = New System.Drawing.Point(527, 336)
        Me.txtReorderLevel.MaxLength = 20
        Me.txtReorderLevel.Name = "txtReorderLevel"
        Me.txtReorderLevel.TabIndex = 17
        Me.txtReorderLevel.Tag = "Re-Order Level ¬~¬!"
        Me.txtReorderLevel.Text = ""
        'txtMaxLevel
        Me.txtMaxLevel.BackColor = System.Drawing.Color.MintCream
        Me.txtMaxLevel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaxLevel.Location = New System.Drawing.Point(527, 305)
        Me.txtMaxLevel.MaxLength = 20
        Me.txtMaxLevel.Name = "txtMaxLevel"
        Me.txtMaxLevel.TabIndex = 16
        Me.txtMaxLevel.Tag = "Max Level ¬~¬!"
        Me.txtMaxLevel.Text = ""
        'txtProductName
        Me.txtProductName.BackColor = System.Drawing.Color.MintCream
        Me.txtProductName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProductName.Location = New System.Drawing.Point(119, 46)
        Me.txtProductName.MaxLength = 50
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.Size = New System.Drawing.Size(192, 20)
        Me.txtProductName.TabIndex = 1
        Me.txtProductName.Tag = "Product Name ¬~¬!"
        Me.txtProductName.Text = ""
        'Label28
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(19, 291)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(87, 24)
        Me.Label28.TabIndex = 80
        Me.Label28.Text = "Brand"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label29
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(19, 224)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(87, 24)
        Me.Label29.TabIndex = 79
        Me.Label29.Text = "Category"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label30
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(19, 79)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(87, 24)
        Me.Label30.TabIndex = 78
        Me.Label30.Text = "Description"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label31
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(19, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(87, 24)
        Me.Label31.TabIndex = 77
        Me.Label31.Text = "Name"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label32
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(19, 9)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(87, 24)
        Me.Label32.TabIndex = 75
        Me.Label32.Text = "Product Code"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TabPage2
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.cmdSelectImage)
        Me.TabPage2.Controls.Add(Me.lblImagePath)
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Controls.Add(Me.PicProduct)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.txtCostPrice)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(786, 454)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Pricing && BarCodes"
        'cmdSelectImage
        Me.cmdSelectImage.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdSelectImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSelectImage.Location = New System.Drawing.Point(706, 198)
        Me.cmdSelectImage.Name = "cmdSelectImage"
        Me.cmdSelectImage.Size = New System.Drawing.Size(72, 36)
        Me.cmdSelectImage.TabIndex = 124
        Me.cmdSelectImage.Text = "Select &Image"
        Me.cmdSelectImage.Visible = False
        'lblImagePath
        Me.lblImagePath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblImagePath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblImagePath.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblImagePath.Location = New System.Drawing.Point(261, 198)
        Me.lblImagePath.Name = "lblImagePath"
        Me.lblImagePath.Size = New System.Drawing.Size(441, 36)
        Me.lblImagePath.TabIndex = 90
        Me.lblImagePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblImagePath.Visible = False
        'Label39
        Me.Label39.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label39.Location = New System.Drawing.Point(184, 206)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(78, 21)
        Me.Label39.TabIndex = 89
        Me.Label39.Text = "Select Image:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label39.Visible = False
        'PicProduct
        Me.PicProduct.Location = New System.Drawing.Point(16, 191)
        Me.PicProduct.Name = "PicProduct"
        Me.PicProduct.Size = New System.Drawing.Size(154, 123)
        Me.PicProduct.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicProduct.TabIndex = 88
        Me.PicProduct.TabStop = False
        Me.PicProduct.Visible = False
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.grdMultipleProducts)
        Me.GroupBox7.Location = New System.Drawing.Point(9, 326)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(443, 117)
        Me.GroupBox7.TabIndex = 87
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Multiple Products"
        'grdMultipleProducts
        Me.grdMultipleProducts.BackColor = System.Drawing.SystemColors.Window
        Me.grdMultipleProducts.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdMultipleProducts.ColumnInfo = "8,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:42;Caption:""Sr.No"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width" & _
            ":63;Caption:""Code"";AllowEditing:False;DataType:System.String;TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Wid" & _
            "th:180;Caption:""Description"";AllowEditing:False;DataType:Syst" & _
            "em.String;TextAlign:LeftCenter;" & "}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:54;Caption:""Optional"";Visible:False;DataType:System." & _
            "Boolean;TextAlign:CenterCenter;TextAlignFixed:CenterCenter;I" & _
            "mageAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:46;Caption:""  % """ & _
            ";DataType:System.Decimal;Format:""0.00"";TextAlign:CenterCente" & _
            "r;TextAlignFixed:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:70;Cap" & _
            "tion:""Unit Of Sale"";AllowEditing:False;DataType:System.String" & _
            ";TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Visible:False" & _
            ";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.grdMultipleProducts.ExtendLastCol = True
        Me.grdMultipleProducts.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdMultipleProducts.Location = New System.Drawing.Point(7, 20)
        Me.grdMultipleProducts.Name = "grdMultipleProducts"
        Me.grdMultipleProducts.Size = New System.Drawing.Size(428, 92)
        Me.grdMultipleProducts.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:230, 240, 230;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:135, 159, 142;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highligh" & _
            "t;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{BackColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Sea" & _
            "rch{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{" & _
            "BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:Co" & _
            "ntrolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlD" & _
            "arkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;" & _
            "ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "")
        Me.grdMultipleProducts.TabIndex = 87
        'Label36
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(460, 257)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(107, 24)
        Me.Label36.TabIndex = 85
        Me.Label36.Text = "Cost Price Per Unit"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtCostPrice
        Me.txtCostPrice.BackColor = System.Drawing.Color.MintCream
        Me.txtCostPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostPrice.Location = New System.Drawing.Point(585, 259)
        Me.txtCostPrice.MaxLength = 20
        Me.txtCostPrice.Name = "txtCostPrice"
        Me.txtCostPrice.TabIndex = 84
        Me.txtCostPrice.Tag = "Cost Price Per Unit ¬~¬!"
        Me.txtCostPrice.Text = ""
        Me.txtCostPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.grdProductPricing)
        Me.GroupBox5.Location = New System.Drawing.Point(461, 290)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(312, 154)
        Me.GroupBox5.TabIndex = 49
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Product Pricing"
        'grdProductPricing
        Me.grdProductPricing.BackColor = System.Drawing.SystemColors.Window
        Me.grdProductPricing.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdProductPricing.ColumnInfo = "4,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Caption:""Sr.No"";" & _
            "}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:115;Caption:""Quantity"";DataType:System.Int32;Form" & _
            "at:""##"";TextAlign:RightCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:97;Capti" & _
            "on:""Price"";DataType:System.Decimal;Format:""##.###"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.grdProductPricing.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdProductPricing.Location = New System.Drawing.Point(9, 13)
        Me.grdProductPricing.Name = "grdProductPricing"
        Me.grdProductPricing.Size = New System.Drawing.Size(294, 137)
        Me.grdProductPricing.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:230, 240, 230;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:135, 159, 142;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highligh" & _
            "t;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{BackColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Sea" & _
            "rch{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{" & _
            "BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:Co" & _
            "ntrolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlD" & _
            "arkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;" & _
            "ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "")
        Me.grdProductPricing.TabIndex = 19
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.Button4)
        Me.GroupBox6.Controls.Add(Me.cmdGenerateBarCode)
        Me.GroupBox6.Controls.Add(Me.grdSupplierCodes)
        Me.GroupBox6.Location = New System.Drawing.Point(9, 10)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(767, 174)
        Me.GroupBox6.TabIndex = 48
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Supplier Codes"
        'Button4
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(112, 136)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(104, 32)
        Me.Button4.TabIndex = 123
        Me.Button4.Text = "&New Supplier"
        'cmdGenerateBarCode
        Me.cmdGenerateBarCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdGenerateBarCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGenerateBarCode.Location = New System.Drawing.Point(8, 136)
        Me.cmdGenerateBarCode.Name = "cmdGenerateBarCode"
        Me.cmdGenerateBarCode.Size = New System.Drawing.Size(104, 32)
        Me.cmdGenerateBarCode.TabIndex = 122
        Me.cmdGenerateBarCode.Text = "&Generate Bar Code"
        'grdSupplierCodes
        Me.grdSupplierCodes.BackColor = System.Drawing.SystemColors.Window
        Me.grdSupplierCodes.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdSupplierCodes.ColumnInfo = "3,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:39;Caption:""Sr.No""" & _
            ";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:123;Caption:""Bar Code"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.grdSupplierCodes.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdSupplierCodes.Location = New System.Drawing.Point(8, 16)
        Me.grdSupplierCodes.Name = "grdSupplierCodes"
        Me.grdSupplierCodes.Size = New System.Drawing.Size(752, 112)
        Me.grdSupplierCodes.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:230, 240, 230;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:135, 159, 142;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highligh" & _
            "t;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{BackColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Sea" & _
            "rch{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{" & _
            "BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:Co" & _
            "ntrolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlD" & _
            "arkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;" & _
            "ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "")
        Me.grdSupplierCodes.TabIndex = 18
        'Panel2
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cmdCategory4)
        Me.Panel2.Controls.Add(Me.cmdCategory3)
        Me.Panel2.Controls.Add(Me.cmbCategoryLevel4)
        Me.Panel2.Controls.Add(Me.cmbCategoryLevel3)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Location = New System.Drawing.Point(-2, 511)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(794, 62)
        Me.Panel2.TabIndex = 29
        'cmdCategory4
        Me.cmdCategory4.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.cmdCategory4.Location = New System.Drawing.Point(697, 37)
        Me.cmdCategory4.Name = "cmdCategory4"
        Me.cmdCategory4.Size = New System.Drawing.Size(57, 21)
        Me.cmdCategory4.TabIndex = 119
        Me.cmdCategory4.Text = "&New"
        Me.cmdCategory4.Visible = False
        'cmdCategory3
        Me.cmdCategory3.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.cmdCategory3.Location = New System.Drawing.Point(697, 1)
        Me.cmdCategory3.Name = "cmdCategory3"
        Me.cmdCategory3.Size = New System.Drawing.Size(57, 21)
        Me.cmdCategory3.TabIndex = 118
        Me.cmdCategory3.Text = "&New"
        Me.cmdCategory3.Visible = False
        'cmbCategoryLevel4
        Me.cmbCategoryLevel4.BackColor = System.Drawing.Color.White
        Me.cmbCategoryLevel4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel4.ItemHeight = 13
        Me.cmbCategoryLevel4.Location = New System.Drawing.Point(497, 38)
        Me.cmbCategoryLevel4.Name = "cmbCategoryLevel4"
        Me.cmbCategoryLevel4.Size = New System.Drawing.Size(196, 21)
        Me.cmbCategoryLevel4.TabIndex = 115
        Me.cmbCategoryLevel4.Tag = "Category Level 4 ¬~¬!"
        Me.cmbCategoryLevel4.Visible = False
        'cmbCategoryLevel3
        Me.cmbCategoryLevel3.BackColor = System.Drawing.Color.White
        Me.cmbCategoryLevel3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel3.ItemHeight = 13
        Me.cmbCategoryLevel3.Location = New System.Drawing.Point(497, 2)
        Me.cmbCategoryLevel3.Name = "cmbCategoryLevel3"
        Me.cmbCategoryLevel3.Size = New System.Drawing.Size(196, 21)
        Me.cmbCategoryLevel3.TabIndex = 114
        Me.cmbCategoryLevel3.Tag = "Category Level 3 ¬~¬!"
        Me.cmbCategoryLevel3.Visible = False
        'Label26
        Me.Label26.BackColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(398, 36)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(87, 24)
        Me.Label26.TabIndex = 117
        Me.Label26.Text = "Category Level4"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label26.Visible = False
        'Label27
        Me.Label27.BackColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(398, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(87, 24)
        Me.Label27.TabIndex = 116
        Me.Label27.Text = "Category Level3"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label27.Visible = False
        'Button1
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(13, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(148, 48)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "&Close"
        'Button2
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(161, 7)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(148, 48)
        Me.Button2.TabIndex = 18
        Me.Button2.Text = "&Save"
        'Panel3
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel3.Controls.Add(Me.lblCaption)
        Me.Panel3.Location = New System.Drawing.Point(1, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(872, 30)
        Me.Panel3.TabIndex = 31
        'lblCaption
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(8, 5)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(216, 22)
        Me.lblCaption.TabIndex = 4
        Me.lblCaption.Text = "Products"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'frmProducts
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TabProducts)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProducts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVatPercentage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabProducts.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.grdMultipleProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.grdProductPricing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.grdSupplierCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
