Partial Class frmProducts
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProducts))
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
        Me.cmbAisleLocation = New System.Windows.Forms.ComboBox
        Me.cmbProductUnitMeasure = New System.Windows.Forms.ComboBox
        Me.txtproductUnit = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.chkDoNotApplyOverallDiscount = New System.Windows.Forms.CheckBox
        Me.lbldonotapplyoveralldiscount = New System.Windows.Forms.Label
        Me.chkQtyEmbeededProduct = New System.Windows.Forms.CheckBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Chknotaweighingproduct = New System.Windows.Forms.CheckBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.lblExpiry = New System.Windows.Forms.Label
        Me.grpOrdering = New System.Windows.Forms.GroupBox
        Me.rdSuggestedOrder = New System.Windows.Forms.RadioButton
        Me.rdReorder = New System.Windows.Forms.RadioButton
        Me.chkWeighTEmbeddedProduct = New System.Windows.Forms.CheckBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.cmbSubVATLevels = New System.Windows.Forms.ComboBox
        Me.pnlWeighingScale = New System.Windows.Forms.Panel
        Me.cmbWeighingScaleDepartments = New System.Windows.Forms.ComboBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.chkexporttoweighingscale = New System.Windows.Forms.CheckBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.cmdNewSubSubCategory = New System.Windows.Forms.Button
        Me.Label51 = New System.Windows.Forms.Label
        Me.cmdCreateCode = New System.Windows.Forms.Button
        Me.chkPriceLast4Digits = New System.Windows.Forms.CheckBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.cmbSize = New System.Windows.Forms.ComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.cmbColor = New System.Windows.Forms.ComboBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.chkUploadtoweb = New System.Windows.Forms.CheckBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.chkWeightProduct = New System.Windows.Forms.CheckBox
        Me.Label43 = New System.Windows.Forms.Label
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
        Me.cmbCategoryLevel3 = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblAvgCostPrice = New System.Windows.Forms.Label
        Me.txtAvgCostPrice = New System.Windows.Forms.TextBox
        Me.chkBrPrice = New System.Windows.Forms.CheckBox
        Me.cmdSample = New System.Windows.Forms.Button
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtCostPriceIncVAT = New System.Windows.Forms.TextBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.grdCustomerTypes = New C1.Win.C1FlexGrid.C1FlexGrid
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
        Me.cmbSupplier = New System.Windows.Forms.ComboBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.cmdGenerateBarCode = New System.Windows.Forms.Button
        Me.grdSupplierCodes = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.gpBranchwisePricing = New System.Windows.Forms.GroupBox
        Me.grdBranchwisePricing = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.gpMaxLevel = New System.Windows.Forms.GroupBox
        Me.grdProductMaxLevel = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdAddMultiPricePromotion = New System.Windows.Forms.Button
        Me.cmdAddtoQueue = New System.Windows.Forms.Button
        Me.cmdImport = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.lblModifiedDateTime = New System.Windows.Forms.Label
        Me.lblCreatedDateTime = New System.Windows.Forms.Label
        Me.cmdCategory4 = New System.Windows.Forms.Button
        Me.cmdCategory3 = New System.Windows.Forms.Button
        Me.cmbCategoryLevel4 = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblCaption = New System.Windows.Forms.Label
        Me.ImageDlg = New System.Windows.Forms.OpenFileDialog
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVatPercentage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabProducts.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpOrdering.SuspendLayout()
        Me.pnlWeighingScale.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.grdCustomerTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.grdMultipleProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.grdProductPricing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.grdSupplierCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.gpBranchwisePricing.SuspendLayout()
        CType(Me.grdBranchwisePricing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpMaxLevel.SuspendLayout()
        CType(Me.grdProductMaxLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Location = New System.Drawing.Point(1, 633)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(952, 62)
        Me.Panel1.TabIndex = 25
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(13, 7)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(148, 48)
        Me.cmdClose.TabIndex = 17
        Me.cmdClose.Text = "&Close"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(161, 7)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(148, 48)
        Me.cmdSave.TabIndex = 16
        Me.cmdSave.Text = "&Save"
        '
        'CheckBox2
        '
        Me.CheckBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.CheckBox2.Location = New System.Drawing.Point(135, 377)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 24)
        Me.CheckBox2.TabIndex = 102
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(26, 377)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 24)
        Me.Label10.TabIndex = 101
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(522, 28)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 24)
        Me.CheckBox1.TabIndex = 100
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'chkAdmin
        '
        Me.chkAdmin.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.chkAdmin.Location = New System.Drawing.Point(522, 70)
        Me.chkAdmin.Name = "chkAdmin"
        Me.chkAdmin.Size = New System.Drawing.Size(15, 14)
        Me.chkAdmin.TabIndex = 99
        Me.chkAdmin.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(522, 140)
        Me.TextBox1.MaxLength = 50
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(233, 102)
        Me.TextBox1.TabIndex = 98
        '
        'ComboBox4
        '
        Me.ComboBox4.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.ItemHeight = 13
        Me.ComboBox4.Location = New System.Drawing.Point(135, 418)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(196, 21)
        Me.ComboBox4.TabIndex = 97
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(403, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(102, 24)
        Me.Label17.TabIndex = 96
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(403, 261)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 24)
        Me.Label16.TabIndex = 95
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(403, 28)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 24)
        Me.Label15.TabIndex = 94
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(26, 416)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(87, 24)
        Me.Label13.TabIndex = 93
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCounty
        '
        Me.txtCounty.BackColor = System.Drawing.SystemColors.Info
        Me.txtCounty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCounty.Location = New System.Drawing.Point(522, 102)
        Me.txtCounty.MaxLength = 50
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Size = New System.Drawing.Size(100, 20)
        Me.txtCounty.TabIndex = 89
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(403, 140)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(122, 24)
        Me.Label12.TabIndex = 92
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(403, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(118, 24)
        Me.Label11.TabIndex = 91
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox3
        '
        Me.ComboBox3.BackColor = System.Drawing.Color.White
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.ItemHeight = 13
        Me.ComboBox3.Location = New System.Drawing.Point(135, 339)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(196, 21)
        Me.ComboBox3.TabIndex = 88
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.Color.White
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.ItemHeight = 13
        Me.ComboBox2.Location = New System.Drawing.Point(135, 301)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(196, 21)
        Me.ComboBox2.TabIndex = 87
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.White
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.ItemHeight = 13
        Me.ComboBox1.Location = New System.Drawing.Point(135, 263)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(196, 21)
        Me.ComboBox1.TabIndex = 86
        '
        'txtConditionsOfPurchase
        '
        Me.txtConditionsOfPurchase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConditionsOfPurchase.Location = New System.Drawing.Point(135, 106)
        Me.txtConditionsOfPurchase.MaxLength = 50
        Me.txtConditionsOfPurchase.Multiline = True
        Me.txtConditionsOfPurchase.Name = "txtConditionsOfPurchase"
        Me.txtConditionsOfPurchase.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtConditionsOfPurchase.Size = New System.Drawing.Size(233, 102)
        Me.txtConditionsOfPurchase.TabIndex = 76
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(403, 416)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 24)
        Me.Label8.TabIndex = 84
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(403, 378)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 24)
        Me.Label7.TabIndex = 83
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSupplierCode
        '
        Me.txtSupplierCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtSupplierCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupplierCode.Location = New System.Drawing.Point(135, 32)
        Me.txtSupplierCode.MaxLength = 10
        Me.txtSupplierCode.Name = "txtSupplierCode"
        Me.txtSupplierCode.Size = New System.Drawing.Size(100, 20)
        Me.txtSupplierCode.TabIndex = 71
        '
        'txtTown
        '
        Me.txtTown.BackColor = System.Drawing.SystemColors.Info
        Me.txtTown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTown.Location = New System.Drawing.Point(522, 418)
        Me.txtTown.MaxLength = 50
        Me.txtTown.Name = "txtTown"
        Me.txtTown.Size = New System.Drawing.Size(100, 20)
        Me.txtTown.TabIndex = 73
        '
        'txtContactPerson
        '
        Me.txtContactPerson.BackColor = System.Drawing.SystemColors.Info
        Me.txtContactPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactPerson.Location = New System.Drawing.Point(522, 380)
        Me.txtContactPerson.MaxLength = 50
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(100, 20)
        Me.txtContactPerson.TabIndex = 74
        '
        'txtSupplierName
        '
        Me.txtSupplierName.BackColor = System.Drawing.SystemColors.Info
        Me.txtSupplierName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupplierName.Location = New System.Drawing.Point(135, 69)
        Me.txtSupplierName.MaxLength = 50
        Me.txtSupplierName.Name = "txtSupplierName"
        Me.txtSupplierName.Size = New System.Drawing.Size(192, 20)
        Me.txtSupplierName.TabIndex = 72
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(26, 337)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 24)
        Me.Label9.TabIndex = 82
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(26, 299)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 24)
        Me.Label6.TabIndex = 81
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(26, 261)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 24)
        Me.Label5.TabIndex = 80
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(26, 223)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 24)
        Me.Label4.TabIndex = 79
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(26, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 24)
        Me.Label3.TabIndex = 78
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(26, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 24)
        Me.Label2.TabIndex = 77
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(26, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 24)
        Me.Label1.TabIndex = 75
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(775, 469)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.BackColor = System.Drawing.SystemColors.Window
        Me.C1FlexGrid1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.[Single]
        Me.C1FlexGrid1.ColumnInfo = "4,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Caption:""Sr.No"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:123;Caption:""Quantity"";DataType:System.Int32;TextAlign:RightCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:107;Caption:""Price"";For" & _
            "mat:""00.00"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.C1FlexGrid1.Location = New System.Drawing.Point(5, 14)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.Size = New System.Drawing.Size(324, 198)
        Me.C1FlexGrid1.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("C1FlexGrid1.Styles"))
        Me.C1FlexGrid1.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(218, 241)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(336, 219)
        Me.GroupBox3.TabIndex = 47
        Me.GroupBox3.TabStop = False
        '
        'grdVatPercentage
        '
        Me.grdVatPercentage.BackColor = System.Drawing.SystemColors.Window
        Me.grdVatPercentage.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.[Single]
        Me.grdVatPercentage.ColumnInfo = resources.GetString("grdVatPercentage.ColumnInfo")
        Me.grdVatPercentage.Location = New System.Drawing.Point(8, 16)
        Me.grdVatPercentage.Name = "grdVatPercentage"
        Me.grdVatPercentage.Size = New System.Drawing.Size(752, 208)
        Me.grdVatPercentage.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdVatPercentage.Styles"))
        Me.grdVatPercentage.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(767, 232)
        Me.GroupBox2.TabIndex = 46
        Me.GroupBox2.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(7, 7)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(778, 468)
        Me.Panel4.TabIndex = 1
        '
        'TabProducts
        '
        Me.TabProducts.Controls.Add(Me.TabPage1)
        Me.TabProducts.Controls.Add(Me.TabPage2)
        Me.TabProducts.Controls.Add(Me.TabPage3)
        Me.TabProducts.Location = New System.Drawing.Point(-2, 30)
        Me.TabProducts.Name = "TabProducts"
        Me.TabProducts.SelectedIndex = 0
        Me.TabProducts.Size = New System.Drawing.Size(900, 480)
        Me.TabProducts.TabIndex = 26
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(892, 454)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Product Details (F1)"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.cmbAisleLocation)
        Me.GroupBox4.Controls.Add(Me.cmbProductUnitMeasure)
        Me.GroupBox4.Controls.Add(Me.txtproductUnit)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.chkDoNotApplyOverallDiscount)
        Me.GroupBox4.Controls.Add(Me.lbldonotapplyoveralldiscount)
        Me.GroupBox4.Controls.Add(Me.chkQtyEmbeededProduct)
        Me.GroupBox4.Controls.Add(Me.Label56)
        Me.GroupBox4.Controls.Add(Me.Chknotaweighingproduct)
        Me.GroupBox4.Controls.Add(Me.Label55)
        Me.GroupBox4.Controls.Add(Me.lblExpiry)
        Me.GroupBox4.Controls.Add(Me.grpOrdering)
        Me.GroupBox4.Controls.Add(Me.chkWeighTEmbeddedProduct)
        Me.GroupBox4.Controls.Add(Me.Label54)
        Me.GroupBox4.Controls.Add(Me.cmbSubVATLevels)
        Me.GroupBox4.Controls.Add(Me.pnlWeighingScale)
        Me.GroupBox4.Controls.Add(Me.cmdNewSubSubCategory)
        Me.GroupBox4.Controls.Add(Me.Label51)
        Me.GroupBox4.Controls.Add(Me.cmdCreateCode)
        Me.GroupBox4.Controls.Add(Me.chkPriceLast4Digits)
        Me.GroupBox4.Controls.Add(Me.Label49)
        Me.GroupBox4.Controls.Add(Me.cmbSize)
        Me.GroupBox4.Controls.Add(Me.Label48)
        Me.GroupBox4.Controls.Add(Me.cmbColor)
        Me.GroupBox4.Controls.Add(Me.Label47)
        Me.GroupBox4.Controls.Add(Me.chkUploadtoweb)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Controls.Add(Me.chkWeightProduct)
        Me.GroupBox4.Controls.Add(Me.Label43)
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
        Me.GroupBox4.Controls.Add(Me.cmbCategoryLevel3)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(842, 444)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'cmbAisleLocation
        '
        Me.cmbAisleLocation.BackColor = System.Drawing.Color.White
        Me.cmbAisleLocation.ItemHeight = 13
        Me.cmbAisleLocation.Location = New System.Drawing.Point(522, 136)
        Me.cmbAisleLocation.Name = "cmbAisleLocation"
        Me.cmbAisleLocation.Size = New System.Drawing.Size(101, 21)
        Me.cmbAisleLocation.TabIndex = 153
        Me.cmbAisleLocation.Tag = ""
        '
        'cmbProductUnitMeasure
        '
        Me.cmbProductUnitMeasure.BackColor = System.Drawing.Color.MintCream
        Me.cmbProductUnitMeasure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProductUnitMeasure.Items.AddRange(New Object() {"ml", "gms", "pack"})
        Me.cmbProductUnitMeasure.Location = New System.Drawing.Point(211, 410)
        Me.cmbProductUnitMeasure.Name = "cmbProductUnitMeasure"
        Me.cmbProductUnitMeasure.Size = New System.Drawing.Size(104, 21)
        Me.cmbProductUnitMeasure.TabIndex = 11
        Me.cmbProductUnitMeasure.Tag = ""
        '
        'txtproductUnit
        '
        Me.txtproductUnit.BackColor = System.Drawing.Color.White
        Me.txtproductUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtproductUnit.Location = New System.Drawing.Point(118, 410)
        Me.txtproductUnit.MaxLength = 20
        Me.txtproductUnit.Name = "txtproductUnit"
        Me.txtproductUnit.Size = New System.Drawing.Size(86, 20)
        Me.txtproductUnit.TabIndex = 10
        Me.txtproductUnit.Tag = "Weight ¬~¬!"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(19, 410)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(87, 21)
        Me.Label37.TabIndex = 152
        Me.Label37.Text = "Product Unit"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkDoNotApplyOverallDiscount
        '
        Me.chkDoNotApplyOverallDiscount.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkDoNotApplyOverallDiscount.Location = New System.Drawing.Point(719, 49)
        Me.chkDoNotApplyOverallDiscount.Name = "chkDoNotApplyOverallDiscount"
        Me.chkDoNotApplyOverallDiscount.Size = New System.Drawing.Size(15, 14)
        Me.chkDoNotApplyOverallDiscount.TabIndex = 150
        Me.chkDoNotApplyOverallDiscount.Tag = ""
        Me.chkDoNotApplyOverallDiscount.UseVisualStyleBackColor = False
        '
        'lbldonotapplyoveralldiscount
        '
        Me.lbldonotapplyoveralldiscount.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbldonotapplyoveralldiscount.Location = New System.Drawing.Point(624, 47)
        Me.lbldonotapplyoveralldiscount.Name = "lbldonotapplyoveralldiscount"
        Me.lbldonotapplyoveralldiscount.Size = New System.Drawing.Size(99, 24)
        Me.lbldonotapplyoveralldiscount.TabIndex = 149
        Me.lbldonotapplyoveralldiscount.Text = "Do Not Apply Overall Discount"
        Me.lbldonotapplyoveralldiscount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkQtyEmbeededProduct
        '
        Me.chkQtyEmbeededProduct.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkQtyEmbeededProduct.Location = New System.Drawing.Point(821, 112)
        Me.chkQtyEmbeededProduct.Name = "chkQtyEmbeededProduct"
        Me.chkQtyEmbeededProduct.Size = New System.Drawing.Size(15, 14)
        Me.chkQtyEmbeededProduct.TabIndex = 147
        Me.chkQtyEmbeededProduct.Tag = "Non Stockable Item ¬~¬!"
        Me.chkQtyEmbeededProduct.UseVisualStyleBackColor = False
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(735, 106)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(81, 27)
        Me.Label56.TabIndex = 148
        Me.Label56.Text = "Qty Embedded Product"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Chknotaweighingproduct
        '
        Me.Chknotaweighingproduct.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Chknotaweighingproduct.Location = New System.Drawing.Point(821, 84)
        Me.Chknotaweighingproduct.Name = "Chknotaweighingproduct"
        Me.Chknotaweighingproduct.Size = New System.Drawing.Size(15, 14)
        Me.Chknotaweighingproduct.TabIndex = 146
        Me.Chknotaweighingproduct.Tag = ""
        Me.Chknotaweighingproduct.UseVisualStyleBackColor = False
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(735, 77)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(86, 26)
        Me.Label55.TabIndex = 15
        Me.Label55.Text = "Not a weight Product"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExpiry
        '
        Me.lblExpiry.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblExpiry.Location = New System.Drawing.Point(628, 135)
        Me.lblExpiry.Name = "lblExpiry"
        Me.lblExpiry.Size = New System.Drawing.Size(63, 22)
        Me.lblExpiry.TabIndex = 144
        Me.lblExpiry.Text = "Has Expiry"
        Me.lblExpiry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblExpiry.Visible = False
        '
        'grpOrdering
        '
        Me.grpOrdering.Controls.Add(Me.rdSuggestedOrder)
        Me.grpOrdering.Controls.Add(Me.rdReorder)
        Me.grpOrdering.Location = New System.Drawing.Point(630, 258)
        Me.grpOrdering.Name = "grpOrdering"
        Me.grpOrdering.Size = New System.Drawing.Size(209, 66)
        Me.grpOrdering.TabIndex = 143
        Me.grpOrdering.TabStop = False
        Me.grpOrdering.Text = "Ordering Method"
        Me.grpOrdering.Visible = False
        '
        'rdSuggestedOrder
        '
        Me.rdSuggestedOrder.Checked = True
        Me.rdSuggestedOrder.Location = New System.Drawing.Point(96, 27)
        Me.rdSuggestedOrder.Name = "rdSuggestedOrder"
        Me.rdSuggestedOrder.Size = New System.Drawing.Size(85, 18)
        Me.rdSuggestedOrder.TabIndex = 1
        Me.rdSuggestedOrder.TabStop = True
        Me.rdSuggestedOrder.Text = "Suggested Order"
        '
        'rdReorder
        '
        Me.rdReorder.Location = New System.Drawing.Point(9, 27)
        Me.rdReorder.Name = "rdReorder"
        Me.rdReorder.Size = New System.Drawing.Size(102, 18)
        Me.rdReorder.TabIndex = 0
        Me.rdReorder.Text = "Re-order"
        '
        'chkWeighTEmbeddedProduct
        '
        Me.chkWeighTEmbeddedProduct.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkWeighTEmbeddedProduct.Location = New System.Drawing.Point(721, 112)
        Me.chkWeighTEmbeddedProduct.Name = "chkWeighTEmbeddedProduct"
        Me.chkWeighTEmbeddedProduct.Size = New System.Drawing.Size(15, 14)
        Me.chkWeighTEmbeddedProduct.TabIndex = 17
        Me.chkWeighTEmbeddedProduct.Tag = "Non Stockable Item ¬~¬!"
        Me.chkWeighTEmbeddedProduct.UseVisualStyleBackColor = False
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(623, 106)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(97, 27)
        Me.Label54.TabIndex = 142
        Me.Label54.Text = "Weight Embedded Product"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSubVATLevels
        '
        Me.cmbSubVATLevels.BackColor = System.Drawing.Color.MintCream
        Me.cmbSubVATLevels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubVATLevels.Location = New System.Drawing.Point(238, 306)
        Me.cmbSubVATLevels.Name = "cmbSubVATLevels"
        Me.cmbSubVATLevels.Size = New System.Drawing.Size(77, 21)
        Me.cmbSubVATLevels.TabIndex = 140
        Me.cmbSubVATLevels.Tag = "VAT Percentage ¬~¬!"
        Me.cmbSubVATLevels.Visible = False
        '
        'pnlWeighingScale
        '
        Me.pnlWeighingScale.Controls.Add(Me.cmbWeighingScaleDepartments)
        Me.pnlWeighingScale.Controls.Add(Me.Label53)
        Me.pnlWeighingScale.Controls.Add(Me.chkexporttoweighingscale)
        Me.pnlWeighingScale.Controls.Add(Me.Label52)
        Me.pnlWeighingScale.Location = New System.Drawing.Point(539, 9)
        Me.pnlWeighingScale.Name = "pnlWeighingScale"
        Me.pnlWeighingScale.Size = New System.Drawing.Size(299, 33)
        Me.pnlWeighingScale.TabIndex = 139
        Me.pnlWeighingScale.Visible = False
        '
        'cmbWeighingScaleDepartments
        '
        Me.cmbWeighingScaleDepartments.BackColor = System.Drawing.Color.White
        Me.cmbWeighingScaleDepartments.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWeighingScaleDepartments.ItemHeight = 13
        Me.cmbWeighingScaleDepartments.Location = New System.Drawing.Point(155, 5)
        Me.cmbWeighingScaleDepartments.Name = "cmbWeighingScaleDepartments"
        Me.cmbWeighingScaleDepartments.Size = New System.Drawing.Size(142, 21)
        Me.cmbWeighingScaleDepartments.TabIndex = 94
        Me.cmbWeighingScaleDepartments.Tag = "Category Level 1 ¬~¬!"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(95, 3)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(63, 23)
        Me.Label53.TabIndex = 93
        Me.Label53.Text = "Department"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkexporttoweighingscale
        '
        Me.chkexporttoweighingscale.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkexporttoweighingscale.Location = New System.Drawing.Point(80, 9)
        Me.chkexporttoweighingscale.Name = "chkexporttoweighingscale"
        Me.chkexporttoweighingscale.Size = New System.Drawing.Size(15, 14)
        Me.chkexporttoweighingscale.TabIndex = 17
        Me.chkexporttoweighingscale.Tag = ""
        Me.chkexporttoweighingscale.UseVisualStyleBackColor = False
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(1, 1)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(79, 27)
        Me.Label52.TabIndex = 16
        Me.Label52.Text = "Export to weighing scale"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdNewSubSubCategory
        '
        Me.cmdNewSubSubCategory.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdNewSubSubCategory.Location = New System.Drawing.Point(317, 237)
        Me.cmdNewSubSubCategory.Name = "cmdNewSubSubCategory"
        Me.cmdNewSubSubCategory.Size = New System.Drawing.Size(57, 21)
        Me.cmdNewSubSubCategory.TabIndex = 138
        Me.cmdNewSubSubCategory.Text = "&3. New"
        Me.cmdNewSubSubCategory.UseVisualStyleBackColor = False
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label51.Location = New System.Drawing.Point(19, 237)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(98, 24)
        Me.Label51.TabIndex = 137
        Me.Label51.Text = "Sub Sub Category"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCreateCode
        '
        Me.cmdCreateCode.Location = New System.Drawing.Point(224, 9)
        Me.cmdCreateCode.Name = "cmdCreateCode"
        Me.cmdCreateCode.Size = New System.Drawing.Size(98, 24)
        Me.cmdCreateCode.TabIndex = 135
        Me.cmdCreateCode.Text = "Create C&ode"
        '
        'chkPriceLast4Digits
        '
        Me.chkPriceLast4Digits.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkPriceLast4Digits.Location = New System.Drawing.Point(719, 81)
        Me.chkPriceLast4Digits.Name = "chkPriceLast4Digits"
        Me.chkPriceLast4Digits.Size = New System.Drawing.Size(15, 14)
        Me.chkPriceLast4Digits.TabIndex = 15
        Me.chkPriceLast4Digits.Tag = ""
        Me.chkPriceLast4Digits.UseVisualStyleBackColor = False
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label49.Location = New System.Drawing.Point(623, 76)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(98, 24)
        Me.Label49.TabIndex = 12
        Me.Label49.Text = "Price Last 4 Digits"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSize
        '
        Me.cmbSize.BackColor = System.Drawing.Color.White
        Me.cmbSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSize.ItemHeight = 13
        Me.cmbSize.Location = New System.Drawing.Point(712, 410)
        Me.cmbSize.Name = "cmbSize"
        Me.cmbSize.Size = New System.Drawing.Size(86, 21)
        Me.cmbSize.TabIndex = 26
        Me.cmbSize.Tag = "Unit Of Sale ¬~¬!"
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label48.Location = New System.Drawing.Point(681, 410)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(30, 21)
        Me.Label48.TabIndex = 134
        Me.Label48.Text = "Size"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbColor
        '
        Me.cmbColor.BackColor = System.Drawing.Color.White
        Me.cmbColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColor.ItemHeight = 13
        Me.cmbColor.Location = New System.Drawing.Point(581, 410)
        Me.cmbColor.Name = "cmbColor"
        Me.cmbColor.Size = New System.Drawing.Size(92, 21)
        Me.cmbColor.TabIndex = 25
        Me.cmbColor.Tag = ""
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(546, 410)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(40, 21)
        Me.Label47.TabIndex = 132
        Me.Label47.Text = "Color"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkUploadtoweb
        '
        Me.chkUploadtoweb.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkUploadtoweb.Location = New System.Drawing.Point(522, 410)
        Me.chkUploadtoweb.Name = "chkUploadtoweb"
        Me.chkUploadtoweb.Size = New System.Drawing.Size(15, 21)
        Me.chkUploadtoweb.TabIndex = 19
        Me.chkUploadtoweb.Tag = "Non Stockable Item ¬~¬!"
        Me.chkUploadtoweb.UseVisualStyleBackColor = False
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(400, 410)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(109, 21)
        Me.Label44.TabIndex = 130
        Me.Label44.Text = "Upload to web"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkWeightProduct
        '
        Me.chkWeightProduct.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkWeightProduct.Location = New System.Drawing.Point(601, 112)
        Me.chkWeightProduct.Name = "chkWeightProduct"
        Me.chkWeightProduct.Size = New System.Drawing.Size(15, 14)
        Me.chkWeightProduct.TabIndex = 14
        Me.chkWeightProduct.Tag = "Non Stockable Item ¬~¬!"
        Me.chkWeightProduct.UseVisualStyleBackColor = False
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(547, 106)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(57, 27)
        Me.Label43.TabIndex = 128
        Me.Label43.Text = "Weight Product"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdProductHistory
        '
        Me.cmdProductHistory.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdProductHistory.Location = New System.Drawing.Point(727, 327)
        Me.cmdProductHistory.Name = "cmdProductHistory"
        Me.cmdProductHistory.Size = New System.Drawing.Size(87, 38)
        Me.cmdProductHistory.TabIndex = 126
        Me.cmdProductHistory.Text = "Product &History"
        Me.cmdProductHistory.UseVisualStyleBackColor = False
        '
        'chkHotProduct
        '
        Me.chkHotProduct.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkHotProduct.Location = New System.Drawing.Point(522, 18)
        Me.chkHotProduct.Name = "chkHotProduct"
        Me.chkHotProduct.Size = New System.Drawing.Size(15, 14)
        Me.chkHotProduct.TabIndex = 12
        Me.chkHotProduct.Tag = "Non Stockable Item ¬~¬!"
        Me.chkHotProduct.UseVisualStyleBackColor = False
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(400, 13)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(109, 24)
        Me.Label42.TabIndex = 125
        Me.Label42.Text = "Hot Product"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdSubCategory
        '
        Me.cmdSubCategory.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdSubCategory.Location = New System.Drawing.Point(317, 204)
        Me.cmdSubCategory.Name = "cmdSubCategory"
        Me.cmdSubCategory.Size = New System.Drawing.Size(57, 21)
        Me.cmdSubCategory.TabIndex = 123
        Me.cmdSubCategory.Text = "&2. New"
        Me.cmdSubCategory.UseVisualStyleBackColor = False
        '
        'cmbSubCategory
        '
        Me.cmbSubCategory.BackColor = System.Drawing.Color.White
        Me.cmbSubCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubCategory.ItemHeight = 13
        Me.cmbSubCategory.Location = New System.Drawing.Point(118, 204)
        Me.cmbSubCategory.Name = "cmbSubCategory"
        Me.cmbSubCategory.Size = New System.Drawing.Size(196, 21)
        Me.cmbSubCategory.TabIndex = 4
        Me.cmbSubCategory.Tag = "Category Level 1 ¬~¬!"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(19, 204)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(87, 24)
        Me.Label41.TabIndex = 122
        Me.Label41.Text = "Sub Category"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBackOrders
        '
        Me.cmdBackOrders.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdBackOrders.Location = New System.Drawing.Point(624, 370)
        Me.cmdBackOrders.Name = "cmdBackOrders"
        Me.cmdBackOrders.Size = New System.Drawing.Size(87, 31)
        Me.cmdBackOrders.TabIndex = 19
        Me.cmdBackOrders.Text = "&View Orders"
        Me.cmdBackOrders.UseVisualStyleBackColor = False
        '
        'lblBackOrder
        '
        Me.lblBackOrder.BackColor = System.Drawing.Color.White
        Me.lblBackOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBackOrder.Location = New System.Drawing.Point(522, 374)
        Me.lblBackOrder.Name = "lblBackOrder"
        Me.lblBackOrder.Size = New System.Drawing.Size(100, 23)
        Me.lblBackOrder.TabIndex = 24
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(400, 373)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(90, 24)
        Me.Label40.TabIndex = 118
        Me.Label40.Text = "Back Order"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCurrentStock
        '
        Me.lblCurrentStock.BackColor = System.Drawing.Color.White
        Me.lblCurrentStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentStock.Location = New System.Drawing.Point(522, 336)
        Me.lblCurrentStock.Name = "lblCurrentStock"
        Me.lblCurrentStock.Size = New System.Drawing.Size(100, 23)
        Me.lblCurrentStock.TabIndex = 23
        '
        'cmdUpdateStock
        '
        Me.cmdUpdateStock.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdUpdateStock.Location = New System.Drawing.Point(624, 327)
        Me.cmdUpdateStock.Name = "cmdUpdateStock"
        Me.cmdUpdateStock.Size = New System.Drawing.Size(87, 38)
        Me.cmdUpdateStock.TabIndex = 18
        Me.cmdUpdateStock.Text = "&Update Stock"
        Me.cmdUpdateStock.UseVisualStyleBackColor = False
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(400, 335)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(90, 24)
        Me.Label38.TabIndex = 115
        Me.Label38.Text = "Current Stock"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkHasExpiry
        '
        Me.chkHasExpiry.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.chkHasExpiry.Location = New System.Drawing.Point(696, 134)
        Me.chkHasExpiry.Name = "chkHasExpiry"
        Me.chkHasExpiry.Size = New System.Drawing.Size(15, 24)
        Me.chkHasExpiry.TabIndex = 16
        Me.chkHasExpiry.UseVisualStyleBackColor = False
        Me.chkHasExpiry.Visible = False
        '
        'cmdCategory2
        '
        Me.cmdCategory2.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdCategory2.Location = New System.Drawing.Point(317, 271)
        Me.cmdCategory2.Name = "cmdCategory2"
        Me.cmdCategory2.Size = New System.Drawing.Size(57, 21)
        Me.cmdCategory2.TabIndex = 111
        Me.cmdCategory2.Text = "&4. New"
        Me.cmdCategory2.UseVisualStyleBackColor = False
        '
        'cmdCategory1
        '
        Me.cmdCategory1.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdCategory1.Location = New System.Drawing.Point(317, 169)
        Me.cmdCategory1.Name = "cmdCategory1"
        Me.cmdCategory1.Size = New System.Drawing.Size(57, 21)
        Me.cmdCategory1.TabIndex = 110
        Me.cmdCategory1.Text = "&1. New"
        Me.cmdCategory1.UseVisualStyleBackColor = False
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(208, 380)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(25, 21)
        Me.Label35.TabIndex = 109
        Me.Label35.Text = "Kgs"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDimension
        '
        Me.txtDimension.BackColor = System.Drawing.Color.White
        Me.txtDimension.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDimension.Location = New System.Drawing.Point(522, 46)
        Me.txtDimension.MaxLength = 20
        Me.txtDimension.Name = "txtDimension"
        Me.txtDimension.Size = New System.Drawing.Size(100, 20)
        Me.txtDimension.TabIndex = 13
        Me.txtDimension.Tag = "Dimensions ¬~¬!"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(400, 44)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(87, 24)
        Me.Label34.TabIndex = 107
        Me.Label34.Text = "Dimensions"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWeight
        '
        Me.txtWeight.BackColor = System.Drawing.Color.White
        Me.txtWeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWeight.Location = New System.Drawing.Point(118, 380)
        Me.txtWeight.MaxLength = 20
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.Size = New System.Drawing.Size(86, 20)
        Me.txtWeight.TabIndex = 9
        Me.txtWeight.Tag = "Weight ¬~¬!"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(19, 380)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 21)
        Me.Label14.TabIndex = 105
        Me.Label14.Text = "Weight"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVatPercentage
        '
        Me.cmbVatPercentage.BackColor = System.Drawing.Color.MintCream
        Me.cmbVatPercentage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVatPercentage.Location = New System.Drawing.Point(118, 307)
        Me.cmbVatPercentage.Name = "cmbVatPercentage"
        Me.cmbVatPercentage.Size = New System.Drawing.Size(86, 21)
        Me.cmbVatPercentage.TabIndex = 7
        Me.cmbVatPercentage.Tag = "VAT Percentage ¬~¬!"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label33.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label33.Location = New System.Drawing.Point(19, 305)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(87, 24)
        Me.Label33.TabIndex = 104
        Me.Label33.Text = "VAT Percentage"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Button3.Location = New System.Drawing.Point(317, 344)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(57, 21)
        Me.Button3.TabIndex = 102
        Me.Button3.Text = "&5. New"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'chkNottobeReordered
        '
        Me.chkNottobeReordered.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkNottobeReordered.Location = New System.Drawing.Point(522, 76)
        Me.chkNottobeReordered.Name = "chkNottobeReordered"
        Me.chkNottobeReordered.Size = New System.Drawing.Size(15, 24)
        Me.chkNottobeReordered.TabIndex = 14
        Me.chkNottobeReordered.Tag = "Not to be Reordered ¬~¬!"
        Me.chkNottobeReordered.UseVisualStyleBackColor = False
        '
        'chkNonStockableItem
        '
        Me.chkNonStockableItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkNonStockableItem.Location = New System.Drawing.Point(522, 112)
        Me.chkNonStockableItem.Name = "chkNonStockableItem"
        Me.chkNonStockableItem.Size = New System.Drawing.Size(15, 14)
        Me.chkNonStockableItem.TabIndex = 16
        Me.chkNonStockableItem.Tag = "Non Stockable Item ¬~¬!"
        Me.chkNonStockableItem.UseVisualStyleBackColor = False
        '
        'txtCatalogueDescription
        '
        Me.txtCatalogueDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCatalogueDescription.Location = New System.Drawing.Point(522, 168)
        Me.txtCatalogueDescription.MaxLength = 8000
        Me.txtCatalogueDescription.Multiline = True
        Me.txtCatalogueDescription.Name = "txtCatalogueDescription"
        Me.txtCatalogueDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCatalogueDescription.Size = New System.Drawing.Size(310, 34)
        Me.txtCatalogueDescription.TabIndex = 19
        Me.txtCatalogueDescription.Tag = "Catalogue Description ¬~¬!"
        '
        'cmbUnitOfSale
        '
        Me.cmbUnitOfSale.BackColor = System.Drawing.Color.MintCream
        Me.cmbUnitOfSale.ItemHeight = 13
        Me.cmbUnitOfSale.Location = New System.Drawing.Point(118, 345)
        Me.cmbUnitOfSale.Name = "cmbUnitOfSale"
        Me.cmbUnitOfSale.Size = New System.Drawing.Size(196, 21)
        Me.cmbUnitOfSale.TabIndex = 8
        Me.cmbUnitOfSale.Tag = "Unit Of Sale ¬~¬!"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(400, 107)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(109, 24)
        Me.Label18.TabIndex = 96
        Me.Label18.Text = "Non Stockable Item"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPopUpNotes
        '
        Me.txtPopUpNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPopUpNotes.Location = New System.Drawing.Point(522, 217)
        Me.txtPopUpNotes.MaxLength = 500
        Me.txtPopUpNotes.Multiline = True
        Me.txtPopUpNotes.Name = "txtPopUpNotes"
        Me.txtPopUpNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPopUpNotes.Size = New System.Drawing.Size(310, 38)
        Me.txtPopUpNotes.TabIndex = 20
        Me.txtPopUpNotes.Tag = "Pop Up Notes ¬~¬!"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(400, 222)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(100, 21)
        Me.Label19.TabIndex = 95
        Me.Label19.Text = "Pop Up Notes"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(400, 76)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(102, 24)
        Me.Label20.TabIndex = 94
        Me.Label20.Text = "Not to Re-Ordered"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(19, 343)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(87, 24)
        Me.Label21.TabIndex = 93
        Me.Label21.Text = "Unit Of Sale"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCataloguePageNo
        '
        Me.txtCataloguePageNo.BackColor = System.Drawing.Color.White
        Me.txtCataloguePageNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCataloguePageNo.Location = New System.Drawing.Point(522, 136)
        Me.txtCataloguePageNo.MaxLength = 20
        Me.txtCataloguePageNo.Name = "txtCataloguePageNo"
        Me.txtCataloguePageNo.Size = New System.Drawing.Size(100, 20)
        Me.txtCataloguePageNo.TabIndex = 18
        Me.txtCataloguePageNo.Tag = "Catalogue Page No. ¬~¬!"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(400, 168)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(122, 24)
        Me.Label22.TabIndex = 92
        Me.Label22.Text = "Catalogue Description"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(400, 135)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(118, 23)
        Me.Label23.TabIndex = 91
        Me.Label23.Text = "Catalogue Page No."
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCategoryLevel2
        '
        Me.cmbCategoryLevel2.BackColor = System.Drawing.Color.MintCream
        Me.cmbCategoryLevel2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel2.ItemHeight = 13
        Me.cmbCategoryLevel2.Location = New System.Drawing.Point(118, 271)
        Me.cmbCategoryLevel2.Name = "cmbCategoryLevel2"
        Me.cmbCategoryLevel2.Size = New System.Drawing.Size(196, 21)
        Me.cmbCategoryLevel2.TabIndex = 6
        Me.cmbCategoryLevel2.Tag = "Category Level 2 ¬~¬!"
        '
        'cmbCategoryLevel1
        '
        Me.cmbCategoryLevel1.BackColor = System.Drawing.Color.MintCream
        Me.cmbCategoryLevel1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel1.ItemHeight = 13
        Me.cmbCategoryLevel1.Location = New System.Drawing.Point(118, 169)
        Me.cmbCategoryLevel1.Name = "cmbCategoryLevel1"
        Me.cmbCategoryLevel1.Size = New System.Drawing.Size(196, 21)
        Me.cmbCategoryLevel1.TabIndex = 3
        Me.cmbCategoryLevel1.Tag = "Category Level 1 ¬~¬!"
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.MintCream
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.Location = New System.Drawing.Point(118, 79)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDescription.Size = New System.Drawing.Size(233, 77)
        Me.txtDescription.TabIndex = 2
        Me.txtDescription.Tag = "Product Description ¬~¬!"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(400, 299)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(90, 24)
        Me.Label24.TabIndex = 84
        Me.Label24.Text = "Min. Level"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(400, 263)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(90, 24)
        Me.Label25.TabIndex = 83
        Me.Label25.Text = "Max. Level"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCentralProductCode
        '
        Me.txtCentralProductCode.BackColor = System.Drawing.Color.MintCream
        Me.txtCentralProductCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCentralProductCode.Location = New System.Drawing.Point(118, 11)
        Me.txtCentralProductCode.MaxLength = 20
        Me.txtCentralProductCode.Name = "txtCentralProductCode"
        Me.txtCentralProductCode.Size = New System.Drawing.Size(100, 20)
        Me.txtCentralProductCode.TabIndex = 0
        Me.txtCentralProductCode.Tag = "Central Code ¬~¬!"
        '
        'txtReorderLevel
        '
        Me.txtReorderLevel.BackColor = System.Drawing.Color.MintCream
        Me.txtReorderLevel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReorderLevel.Location = New System.Drawing.Point(523, 301)
        Me.txtReorderLevel.MaxLength = 20
        Me.txtReorderLevel.Name = "txtReorderLevel"
        Me.txtReorderLevel.Size = New System.Drawing.Size(100, 20)
        Me.txtReorderLevel.TabIndex = 22
        Me.txtReorderLevel.Tag = "Re-Order Level ¬~¬!"
        '
        'txtMaxLevel
        '
        Me.txtMaxLevel.BackColor = System.Drawing.Color.MintCream
        Me.txtMaxLevel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaxLevel.Location = New System.Drawing.Point(522, 265)
        Me.txtMaxLevel.MaxLength = 20
        Me.txtMaxLevel.Name = "txtMaxLevel"
        Me.txtMaxLevel.Size = New System.Drawing.Size(100, 20)
        Me.txtMaxLevel.TabIndex = 21
        Me.txtMaxLevel.Tag = "Max Level ¬~¬!"
        '
        'txtProductName
        '
        Me.txtProductName.BackColor = System.Drawing.Color.MintCream
        Me.txtProductName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProductName.Location = New System.Drawing.Point(118, 46)
        Me.txtProductName.MaxLength = 50
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.Size = New System.Drawing.Size(192, 20)
        Me.txtProductName.TabIndex = 1
        Me.txtProductName.Tag = "Product Name ¬~¬!"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(19, 269)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(87, 24)
        Me.Label28.TabIndex = 80
        Me.Label28.Text = "Brand"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(19, 169)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(87, 24)
        Me.Label29.TabIndex = 79
        Me.Label29.Text = "Category"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(19, 79)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(87, 24)
        Me.Label30.TabIndex = 78
        Me.Label30.Text = "Description"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(19, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(87, 24)
        Me.Label31.TabIndex = 77
        Me.Label31.Text = "Name"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(19, 9)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(87, 24)
        Me.Label32.TabIndex = 75
        Me.Label32.Text = "Product Code"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCategoryLevel3
        '
        Me.cmbCategoryLevel3.BackColor = System.Drawing.Color.White
        Me.cmbCategoryLevel3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel3.ItemHeight = 13
        Me.cmbCategoryLevel3.Location = New System.Drawing.Point(118, 239)
        Me.cmbCategoryLevel3.Name = "cmbCategoryLevel3"
        Me.cmbCategoryLevel3.Size = New System.Drawing.Size(196, 21)
        Me.cmbCategoryLevel3.TabIndex = 5
        Me.cmbCategoryLevel3.Tag = "Category Level 3 ¬~¬!"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.lblAvgCostPrice)
        Me.TabPage2.Controls.Add(Me.txtAvgCostPrice)
        Me.TabPage2.Controls.Add(Me.chkBrPrice)
        Me.TabPage2.Controls.Add(Me.cmdSample)
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.TabPage2.Controls.Add(Me.txtCostPriceIncVAT)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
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
        Me.TabPage2.Size = New System.Drawing.Size(892, 454)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Pricing && BarCodes (F2)"
        '
        'lblAvgCostPrice
        '
        Me.lblAvgCostPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblAvgCostPrice.Location = New System.Drawing.Point(287, 165)
        Me.lblAvgCostPrice.Name = "lblAvgCostPrice"
        Me.lblAvgCostPrice.Size = New System.Drawing.Size(105, 24)
        Me.lblAvgCostPrice.TabIndex = 132
        Me.lblAvgCostPrice.Text = "Average Cost Price"
        Me.lblAvgCostPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAvgCostPrice
        '
        Me.txtAvgCostPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAvgCostPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAvgCostPrice.Location = New System.Drawing.Point(398, 167)
        Me.txtAvgCostPrice.MaxLength = 20
        Me.txtAvgCostPrice.Name = "txtAvgCostPrice"
        Me.txtAvgCostPrice.ReadOnly = True
        Me.txtAvgCostPrice.Size = New System.Drawing.Size(75, 20)
        Me.txtAvgCostPrice.TabIndex = 131
        Me.txtAvgCostPrice.Tag = "Cost Price Per Unit ¬~¬!"
        Me.txtAvgCostPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkBrPrice
        '
        Me.chkBrPrice.Location = New System.Drawing.Point(489, 292)
        Me.chkBrPrice.Name = "chkBrPrice"
        Me.chkBrPrice.Size = New System.Drawing.Size(172, 24)
        Me.chkBrPrice.TabIndex = 130
        Me.chkBrPrice.Text = "Same Price For All Branches"
        '
        'cmdSample
        '
        Me.cmdSample.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdSample.Location = New System.Drawing.Point(667, 298)
        Me.cmdSample.Name = "cmdSample"
        Me.cmdSample.Size = New System.Drawing.Size(117, 84)
        Me.cmdSample.TabIndex = 129
        Me.cmdSample.Text = "SAMPLE"
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label50.Location = New System.Drawing.Point(696, 165)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(60, 27)
        Me.Label50.TabIndex = 128
        Me.Label50.Text = "Cost Price Inc VAT"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCostPriceIncVAT
        '
        Me.txtCostPriceIncVAT.BackColor = System.Drawing.Color.MintCream
        Me.txtCostPriceIncVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostPriceIncVAT.Location = New System.Drawing.Point(762, 167)
        Me.txtCostPriceIncVAT.MaxLength = 20
        Me.txtCostPriceIncVAT.Name = "txtCostPriceIncVAT"
        Me.txtCostPriceIncVAT.ReadOnly = True
        Me.txtCostPriceIncVAT.Size = New System.Drawing.Size(75, 20)
        Me.txtCostPriceIncVAT.TabIndex = 127
        Me.txtCostPriceIncVAT.Tag = ""
        Me.txtCostPriceIncVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(728, 416)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(96, 34)
        Me.Button5.TabIndex = 126
        Me.Button5.Text = "C&lear Image"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.grdCustomerTypes)
        Me.GroupBox8.Location = New System.Drawing.Point(1, 305)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(380, 115)
        Me.GroupBox8.TabIndex = 125
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Customer Type Pricing"
        '
        'grdCustomerTypes
        '
        Me.grdCustomerTypes.BackColor = System.Drawing.SystemColors.Window
        Me.grdCustomerTypes.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.[Single]
        Me.grdCustomerTypes.ColumnInfo = resources.GetString("grdCustomerTypes.ColumnInfo")
        Me.grdCustomerTypes.ExtendLastCol = True
        Me.grdCustomerTypes.ForeColor = System.Drawing.Color.Black
        Me.grdCustomerTypes.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdCustomerTypes.Location = New System.Drawing.Point(7, 20)
        Me.grdCustomerTypes.Name = "grdCustomerTypes"
        Me.grdCustomerTypes.Size = New System.Drawing.Size(362, 92)
        Me.grdCustomerTypes.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdCustomerTypes.Styles"))
        Me.grdCustomerTypes.TabIndex = 87
        '
        'cmdSelectImage
        '
        Me.cmdSelectImage.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdSelectImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSelectImage.Location = New System.Drawing.Point(621, 416)
        Me.cmdSelectImage.Name = "cmdSelectImage"
        Me.cmdSelectImage.Size = New System.Drawing.Size(96, 34)
        Me.cmdSelectImage.TabIndex = 124
        Me.cmdSelectImage.Text = "Select I&mage"
        Me.cmdSelectImage.UseVisualStyleBackColor = False
        '
        'lblImagePath
        '
        Me.lblImagePath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblImagePath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblImagePath.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblImagePath.Location = New System.Drawing.Point(594, 383)
        Me.lblImagePath.Name = "lblImagePath"
        Me.lblImagePath.Size = New System.Drawing.Size(244, 26)
        Me.lblImagePath.TabIndex = 90
        Me.lblImagePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label39.Location = New System.Drawing.Point(545, 382)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(45, 30)
        Me.Label39.TabIndex = 89
        Me.Label39.Text = "Select Image:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PicProduct
        '
        Me.PicProduct.Location = New System.Drawing.Point(406, 320)
        Me.PicProduct.Name = "PicProduct"
        Me.PicProduct.Size = New System.Drawing.Size(137, 127)
        Me.PicProduct.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicProduct.TabIndex = 88
        Me.PicProduct.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.grdMultipleProducts)
        Me.GroupBox7.Location = New System.Drawing.Point(1, 185)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(428, 120)
        Me.GroupBox7.TabIndex = 87
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Multiple Products"
        '
        'grdMultipleProducts
        '
        Me.grdMultipleProducts.BackColor = System.Drawing.SystemColors.Window
        Me.grdMultipleProducts.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.[Single]
        Me.grdMultipleProducts.ColumnInfo = resources.GetString("grdMultipleProducts.ColumnInfo")
        Me.grdMultipleProducts.ExtendLastCol = True
        Me.grdMultipleProducts.ForeColor = System.Drawing.Color.Black
        Me.grdMultipleProducts.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdMultipleProducts.Location = New System.Drawing.Point(7, 20)
        Me.grdMultipleProducts.Name = "grdMultipleProducts"
        Me.grdMultipleProducts.Size = New System.Drawing.Size(411, 92)
        Me.grdMultipleProducts.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdMultipleProducts.Styles"))
        Me.grdMultipleProducts.TabIndex = 87
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(507, 165)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(101, 24)
        Me.Label36.TabIndex = 85
        Me.Label36.Text = "Cost Price Per Unit"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCostPrice
        '
        Me.txtCostPrice.BackColor = System.Drawing.Color.MintCream
        Me.txtCostPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostPrice.Location = New System.Drawing.Point(614, 167)
        Me.txtCostPrice.MaxLength = 20
        Me.txtCostPrice.Name = "txtCostPrice"
        Me.txtCostPrice.Size = New System.Drawing.Size(75, 20)
        Me.txtCostPrice.TabIndex = 84
        Me.txtCostPrice.Tag = "Cost Price Per Unit ¬~¬!"
        Me.txtCostPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.grdProductPricing)
        Me.GroupBox5.Location = New System.Drawing.Point(434, 190)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(406, 103)
        Me.GroupBox5.TabIndex = 49
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Product Pricing"
        '
        'grdProductPricing
        '
        Me.grdProductPricing.BackColor = System.Drawing.SystemColors.Window
        Me.grdProductPricing.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.[Single]
        Me.grdProductPricing.ColumnInfo = resources.GetString("grdProductPricing.ColumnInfo")
        Me.grdProductPricing.ExtendLastCol = True
        Me.grdProductPricing.ForeColor = System.Drawing.Color.Black
        Me.grdProductPricing.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdProductPricing.Location = New System.Drawing.Point(3, 21)
        Me.grdProductPricing.Name = "grdProductPricing"
        Me.grdProductPricing.Size = New System.Drawing.Size(396, 75)
        Me.grdProductPricing.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdProductPricing.Styles"))
        Me.grdProductPricing.TabIndex = 19
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cmbSupplier)
        Me.GroupBox6.Controls.Add(Me.Button4)
        Me.GroupBox6.Controls.Add(Me.cmdGenerateBarCode)
        Me.GroupBox6.Controls.Add(Me.grdSupplierCodes)
        Me.GroupBox6.Location = New System.Drawing.Point(1, 10)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(838, 153)
        Me.GroupBox6.TabIndex = 48
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Supplier Codes"
        '
        'cmbSupplier
        '
        Me.cmbSupplier.BackColor = System.Drawing.Color.MintCream
        Me.cmbSupplier.ItemHeight = 13
        Me.cmbSupplier.Location = New System.Drawing.Point(272, 120)
        Me.cmbSupplier.Name = "cmbSupplier"
        Me.cmbSupplier.Size = New System.Drawing.Size(196, 21)
        Me.cmbSupplier.TabIndex = 124
        Me.cmbSupplier.Tag = ""
        Me.cmbSupplier.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(113, 112)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(104, 38)
        Me.Button4.TabIndex = 123
        Me.Button4.Text = "&New Supplier"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'cmdGenerateBarCode
        '
        Me.cmdGenerateBarCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdGenerateBarCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGenerateBarCode.Location = New System.Drawing.Point(8, 112)
        Me.cmdGenerateBarCode.Name = "cmdGenerateBarCode"
        Me.cmdGenerateBarCode.Size = New System.Drawing.Size(104, 38)
        Me.cmdGenerateBarCode.TabIndex = 122
        Me.cmdGenerateBarCode.Text = "&Generate Bar Code"
        Me.cmdGenerateBarCode.UseVisualStyleBackColor = False
        '
        'grdSupplierCodes
        '
        Me.grdSupplierCodes.BackColor = System.Drawing.SystemColors.Window
        Me.grdSupplierCodes.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.[Single]
        Me.grdSupplierCodes.ColumnInfo = "3,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:39;Caption:""Sr.No"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:123;Caption:""Bar Code"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.grdSupplierCodes.ExtendLastCol = True
        Me.grdSupplierCodes.ForeColor = System.Drawing.Color.Black
        Me.grdSupplierCodes.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdSupplierCodes.Location = New System.Drawing.Point(0, 16)
        Me.grdSupplierCodes.Name = "grdSupplierCodes"
        Me.grdSupplierCodes.Size = New System.Drawing.Size(832, 88)
        Me.grdSupplierCodes.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdSupplierCodes.Styles"))
        Me.grdSupplierCodes.TabIndex = 18
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.gpBranchwisePricing)
        Me.TabPage3.Controls.Add(Me.gpMaxLevel)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(892, 454)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Branch Product Details (F3)"
        '
        'gpBranchwisePricing
        '
        Me.gpBranchwisePricing.Controls.Add(Me.grdBranchwisePricing)
        Me.gpBranchwisePricing.Location = New System.Drawing.Point(48, 167)
        Me.gpBranchwisePricing.Name = "gpBranchwisePricing"
        Me.gpBranchwisePricing.Size = New System.Drawing.Size(660, 280)
        Me.gpBranchwisePricing.TabIndex = 22
        Me.gpBranchwisePricing.TabStop = False
        Me.gpBranchwisePricing.Text = "Product Pricing"
        '
        'grdBranchwisePricing
        '
        Me.grdBranchwisePricing.BackColor = System.Drawing.SystemColors.Window
        Me.grdBranchwisePricing.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.[Single]
        Me.grdBranchwisePricing.ColumnInfo = resources.GetString("grdBranchwisePricing.ColumnInfo")
        Me.grdBranchwisePricing.ExtendLastCol = True
        Me.grdBranchwisePricing.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdBranchwisePricing.Location = New System.Drawing.Point(5, 15)
        Me.grdBranchwisePricing.Name = "grdBranchwisePricing"
        Me.grdBranchwisePricing.Size = New System.Drawing.Size(651, 255)
        Me.grdBranchwisePricing.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdBranchwisePricing.Styles"))
        Me.grdBranchwisePricing.TabIndex = 20
        '
        'gpMaxLevel
        '
        Me.gpMaxLevel.Controls.Add(Me.grdProductMaxLevel)
        Me.gpMaxLevel.Location = New System.Drawing.Point(201, 18)
        Me.gpMaxLevel.Name = "gpMaxLevel"
        Me.gpMaxLevel.Size = New System.Drawing.Size(421, 148)
        Me.gpMaxLevel.TabIndex = 21
        Me.gpMaxLevel.TabStop = False
        Me.gpMaxLevel.Text = "Product Min /Re Order Level"
        '
        'grdProductMaxLevel
        '
        Me.grdProductMaxLevel.BackColor = System.Drawing.SystemColors.Window
        Me.grdProductMaxLevel.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.[Single]
        Me.grdProductMaxLevel.ColumnInfo = resources.GetString("grdProductMaxLevel.ColumnInfo")
        Me.grdProductMaxLevel.ExtendLastCol = True
        Me.grdProductMaxLevel.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdProductMaxLevel.Location = New System.Drawing.Point(5, 14)
        Me.grdProductMaxLevel.Name = "grdProductMaxLevel"
        Me.grdProductMaxLevel.Size = New System.Drawing.Size(409, 128)
        Me.grdProductMaxLevel.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdProductMaxLevel.Styles"))
        Me.grdProductMaxLevel.TabIndex = 19
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cmdAddMultiPricePromotion)
        Me.Panel2.Controls.Add(Me.cmdAddtoQueue)
        Me.Panel2.Controls.Add(Me.cmdImport)
        Me.Panel2.Controls.Add(Me.Label45)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.lblModifiedDateTime)
        Me.Panel2.Controls.Add(Me.lblCreatedDateTime)
        Me.Panel2.Controls.Add(Me.cmdCategory4)
        Me.Panel2.Controls.Add(Me.cmdCategory3)
        Me.Panel2.Controls.Add(Me.cmbCategoryLevel4)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Location = New System.Drawing.Point(-2, 511)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(850, 62)
        Me.Panel2.TabIndex = 29
        '
        'cmdAddMultiPricePromotion
        '
        Me.cmdAddMultiPricePromotion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddMultiPricePromotion.Location = New System.Drawing.Point(515, 3)
        Me.cmdAddMultiPricePromotion.Name = "cmdAddMultiPricePromotion"
        Me.cmdAddMultiPricePromotion.Size = New System.Drawing.Size(108, 56)
        Me.cmdAddMultiPricePromotion.TabIndex = 126
        Me.cmdAddMultiPricePromotion.Text = "&Add Multi Price Promotion"
        '
        'cmdAddtoQueue
        '
        Me.cmdAddtoQueue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddtoQueue.Location = New System.Drawing.Point(623, 3)
        Me.cmdAddtoQueue.Name = "cmdAddtoQueue"
        Me.cmdAddtoQueue.Size = New System.Drawing.Size(108, 56)
        Me.cmdAddtoQueue.TabIndex = 125
        Me.cmdAddtoQueue.Text = "&Add to Print Queue"
        '
        'cmdImport
        '
        Me.cmdImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.Location = New System.Drawing.Point(733, 3)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(108, 56)
        Me.cmdImport.TabIndex = 124
        Me.cmdImport.Text = "&Import"
        Me.cmdImport.Visible = False
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(276, 30)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(66, 24)
        Me.Label45.TabIndex = 123
        Me.Label45.Text = "Modified At:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Location = New System.Drawing.Point(276, 5)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(66, 24)
        Me.Label46.TabIndex = 122
        Me.Label46.Text = "Created At:"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblModifiedDateTime
        '
        Me.lblModifiedDateTime.BackColor = System.Drawing.Color.Transparent
        Me.lblModifiedDateTime.Location = New System.Drawing.Point(343, 31)
        Me.lblModifiedDateTime.Name = "lblModifiedDateTime"
        Me.lblModifiedDateTime.Size = New System.Drawing.Size(148, 24)
        Me.lblModifiedDateTime.TabIndex = 121
        Me.lblModifiedDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCreatedDateTime
        '
        Me.lblCreatedDateTime.BackColor = System.Drawing.Color.Transparent
        Me.lblCreatedDateTime.Location = New System.Drawing.Point(343, 5)
        Me.lblCreatedDateTime.Name = "lblCreatedDateTime"
        Me.lblCreatedDateTime.Size = New System.Drawing.Size(148, 24)
        Me.lblCreatedDateTime.TabIndex = 120
        Me.lblCreatedDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCategory4
        '
        Me.cmdCategory4.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.cmdCategory4.Location = New System.Drawing.Point(697, 37)
        Me.cmdCategory4.Name = "cmdCategory4"
        Me.cmdCategory4.Size = New System.Drawing.Size(57, 21)
        Me.cmdCategory4.TabIndex = 119
        Me.cmdCategory4.Text = "&New"
        Me.cmdCategory4.UseVisualStyleBackColor = False
        Me.cmdCategory4.Visible = False
        '
        'cmdCategory3
        '
        Me.cmdCategory3.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.cmdCategory3.Location = New System.Drawing.Point(697, 1)
        Me.cmdCategory3.Name = "cmdCategory3"
        Me.cmdCategory3.Size = New System.Drawing.Size(57, 21)
        Me.cmdCategory3.TabIndex = 118
        Me.cmdCategory3.Text = "&New"
        Me.cmdCategory3.UseVisualStyleBackColor = False
        Me.cmdCategory3.Visible = False
        '
        'cmbCategoryLevel4
        '
        Me.cmbCategoryLevel4.BackColor = System.Drawing.Color.White
        Me.cmbCategoryLevel4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel4.ItemHeight = 13
        Me.cmbCategoryLevel4.Location = New System.Drawing.Point(647, 38)
        Me.cmbCategoryLevel4.Name = "cmbCategoryLevel4"
        Me.cmbCategoryLevel4.Size = New System.Drawing.Size(46, 21)
        Me.cmbCategoryLevel4.TabIndex = 115
        Me.cmbCategoryLevel4.Tag = "Category Level 4 ¬~¬!"
        Me.cmbCategoryLevel4.Visible = False
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(703, 37)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(87, 24)
        Me.Label26.TabIndex = 117
        Me.Label26.Text = "Category Level4"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label26.Visible = False
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(702, 13)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(87, 24)
        Me.Label27.TabIndex = 116
        Me.Label27.Text = "Category Level3"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label27.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(13, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 56)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "&Close"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(121, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(108, 56)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "&Save"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel3.Controls.Add(Me.lblCaption)
        Me.Panel3.Location = New System.Drawing.Point(1, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(872, 30)
        Me.Panel3.TabIndex = 31
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(8, 5)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(216, 22)
        Me.lblCaption.TabIndex = 4
        Me.lblCaption.Text = "Products"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmProducts
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(847, 573)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TabProducts)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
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
        Me.GroupBox4.PerformLayout()
        Me.grpOrdering.ResumeLayout(False)
        Me.pnlWeighingScale.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.grdCustomerTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.grdMultipleProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.grdProductPricing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.grdSupplierCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.gpBranchwisePricing.ResumeLayout(False)
        CType(Me.grdBranchwisePricing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpMaxLevel.ResumeLayout(False)
        CType(Me.grdProductMaxLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
