Partial Class frmSales_V1_EV
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSales_V1_EV))
        Me.grdSales = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblQty = New System.Windows.Forms.Label
        Me.cmdqty = New System.Windows.Forms.Button
        Me.cmdSearchProducts = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.txtProductCode = New System.Windows.Forms.TextBox
        Me.cmdMisc = New System.Windows.Forms.Button
        Me.cmbTypeOfCustomer = New System.Windows.Forms.ComboBox
        Me.lblTillNo = New System.Windows.Forms.Label
        Me.lblUser = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdAdmin = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.cmdNewSales = New System.Windows.Forms.Button
        Me.cmdCustomer = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.cmdActivateDiscount = New System.Windows.Forms.Button
        Me.cmdDeleteItem = New System.Windows.Forms.Button
        Me.cmdAppointments = New System.Windows.Forms.Button
        Me.cmdDeactivateDiscount = New System.Windows.Forms.Button
        Me.cmdHoldSales = New System.Windows.Forms.Button
        Me.cmdUnHoldSales = New System.Windows.Forms.Button
        Me.cmdTakePayment = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdRefund = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblNumberOfItems = New System.Windows.Forms.Label
        Me.grpCustomerDetails = New System.Windows.Forms.GroupBox
        Me.lblLoyaltyPoints = New System.Windows.Forms.Label
        Me.lblLoyaltyPoints_Caption = New System.Windows.Forms.Label
        Me.lblCreditAvailable = New System.Windows.Forms.Label
        Me.lblCreditAvailableCaption = New System.Windows.Forms.Label
        Me.lblTown = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.lblCreditLimitValue = New System.Windows.Forms.Label
        Me.lblCreditLimit = New System.Windows.Forms.Label
        Me.lblCompanyName = New System.Windows.Forms.Label
        Me.lblCaptionCompanyName = New System.Windows.Forms.Label
        Me.lblCaptionPostCode = New System.Windows.Forms.Label
        Me.lblCaptionTown = New System.Windows.Forms.Label
        Me.lblCaptionAddress = New System.Windows.Forms.Label
        Me.lblCaptionCustomerName = New System.Windows.Forms.Label
        Me.lblPostCode = New System.Windows.Forms.Label
        Me.lblCustomerName = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.grpServices = New System.Windows.Forms.GroupBox
        Me.lblServicesNett = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblServices_OverallDiscount = New System.Windows.Forms.Label
        Me.lblServices_LineDiscountTotal = New System.Windows.Forms.Label
        Me.lblServicesTotal = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.grpProducts = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblProductsNett = New System.Windows.Forms.Label
        Me.chkIsGiftCard = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblCurrentStock = New System.Windows.Forms.Label
        Me.lblProducts_OverallDiscount = New System.Windows.Forms.Label
        Me.lblProducts_LineDiscount = New System.Windows.Forms.Label
        Me.lblProductsTotal = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblNettAmounttoPay = New System.Windows.Forms.Label
        Me.lblDeposit = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbTherapistLinkedToSales = New System.Windows.Forms.ComboBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.cmdUsers = New System.Windows.Forms.Button
        Me.chkSalesRefund = New System.Windows.Forms.CheckBox
        Me.btnWeightProducts = New System.Windows.Forms.Button
        Me.cmdPayzone = New System.Windows.Forms.Button
        Me.cmdPayPoint = New System.Windows.Forms.Button
        Me.cmdHotKeys = New System.Windows.Forms.Button
        Me.cmdPayOut = New System.Windows.Forms.Button
        Me.cmdMiscNonVAT = New System.Windows.Forms.Button
        Me.cmdOpenCashDrawer = New System.Windows.Forms.Button
        Me.lnkExpiryDays = New System.Windows.Forms.LinkLabel
        Me.pnl_SubCategory1 = New System.Windows.Forms.Panel
        Me.pnl_SubCategory2 = New System.Windows.Forms.Panel
        Me.pnl_Products1 = New System.Windows.Forms.Panel
        Me.pnl_Products2 = New System.Windows.Forms.Panel
        Me.pnlCategory_1 = New System.Windows.Forms.Panel
        Me.pnlCategory_2 = New System.Windows.Forms.Panel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdWeightProduct = New System.Windows.Forms.Button
        Me.cmbTables = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblPopUpMessages = New System.Windows.Forms.Label
        Me.tmrPopUp = New System.Windows.Forms.Timer(Me.components)
        Me.grpWeighingScale = New System.Windows.Forms.GroupBox
        Me.lblWeightItemProductDescription = New System.Windows.Forms.Label
        Me.lblWeightItemProductDescription1 = New System.Windows.Forms.Label
        Me.LabelErrortext = New System.Windows.Forms.Label
        Me.LabelError = New System.Windows.Forms.Label
        Me.cmdRecalculateWeighingScale = New System.Windows.Forms.Button
        Me.cmdCancelWeighingScale = New System.Windows.Forms.Button
        Me.cmdConfirmWeighingScale = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblWeightItemTotalPrice = New System.Windows.Forms.Label
        Me.lblWeightItemWeight = New System.Windows.Forms.Label
        Me.lblWeightItemUnitPrice = New System.Windows.Forms.Label
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.lblBasicVrsion = New System.Windows.Forms.Label
        Me.pnlPayment = New System.Windows.Forms.Panel
        Me.cmdHide = New System.Windows.Forms.Button
        Me.cmdCard = New System.Windows.Forms.Button
        Me.cmdCash = New System.Windows.Forms.Button
        Me.cmdExactValue = New System.Windows.Forms.Button
        Me.cmdNearestValue = New System.Windows.Forms.Button
        Me.cmd50 = New System.Windows.Forms.Button
        Me.cmd20 = New System.Windows.Forms.Button
        Me.cmd10 = New System.Windows.Forms.Button
        Me.cmdpound5 = New System.Windows.Forms.Button
        Me.txtNumPad = New System.Windows.Forms.TextBox
        Me.cmddot = New System.Windows.Forms.Button
        Me.cmd00 = New System.Windows.Forms.Button
        Me.cmdBkp = New System.Windows.Forms.Button
        Me.cmd6 = New System.Windows.Forms.Button
        Me.cmd0 = New System.Windows.Forms.Button
        Me.cmd8 = New System.Windows.Forms.Button
        Me.cmdItemsDown = New System.Windows.Forms.Button
        Me.cmd7 = New System.Windows.Forms.Button
        Me.cmdItemsUp = New System.Windows.Forms.Button
        Me.cmd3 = New System.Windows.Forms.Button
        Me.cmdclear = New System.Windows.Forms.Button
        Me.cmd1 = New System.Windows.Forms.Button
        Me.cmd5 = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmd2 = New System.Windows.Forms.Button
        Me.cmd9 = New System.Windows.Forms.Button
        Me.cmd4 = New System.Windows.Forms.Button
        Me.cmdShowPayment = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.cmdUser6 = New System.Windows.Forms.Button
        Me.cmduser5 = New System.Windows.Forms.Button
        Me.cmduser4 = New System.Windows.Forms.Button
        Me.cmdUser3 = New System.Windows.Forms.Button
        Me.cmdUser2 = New System.Windows.Forms.Button
        Me.cmdUser1 = New System.Windows.Forms.Button
        Me.cmdProductsmenu = New System.Windows.Forms.Button
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.pnlPrinterStatus = New System.Windows.Forms.Panel
        Me.lblPrinterStatus = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.cmdSubCategoryDown = New System.Windows.Forms.Button
        Me.cmdSubCategorUp = New System.Windows.Forms.Button
        Me.cmdCategoryDown = New System.Windows.Forms.Button
        Me.cmdCategoryUp = New System.Windows.Forms.Button
        Me.Pic_ProdImage = New System.Windows.Forms.PictureBox
        Me.lblVATTotal = New System.Windows.Forms.Label
        Me.lblVATCaption = New System.Windows.Forms.Label
        Me.MiscCtrl1 = New MiscCtrl
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpCustomerDetails.SuspendLayout()
        Me.grpServices.SuspendLayout()
        Me.grpProducts.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnl_SubCategory1.SuspendLayout()
        Me.pnl_Products1.SuspendLayout()
        Me.pnlCategory_1.SuspendLayout()
        Me.grpWeighingScale.SuspendLayout()
        Me.pnlPayment.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPrinterStatus.SuspendLayout()
        CType(Me.Pic_ProdImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'grdSales
        Me.grdSales.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
        Me.grdSales.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grdSales.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.grdSales.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdSales.ColumnInfo = resources.GetString("grdSales.ColumnInfo")
        Me.grdSales.ExtendLastCol = True
        Me.grdSales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdSales.Location = New System.Drawing.Point(1, 81)
        Me.grdSales.Name = "grdSales"
        Me.grdSales.Rows.MinSize = 30
        Me.grdSales.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdSales.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdSales.Size = New System.Drawing.Size(488, 209)
        Me.grdSales.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdSales.Styles"))
        Me.grdSales.TabIndex = 5
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblQty)
        Me.Panel1.Controls.Add(Me.cmdqty)
        Me.Panel1.Controls.Add(Me.cmdSearchProducts)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtQty)
        Me.Panel1.Controls.Add(Me.txtProductCode)
        Me.Panel1.Location = New System.Drawing.Point(2, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(487, 51)
        Me.Panel1.TabIndex = 21
        'lblQty
        Me.lblQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQty.Location = New System.Drawing.Point(7, 19)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(47, 16)
        Me.lblQty.TabIndex = 26
        Me.lblQty.Text = "Qty"
        Me.lblQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cmdqty
        Me.cmdqty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdqty.Location = New System.Drawing.Point(6, 5)
        Me.cmdqty.Name = "cmdqty"
        Me.cmdqty.Size = New System.Drawing.Size(15, 11)
        Me.cmdqty.TabIndex = 25
        Me.cmdqty.Text = "Qty"
        Me.ToolTip1.SetToolTip(Me.cmdqty, "F9")
        Me.cmdqty.Visible = False
        'cmdSearchProducts
        Me.cmdSearchProducts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSearchProducts.Location = New System.Drawing.Point(410, 5)
        Me.cmdSearchProducts.Name = "cmdSearchProducts"
        Me.cmdSearchProducts.Size = New System.Drawing.Size(74, 42)
        Me.cmdSearchProducts.TabIndex = 24
        Me.cmdSearchProducts.Text = "&Search"
        'Label1
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(139, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 16)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Code "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtQty
        Me.txtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty.Location = New System.Drawing.Point(62, 11)
        Me.txtQty.MaxLength = 6
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(73, 31)
        Me.txtQty.TabIndex = 21
        Me.txtQty.Text = "1"
        'txtProductCode
        Me.txtProductCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtProductCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtProductCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProductCode.Location = New System.Drawing.Point(188, 11)
        Me.txtProductCode.MaxLength = 16
        Me.txtProductCode.Name = "txtProductCode"
        Me.NetResize1.SetResizeTextBoxMultiline(Me.txtProductCode, True)
        Me.txtProductCode.Size = New System.Drawing.Size(217, 31)
        Me.txtProductCode.TabIndex = 20
        'cmdMisc
        Me.cmdMisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMisc.Location = New System.Drawing.Point(2, 1)
        Me.cmdMisc.Name = "cmdMisc"
        Me.cmdMisc.Size = New System.Drawing.Size(63, 80)
        Me.cmdMisc.TabIndex = 26
        Me.cmdMisc.Text = "Tax"
        'cmbTypeOfCustomer
        Me.cmbTypeOfCustomer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTypeOfCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTypeOfCustomer.Location = New System.Drawing.Point(975, 700)
        Me.cmbTypeOfCustomer.Name = "cmbTypeOfCustomer"
        Me.cmbTypeOfCustomer.Size = New System.Drawing.Size(32, 33)
        Me.cmbTypeOfCustomer.TabIndex = 25
        Me.cmbTypeOfCustomer.Visible = False
        'lblTillNo
        Me.lblTillNo.BackColor = System.Drawing.Color.Transparent
        Me.lblTillNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTillNo.Location = New System.Drawing.Point(2, 3)
        Me.lblTillNo.Name = "lblTillNo"
        Me.lblTillNo.Size = New System.Drawing.Size(85, 16)
        Me.lblTillNo.TabIndex = 22
        Me.lblTillNo.Text = "TillNo"
        Me.lblTillNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblUser
        Me.lblUser.BackColor = System.Drawing.Color.Transparent
        Me.lblUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.Location = New System.Drawing.Point(97, 3)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(222, 16)
        Me.lblUser.TabIndex = 23
        Me.lblUser.Text = "lblUser"
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblTime
        Me.lblTime.BackColor = System.Drawing.Color.Transparent
        Me.lblTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.Location = New System.Drawing.Point(325, 3)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(157, 16)
        Me.lblTime.TabIndex = 24
        Me.lblTime.Text = "Time"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Panel2
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cmdAdmin)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.cmdNewSales)
        Me.Panel2.Controls.Add(Me.cmdCustomer)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.cmdActivateDiscount)
        Me.Panel2.Controls.Add(Me.cmdDeleteItem)
        Me.Panel2.Controls.Add(Me.cmdAppointments)
        Me.Panel2.Controls.Add(Me.cmdDeactivateDiscount)
        Me.Panel2.Controls.Add(Me.cmdHoldSales)
        Me.Panel2.Controls.Add(Me.cmdUnHoldSales)
        Me.Panel2.Controls.Add(Me.cmdTakePayment)
        Me.Panel2.Location = New System.Drawing.Point(263, 507)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(227, 223)
        Me.Panel2.TabIndex = 25
        'cmdAdmin
        Me.cmdAdmin.BackColor = System.Drawing.Color.White
        Me.cmdAdmin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAdmin.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmdAdmin.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdAdmin.Location = New System.Drawing.Point(114, 112)
        Me.cmdAdmin.Name = "cmdAdmin"
        Me.cmdAdmin.Size = New System.Drawing.Size(111, 54)
        Me.cmdAdmin.TabIndex = 64
        Me.cmdAdmin.Text = "Admin"
        Me.cmdAdmin.UseVisualStyleBackColor = False
        'Button3
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Button3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Button3.Location = New System.Drawing.Point(1, 112)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(111, 54)
        Me.Button3.TabIndex = 63
        Me.Button3.Text = "Print Last Receipt"
        Me.Button3.UseVisualStyleBackColor = False
        'cmdNewSales
        Me.cmdNewSales.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNewSales.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmdNewSales.Location = New System.Drawing.Point(114, 0)
        Me.cmdNewSales.Name = "cmdNewSales"
        Me.cmdNewSales.Size = New System.Drawing.Size(111, 54)
        Me.cmdNewSales.TabIndex = 35
        Me.cmdNewSales.Text = "&New Sales"
        Me.ToolTip1.SetToolTip(Me.cmdNewSales, "ESC")
        'cmdCustomer
        Me.cmdCustomer.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdCustomer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCustomer.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmdCustomer.Location = New System.Drawing.Point(1, 56)
        Me.cmdCustomer.Name = "cmdCustomer"
        Me.cmdCustomer.Size = New System.Drawing.Size(111, 54)
        Me.cmdCustomer.TabIndex = 36
        Me.cmdCustomer.Text = "C&ustomer"
        Me.ToolTip1.SetToolTip(Me.cmdCustomer, "F7")
        Me.cmdCustomer.UseVisualStyleBackColor = False
        'Button5
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Button5.ForeColor = System.Drawing.Color.SteelBlue
        Me.Button5.Location = New System.Drawing.Point(114, 168)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(111, 54)
        Me.Button5.TabIndex = 62
        Me.Button5.Text = "&Log Out"
        Me.Button5.UseVisualStyleBackColor = False
        'cmdActivateDiscount
        Me.cmdActivateDiscount.BackColor = System.Drawing.Color.White
        Me.cmdActivateDiscount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdActivateDiscount.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmdActivateDiscount.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdActivateDiscount.Location = New System.Drawing.Point(1, 56)
        Me.cmdActivateDiscount.Name = "cmdActivateDiscount"
        Me.cmdActivateDiscount.Size = New System.Drawing.Size(111, 54)
        Me.cmdActivateDiscount.TabIndex = 60
        Me.cmdActivateDiscount.Text = "&Activate Discount"
        Me.cmdActivateDiscount.UseVisualStyleBackColor = False
        'cmdDeleteItem
        Me.cmdDeleteItem.BackColor = System.Drawing.Color.White
        Me.cmdDeleteItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDeleteItem.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmdDeleteItem.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdDeleteItem.Location = New System.Drawing.Point(1, 0)
        Me.cmdDeleteItem.Name = "cmdDeleteItem"
        Me.cmdDeleteItem.Size = New System.Drawing.Size(111, 54)
        Me.cmdDeleteItem.TabIndex = 57
        Me.cmdDeleteItem.Text = "&Delete Item"
        Me.cmdDeleteItem.UseVisualStyleBackColor = False
        'cmdAppointments
        Me.cmdAppointments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAppointments.Location = New System.Drawing.Point(42, 15)
        Me.cmdAppointments.Name = "cmdAppointments"
        Me.cmdAppointments.Size = New System.Drawing.Size(46, 21)
        Me.cmdAppointments.TabIndex = 40
        Me.cmdAppointments.Text = "&Appointments"
        Me.cmdAppointments.Visible = False
        'cmdDeactivateDiscount
        Me.cmdDeactivateDiscount.BackColor = System.Drawing.Color.White
        Me.cmdDeactivateDiscount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDeactivateDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeactivateDiscount.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdDeactivateDiscount.Location = New System.Drawing.Point(1, 56)
        Me.cmdDeactivateDiscount.Name = "cmdDeactivateDiscount"
        Me.cmdDeactivateDiscount.Size = New System.Drawing.Size(111, 54)
        Me.cmdDeactivateDiscount.TabIndex = 61
        Me.cmdDeactivateDiscount.Text = "D&eactivate Discount"
        Me.cmdDeactivateDiscount.UseVisualStyleBackColor = False
        'cmdHoldSales
        Me.cmdHoldSales.BackColor = System.Drawing.Color.White
        Me.cmdHoldSales.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdHoldSales.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmdHoldSales.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdHoldSales.Location = New System.Drawing.Point(114, 56)
        Me.cmdHoldSales.Name = "cmdHoldSales"
        Me.cmdHoldSales.Size = New System.Drawing.Size(111, 54)
        Me.cmdHoldSales.TabIndex = 58
        Me.cmdHoldSales.Text = "&Hold Order"
        Me.cmdHoldSales.UseVisualStyleBackColor = False
        'cmdUnHoldSales
        Me.cmdUnHoldSales.BackColor = System.Drawing.Color.White
        Me.cmdUnHoldSales.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUnHoldSales.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUnHoldSales.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdUnHoldSales.Location = New System.Drawing.Point(114, 56)
        Me.cmdUnHoldSales.Name = "cmdUnHoldSales"
        Me.cmdUnHoldSales.Size = New System.Drawing.Size(111, 54)
        Me.cmdUnHoldSales.TabIndex = 59
        Me.cmdUnHoldSales.Text = "UnH&old Order"
        Me.cmdUnHoldSales.UseVisualStyleBackColor = False
        'cmdTakePayment
        Me.cmdTakePayment.BackColor = System.Drawing.Color.Crimson
        Me.cmdTakePayment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTakePayment.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdTakePayment.ForeColor = System.Drawing.Color.White
        Me.cmdTakePayment.Location = New System.Drawing.Point(1, 168)
        Me.cmdTakePayment.Name = "cmdTakePayment"
        Me.cmdTakePayment.Size = New System.Drawing.Size(111, 54)
        Me.cmdTakePayment.TabIndex = 104
        Me.cmdTakePayment.Text = "&Payment"
        Me.ToolTip1.SetToolTip(Me.cmdTakePayment, "F12")
        Me.cmdTakePayment.UseVisualStyleBackColor = False
        'Button2
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(140, 1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(32, 21)
        Me.Button2.TabIndex = 39
        Me.Button2.Text = "Sales &Enquiry"
        Me.Button2.Visible = False
        'Button1
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(181, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(15, 15)
        Me.Button1.TabIndex = 38
        Me.Button1.Text = "Pe&tty Cash"
        Me.Button1.Visible = False
        'cmdClose
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(459, 2)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(63, 80)
        Me.cmdClose.TabIndex = 24
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.Visible = False
        'cmdRefund
        Me.cmdRefund.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefund.Location = New System.Drawing.Point(182, 2)
        Me.cmdRefund.Name = "cmdRefund"
        Me.cmdRefund.Size = New System.Drawing.Size(24, 21)
        Me.cmdRefund.TabIndex = 37
        Me.cmdRefund.Text = "Re&funds/            Returns"
        Me.cmdRefund.Visible = False
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(267, 302)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 15)
        Me.Label3.TabIndex = 95
        Me.Label3.Text = "Number Of Items"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblNumberOfItems
        Me.lblNumberOfItems.BackColor = System.Drawing.Color.Transparent
        Me.lblNumberOfItems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblNumberOfItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumberOfItems.Location = New System.Drawing.Point(407, 299)
        Me.lblNumberOfItems.Name = "lblNumberOfItems"
        Me.lblNumberOfItems.Size = New System.Drawing.Size(74, 21)
        Me.lblNumberOfItems.TabIndex = 99
        Me.lblNumberOfItems.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'grpCustomerDetails
        Me.grpCustomerDetails.BackColor = System.Drawing.Color.Transparent
        Me.grpCustomerDetails.Controls.Add(Me.lblLoyaltyPoints)
        Me.grpCustomerDetails.Controls.Add(Me.lblLoyaltyPoints_Caption)
        Me.grpCustomerDetails.Controls.Add(Me.lblCreditAvailable)
        Me.grpCustomerDetails.Controls.Add(Me.lblCreditAvailableCaption)
        Me.grpCustomerDetails.Controls.Add(Me.lblTown)
        Me.grpCustomerDetails.Controls.Add(Me.lblAddress)
        Me.grpCustomerDetails.Controls.Add(Me.lblCreditLimitValue)
        Me.grpCustomerDetails.Controls.Add(Me.lblCreditLimit)
        Me.grpCustomerDetails.Controls.Add(Me.lblCompanyName)
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionCompanyName)
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionPostCode)
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionTown)
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionAddress)
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionCustomerName)
        Me.grpCustomerDetails.Location = New System.Drawing.Point(18, 378)
        Me.grpCustomerDetails.Name = "grpCustomerDetails"
        Me.grpCustomerDetails.Size = New System.Drawing.Size(224, 170)
        Me.grpCustomerDetails.TabIndex = 108
        Me.grpCustomerDetails.TabStop = False
        'lblLoyaltyPoints
        Me.lblLoyaltyPoints.BackColor = System.Drawing.Color.Transparent
        Me.lblLoyaltyPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoyaltyPoints.Location = New System.Drawing.Point(105, 184)
        Me.lblLoyaltyPoints.Name = "lblLoyaltyPoints"
        Me.lblLoyaltyPoints.Size = New System.Drawing.Size(93, 16)
        Me.lblLoyaltyPoints.TabIndex = 127
        Me.lblLoyaltyPoints.Text = "0.00"
        Me.lblLoyaltyPoints.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLoyaltyPoints.Visible = False
        'lblLoyaltyPoints_Caption
        Me.lblLoyaltyPoints_Caption.AutoSize = True
        Me.lblLoyaltyPoints_Caption.BackColor = System.Drawing.Color.Transparent
        Me.lblLoyaltyPoints_Caption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoyaltyPoints_Caption.Location = New System.Drawing.Point(3, 184)
        Me.lblLoyaltyPoints_Caption.Name = "lblLoyaltyPoints_Caption"
        Me.lblLoyaltyPoints_Caption.Size = New System.Drawing.Size(86, 13)
        Me.lblLoyaltyPoints_Caption.TabIndex = 126
        Me.lblLoyaltyPoints_Caption.Text = "Loyalty Points"
        Me.lblLoyaltyPoints_Caption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLoyaltyPoints_Caption.Visible = False
        'lblCreditAvailable
        Me.lblCreditAvailable.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditAvailable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditAvailable.Location = New System.Drawing.Point(104, 163)
        Me.lblCreditAvailable.Name = "lblCreditAvailable"
        Me.lblCreditAvailable.Size = New System.Drawing.Size(93, 16)
        Me.lblCreditAvailable.TabIndex = 125
        Me.lblCreditAvailable.Text = "0.00"
        Me.lblCreditAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblCreditAvailableCaption
        Me.lblCreditAvailableCaption.AutoSize = True
        Me.lblCreditAvailableCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditAvailableCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditAvailableCaption.Location = New System.Drawing.Point(2, 163)
        Me.lblCreditAvailableCaption.Name = "lblCreditAvailableCaption"
        Me.lblCreditAvailableCaption.Size = New System.Drawing.Size(96, 13)
        Me.lblCreditAvailableCaption.TabIndex = 124
        Me.lblCreditAvailableCaption.Text = "Credit Available"
        Me.lblCreditAvailableCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblTown
        Me.lblTown.BackColor = System.Drawing.Color.Transparent
        Me.lblTown.Location = New System.Drawing.Point(77, 108)
        Me.lblTown.Name = "lblTown"
        Me.lblTown.Size = New System.Drawing.Size(173, 16)
        Me.lblTown.TabIndex = 123
        Me.lblTown.Text = "Customer Details"
        Me.lblTown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblAddress
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Location = New System.Drawing.Point(77, 42)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(173, 57)
        Me.lblAddress.TabIndex = 122
        Me.lblAddress.Text = "Customer Details"
        'lblCreditLimitValue
        Me.lblCreditLimitValue.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditLimitValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditLimitValue.Location = New System.Drawing.Point(104, 144)
        Me.lblCreditLimitValue.Name = "lblCreditLimitValue"
        Me.lblCreditLimitValue.Size = New System.Drawing.Size(93, 16)
        Me.lblCreditLimitValue.TabIndex = 121
        Me.lblCreditLimitValue.Text = "0.00"
        Me.lblCreditLimitValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblCreditLimit
        Me.lblCreditLimit.AutoSize = True
        Me.lblCreditLimit.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditLimit.Location = New System.Drawing.Point(2, 144)
        Me.lblCreditLimit.Name = "lblCreditLimit"
        Me.lblCreditLimit.Size = New System.Drawing.Size(70, 13)
        Me.lblCreditLimit.TabIndex = 120
        Me.lblCreditLimit.Text = "Credit Limit"
        Me.lblCreditLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblCompanyName
        Me.lblCompanyName.BackColor = System.Drawing.Color.Transparent
        Me.lblCompanyName.Location = New System.Drawing.Point(-84, 161)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(203, 29)
        Me.lblCompanyName.TabIndex = 119
        Me.lblCompanyName.Text = "Customer Details"
        Me.lblCompanyName.Visible = False
        'lblCaptionCompanyName
        Me.lblCaptionCompanyName.AutoSize = True
        Me.lblCaptionCompanyName.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionCompanyName.Location = New System.Drawing.Point(2, 74)
        Me.lblCaptionCompanyName.Name = "lblCaptionCompanyName"
        Me.lblCaptionCompanyName.Size = New System.Drawing.Size(62, 13)
        Me.lblCaptionCompanyName.TabIndex = 118
        Me.lblCaptionCompanyName.Text = "Company "
        Me.lblCaptionCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaptionCompanyName.Visible = False
        'lblCaptionPostCode
        Me.lblCaptionPostCode.AutoSize = True
        Me.lblCaptionPostCode.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionPostCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionPostCode.Location = New System.Drawing.Point(2, 126)
        Me.lblCaptionPostCode.Name = "lblCaptionPostCode"
        Me.lblCaptionPostCode.Size = New System.Drawing.Size(65, 13)
        Me.lblCaptionPostCode.TabIndex = 117
        Me.lblCaptionPostCode.Text = "Post Code"
        Me.lblCaptionPostCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblCaptionTown
        Me.lblCaptionTown.AutoSize = True
        Me.lblCaptionTown.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionTown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionTown.Location = New System.Drawing.Point(2, 108)
        Me.lblCaptionTown.Name = "lblCaptionTown"
        Me.lblCaptionTown.Size = New System.Drawing.Size(38, 13)
        Me.lblCaptionTown.TabIndex = 116
        Me.lblCaptionTown.Text = "Town"
        Me.lblCaptionTown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblCaptionAddress
        Me.lblCaptionAddress.AutoSize = True
        Me.lblCaptionAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionAddress.Location = New System.Drawing.Point(2, 41)
        Me.lblCaptionAddress.Name = "lblCaptionAddress"
        Me.lblCaptionAddress.Size = New System.Drawing.Size(52, 13)
        Me.lblCaptionAddress.TabIndex = 115
        Me.lblCaptionAddress.Text = "Address"
        Me.lblCaptionAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblCaptionCustomerName
        Me.lblCaptionCustomerName.AutoSize = True
        Me.lblCaptionCustomerName.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionCustomerName.Location = New System.Drawing.Point(-1, 18)
        Me.lblCaptionCustomerName.Name = "lblCaptionCustomerName"
        Me.lblCaptionCustomerName.Size = New System.Drawing.Size(0, 13)
        Me.lblCaptionCustomerName.TabIndex = 114
        Me.lblCaptionCustomerName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblPostCode
        Me.lblPostCode.BackColor = System.Drawing.Color.Transparent
        Me.lblPostCode.Location = New System.Drawing.Point(178, 326)
        Me.lblPostCode.Name = "lblPostCode"
        Me.lblPostCode.Size = New System.Drawing.Size(83, 16)
        Me.lblPostCode.TabIndex = 113
        Me.lblPostCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblCustomerName
        Me.lblCustomerName.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomerName.Location = New System.Drawing.Point(5, 326)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(166, 16)
        Me.lblCustomerName.TabIndex = 112
        Me.lblCustomerName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Timer1
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        'grpServices
        Me.grpServices.BackColor = System.Drawing.Color.Transparent
        Me.grpServices.Controls.Add(Me.lblServicesNett)
        Me.grpServices.Controls.Add(Me.Label10)
        Me.grpServices.Controls.Add(Me.Label9)
        Me.grpServices.Controls.Add(Me.Label4)
        Me.grpServices.Controls.Add(Me.lblServices_OverallDiscount)
        Me.grpServices.Controls.Add(Me.lblServices_LineDiscountTotal)
        Me.grpServices.Controls.Add(Me.lblServicesTotal)
        Me.grpServices.Controls.Add(Me.Label13)
        Me.grpServices.Controls.Add(Me.Label11)
        Me.grpServices.Controls.Add(Me.Label19)
        Me.grpServices.Location = New System.Drawing.Point(4, 595)
        Me.grpServices.Name = "grpServices"
        Me.grpServices.Size = New System.Drawing.Size(8, 14)
        Me.grpServices.TabIndex = 133
        Me.grpServices.TabStop = False
        Me.grpServices.Text = "Services"
        Me.grpServices.Visible = False
        'lblServicesNett
        Me.lblServicesNett.BackColor = System.Drawing.Color.White
        Me.lblServicesNett.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblServicesNett.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServicesNett.Location = New System.Drawing.Point(118, 125)
        Me.lblServicesNett.Name = "lblServicesNett"
        Me.lblServicesNett.Size = New System.Drawing.Size(113, 31)
        Me.lblServicesNett.TabIndex = 150
        Me.lblServicesNett.Text = "0.00"
        Me.lblServicesNett.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label10
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(5, 89)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(107, 27)
        Me.Label10.TabIndex = 148
        Me.Label10.Text = "Overall Discount         (%)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(8, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 16)
        Me.Label9.TabIndex = 147
        Me.Label9.Text = "Line Discount "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(8, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 16)
        Me.Label4.TabIndex = 144
        Me.Label4.Text = "Total Amount"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblServices_OverallDiscount
        Me.lblServices_OverallDiscount.BackColor = System.Drawing.Color.White
        Me.lblServices_OverallDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblServices_OverallDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServices_OverallDiscount.Location = New System.Drawing.Point(118, 87)
        Me.lblServices_OverallDiscount.Name = "lblServices_OverallDiscount"
        Me.lblServices_OverallDiscount.Size = New System.Drawing.Size(113, 31)
        Me.lblServices_OverallDiscount.TabIndex = 149
        Me.lblServices_OverallDiscount.Tag = ""
        Me.lblServices_OverallDiscount.Text = "0.00"
        Me.lblServices_OverallDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblServices_LineDiscountTotal
        Me.lblServices_LineDiscountTotal.BackColor = System.Drawing.Color.White
        Me.lblServices_LineDiscountTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblServices_LineDiscountTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServices_LineDiscountTotal.Location = New System.Drawing.Point(118, 49)
        Me.lblServices_LineDiscountTotal.Name = "lblServices_LineDiscountTotal"
        Me.lblServices_LineDiscountTotal.Size = New System.Drawing.Size(113, 31)
        Me.lblServices_LineDiscountTotal.TabIndex = 146
        Me.lblServices_LineDiscountTotal.Text = "0.00"
        Me.lblServices_LineDiscountTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblServicesTotal
        Me.lblServicesTotal.BackColor = System.Drawing.Color.White
        Me.lblServicesTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblServicesTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServicesTotal.Location = New System.Drawing.Point(118, 11)
        Me.lblServicesTotal.Name = "lblServicesTotal"
        Me.lblServicesTotal.Size = New System.Drawing.Size(113, 31)
        Me.lblServicesTotal.TabIndex = 145
        Me.lblServicesTotal.Text = "0.00"
        Me.lblServicesTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(8, 133)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(95, 16)
        Me.Label13.TabIndex = 143
        Me.Label13.Text = "Services Total"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(-375, -145)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 13)
        Me.Label11.TabIndex = 141
        Me.Label11.Text = "Services Total"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(-235, -145)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(28, 13)
        Me.Label19.TabIndex = 138
        Me.Label19.Text = "0.00"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'grpProducts
        Me.grpProducts.Controls.Add(Me.Label22)
        Me.grpProducts.Controls.Add(Me.Label23)
        Me.grpProducts.Location = New System.Drawing.Point(264, 125)
        Me.grpProducts.Name = "grpProducts"
        Me.grpProducts.Size = New System.Drawing.Size(170, 130)
        Me.grpProducts.TabIndex = 137
        Me.grpProducts.TabStop = False
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(-375, -145)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 13)
        Me.Label22.TabIndex = 141
        Me.Label22.Text = "Services Total"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(-235, -145)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(28, 13)
        Me.Label23.TabIndex = 138
        Me.Label23.Text = "0.00"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label5
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(267, 389)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 21)
        Me.Label5.TabIndex = 151
        Me.Label5.Text = "Overall Discount (%)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblProductsNett
        Me.lblProductsNett.BackColor = System.Drawing.Color.Transparent
        Me.lblProductsNett.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductsNett.ForeColor = System.Drawing.Color.Red
        Me.lblProductsNett.Location = New System.Drawing.Point(376, 446)
        Me.lblProductsNett.Name = "lblProductsNett"
        Me.lblProductsNett.Size = New System.Drawing.Size(107, 21)
        Me.lblProductsNett.TabIndex = 150
        Me.lblProductsNett.Text = "0.00"
        Me.lblProductsNett.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'chkIsGiftCard
        Me.chkIsGiftCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsGiftCard.Location = New System.Drawing.Point(362, 473)
        Me.chkIsGiftCard.Name = "chkIsGiftCard"
        Me.chkIsGiftCard.Size = New System.Drawing.Size(121, 27)
        Me.chkIsGiftCard.TabIndex = 185
        Me.chkIsGiftCard.Text = "Is Gift Card"
        Me.chkIsGiftCard.Visible = False
        'Label15
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(267, 356)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(82, 21)
        Me.Label15.TabIndex = 147
        Me.Label15.Text = "Line Discount "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(267, 329)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 15)
        Me.Label16.TabIndex = 144
        Me.Label16.Text = "Total Amount"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblCurrentStock
        Me.lblCurrentStock.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCurrentStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentStock.ForeColor = System.Drawing.Color.Black
        Me.lblCurrentStock.Location = New System.Drawing.Point(267, 469)
        Me.lblCurrentStock.Name = "lblCurrentStock"
        Me.lblCurrentStock.Size = New System.Drawing.Size(80, 31)
        Me.lblCurrentStock.TabIndex = 183
        Me.lblCurrentStock.Text = "0.00"
        Me.lblCurrentStock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCurrentStock.Visible = False
        'lblProducts_OverallDiscount
        Me.lblProducts_OverallDiscount.BackColor = System.Drawing.Color.White
        Me.lblProducts_OverallDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProducts_OverallDiscount.Location = New System.Drawing.Point(376, 389)
        Me.lblProducts_OverallDiscount.Name = "lblProducts_OverallDiscount"
        Me.lblProducts_OverallDiscount.Size = New System.Drawing.Size(107, 21)
        Me.lblProducts_OverallDiscount.TabIndex = 149
        Me.lblProducts_OverallDiscount.Text = "0.00"
        Me.lblProducts_OverallDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblProducts_LineDiscount
        Me.lblProducts_LineDiscount.BackColor = System.Drawing.Color.White
        Me.lblProducts_LineDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProducts_LineDiscount.Location = New System.Drawing.Point(376, 356)
        Me.lblProducts_LineDiscount.Name = "lblProducts_LineDiscount"
        Me.lblProducts_LineDiscount.Size = New System.Drawing.Size(107, 21)
        Me.lblProducts_LineDiscount.TabIndex = 146
        Me.lblProducts_LineDiscount.Text = "0.00"
        Me.lblProducts_LineDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblProductsTotal
        Me.lblProductsTotal.BackColor = System.Drawing.Color.White
        Me.lblProductsTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductsTotal.Location = New System.Drawing.Point(376, 326)
        Me.lblProductsTotal.Name = "lblProductsTotal"
        Me.lblProductsTotal.Size = New System.Drawing.Size(107, 21)
        Me.lblProductsTotal.TabIndex = 145
        Me.lblProductsTotal.Text = "0.00"
        Me.lblProductsTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(267, 449)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(84, 15)
        Me.Label21.TabIndex = 143
        Me.Label21.Text = "Products Total"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Panel3
        Me.Panel3.Location = New System.Drawing.Point(987, 718)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(21, 13)
        Me.Panel3.TabIndex = 138
        Me.Panel3.Visible = False
        'lblNettAmounttoPay
        Me.lblNettAmounttoPay.BackColor = System.Drawing.Color.White
        Me.lblNettAmounttoPay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNettAmounttoPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNettAmounttoPay.Location = New System.Drawing.Point(992, 721)
        Me.lblNettAmounttoPay.Name = "lblNettAmounttoPay"
        Me.lblNettAmounttoPay.Size = New System.Drawing.Size(1, 1)
        Me.lblNettAmounttoPay.TabIndex = 156
        Me.lblNettAmounttoPay.Text = "0.00"
        Me.lblNettAmounttoPay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblNettAmounttoPay.Visible = False
        'lblDeposit
        Me.lblDeposit.BackColor = System.Drawing.Color.White
        Me.lblDeposit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeposit.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeposit.Location = New System.Drawing.Point(992, 681)
        Me.lblDeposit.Name = "lblDeposit"
        Me.lblDeposit.Size = New System.Drawing.Size(1, 1)
        Me.lblDeposit.TabIndex = 155
        Me.lblDeposit.Text = "0.00"
        Me.lblDeposit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDeposit.Visible = False
        'Label7
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(732, 673)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1, 1)
        Me.Label7.TabIndex = 154
        Me.Label7.Text = "Deposit"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Visible = False
        'Label6
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(882, 721)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(1, 1)
        Me.Label6.TabIndex = 153
        Me.Label6.Text = "Net Amount to Pay"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Visible = False
        'Label8
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(620, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(22, 8)
        Me.Label8.TabIndex = 158
        Me.Label8.Text = "Therapist Linked To Sales"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Visible = False
        'cmbTherapistLinkedToSales
        Me.cmbTherapistLinkedToSales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTherapistLinkedToSales.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTherapistLinkedToSales.Location = New System.Drawing.Point(645, 2)
        Me.cmbTherapistLinkedToSales.Name = "cmbTherapistLinkedToSales"
        Me.cmbTherapistLinkedToSales.Size = New System.Drawing.Size(13, 28)
        Me.cmbTherapistLinkedToSales.TabIndex = 159
        Me.cmbTherapistLinkedToSales.Visible = False
        'Panel4
        Me.Panel4.Controls.Add(Me.cmdMisc)
        Me.Panel4.Controls.Add(Me.cmdUsers)
        Me.Panel4.Controls.Add(Me.chkSalesRefund)
        Me.Panel4.Controls.Add(Me.btnWeightProducts)
        Me.Panel4.Controls.Add(Me.cmdPayzone)
        Me.Panel4.Controls.Add(Me.cmdPayPoint)
        Me.Panel4.Controls.Add(Me.cmdHotKeys)
        Me.Panel4.Controls.Add(Me.cmdPayOut)
        Me.Panel4.Controls.Add(Me.cmdMiscNonVAT)
        Me.Panel4.Controls.Add(Me.Button2)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.cmdRefund)
        Me.Panel4.Controls.Add(Me.cmdClose)
        Me.Panel4.Controls.Add(Me.cmdOpenCashDrawer)
        Me.Panel4.Location = New System.Drawing.Point(495, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(523, 83)
        Me.Panel4.TabIndex = 161
        'cmdUsers
        Me.cmdUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUsers.Location = New System.Drawing.Point(319, 34)
        Me.cmdUsers.Name = "cmdUsers"
        Me.cmdUsers.Size = New System.Drawing.Size(71, 47)
        Me.cmdUsers.TabIndex = 173
        Me.cmdUsers.Text = "Users"
        Me.cmdUsers.Visible = False
        'chkSalesRefund
        Me.chkSalesRefund.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSalesRefund.Location = New System.Drawing.Point(318, 2)
        Me.chkSalesRefund.Name = "chkSalesRefund"
        Me.chkSalesRefund.Size = New System.Drawing.Size(69, 53)
        Me.chkSalesRefund.TabIndex = 172
        Me.chkSalesRefund.Text = "Refund Line"
        Me.chkSalesRefund.Visible = False
        'btnWeightProducts
        Me.btnWeightProducts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWeightProducts.Location = New System.Drawing.Point(386, 2)
        Me.btnWeightProducts.Name = "btnWeightProducts"
        Me.btnWeightProducts.Size = New System.Drawing.Size(73, 80)
        Me.btnWeightProducts.TabIndex = 171
        Me.btnWeightProducts.Text = "Scale Items"
        Me.btnWeightProducts.Visible = False
        'cmdPayzone
        Me.cmdPayzone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPayzone.Location = New System.Drawing.Point(255, 1)
        Me.cmdPayzone.Name = "cmdPayzone"
        Me.cmdPayzone.Size = New System.Drawing.Size(63, 80)
        Me.cmdPayzone.TabIndex = 170
        Me.cmdPayzone.Text = "Pay &Zone"
        Me.cmdPayzone.Visible = False
        'cmdPayPoint
        Me.cmdPayPoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPayPoint.Location = New System.Drawing.Point(191, 1)
        Me.cmdPayPoint.Name = "cmdPayPoint"
        Me.cmdPayPoint.Size = New System.Drawing.Size(63, 80)
        Me.cmdPayPoint.TabIndex = 169
        Me.cmdPayPoint.Text = "Pay &Point"
        Me.cmdPayPoint.Visible = False
        'cmdHotKeys
        Me.cmdHotKeys.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHotKeys.Location = New System.Drawing.Point(459, 2)
        Me.cmdHotKeys.Name = "cmdHotKeys"
        Me.cmdHotKeys.Size = New System.Drawing.Size(63, 80)
        Me.cmdHotKeys.TabIndex = 168
        Me.cmdHotKeys.Text = "Hot &Keys"
        'cmdPayOut
        Me.cmdPayOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPayOut.Location = New System.Drawing.Point(128, 1)
        Me.cmdPayOut.Name = "cmdPayOut"
        Me.cmdPayOut.Size = New System.Drawing.Size(63, 80)
        Me.cmdPayOut.TabIndex = 167
        Me.cmdPayOut.Text = "Pay O&ut"
        'cmdMiscNonVAT
        Me.cmdMiscNonVAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMiscNonVAT.Location = New System.Drawing.Point(65, 1)
        Me.cmdMiscNonVAT.Name = "cmdMiscNonVAT"
        Me.cmdMiscNonVAT.Size = New System.Drawing.Size(63, 80)
        Me.cmdMiscNonVAT.TabIndex = 165
        Me.cmdMiscNonVAT.Text = "Non Tax"
        'cmdOpenCashDrawer
        Me.cmdOpenCashDrawer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOpenCashDrawer.Location = New System.Drawing.Point(428, 2)
        Me.cmdOpenCashDrawer.Name = "cmdOpenCashDrawer"
        Me.cmdOpenCashDrawer.Size = New System.Drawing.Size(10, 11)
        Me.cmdOpenCashDrawer.TabIndex = 164
        Me.cmdOpenCashDrawer.Text = "&Open Cash Drawer"
        Me.cmdOpenCashDrawer.Visible = False
        'lnkExpiryDays
        Me.lnkExpiryDays.ActiveLinkColor = System.Drawing.Color.Yellow
        Me.lnkExpiryDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkExpiryDays.LinkColor = System.Drawing.Color.Yellow
        Me.lnkExpiryDays.Location = New System.Drawing.Point(552, 740)
        Me.lnkExpiryDays.Name = "lnkExpiryDays"
        Me.lnkExpiryDays.Size = New System.Drawing.Size(65, 3)
        Me.lnkExpiryDays.TabIndex = 166
        'pnl_SubCategory1
        Me.pnl_SubCategory1.Controls.Add(Me.pnl_SubCategory2)
        Me.pnl_SubCategory1.Location = New System.Drawing.Point(495, 235)
        Me.pnl_SubCategory1.Name = "pnl_SubCategory1"
        Me.pnl_SubCategory1.Size = New System.Drawing.Size(468, 144)
        Me.pnl_SubCategory1.TabIndex = 172
        'pnl_SubCategory2
        Me.pnl_SubCategory2.AutoScroll = True
        Me.pnl_SubCategory2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnl_SubCategory2.Location = New System.Drawing.Point(0, 0)
        Me.pnl_SubCategory2.Name = "pnl_SubCategory2"
        Me.pnl_SubCategory2.Size = New System.Drawing.Size(510, 144)
        Me.pnl_SubCategory2.TabIndex = 173
        'pnl_Products1
        Me.pnl_Products1.Controls.Add(Me.pnl_Products2)
        Me.pnl_Products1.Location = New System.Drawing.Point(495, 387)
        Me.pnl_Products1.Name = "pnl_Products1"
        Me.pnl_Products1.Size = New System.Drawing.Size(468, 336)
        Me.pnl_Products1.TabIndex = 173
        'pnl_Products2
        Me.pnl_Products2.AutoScroll = True
        Me.pnl_Products2.BackColor = System.Drawing.Color.SteelBlue
        Me.pnl_Products2.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Products2.Name = "pnl_Products2"
        Me.pnl_Products2.Size = New System.Drawing.Size(510, 336)
        Me.pnl_Products2.TabIndex = 174
        'pnlCategory_1
        Me.pnlCategory_1.Controls.Add(Me.pnlCategory_2)
        Me.pnlCategory_1.Location = New System.Drawing.Point(495, 84)
        Me.pnlCategory_1.Name = "pnlCategory_1"
        Me.pnlCategory_1.Size = New System.Drawing.Size(468, 144)
        Me.pnlCategory_1.TabIndex = 174
        'pnlCategory_2
        Me.pnlCategory_2.AutoScroll = True
        Me.pnlCategory_2.BackColor = System.Drawing.Color.Lavender
        Me.pnlCategory_2.Location = New System.Drawing.Point(0, 0)
        Me.pnlCategory_2.Name = "pnlCategory_2"
        Me.pnlCategory_2.Size = New System.Drawing.Size(510, 144)
        Me.pnlCategory_2.TabIndex = 175
        'cmdWeightProduct
        Me.cmdWeightProduct.BackColor = System.Drawing.Color.White
        Me.cmdWeightProduct.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdWeightProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWeightProduct.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdWeightProduct.Location = New System.Drawing.Point(4, 354)
        Me.cmdWeightProduct.Name = "cmdWeightProduct"
        Me.cmdWeightProduct.Size = New System.Drawing.Size(83, 50)
        Me.cmdWeightProduct.TabIndex = 177
        Me.cmdWeightProduct.Text = "Weight Product"
        Me.cmdWeightProduct.UseVisualStyleBackColor = False
        'cmbTables
        Me.cmbTables.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTables.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTables.Location = New System.Drawing.Point(5, 357)
        Me.cmbTables.Name = "cmbTables"
        Me.cmbTables.Size = New System.Drawing.Size(89, 45)
        Me.cmbTables.TabIndex = 178
        Me.cmbTables.Visible = False
        'Label12
        Me.Label12.Location = New System.Drawing.Point(290, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 23)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Label2 GGGG GGGDAH 666666 GGGGGY YTRE67 HHHH88 JJJJGT 666666"
        'Label2
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(496, 724)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 11)
        Me.Label2.TabIndex = 179
        Me.Label2.Text = "RWV 1.1"
        'lblPopUpMessages
        Me.lblPopUpMessages.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPopUpMessages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPopUpMessages.Location = New System.Drawing.Point(2, 615)
        Me.lblPopUpMessages.Name = "lblPopUpMessages"
        Me.lblPopUpMessages.Size = New System.Drawing.Size(255, 114)
        Me.lblPopUpMessages.TabIndex = 180
        Me.lblPopUpMessages.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPopUpMessages.Visible = False
        'tmrPopUp
        Me.tmrPopUp.Interval = 1000
        'grpWeighingScale
        Me.grpWeighingScale.Controls.Add(Me.lblWeightItemProductDescription)
        Me.grpWeighingScale.Controls.Add(Me.lblWeightItemProductDescription1)
        Me.grpWeighingScale.Controls.Add(Me.LabelErrortext)
        Me.grpWeighingScale.Controls.Add(Me.LabelError)
        Me.grpWeighingScale.Controls.Add(Me.cmdRecalculateWeighingScale)
        Me.grpWeighingScale.Controls.Add(Me.cmdCancelWeighingScale)
        Me.grpWeighingScale.Controls.Add(Me.cmdConfirmWeighingScale)
        Me.grpWeighingScale.Controls.Add(Me.Label14)
        Me.grpWeighingScale.Controls.Add(Me.Label17)
        Me.grpWeighingScale.Controls.Add(Me.Label18)
        Me.grpWeighingScale.Controls.Add(Me.lblWeightItemTotalPrice)
        Me.grpWeighingScale.Controls.Add(Me.lblWeightItemWeight)
        Me.grpWeighingScale.Controls.Add(Me.lblWeightItemUnitPrice)
        Me.grpWeighingScale.Location = New System.Drawing.Point(1, 403)
        Me.grpWeighingScale.Name = "grpWeighingScale"
        Me.grpWeighingScale.Size = New System.Drawing.Size(259, 215)
        Me.grpWeighingScale.TabIndex = 182
        Me.grpWeighingScale.TabStop = False
        Me.grpWeighingScale.Text = "Weighing Scale"
        'lblWeightItemProductDescription
        Me.lblWeightItemProductDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeightItemProductDescription.Location = New System.Drawing.Point(7, 175)
        Me.lblWeightItemProductDescription.Name = "lblWeightItemProductDescription"
        Me.lblWeightItemProductDescription.Size = New System.Drawing.Size(245, 30)
        Me.lblWeightItemProductDescription.TabIndex = 163
        Me.lblWeightItemProductDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblWeightItemProductDescription1
        Me.lblWeightItemProductDescription1.BackColor = System.Drawing.Color.Transparent
        Me.lblWeightItemProductDescription1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeightItemProductDescription1.ForeColor = System.Drawing.Color.Black
        Me.lblWeightItemProductDescription1.Location = New System.Drawing.Point(6, 177)
        Me.lblWeightItemProductDescription1.Name = "lblWeightItemProductDescription1"
        Me.lblWeightItemProductDescription1.Size = New System.Drawing.Size(75, 30)
        Me.lblWeightItemProductDescription1.TabIndex = 164
        Me.lblWeightItemProductDescription1.Text = "Description"
        Me.lblWeightItemProductDescription1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'LabelErrortext
        Me.LabelErrortext.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelErrortext.Location = New System.Drawing.Point(105, 158)
        Me.LabelErrortext.Name = "LabelErrortext"
        Me.LabelErrortext.Size = New System.Drawing.Size(149, 16)
        Me.LabelErrortext.TabIndex = 162
        'LabelError
        Me.LabelError.Location = New System.Drawing.Point(5, 158)
        Me.LabelError.Name = "LabelError"
        Me.LabelError.Size = New System.Drawing.Size(95, 16)
        Me.LabelError.TabIndex = 161
        'cmdRecalculateWeighingScale
        Me.cmdRecalculateWeighingScale.BackColor = System.Drawing.Color.Brown
        Me.cmdRecalculateWeighingScale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRecalculateWeighingScale.ForeColor = System.Drawing.Color.White
        Me.cmdRecalculateWeighingScale.Location = New System.Drawing.Point(87, 124)
        Me.cmdRecalculateWeighingScale.Name = "cmdRecalculateWeighingScale"
        Me.cmdRecalculateWeighingScale.Size = New System.Drawing.Size(84, 31)
        Me.cmdRecalculateWeighingScale.TabIndex = 160
        Me.cmdRecalculateWeighingScale.Text = "Recalculate"
        Me.cmdRecalculateWeighingScale.UseVisualStyleBackColor = False
        'cmdCancelWeighingScale
        Me.cmdCancelWeighingScale.BackColor = System.Drawing.Color.Brown
        Me.cmdCancelWeighingScale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelWeighingScale.ForeColor = System.Drawing.Color.White
        Me.cmdCancelWeighingScale.Location = New System.Drawing.Point(1, 124)
        Me.cmdCancelWeighingScale.Name = "cmdCancelWeighingScale"
        Me.cmdCancelWeighingScale.Size = New System.Drawing.Size(84, 31)
        Me.cmdCancelWeighingScale.TabIndex = 159
        Me.cmdCancelWeighingScale.Text = "Cancel"
        Me.cmdCancelWeighingScale.UseVisualStyleBackColor = False
        'cmdConfirmWeighingScale
        Me.cmdConfirmWeighingScale.BackColor = System.Drawing.Color.Brown
        Me.cmdConfirmWeighingScale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfirmWeighingScale.ForeColor = System.Drawing.Color.White
        Me.cmdConfirmWeighingScale.Location = New System.Drawing.Point(173, 124)
        Me.cmdConfirmWeighingScale.Name = "cmdConfirmWeighingScale"
        Me.cmdConfirmWeighingScale.Size = New System.Drawing.Size(84, 31)
        Me.cmdConfirmWeighingScale.TabIndex = 158
        Me.cmdConfirmWeighingScale.Text = "Confirm"
        Me.cmdConfirmWeighingScale.UseVisualStyleBackColor = False
        'Label14
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(15, 87)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 27)
        Me.Label14.TabIndex = 157
        Me.Label14.Text = "Total Price"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(15, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 16)
        Me.Label17.TabIndex = 155
        Me.Label17.Text = "Total Weight"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(15, 56)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(65, 16)
        Me.Label18.TabIndex = 152
        Me.Label18.Text = "Unit Price"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblWeightItemTotalPrice
        Me.lblWeightItemTotalPrice.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblWeightItemTotalPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWeightItemTotalPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeightItemTotalPrice.ForeColor = System.Drawing.Color.White
        Me.lblWeightItemTotalPrice.Location = New System.Drawing.Point(101, 84)
        Me.lblWeightItemTotalPrice.Name = "lblWeightItemTotalPrice"
        Me.lblWeightItemTotalPrice.Size = New System.Drawing.Size(119, 31)
        Me.lblWeightItemTotalPrice.TabIndex = 156
        Me.lblWeightItemTotalPrice.Text = "0.00"
        Me.lblWeightItemTotalPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblWeightItemWeight
        Me.lblWeightItemWeight.BackColor = System.Drawing.Color.White
        Me.lblWeightItemWeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWeightItemWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeightItemWeight.Location = New System.Drawing.Point(101, 13)
        Me.lblWeightItemWeight.Name = "lblWeightItemWeight"
        Me.lblWeightItemWeight.Size = New System.Drawing.Size(119, 31)
        Me.lblWeightItemWeight.TabIndex = 154
        Me.lblWeightItemWeight.Text = "0.00"
        Me.lblWeightItemWeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblWeightItemUnitPrice
        Me.lblWeightItemUnitPrice.BackColor = System.Drawing.Color.White
        Me.lblWeightItemUnitPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWeightItemUnitPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeightItemUnitPrice.Location = New System.Drawing.Point(101, 48)
        Me.lblWeightItemUnitPrice.Name = "lblWeightItemUnitPrice"
        Me.lblWeightItemUnitPrice.Size = New System.Drawing.Size(119, 31)
        Me.lblWeightItemUnitPrice.TabIndex = 153
        Me.lblWeightItemUnitPrice.Text = "0.00"
        Me.lblWeightItemUnitPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Timer2
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        'lblBasicVrsion
        Me.lblBasicVrsion.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicVrsion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBasicVrsion.ForeColor = System.Drawing.Color.Navy
        Me.lblBasicVrsion.Location = New System.Drawing.Point(547, 724)
        Me.lblBasicVrsion.Name = "lblBasicVrsion"
        Me.lblBasicVrsion.Size = New System.Drawing.Size(107, 13)
        Me.lblBasicVrsion.TabIndex = 184
        Me.lblBasicVrsion.Text = "Obsatia Epos Till"
        'pnlPayment
        Me.pnlPayment.BackColor = System.Drawing.Color.FromArgb(CType(CType(9, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.pnlPayment.Controls.Add(Me.cmdHide)
        Me.pnlPayment.Controls.Add(Me.cmdCard)
        Me.pnlPayment.Controls.Add(Me.cmdCash)
        Me.pnlPayment.Controls.Add(Me.cmdExactValue)
        Me.pnlPayment.Controls.Add(Me.cmdNearestValue)
        Me.pnlPayment.Controls.Add(Me.cmd50)
        Me.pnlPayment.Controls.Add(Me.cmd20)
        Me.pnlPayment.Controls.Add(Me.cmd10)
        Me.pnlPayment.Controls.Add(Me.cmdpound5)
        Me.pnlPayment.Controls.Add(Me.txtNumPad)
        Me.pnlPayment.Controls.Add(Me.cmddot)
        Me.pnlPayment.Controls.Add(Me.cmd00)
        Me.pnlPayment.Controls.Add(Me.cmdBkp)
        Me.pnlPayment.Controls.Add(Me.cmd6)
        Me.pnlPayment.Controls.Add(Me.cmd0)
        Me.pnlPayment.Controls.Add(Me.cmd8)
        Me.pnlPayment.Controls.Add(Me.cmdItemsDown)
        Me.pnlPayment.Controls.Add(Me.cmd7)
        Me.pnlPayment.Controls.Add(Me.cmdItemsUp)
        Me.pnlPayment.Controls.Add(Me.cmd3)
        Me.pnlPayment.Controls.Add(Me.cmdclear)
        Me.pnlPayment.Controls.Add(Me.cmd1)
        Me.pnlPayment.Controls.Add(Me.cmd5)
        Me.pnlPayment.Controls.Add(Me.cmdOK)
        Me.pnlPayment.Controls.Add(Me.cmd2)
        Me.pnlPayment.Controls.Add(Me.cmd9)
        Me.pnlPayment.Controls.Add(Me.cmd4)
        Me.pnlPayment.ForeColor = System.Drawing.Color.SteelBlue
        Me.pnlPayment.Location = New System.Drawing.Point(-2, 345)
        Me.pnlPayment.Name = "pnlPayment"
        Me.pnlPayment.Size = New System.Drawing.Size(263, 385)
        Me.pnlPayment.TabIndex = 186
        'cmdHide
        Me.cmdHide.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdHide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdHide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHide.ForeColor = System.Drawing.Color.White
        Me.cmdHide.Location = New System.Drawing.Point(4, 2)
        Me.cmdHide.Name = "cmdHide"
        Me.cmdHide.Size = New System.Drawing.Size(10, 36)
        Me.cmdHide.TabIndex = 158
        Me.cmdHide.Text = "Hide"
        Me.cmdHide.UseVisualStyleBackColor = False
        Me.cmdHide.Visible = False
        'cmdCard
        Me.cmdCard.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCard.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdCard.ForeColor = System.Drawing.Color.White
        Me.cmdCard.Location = New System.Drawing.Point(3, 330)
        Me.cmdCard.Name = "cmdCard"
        Me.cmdCard.Size = New System.Drawing.Size(126, 54)
        Me.cmdCard.TabIndex = 157
        Me.cmdCard.Text = "Card"
        Me.cmdCard.UseVisualStyleBackColor = False
        'cmdCash
        Me.cmdCash.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdCash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCash.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdCash.ForeColor = System.Drawing.Color.White
        Me.cmdCash.Location = New System.Drawing.Point(133, 330)
        Me.cmdCash.Name = "cmdCash"
        Me.cmdCash.Size = New System.Drawing.Size(128, 54)
        Me.cmdCash.TabIndex = 156
        Me.cmdCash.Text = "Cash"
        Me.cmdCash.UseVisualStyleBackColor = False
        'cmdExactValue
        Me.cmdExactValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdExactValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExactValue.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold)
        Me.cmdExactValue.ForeColor = System.Drawing.Color.DarkCyan
        Me.cmdExactValue.Location = New System.Drawing.Point(197, 273)
        Me.cmdExactValue.Name = "cmdExactValue"
        Me.cmdExactValue.Size = New System.Drawing.Size(64, 54)
        Me.cmdExactValue.TabIndex = 155
        Me.cmdExactValue.UseVisualStyleBackColor = False
        'cmdNearestValue
        Me.cmdNearestValue.BackColor = System.Drawing.Color.White
        Me.cmdNearestValue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNearestValue.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNearestValue.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdNearestValue.Location = New System.Drawing.Point(197, 215)
        Me.cmdNearestValue.Name = "cmdNearestValue"
        Me.cmdNearestValue.Size = New System.Drawing.Size(64, 54)
        Me.cmdNearestValue.TabIndex = 154
        Me.cmdNearestValue.UseVisualStyleBackColor = False
        'cmd50
        Me.cmd50.BackColor = System.Drawing.Color.White
        Me.cmd50.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd50.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd50.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd50.Location = New System.Drawing.Point(197, 43)
        Me.cmd50.Name = "cmd50"
        Me.cmd50.Size = New System.Drawing.Size(64, 54)
        Me.cmd50.TabIndex = 153
        Me.cmd50.Tag = "50"
        Me.cmd50.Text = "£50"
        Me.cmd50.UseVisualStyleBackColor = False
        'cmd20
        Me.cmd20.BackColor = System.Drawing.Color.White
        Me.cmd20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd20.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd20.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd20.Location = New System.Drawing.Point(133, 43)
        Me.cmd20.Name = "cmd20"
        Me.cmd20.Size = New System.Drawing.Size(61, 54)
        Me.cmd20.TabIndex = 152
        Me.cmd20.Tag = "20"
        Me.cmd20.Text = "£20"
        Me.cmd20.UseVisualStyleBackColor = False
        'cmd10
        Me.cmd10.BackColor = System.Drawing.Color.White
        Me.cmd10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd10.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd10.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd10.Location = New System.Drawing.Point(68, 43)
        Me.cmd10.Name = "cmd10"
        Me.cmd10.Size = New System.Drawing.Size(61, 54)
        Me.cmd10.TabIndex = 151
        Me.cmd10.Tag = "10"
        Me.cmd10.Text = "£10"
        Me.cmd10.UseVisualStyleBackColor = False
        'cmdpound5
        Me.cmdpound5.BackColor = System.Drawing.Color.White
        Me.cmdpound5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdpound5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdpound5.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdpound5.Location = New System.Drawing.Point(3, 43)
        Me.cmdpound5.Name = "cmdpound5"
        Me.cmdpound5.Size = New System.Drawing.Size(61, 54)
        Me.cmdpound5.TabIndex = 150
        Me.cmdpound5.Tag = "5"
        Me.cmdpound5.Text = "£5"
        Me.cmdpound5.UseVisualStyleBackColor = False
        'txtNumPad
        Me.txtNumPad.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumPad.Location = New System.Drawing.Point(5, 2)
        Me.txtNumPad.MaxLength = 20
        Me.txtNumPad.Name = "txtNumPad"
        Me.txtNumPad.Size = New System.Drawing.Size(134, 35)
        Me.txtNumPad.TabIndex = 149
        'cmddot
        Me.cmddot.BackColor = System.Drawing.Color.White
        Me.cmddot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmddot.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Bold)
        Me.cmddot.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmddot.Location = New System.Drawing.Point(133, 273)
        Me.cmddot.Name = "cmddot"
        Me.cmddot.Size = New System.Drawing.Size(61, 54)
        Me.cmddot.TabIndex = 148
        Me.cmddot.Text = "."
        Me.cmddot.UseVisualStyleBackColor = False
        'cmd00
        Me.cmd00.BackColor = System.Drawing.Color.White
        Me.cmd00.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd00.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Bold)
        Me.cmd00.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd00.Location = New System.Drawing.Point(68, 273)
        Me.cmd00.Name = "cmd00"
        Me.cmd00.Size = New System.Drawing.Size(61, 54)
        Me.cmd00.TabIndex = 147
        Me.cmd00.Text = "00"
        Me.cmd00.UseVisualStyleBackColor = False
        'cmdBkp
        Me.cmdBkp.BackColor = System.Drawing.Color.White
        Me.cmdBkp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBkp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdBkp.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdBkp.Location = New System.Drawing.Point(197, 158)
        Me.cmdBkp.Name = "cmdBkp"
        Me.cmdBkp.Size = New System.Drawing.Size(64, 54)
        Me.cmdBkp.TabIndex = 146
        Me.cmdBkp.Text = "BKP"
        Me.cmdBkp.UseVisualStyleBackColor = False
        'cmd6
        Me.cmd6.BackColor = System.Drawing.Color.White
        Me.cmd6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd6.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Bold)
        Me.cmd6.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd6.Location = New System.Drawing.Point(133, 158)
        Me.cmd6.Name = "cmd6"
        Me.cmd6.Size = New System.Drawing.Size(61, 54)
        Me.cmd6.TabIndex = 141
        Me.cmd6.Text = "6"
        Me.cmd6.UseVisualStyleBackColor = False
        'cmd0
        Me.cmd0.BackColor = System.Drawing.Color.White
        Me.cmd0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd0.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Bold)
        Me.cmd0.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd0.Location = New System.Drawing.Point(3, 273)
        Me.cmd0.Name = "cmd0"
        Me.cmd0.Size = New System.Drawing.Size(61, 54)
        Me.cmd0.TabIndex = 134
        Me.cmd0.Text = "0"
        Me.cmd0.UseVisualStyleBackColor = False
        'cmd8
        Me.cmd8.BackColor = System.Drawing.Color.White
        Me.cmd8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd8.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Bold)
        Me.cmd8.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd8.Location = New System.Drawing.Point(68, 100)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.Size = New System.Drawing.Size(61, 54)
        Me.cmd8.TabIndex = 144
        Me.cmd8.Text = "8"
        Me.cmd8.UseVisualStyleBackColor = False
        'cmdItemsDown
        Me.cmdItemsDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdItemsDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdItemsDown.Image = CType(resources.GetObject("cmdItemsDown.Image"), System.Drawing.Image)
        Me.cmdItemsDown.Location = New System.Drawing.Point(204, 3)
        Me.cmdItemsDown.Name = "cmdItemsDown"
        Me.cmdItemsDown.Size = New System.Drawing.Size(58, 35)
        Me.cmdItemsDown.TabIndex = 163
        'cmd7
        Me.cmd7.BackColor = System.Drawing.Color.White
        Me.cmd7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd7.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Bold)
        Me.cmd7.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd7.Location = New System.Drawing.Point(3, 100)
        Me.cmd7.Name = "cmd7"
        Me.cmd7.Size = New System.Drawing.Size(61, 54)
        Me.cmd7.TabIndex = 143
        Me.cmd7.Text = "7"
        Me.cmd7.UseVisualStyleBackColor = False
        'cmdItemsUp
        Me.cmdItemsUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdItemsUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdItemsUp.Image = CType(resources.GetObject("cmdItemsUp.Image"), System.Drawing.Image)
        Me.cmdItemsUp.Location = New System.Drawing.Point(143, 3)
        Me.cmdItemsUp.Name = "cmdItemsUp"
        Me.cmdItemsUp.Size = New System.Drawing.Size(58, 35)
        Me.cmdItemsUp.TabIndex = 162
        'cmd3
        Me.cmd3.BackColor = System.Drawing.Color.White
        Me.cmd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd3.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Bold)
        Me.cmd3.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd3.Location = New System.Drawing.Point(133, 215)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.Size = New System.Drawing.Size(61, 54)
        Me.cmd3.TabIndex = 137
        Me.cmd3.Text = "3"
        Me.cmd3.UseVisualStyleBackColor = False
        'cmdclear
        Me.cmdclear.BackColor = System.Drawing.Color.White
        Me.cmdclear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdclear.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmdclear.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdclear.Location = New System.Drawing.Point(197, 100)
        Me.cmdclear.Name = "cmdclear"
        Me.cmdclear.Size = New System.Drawing.Size(64, 54)
        Me.cmdclear.TabIndex = 140
        Me.cmdclear.Text = "CLR"
        Me.cmdclear.UseVisualStyleBackColor = False
        'cmd1
        Me.cmd1.BackColor = System.Drawing.Color.White
        Me.cmd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd1.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Bold)
        Me.cmd1.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd1.Location = New System.Drawing.Point(3, 215)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(61, 54)
        Me.cmd1.TabIndex = 135
        Me.cmd1.Text = "1"
        Me.cmd1.UseVisualStyleBackColor = False
        'cmd5
        Me.cmd5.BackColor = System.Drawing.Color.White
        Me.cmd5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd5.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Bold)
        Me.cmd5.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd5.Location = New System.Drawing.Point(68, 158)
        Me.cmd5.Name = "cmd5"
        Me.cmd5.Size = New System.Drawing.Size(61, 54)
        Me.cmd5.TabIndex = 139
        Me.cmd5.Text = "5"
        Me.cmd5.UseVisualStyleBackColor = False
        'cmdOK
        Me.cmdOK.BackColor = System.Drawing.Color.White
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOK.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdOK.Location = New System.Drawing.Point(200, 280)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(62, 54)
        Me.cmdOK.TabIndex = 142
        Me.cmdOK.Text = "O.K"
        Me.cmdOK.UseVisualStyleBackColor = False
        Me.cmdOK.Visible = False
        'cmd2
        Me.cmd2.BackColor = System.Drawing.Color.White
        Me.cmd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd2.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Bold)
        Me.cmd2.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd2.Location = New System.Drawing.Point(68, 215)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(61, 54)
        Me.cmd2.TabIndex = 136
        Me.cmd2.Text = "2"
        Me.cmd2.UseVisualStyleBackColor = False
        'cmd9
        Me.cmd9.BackColor = System.Drawing.Color.White
        Me.cmd9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd9.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Bold)
        Me.cmd9.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd9.Location = New System.Drawing.Point(133, 100)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.Size = New System.Drawing.Size(61, 54)
        Me.cmd9.TabIndex = 145
        Me.cmd9.Text = "9"
        Me.cmd9.UseVisualStyleBackColor = False
        'cmd4
        Me.cmd4.BackColor = System.Drawing.Color.White
        Me.cmd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd4.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Bold)
        Me.cmd4.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd4.Location = New System.Drawing.Point(3, 158)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(61, 54)
        Me.cmd4.TabIndex = 138
        Me.cmd4.Text = "4"
        Me.cmd4.UseVisualStyleBackColor = False
        'cmdShowPayment
        Me.cmdShowPayment.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdShowPayment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdShowPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowPayment.ForeColor = System.Drawing.Color.White
        Me.cmdShowPayment.Location = New System.Drawing.Point(263, 355)
        Me.cmdShowPayment.Name = "cmdShowPayment"
        Me.cmdShowPayment.Size = New System.Drawing.Size(10, 16)
        Me.cmdShowPayment.TabIndex = 187
        Me.cmdShowPayment.Text = "Show Payment"
        Me.cmdShowPayment.UseVisualStyleBackColor = False
        Me.cmdShowPayment.Visible = False
        'Panel5
        Me.Panel5.Controls.Add(Me.cmdUser6)
        Me.Panel5.Controls.Add(Me.cmduser5)
        Me.Panel5.Controls.Add(Me.cmduser4)
        Me.Panel5.Controls.Add(Me.cmdUser3)
        Me.Panel5.Controls.Add(Me.cmdUser2)
        Me.Panel5.Controls.Add(Me.cmdUser1)
        Me.Panel5.Controls.Add(Me.cmdProductsmenu)
        Me.Panel5.Location = New System.Drawing.Point(495, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(523, 83)
        Me.Panel5.TabIndex = 188
        'cmdUser6
        Me.cmdUser6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUser6.Location = New System.Drawing.Point(375, 2)
        Me.cmdUser6.Name = "cmdUser6"
        Me.cmdUser6.Size = New System.Drawing.Size(69, 80)
        Me.cmdUser6.TabIndex = 175
        Me.cmdUser6.Text = "User 6"
        Me.cmdUser6.Visible = False
        'cmduser5
        Me.cmduser5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmduser5.Location = New System.Drawing.Point(301, 2)
        Me.cmduser5.Name = "cmduser5"
        Me.cmduser5.Size = New System.Drawing.Size(69, 80)
        Me.cmduser5.TabIndex = 174
        Me.cmduser5.Text = "User 5"
        Me.cmduser5.Visible = False
        'cmduser4
        Me.cmduser4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmduser4.Location = New System.Drawing.Point(227, 2)
        Me.cmduser4.Name = "cmduser4"
        Me.cmduser4.Size = New System.Drawing.Size(69, 80)
        Me.cmduser4.TabIndex = 173
        Me.cmduser4.Text = "User 4"
        Me.cmduser4.Visible = False
        'cmdUser3
        Me.cmdUser3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUser3.Location = New System.Drawing.Point(153, 2)
        Me.cmdUser3.Name = "cmdUser3"
        Me.cmdUser3.Size = New System.Drawing.Size(69, 80)
        Me.cmdUser3.TabIndex = 172
        Me.cmdUser3.Text = "User 3"
        Me.cmdUser3.Visible = False
        'cmdUser2
        Me.cmdUser2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUser2.Location = New System.Drawing.Point(79, 2)
        Me.cmdUser2.Name = "cmdUser2"
        Me.cmdUser2.Size = New System.Drawing.Size(69, 80)
        Me.cmdUser2.TabIndex = 171
        Me.cmdUser2.Text = "User 2"
        Me.cmdUser2.Visible = False
        'cmdUser1
        Me.cmdUser1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUser1.Location = New System.Drawing.Point(5, 2)
        Me.cmdUser1.Name = "cmdUser1"
        Me.cmdUser1.Size = New System.Drawing.Size(69, 80)
        Me.cmdUser1.TabIndex = 170
        Me.cmdUser1.Text = "User 1"
        Me.cmdUser1.Visible = False
        'cmdProductsmenu
        Me.cmdProductsmenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProductsmenu.Location = New System.Drawing.Point(453, 2)
        Me.cmdProductsmenu.Name = "cmdProductsmenu"
        Me.cmdProductsmenu.Size = New System.Drawing.Size(67, 80)
        Me.cmdProductsmenu.TabIndex = 169
        Me.cmdProductsmenu.Text = "Products"
        'NetResize1
        Me.NetResize1.ParentControl = Me
        'pnlPrinterStatus
        Me.pnlPrinterStatus.Controls.Add(Me.lblPrinterStatus)
        Me.pnlPrinterStatus.Location = New System.Drawing.Point(1, 0)
        Me.pnlPrinterStatus.Name = "pnlPrinterStatus"
        Me.pnlPrinterStatus.Size = New System.Drawing.Size(490, 23)
        Me.pnlPrinterStatus.TabIndex = 189
        'lblPrinterStatus
        Me.lblPrinterStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrinterStatus.Location = New System.Drawing.Point(3, 3)
        Me.lblPrinterStatus.Name = "lblPrinterStatus"
        Me.lblPrinterStatus.Size = New System.Drawing.Size(477, 19)
        Me.lblPrinterStatus.TabIndex = 23
        Me.lblPrinterStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Button8
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(964, 386)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(52, 169)
        Me.Button8.TabIndex = 176
        Me.Button8.UseVisualStyleBackColor = False
        'Button7
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(964, 555)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(52, 168)
        Me.Button7.TabIndex = 175
        Me.Button7.UseVisualStyleBackColor = False
        'cmdSubCategoryDown
        Me.cmdSubCategoryDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.cmdSubCategoryDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSubCategoryDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubCategoryDown.Image = CType(resources.GetObject("cmdSubCategoryDown.Image"), System.Drawing.Image)
        Me.cmdSubCategoryDown.Location = New System.Drawing.Point(964, 307)
        Me.cmdSubCategoryDown.Name = "cmdSubCategoryDown"
        Me.cmdSubCategoryDown.Size = New System.Drawing.Size(52, 72)
        Me.cmdSubCategoryDown.TabIndex = 170
        Me.cmdSubCategoryDown.UseVisualStyleBackColor = False
        'cmdSubCategorUp
        Me.cmdSubCategorUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.cmdSubCategorUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSubCategorUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubCategorUp.Image = CType(resources.GetObject("cmdSubCategorUp.Image"), System.Drawing.Image)
        Me.cmdSubCategorUp.Location = New System.Drawing.Point(964, 235)
        Me.cmdSubCategorUp.Name = "cmdSubCategorUp"
        Me.cmdSubCategorUp.Size = New System.Drawing.Size(52, 72)
        Me.cmdSubCategorUp.TabIndex = 169
        Me.cmdSubCategorUp.UseVisualStyleBackColor = False
        'cmdCategoryDown
        Me.cmdCategoryDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.cmdCategoryDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCategoryDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCategoryDown.Image = CType(resources.GetObject("cmdCategoryDown.Image"), System.Drawing.Image)
        Me.cmdCategoryDown.Location = New System.Drawing.Point(964, 155)
        Me.cmdCategoryDown.Name = "cmdCategoryDown"
        Me.cmdCategoryDown.Size = New System.Drawing.Size(52, 72)
        Me.cmdCategoryDown.TabIndex = 168
        Me.cmdCategoryDown.UseVisualStyleBackColor = False
        'cmdCategoryUp
        Me.cmdCategoryUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.cmdCategoryUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCategoryUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCategoryUp.Image = CType(resources.GetObject("cmdCategoryUp.Image"), System.Drawing.Image)
        Me.cmdCategoryUp.Location = New System.Drawing.Point(964, 83)
        Me.cmdCategoryUp.Name = "cmdCategoryUp"
        Me.cmdCategoryUp.Size = New System.Drawing.Size(52, 72)
        Me.cmdCategoryUp.TabIndex = 167
        Me.cmdCategoryUp.UseVisualStyleBackColor = False
        'Pic_ProdImage
        Me.Pic_ProdImage.Location = New System.Drawing.Point(6, 613)
        Me.Pic_ProdImage.Name = "Pic_ProdImage"
        Me.Pic_ProdImage.Size = New System.Drawing.Size(14, 11)
        Me.Pic_ProdImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_ProdImage.TabIndex = 160
        Me.Pic_ProdImage.TabStop = False
        Me.Pic_ProdImage.Visible = False
        'lblVATTotal
        Me.lblVATTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblVATTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVATTotal.ForeColor = System.Drawing.Color.Red
        Me.lblVATTotal.Location = New System.Drawing.Point(376, 418)
        Me.lblVATTotal.Name = "lblVATTotal"
        Me.lblVATTotal.Size = New System.Drawing.Size(107, 21)
        Me.lblVATTotal.TabIndex = 191
        Me.lblVATTotal.Text = "0.00"
        Me.lblVATTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblVATCaption
        Me.lblVATCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblVATCaption.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblVATCaption.ForeColor = System.Drawing.Color.Black
        Me.lblVATCaption.Location = New System.Drawing.Point(267, 421)
        Me.lblVATCaption.Name = "lblVATCaption"
        Me.lblVATCaption.Size = New System.Drawing.Size(124, 15)
        Me.lblVATCaption.TabIndex = 190
        Me.lblVATCaption.Text = "Tax Total"
        Me.lblVATCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'MiscCtrl1
        Me.MiscCtrl1.Location = New System.Drawing.Point(495, 83)
        Me.MiscCtrl1.Name = "MiscCtrl1"
        Me.MiscCtrl1.Size = New System.Drawing.Size(527, 640)
        Me.MiscCtrl1.TabIndex = 181
        'frmSales_V1_EV
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1018, 737)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblVATTotal)
        Me.Controls.Add(Me.lblVATCaption)
        Me.Controls.Add(Me.pnlPayment)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblProductsNett)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.chkIsGiftCard)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmdShowPayment)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lblBasicVrsion)
        Me.Controls.Add(Me.lblCurrentStock)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblProducts_OverallDiscount)
        Me.Controls.Add(Me.cmdWeightProduct)
        Me.Controls.Add(Me.lblProducts_LineDiscount)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.lblProductsTotal)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.pnlCategory_1)
        Me.Controls.Add(Me.pnl_Products1)
        Me.Controls.Add(Me.pnl_SubCategory1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdSubCategoryDown)
        Me.Controls.Add(Me.lblNumberOfItems)
        Me.Controls.Add(Me.cmdSubCategorUp)
        Me.Controls.Add(Me.cmdCategoryDown)
        Me.Controls.Add(Me.lblPostCode)
        Me.Controls.Add(Me.lblCustomerName)
        Me.Controls.Add(Me.cmdCategoryUp)
        Me.Controls.Add(Me.lblNettAmounttoPay)
        Me.Controls.Add(Me.lblDeposit)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.lblTillNo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.grdSales)
        Me.Controls.Add(Me.cmbTherapistLinkedToSales)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbTypeOfCustomer)
        Me.Controls.Add(Me.grpServices)
        Me.Controls.Add(Me.Pic_ProdImage)
        Me.Controls.Add(Me.cmbTables)
        Me.Controls.Add(Me.lblPopUpMessages)
        Me.Controls.Add(Me.lnkExpiryDays)
        Me.Controls.Add(Me.MiscCtrl1)
        Me.Controls.Add(Me.grpWeighingScale)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.grpCustomerDetails)
        Me.Controls.Add(Me.grpProducts)
        Me.Controls.Add(Me.pnlPrinterStatus)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frmSales_V1_EV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.grpCustomerDetails.ResumeLayout(False)
        Me.grpCustomerDetails.PerformLayout()
        Me.grpServices.ResumeLayout(False)
        Me.grpServices.PerformLayout()
        Me.grpProducts.ResumeLayout(False)
        Me.grpProducts.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.pnl_SubCategory1.ResumeLayout(False)
        Me.pnl_Products1.ResumeLayout(False)
        Me.pnlCategory_1.ResumeLayout(False)
        Me.grpWeighingScale.ResumeLayout(False)
        Me.grpWeighingScale.PerformLayout()
        Me.pnlPayment.ResumeLayout(False)
        Me.pnlPayment.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPrinterStatus.ResumeLayout(False)
        CType(Me.Pic_ProdImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
