Partial Class frmPurchaseOrderincSuggested
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPurchaseOrderincSuggested))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtOrderFor = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.rdSalesPeriodDays = New System.Windows.Forms.RadioButton
        Me.rdSalesPeriodWeeks = New System.Windows.Forms.RadioButton
        Me.txtSalesPeriod = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblOrderDateCaption = New System.Windows.Forms.Label
        Me.lblOrderRefCaption = New System.Windows.Forms.Label
        Me.lblOrderStatus = New System.Windows.Forms.Label
        Me.lblOrderRef = New System.Windows.Forms.Label
        Me.lblOrderDate = New System.Windows.Forms.Label
        Me.lblOrderStatusCaption = New System.Windows.Forms.Label
        Me.cmdGetAllProducts = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmdGetReorderProducts = New System.Windows.Forms.Button
        Me.cmdSelectSupplier = New System.Windows.Forms.Button
        Me.dtpDeliveryDate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbSupplierList = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.grdPurchaseOrderList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.chkScanpal = New System.Windows.Forms.CheckBox
        Me.cmdDeletequeuefromPDA = New System.Windows.Forms.Button
        Me.cmdImportfromPDA = New System.Windows.Forms.Button
        Me.cmdAddProduct = New System.Windows.Forms.Button
        Me.cmdUpdatePrices = New System.Windows.Forms.Button
        Me.lblBranchLinesText = New System.Windows.Forms.Label
        Me.cmdSelectProduct = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.chkShowProductsSummary = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblOrderValue = New System.Windows.Forms.Label
        Me.grdIndividualBranches = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.lblNewUOSTotal = New System.Windows.Forms.Label
        Me.lblTotalUOSBranchSummary = New System.Windows.Forms.Label
        Me.lblActualUOSTotal = New System.Windows.Forms.Label
        Me.lblTotalIncVAT = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblVATTotal = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblLastPurchasedSupplier_PurchaseDate = New System.Windows.Forms.Label
        Me.lblLastPurchasedSupplier_CostPrice = New System.Windows.Forms.Label
        Me.lblLastPurchasedSupplier_LastOrderQuantity = New System.Windows.Forms.Label
        Me.lblLastSupplier = New System.Windows.Forms.Label
        Me.lblCurrentSupplier = New System.Windows.Forms.Label
        Me.cmdViewBackOrders = New System.Windows.Forms.Button
        Me.cmdViewCurrentStock = New System.Windows.Forms.Button
        Me.lblTotal4Weeks = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblSalesWeek4 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblSalesWeek3 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblSalesWeek2 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblSalesWeek1 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblBackOrder = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblCurrentStock = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblSelectedSupplier_PurchasedDate = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblSelectedSupplier_CostPrice = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblSelectedSupplier_LastOrderQuantity = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblCaseQty = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblProductDescription = New System.Windows.Forms.Label
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.txtSupplierRef = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.grdMissingProducts = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdDeletefromqueue = New System.Windows.Forms.Button
        Me.pnlMissingBarcodes = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.txtMissingBarcodes = New System.Windows.Forms.TextBox
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grdPurchaseOrderList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.grdIndividualBranches, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdMissingProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMissingBarcodes.SuspendLayout()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.cmdGetAllProducts)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.cmdGetReorderProducts)
        Me.GroupBox1.Controls.Add(Me.cmdSelectSupplier)
        Me.GroupBox1.Controls.Add(Me.dtpDeliveryDate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbSupplierList)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1012, 147)
        Me.GroupBox1.TabIndex = 138
        Me.GroupBox1.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.txtOrderFor)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.rdSalesPeriodDays)
        Me.GroupBox3.Controls.Add(Me.rdSalesPeriodWeeks)
        Me.GroupBox3.Controls.Add(Me.txtSalesPeriod)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Location = New System.Drawing.Point(554, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(445, 85)
        Me.GroupBox3.TabIndex = 44
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Suggested Order"
        '
        'Label25
        '
        Me.Label25.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label25.Location = New System.Drawing.Point(206, 50)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(82, 24)
        Me.Label25.TabIndex = 32
        Me.Label25.Text = "Days:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOrderFor
        '
        Me.txtOrderFor.Location = New System.Drawing.Point(101, 53)
        Me.txtOrderFor.Name = "txtOrderFor"
        Me.txtOrderFor.Size = New System.Drawing.Size(90, 20)
        Me.txtOrderFor.TabIndex = 31
        Me.txtOrderFor.Text = "7"
        '
        'Label23
        '
        Me.Label23.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label23.Location = New System.Drawing.Point(14, 51)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(82, 24)
        Me.Label23.TabIndex = 30
        Me.Label23.Text = "Order For:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdSalesPeriodDays
        '
        Me.rdSalesPeriodDays.Location = New System.Drawing.Point(305, 17)
        Me.rdSalesPeriodDays.Name = "rdSalesPeriodDays"
        Me.rdSalesPeriodDays.Size = New System.Drawing.Size(85, 25)
        Me.rdSalesPeriodDays.TabIndex = 29
        Me.rdSalesPeriodDays.Text = "Days"
        '
        'rdSalesPeriodWeeks
        '
        Me.rdSalesPeriodWeeks.Checked = True
        Me.rdSalesPeriodWeeks.Location = New System.Drawing.Point(208, 17)
        Me.rdSalesPeriodWeeks.Name = "rdSalesPeriodWeeks"
        Me.rdSalesPeriodWeeks.Size = New System.Drawing.Size(85, 25)
        Me.rdSalesPeriodWeeks.TabIndex = 28
        Me.rdSalesPeriodWeeks.TabStop = True
        Me.rdSalesPeriodWeeks.Text = "Weeks"
        '
        'txtSalesPeriod
        '
        Me.txtSalesPeriod.Location = New System.Drawing.Point(101, 20)
        Me.txtSalesPeriod.Name = "txtSalesPeriod"
        Me.txtSalesPeriod.Size = New System.Drawing.Size(90, 20)
        Me.txtSalesPeriod.TabIndex = 27
        Me.txtSalesPeriod.Text = "1"
        '
        'Label21
        '
        Me.Label21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label21.Location = New System.Drawing.Point(13, 18)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 24)
        Me.Label21.TabIndex = 26
        Me.Label21.Text = "Sales Period:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblOrderDateCaption)
        Me.Panel1.Controls.Add(Me.lblOrderRefCaption)
        Me.Panel1.Controls.Add(Me.lblOrderStatus)
        Me.Panel1.Controls.Add(Me.lblOrderRef)
        Me.Panel1.Controls.Add(Me.lblOrderDate)
        Me.Panel1.Controls.Add(Me.lblOrderStatusCaption)
        Me.Panel1.Location = New System.Drawing.Point(554, 9)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(445, 85)
        Me.Panel1.TabIndex = 43
        '
        'lblOrderDateCaption
        '
        Me.lblOrderDateCaption.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOrderDateCaption.Location = New System.Drawing.Point(4, 30)
        Me.lblOrderDateCaption.Name = "lblOrderDateCaption"
        Me.lblOrderDateCaption.Size = New System.Drawing.Size(68, 24)
        Me.lblOrderDateCaption.TabIndex = 26
        Me.lblOrderDateCaption.Text = "Order Date"
        Me.lblOrderDateCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrderRefCaption
        '
        Me.lblOrderRefCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOrderRefCaption.Location = New System.Drawing.Point(4, 6)
        Me.lblOrderRefCaption.Name = "lblOrderRefCaption"
        Me.lblOrderRefCaption.Size = New System.Drawing.Size(110, 24)
        Me.lblOrderRefCaption.TabIndex = 25
        Me.lblOrderRefCaption.Text = "Purchase Order Ref:"
        Me.lblOrderRefCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrderStatus
        '
        Me.lblOrderStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderStatus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOrderStatus.Location = New System.Drawing.Point(121, 55)
        Me.lblOrderStatus.Name = "lblOrderStatus"
        Me.lblOrderStatus.Size = New System.Drawing.Size(317, 24)
        Me.lblOrderStatus.TabIndex = 30
        Me.lblOrderStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrderRef
        '
        Me.lblOrderRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderRef.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOrderRef.Location = New System.Drawing.Point(121, 6)
        Me.lblOrderRef.Name = "lblOrderRef"
        Me.lblOrderRef.Size = New System.Drawing.Size(317, 24)
        Me.lblOrderRef.TabIndex = 28
        Me.lblOrderRef.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrderDate
        '
        Me.lblOrderDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOrderDate.Location = New System.Drawing.Point(121, 30)
        Me.lblOrderDate.Name = "lblOrderDate"
        Me.lblOrderDate.Size = New System.Drawing.Size(317, 24)
        Me.lblOrderDate.TabIndex = 29
        Me.lblOrderDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrderStatusCaption
        '
        Me.lblOrderStatusCaption.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOrderStatusCaption.Location = New System.Drawing.Point(4, 55)
        Me.lblOrderStatusCaption.Name = "lblOrderStatusCaption"
        Me.lblOrderStatusCaption.Size = New System.Drawing.Size(68, 24)
        Me.lblOrderStatusCaption.TabIndex = 27
        Me.lblOrderStatusCaption.Text = "Order Status"
        Me.lblOrderStatusCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdGetAllProducts
        '
        Me.cmdGetAllProducts.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdGetAllProducts.Location = New System.Drawing.Point(345, 114)
        Me.cmdGetAllProducts.Name = "cmdGetAllProducts"
        Me.cmdGetAllProducts.Size = New System.Drawing.Size(109, 30)
        Me.cmdGetAllProducts.TabIndex = 42
        Me.cmdGetAllProducts.Tag = "Suppliers"
        Me.cmdGetAllProducts.Text = "Ge&t All Products"
        Me.cmdGetAllProducts.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.Location = New System.Drawing.Point(540, 118)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(455, 24)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "If case qty is 12,Qty in UOP would be 2 and Qty in UOS should be 24,if you would " & _
            "like to order anything between 13 to 24"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Location = New System.Drawing.Point(765, 91)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(232, 22)
        Me.Label15.TabIndex = 40
        Me.Label15.Text = "Qty in UOS - Total number of selling units"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.Location = New System.Drawing.Point(540, 92)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(213, 22)
        Me.Label14.TabIndex = 39
        Me.Label14.Text = "Qty in UOP - Number of packs/cases"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdGetReorderProducts
        '
        Me.cmdGetReorderProducts.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdGetReorderProducts.Location = New System.Drawing.Point(494, 46)
        Me.cmdGetReorderProducts.Name = "cmdGetReorderProducts"
        Me.cmdGetReorderProducts.Size = New System.Drawing.Size(57, 44)
        Me.cmdGetReorderProducts.TabIndex = 38
        Me.cmdGetReorderProducts.Tag = "Suppliers"
        Me.cmdGetReorderProducts.Text = "G&et Reorder Products"
        Me.cmdGetReorderProducts.UseVisualStyleBackColor = False
        '
        'cmdSelectSupplier
        '
        Me.cmdSelectSupplier.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdSelectSupplier.Location = New System.Drawing.Point(493, 16)
        Me.cmdSelectSupplier.Name = "cmdSelectSupplier"
        Me.cmdSelectSupplier.Size = New System.Drawing.Size(57, 21)
        Me.cmdSelectSupplier.TabIndex = 37
        Me.cmdSelectSupplier.Tag = "Suppliers"
        Me.cmdSelectSupplier.Text = "S&elect"
        Me.cmdSelectSupplier.UseVisualStyleBackColor = False
        '
        'dtpDeliveryDate
        '
        Me.dtpDeliveryDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDeliveryDate.Location = New System.Drawing.Point(125, 120)
        Me.dtpDeliveryDate.Name = "dtpDeliveryDate"
        Me.dtpDeliveryDate.Size = New System.Drawing.Size(150, 20)
        Me.dtpDeliveryDate.TabIndex = 2
        Me.dtpDeliveryDate.Value = New Date(2003, 11, 15, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.Location = New System.Drawing.Point(4, 118)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 24)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Expected Delivery Date"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSupplierList
        '
        Me.cmbSupplierList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSupplierList.Location = New System.Drawing.Point(125, 17)
        Me.cmbSupplierList.Name = "cmbSupplierList"
        Me.cmbSupplierList.Size = New System.Drawing.Size(364, 21)
        Me.cmbSupplierList.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(4, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 24)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Supplier Code:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNotes
        '
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNotes.Location = New System.Drawing.Point(125, 46)
        Me.txtNotes.MaxLength = 500
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(360, 66)
        Me.txtNotes.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label3.Location = New System.Drawing.Point(4, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 24)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Notes"
        '
        'grdPurchaseOrderList
        '
        Me.grdPurchaseOrderList.BackColor = System.Drawing.SystemColors.Window
        Me.grdPurchaseOrderList.ColumnInfo = resources.GetString("grdPurchaseOrderList.ColumnInfo")
        Me.grdPurchaseOrderList.ExtendLastCol = True
        Me.grdPurchaseOrderList.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdPurchaseOrderList.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdPurchaseOrderList.Location = New System.Drawing.Point(-1, 169)
        Me.grdPurchaseOrderList.Name = "grdPurchaseOrderList"
        Me.grdPurchaseOrderList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdPurchaseOrderList.Size = New System.Drawing.Size(1020, 274)
        Me.grdPurchaseOrderList.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdPurchaseOrderList.Styles"))
        Me.grdPurchaseOrderList.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel2.Controls.Add(Me.chkScanpal)
        Me.Panel2.Controls.Add(Me.cmdDeletequeuefromPDA)
        Me.Panel2.Controls.Add(Me.cmdImportfromPDA)
        Me.Panel2.Controls.Add(Me.cmdAddProduct)
        Me.Panel2.Controls.Add(Me.cmdUpdatePrices)
        Me.Panel2.Controls.Add(Me.lblBranchLinesText)
        Me.Panel2.Controls.Add(Me.cmdSelectProduct)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.cmdSave)
        Me.Panel2.Controls.Add(Me.chkShowProductsSummary)
        Me.Panel2.Location = New System.Drawing.Point(-1, 681)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1019, 62)
        Me.Panel2.TabIndex = 140
        '
        'chkScanpal
        '
        Me.chkScanpal.Location = New System.Drawing.Point(518, 17)
        Me.chkScanpal.Name = "chkScanpal"
        Me.chkScanpal.Size = New System.Drawing.Size(82, 31)
        Me.chkScanpal.TabIndex = 147
        Me.chkScanpal.Text = "Scanpal"
        '
        'cmdDeletequeuefromPDA
        '
        Me.cmdDeletequeuefromPDA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeletequeuefromPDA.Location = New System.Drawing.Point(610, 7)
        Me.cmdDeletequeuefromPDA.Name = "cmdDeletequeuefromPDA"
        Me.cmdDeletequeuefromPDA.Size = New System.Drawing.Size(78, 48)
        Me.cmdDeletequeuefromPDA.TabIndex = 146
        Me.cmdDeletequeuefromPDA.Text = "&Delete Queue from PDA"
        '
        'cmdImportfromPDA
        '
        Me.cmdImportfromPDA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImportfromPDA.Location = New System.Drawing.Point(693, 7)
        Me.cmdImportfromPDA.Name = "cmdImportfromPDA"
        Me.cmdImportfromPDA.Size = New System.Drawing.Size(78, 48)
        Me.cmdImportfromPDA.TabIndex = 145
        Me.cmdImportfromPDA.Text = "&Import from PDA"
        '
        'cmdAddProduct
        '
        Me.cmdAddProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddProduct.Location = New System.Drawing.Point(771, 7)
        Me.cmdAddProduct.Name = "cmdAddProduct"
        Me.cmdAddProduct.Size = New System.Drawing.Size(78, 48)
        Me.cmdAddProduct.TabIndex = 144
        Me.cmdAddProduct.Text = "&Add New Product"
        '
        'cmdUpdatePrices
        '
        Me.cmdUpdatePrices.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdatePrices.Location = New System.Drawing.Point(849, 7)
        Me.cmdUpdatePrices.Name = "cmdUpdatePrices"
        Me.cmdUpdatePrices.Size = New System.Drawing.Size(78, 48)
        Me.cmdUpdatePrices.TabIndex = 143
        Me.cmdUpdatePrices.Text = "&Update the Prices"
        '
        'lblBranchLinesText
        '
        Me.lblBranchLinesText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBranchLinesText.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblBranchLinesText.Location = New System.Drawing.Point(248, 18)
        Me.lblBranchLinesText.Name = "lblBranchLinesText"
        Me.lblBranchLinesText.Size = New System.Drawing.Size(149, 24)
        Me.lblBranchLinesText.TabIndex = 142
        Me.lblBranchLinesText.Text = "** Click On Line to see the Individual Branch Purchases"
        Me.lblBranchLinesText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBranchLinesText.Visible = False
        '
        'cmdSelectProduct
        '
        Me.cmdSelectProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelectProduct.Location = New System.Drawing.Point(927, 7)
        Me.cmdSelectProduct.Name = "cmdSelectProduct"
        Me.cmdSelectProduct.Size = New System.Drawing.Size(78, 48)
        Me.cmdSelectProduct.TabIndex = 20
        Me.cmdSelectProduct.Text = "Select Product"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(13, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 48)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "&Close"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(121, 7)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(108, 48)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "&Save"
        '
        'chkShowProductsSummary
        '
        Me.chkShowProductsSummary.Location = New System.Drawing.Point(413, 19)
        Me.chkShowProductsSummary.Name = "chkShowProductsSummary"
        Me.chkShowProductsSummary.Size = New System.Drawing.Size(103, 28)
        Me.chkShowProductsSummary.TabIndex = 170
        Me.chkShowProductsSummary.Text = "Show Products Summary"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.Location = New System.Drawing.Point(704, 449)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 22)
        Me.Label2.TabIndex = 141
        Me.Label2.Text = "Order Value (Exc VAT)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrderValue
        '
        Me.lblOrderValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderValue.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOrderValue.Location = New System.Drawing.Point(840, 449)
        Me.lblOrderValue.Name = "lblOrderValue"
        Me.lblOrderValue.Size = New System.Drawing.Size(96, 22)
        Me.lblOrderValue.TabIndex = 142
        Me.lblOrderValue.Text = "0.00"
        Me.lblOrderValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdIndividualBranches
        '
        Me.grdIndividualBranches.BackColor = System.Drawing.SystemColors.Window
        Me.grdIndividualBranches.ColumnInfo = resources.GetString("grdIndividualBranches.ColumnInfo")
        Me.grdIndividualBranches.ExtendLastCol = True
        Me.grdIndividualBranches.Location = New System.Drawing.Point(-1, 518)
        Me.grdIndividualBranches.Name = "grdIndividualBranches"
        Me.grdIndividualBranches.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdIndividualBranches.Size = New System.Drawing.Size(34, 7)
        Me.grdIndividualBranches.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdIndividualBranches.Styles"))
        Me.grdIndividualBranches.TabIndex = 143
        Me.grdIndividualBranches.Visible = False
        '
        'lblNewUOSTotal
        '
        Me.lblNewUOSTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewUOSTotal.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNewUOSTotal.Location = New System.Drawing.Point(105, 515)
        Me.lblNewUOSTotal.Name = "lblNewUOSTotal"
        Me.lblNewUOSTotal.Size = New System.Drawing.Size(14, 24)
        Me.lblNewUOSTotal.TabIndex = 144
        Me.lblNewUOSTotal.Text = "0"
        Me.lblNewUOSTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNewUOSTotal.Visible = False
        '
        'lblTotalUOSBranchSummary
        '
        Me.lblTotalUOSBranchSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalUOSBranchSummary.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTotalUOSBranchSummary.Location = New System.Drawing.Point(42, 523)
        Me.lblTotalUOSBranchSummary.Name = "lblTotalUOSBranchSummary"
        Me.lblTotalUOSBranchSummary.Size = New System.Drawing.Size(26, 24)
        Me.lblTotalUOSBranchSummary.TabIndex = 145
        Me.lblTotalUOSBranchSummary.Text = "Total UOS Quantities"
        Me.lblTotalUOSBranchSummary.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTotalUOSBranchSummary.Visible = False
        '
        'lblActualUOSTotal
        '
        Me.lblActualUOSTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActualUOSTotal.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblActualUOSTotal.Location = New System.Drawing.Point(73, 518)
        Me.lblActualUOSTotal.Name = "lblActualUOSTotal"
        Me.lblActualUOSTotal.Size = New System.Drawing.Size(18, 24)
        Me.lblActualUOSTotal.TabIndex = 146
        Me.lblActualUOSTotal.Text = "0"
        Me.lblActualUOSTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblActualUOSTotal.Visible = False
        '
        'lblTotalIncVAT
        '
        Me.lblTotalIncVAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalIncVAT.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTotalIncVAT.Location = New System.Drawing.Point(840, 501)
        Me.lblTotalIncVAT.Name = "lblTotalIncVAT"
        Me.lblTotalIncVAT.Size = New System.Drawing.Size(96, 22)
        Me.lblTotalIncVAT.TabIndex = 147
        Me.lblTotalIncVAT.Text = "0.00"
        Me.lblTotalIncVAT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label6.Location = New System.Drawing.Point(704, 474)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(132, 24)
        Me.Label6.TabIndex = 148
        Me.Label6.Text = "VAT Value"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label7.Location = New System.Drawing.Point(704, 501)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(132, 22)
        Me.Label7.TabIndex = 149
        Me.Label7.Text = "Total Order Value"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVATTotal
        '
        Me.lblVATTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVATTotal.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblVATTotal.Location = New System.Drawing.Point(839, 474)
        Me.lblVATTotal.Name = "lblVATTotal"
        Me.lblVATTotal.Size = New System.Drawing.Size(96, 22)
        Me.lblVATTotal.TabIndex = 150
        Me.lblVATTotal.Text = "0.00"
        Me.lblVATTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblLastPurchasedSupplier_PurchaseDate)
        Me.GroupBox2.Controls.Add(Me.lblLastPurchasedSupplier_CostPrice)
        Me.GroupBox2.Controls.Add(Me.lblLastPurchasedSupplier_LastOrderQuantity)
        Me.GroupBox2.Controls.Add(Me.lblLastSupplier)
        Me.GroupBox2.Controls.Add(Me.lblCurrentSupplier)
        Me.GroupBox2.Controls.Add(Me.cmdViewBackOrders)
        Me.GroupBox2.Controls.Add(Me.cmdViewCurrentStock)
        Me.GroupBox2.Controls.Add(Me.lblTotal4Weeks)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.lblSalesWeek4)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.lblSalesWeek3)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.lblSalesWeek2)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.lblSalesWeek1)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.lblBackOrder)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.lblCurrentStock)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.lblSelectedSupplier_PurchasedDate)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.lblSelectedSupplier_CostPrice)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.lblSelectedSupplier_LastOrderQuantity)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(1, 519)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(681, 163)
        Me.GroupBox2.TabIndex = 153
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Product Summary"
        '
        'lblLastPurchasedSupplier_PurchaseDate
        '
        Me.lblLastPurchasedSupplier_PurchaseDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastPurchasedSupplier_PurchaseDate.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLastPurchasedSupplier_PurchaseDate.Location = New System.Drawing.Point(360, 70)
        Me.lblLastPurchasedSupplier_PurchaseDate.Name = "lblLastPurchasedSupplier_PurchaseDate"
        Me.lblLastPurchasedSupplier_PurchaseDate.Size = New System.Drawing.Size(78, 22)
        Me.lblLastPurchasedSupplier_PurchaseDate.TabIndex = 123
        Me.lblLastPurchasedSupplier_PurchaseDate.Text = "0.00"
        Me.lblLastPurchasedSupplier_PurchaseDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastPurchasedSupplier_CostPrice
        '
        Me.lblLastPurchasedSupplier_CostPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastPurchasedSupplier_CostPrice.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLastPurchasedSupplier_CostPrice.Location = New System.Drawing.Point(280, 70)
        Me.lblLastPurchasedSupplier_CostPrice.Name = "lblLastPurchasedSupplier_CostPrice"
        Me.lblLastPurchasedSupplier_CostPrice.Size = New System.Drawing.Size(69, 22)
        Me.lblLastPurchasedSupplier_CostPrice.TabIndex = 122
        Me.lblLastPurchasedSupplier_CostPrice.Text = "0.00"
        Me.lblLastPurchasedSupplier_CostPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastPurchasedSupplier_LastOrderQuantity
        '
        Me.lblLastPurchasedSupplier_LastOrderQuantity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastPurchasedSupplier_LastOrderQuantity.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLastPurchasedSupplier_LastOrderQuantity.Location = New System.Drawing.Point(184, 70)
        Me.lblLastPurchasedSupplier_LastOrderQuantity.Name = "lblLastPurchasedSupplier_LastOrderQuantity"
        Me.lblLastPurchasedSupplier_LastOrderQuantity.Size = New System.Drawing.Size(90, 22)
        Me.lblLastPurchasedSupplier_LastOrderQuantity.TabIndex = 121
        Me.lblLastPurchasedSupplier_LastOrderQuantity.Text = "0.00"
        Me.lblLastPurchasedSupplier_LastOrderQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastSupplier
        '
        Me.lblLastSupplier.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastSupplier.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLastSupplier.Location = New System.Drawing.Point(2, 65)
        Me.lblLastSupplier.Name = "lblLastSupplier"
        Me.lblLastSupplier.Size = New System.Drawing.Size(171, 37)
        Me.lblLastSupplier.TabIndex = 120
        Me.lblLastSupplier.Text = "Last Purchased From"
        Me.lblLastSupplier.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCurrentSupplier
        '
        Me.lblCurrentSupplier.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentSupplier.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCurrentSupplier.Location = New System.Drawing.Point(2, 32)
        Me.lblCurrentSupplier.Name = "lblCurrentSupplier"
        Me.lblCurrentSupplier.Size = New System.Drawing.Size(171, 32)
        Me.lblCurrentSupplier.TabIndex = 119
        Me.lblCurrentSupplier.Text = "Selected Supplier"
        Me.lblCurrentSupplier.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdViewBackOrders
        '
        Me.cmdViewBackOrders.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdViewBackOrders.Location = New System.Drawing.Point(204, 136)
        Me.cmdViewBackOrders.Name = "cmdViewBackOrders"
        Me.cmdViewBackOrders.Size = New System.Drawing.Size(74, 24)
        Me.cmdViewBackOrders.TabIndex = 118
        Me.cmdViewBackOrders.Text = "View Orders"
        Me.cmdViewBackOrders.UseVisualStyleBackColor = False
        '
        'cmdViewCurrentStock
        '
        Me.cmdViewCurrentStock.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdViewCurrentStock.Location = New System.Drawing.Point(204, 107)
        Me.cmdViewCurrentStock.Name = "cmdViewCurrentStock"
        Me.cmdViewCurrentStock.Size = New System.Drawing.Size(74, 24)
        Me.cmdViewCurrentStock.TabIndex = 117
        Me.cmdViewCurrentStock.Text = "View Stock"
        Me.cmdViewCurrentStock.UseVisualStyleBackColor = False
        '
        'lblTotal4Weeks
        '
        Me.lblTotal4Weeks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal4Weeks.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTotal4Weeks.Location = New System.Drawing.Point(587, 138)
        Me.lblTotal4Weeks.Name = "lblTotal4Weeks"
        Me.lblTotal4Weeks.Size = New System.Drawing.Size(82, 22)
        Me.lblTotal4Weeks.TabIndex = 36
        Me.lblTotal4Weeks.Text = "0.00"
        Me.lblTotal4Weeks.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label18.Location = New System.Drawing.Point(451, 138)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(132, 22)
        Me.Label18.TabIndex = 35
        Me.Label18.Text = "Total Avg 4 Weeks Sales"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSalesWeek4
        '
        Me.lblSalesWeek4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalesWeek4.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSalesWeek4.Location = New System.Drawing.Point(587, 114)
        Me.lblSalesWeek4.Name = "lblSalesWeek4"
        Me.lblSalesWeek4.Size = New System.Drawing.Size(82, 22)
        Me.lblSalesWeek4.TabIndex = 34
        Me.lblSalesWeek4.Text = "0.00"
        Me.lblSalesWeek4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label20.Location = New System.Drawing.Point(451, 114)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(113, 22)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "Avg Sales Week 4"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSalesWeek3
        '
        Me.lblSalesWeek3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalesWeek3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSalesWeek3.Location = New System.Drawing.Point(587, 82)
        Me.lblSalesWeek3.Name = "lblSalesWeek3"
        Me.lblSalesWeek3.Size = New System.Drawing.Size(82, 22)
        Me.lblSalesWeek3.TabIndex = 32
        Me.lblSalesWeek3.Text = "0.00"
        Me.lblSalesWeek3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label22.Location = New System.Drawing.Point(451, 82)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(113, 22)
        Me.Label22.TabIndex = 31
        Me.Label22.Text = "Avg Sales Week 3"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSalesWeek2
        '
        Me.lblSalesWeek2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalesWeek2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSalesWeek2.Location = New System.Drawing.Point(587, 58)
        Me.lblSalesWeek2.Name = "lblSalesWeek2"
        Me.lblSalesWeek2.Size = New System.Drawing.Size(82, 22)
        Me.lblSalesWeek2.TabIndex = 30
        Me.lblSalesWeek2.Text = "0.00"
        Me.lblSalesWeek2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label24.Location = New System.Drawing.Point(451, 58)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(107, 22)
        Me.Label24.TabIndex = 29
        Me.Label24.Text = "Avg Sales Week 2"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSalesWeek1
        '
        Me.lblSalesWeek1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalesWeek1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSalesWeek1.Location = New System.Drawing.Point(587, 26)
        Me.lblSalesWeek1.Name = "lblSalesWeek1"
        Me.lblSalesWeek1.Size = New System.Drawing.Size(82, 22)
        Me.lblSalesWeek1.TabIndex = 28
        Me.lblSalesWeek1.Text = "0.00"
        Me.lblSalesWeek1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label26.Location = New System.Drawing.Point(451, 26)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(108, 22)
        Me.Label26.TabIndex = 27
        Me.Label26.Text = "Avg Sales Week 1"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBackOrder
        '
        Me.lblBackOrder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackOrder.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblBackOrder.Location = New System.Drawing.Point(128, 136)
        Me.lblBackOrder.Name = "lblBackOrder"
        Me.lblBackOrder.Size = New System.Drawing.Size(73, 22)
        Me.lblBackOrder.TabIndex = 26
        Me.lblBackOrder.Text = "0.00"
        Me.lblBackOrder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label16.Location = New System.Drawing.Point(8, 136)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(113, 22)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "Back Order"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCurrentStock
        '
        Me.lblCurrentStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentStock.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCurrentStock.Location = New System.Drawing.Point(128, 108)
        Me.lblCurrentStock.Name = "lblCurrentStock"
        Me.lblCurrentStock.Size = New System.Drawing.Size(76, 22)
        Me.lblCurrentStock.TabIndex = 24
        Me.lblCurrentStock.Text = "0.00"
        Me.lblCurrentStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label13.Location = New System.Drawing.Point(8, 108)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 22)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "Current Stock"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSelectedSupplier_PurchasedDate
        '
        Me.lblSelectedSupplier_PurchasedDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedSupplier_PurchasedDate.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSelectedSupplier_PurchasedDate.Location = New System.Drawing.Point(360, 37)
        Me.lblSelectedSupplier_PurchasedDate.Name = "lblSelectedSupplier_PurchasedDate"
        Me.lblSelectedSupplier_PurchasedDate.Size = New System.Drawing.Size(78, 22)
        Me.lblSelectedSupplier_PurchasedDate.TabIndex = 22
        Me.lblSelectedSupplier_PurchasedDate.Text = "0.00"
        Me.lblSelectedSupplier_PurchasedDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label12.Location = New System.Drawing.Point(360, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(86, 17)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Last Purchased"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSelectedSupplier_CostPrice
        '
        Me.lblSelectedSupplier_CostPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedSupplier_CostPrice.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSelectedSupplier_CostPrice.Location = New System.Drawing.Point(280, 37)
        Me.lblSelectedSupplier_CostPrice.Name = "lblSelectedSupplier_CostPrice"
        Me.lblSelectedSupplier_CostPrice.Size = New System.Drawing.Size(69, 22)
        Me.lblSelectedSupplier_CostPrice.TabIndex = 20
        Me.lblSelectedSupplier_CostPrice.Text = "0.00"
        Me.lblSelectedSupplier_CostPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label10.Location = New System.Drawing.Point(280, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 17)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Last Cost Price"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSelectedSupplier_LastOrderQuantity
        '
        Me.lblSelectedSupplier_LastOrderQuantity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedSupplier_LastOrderQuantity.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSelectedSupplier_LastOrderQuantity.Location = New System.Drawing.Point(184, 37)
        Me.lblSelectedSupplier_LastOrderQuantity.Name = "lblSelectedSupplier_LastOrderQuantity"
        Me.lblSelectedSupplier_LastOrderQuantity.Size = New System.Drawing.Size(90, 22)
        Me.lblSelectedSupplier_LastOrderQuantity.TabIndex = 18
        Me.lblSelectedSupplier_LastOrderQuantity.Text = "0.00"
        Me.lblSelectedSupplier_LastOrderQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label4.Location = New System.Drawing.Point(176, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 17)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Last Order Quantity"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCaseQty
        '
        Me.lblCaseQty.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCaseQty.Location = New System.Drawing.Point(490, 475)
        Me.lblCaseQty.Name = "lblCaseQty"
        Me.lblCaseQty.Size = New System.Drawing.Size(52, 24)
        Me.lblCaseQty.TabIndex = 165
        Me.lblCaseQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label11.Location = New System.Drawing.Point(491, 448)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 24)
        Me.Label11.TabIndex = 164
        Me.Label11.Text = "Case qty"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProductDescription
        '
        Me.lblProductDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductDescription.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblProductDescription.Location = New System.Drawing.Point(24, 478)
        Me.lblProductDescription.Name = "lblProductDescription"
        Me.lblProductDescription.Size = New System.Drawing.Size(463, 24)
        Me.lblProductDescription.TabIndex = 163
        Me.lblProductDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(303, 451)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(65, 20)
        Me.txtQty.TabIndex = 162
        '
        'txtSupplierRef
        '
        Me.txtSupplierRef.Location = New System.Drawing.Point(112, 452)
        Me.txtSupplierRef.Name = "txtSupplierRef"
        Me.txtSupplierRef.Size = New System.Drawing.Size(137, 20)
        Me.txtSupplierRef.TabIndex = 159
        '
        'Label9
        '
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label9.Location = New System.Drawing.Point(252, 450)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 24)
        Me.Label9.TabIndex = 161
        Me.Label9.Text = "Qty (F2):"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label5.Location = New System.Drawing.Point(28, 450)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 24)
        Me.Label5.TabIndex = 160
        Me.Label5.Text = "Product Code / Barcode (F1)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdMissingProducts
        '
        Me.grdMissingProducts.BackColor = System.Drawing.SystemColors.Window
        Me.grdMissingProducts.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdMissingProducts.ColumnInfo = resources.GetString("grdMissingProducts.ColumnInfo")
        Me.grdMissingProducts.ExtendLastCol = True
        Me.grdMissingProducts.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdMissingProducts.Location = New System.Drawing.Point(683, 530)
        Me.grdMissingProducts.Name = "grdMissingProducts"
        Me.grdMissingProducts.Size = New System.Drawing.Size(334, 107)
        Me.grdMissingProducts.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdMissingProducts.Styles"))
        Me.grdMissingProducts.TabIndex = 166
        '
        'cmdDeletefromqueue
        '
        Me.cmdDeletefromqueue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeletefromqueue.Location = New System.Drawing.Point(938, 643)
        Me.cmdDeletefromqueue.Name = "cmdDeletefromqueue"
        Me.cmdDeletefromqueue.Size = New System.Drawing.Size(78, 33)
        Me.cmdDeletefromqueue.TabIndex = 167
        Me.cmdDeletefromqueue.Text = "De&lete Line"
        '
        'pnlMissingBarcodes
        '
        Me.pnlMissingBarcodes.Controls.Add(Me.Label19)
        Me.pnlMissingBarcodes.Controls.Add(Me.Button2)
        Me.pnlMissingBarcodes.Controls.Add(Me.txtMissingBarcodes)
        Me.pnlMissingBarcodes.Location = New System.Drawing.Point(430, 224)
        Me.pnlMissingBarcodes.Name = "pnlMissingBarcodes"
        Me.pnlMissingBarcodes.Size = New System.Drawing.Size(226, 298)
        Me.pnlMissingBarcodes.TabIndex = 169
        Me.pnlMissingBarcodes.Visible = False
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.Location = New System.Drawing.Point(8, 2)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(213, 22)
        Me.Label19.TabIndex = 171
        Me.Label19.Text = "Barcodes that doesn't exist"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Button2.Location = New System.Drawing.Point(5, 272)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(218, 24)
        Me.Button2.TabIndex = 170
        Me.Button2.Text = "OK"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'txtMissingBarcodes
        '
        Me.txtMissingBarcodes.BackColor = System.Drawing.SystemColors.Info
        Me.txtMissingBarcodes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMissingBarcodes.Location = New System.Drawing.Point(3, 25)
        Me.txtMissingBarcodes.Multiline = True
        Me.txtMissingBarcodes.Name = "txtMissingBarcodes"
        Me.txtMissingBarcodes.Size = New System.Drawing.Size(219, 245)
        Me.txtMissingBarcodes.TabIndex = 169
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmPurchaseOrderincSuggested
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1018, 743)
        Me.Controls.Add(Me.cmdDeletefromqueue)
        Me.Controls.Add(Me.grdMissingProducts)
        Me.Controls.Add(Me.lblCaseQty)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblProductDescription)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.txtSupplierRef)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lblVATTotal)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblTotalIncVAT)
        Me.Controls.Add(Me.lblActualUOSTotal)
        Me.Controls.Add(Me.lblTotalUOSBranchSummary)
        Me.Controls.Add(Me.lblNewUOSTotal)
        Me.Controls.Add(Me.grdIndividualBranches)
        Me.Controls.Add(Me.lblOrderValue)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.grdPurchaseOrderList)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlMissingBarcodes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPurchaseOrderincSuggested"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Purchase Order 1.0"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.grdPurchaseOrderList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.grdIndividualBranches, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.grdMissingProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMissingBarcodes.ResumeLayout(False)
        Me.pnlMissingBarcodes.PerformLayout()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
