Partial Class frmGoodsReturn
    Inherits System.Windows.Forms.Form

    ' The controls frmGoodsReturn's files declare, laid out plainly.

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbSupplierList = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbPurOrdRef = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmbScheme = New System.Windows.Forms.ComboBox
        Me.btnShow = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpDeliveryDate = New System.Windows.Forms.DateTimePicker
        Me.lblOrderRefCaption = New System.Windows.Forms.Label
        Me.lblOrderRef = New System.Windows.Forms.Label
        Me.lblOrderDateCaption = New System.Windows.Forms.Label
        Me.lblOrderDate = New System.Windows.Forms.Label
        Me.lblOrderStatusCaption = New System.Windows.Forms.Label
        Me.lblOrderStatus = New System.Windows.Forms.Label
        Me.pnlprod = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSupplierRef = New System.Windows.Forms.TextBox
        Me.lblProductDescription = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblCaseQty = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.chkScanpal = New System.Windows.Forms.CheckBox
        Me.grdPurchaseOrderList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.lblBranchLinesText = New System.Windows.Forms.Label
        Me.grdIndividualBranches = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.lblTotalUOSBranchSummary = New System.Windows.Forms.Label
        Me.lblActualUOSTotal = New System.Windows.Forms.Label
        Me.lblNewUOSTotal = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblOrderValue = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblVATTotal = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblTotalIncVAT = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdSelectProduct = New System.Windows.Forms.Button
        Me.cmdGetReorderProducts = New System.Windows.Forms.Button
        Me.cmdGetAllProducts = New System.Windows.Forms.Button
        Me.cmdAddProduct = New System.Windows.Forms.Button
        Me.cmdUpdatePrices = New System.Windows.Forms.Button
        Me.cmdImportfromPDA = New System.Windows.Forms.Button
        Me.cmdDeletequeuefromPDA = New System.Windows.Forms.Button
        Me.cmdDeletefromqueue = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.pnlMissingBarcodes = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtMissingBarcodes = New System.Windows.Forms.TextBox
        Me.grdMissingProducts = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Button2 = New System.Windows.Forms.Button
        CType(Me.grdPurchaseOrderList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdIndividualBranches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMissingProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.pnlprod.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlMissingBarcodes.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cmbSupplierList)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbPurOrdRef)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.cmbScheme)
        Me.GroupBox1.Controls.Add(Me.btnShow)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtpDeliveryDate)
        Me.GroupBox1.Controls.Add(Me.lblOrderRefCaption)
        Me.GroupBox1.Controls.Add(Me.lblOrderRef)
        Me.GroupBox1.Controls.Add(Me.lblOrderDateCaption)
        Me.GroupBox1.Controls.Add(Me.lblOrderDate)
        Me.GroupBox1.Controls.Add(Me.lblOrderStatusCaption)
        Me.GroupBox1.Controls.Add(Me.lblOrderStatus)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1010, 110)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.Text = "Goods Return"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 20)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Supplier Code:"
        '
        'cmbSupplierList
        '
        Me.cmbSupplierList.Location = New System.Drawing.Point(105, 18)
        Me.cmbSupplierList.Name = "cmbSupplierList"
        Me.cmbSupplierList.Size = New System.Drawing.Size(260, 21)
        Me.cmbSupplierList.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Purchase Order:"
        '
        'cmbPurOrdRef
        '
        Me.cmbPurOrdRef.Location = New System.Drawing.Point(105, 46)
        Me.cmbPurOrdRef.Name = "cmbPurOrdRef"
        Me.cmbPurOrdRef.Size = New System.Drawing.Size(260, 21)
        Me.cmbPurOrdRef.TabIndex = 4
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 76)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(95, 20)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "Scheme:"
        '
        'cmbScheme
        '
        Me.cmbScheme.Location = New System.Drawing.Point(105, 74)
        Me.cmbScheme.Name = "cmbScheme"
        Me.cmbScheme.Size = New System.Drawing.Size(160, 21)
        Me.cmbScheme.TabIndex = 6
        '
        'btnShow
        '
        Me.btnShow.Location = New System.Drawing.Point(275, 72)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(90, 26)
        Me.btnShow.TabIndex = 7
        Me.btnShow.Text = "S&how Products"
        Me.btnShow.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(380, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 20)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(425, 18)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(250, 50)
        Me.txtNotes.TabIndex = 9
        Me.txtNotes.Text = ""
        Me.txtNotes.Multiline = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(380, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 20)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Return Date"
        '
        'dtpDeliveryDate
        '
        Me.dtpDeliveryDate.Location = New System.Drawing.Point(460, 74)
        Me.dtpDeliveryDate.Name = "dtpDeliveryDate"
        Me.dtpDeliveryDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpDeliveryDate.TabIndex = 11
        Me.dtpDeliveryDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDeliveryDate.CustomFormat = "dd/MM/yyyy"
        '
        'lblOrderRefCaption
        '
        Me.lblOrderRefCaption.Location = New System.Drawing.Point(690, 20)
        Me.lblOrderRefCaption.Name = "lblOrderRefCaption"
        Me.lblOrderRefCaption.Size = New System.Drawing.Size(80, 20)
        Me.lblOrderRefCaption.TabIndex = 12
        Me.lblOrderRefCaption.Text = "Return Ref:"
        '
        'lblOrderRef
        '
        Me.lblOrderRef.Location = New System.Drawing.Point(770, 20)
        Me.lblOrderRef.Name = "lblOrderRef"
        Me.lblOrderRef.Size = New System.Drawing.Size(230, 20)
        Me.lblOrderRef.TabIndex = 13
        Me.lblOrderRef.Text = ""
        '
        'lblOrderDateCaption
        '
        Me.lblOrderDateCaption.Location = New System.Drawing.Point(690, 46)
        Me.lblOrderDateCaption.Name = "lblOrderDateCaption"
        Me.lblOrderDateCaption.Size = New System.Drawing.Size(80, 20)
        Me.lblOrderDateCaption.TabIndex = 14
        Me.lblOrderDateCaption.Text = "Return Date"
        '
        'lblOrderDate
        '
        Me.lblOrderDate.Location = New System.Drawing.Point(770, 46)
        Me.lblOrderDate.Name = "lblOrderDate"
        Me.lblOrderDate.Size = New System.Drawing.Size(230, 20)
        Me.lblOrderDate.TabIndex = 15
        Me.lblOrderDate.Text = ""
        '
        'lblOrderStatusCaption
        '
        Me.lblOrderStatusCaption.Location = New System.Drawing.Point(690, 72)
        Me.lblOrderStatusCaption.Name = "lblOrderStatusCaption"
        Me.lblOrderStatusCaption.Size = New System.Drawing.Size(80, 20)
        Me.lblOrderStatusCaption.TabIndex = 16
        Me.lblOrderStatusCaption.Text = "Status"
        '
        'lblOrderStatus
        '
        Me.lblOrderStatus.Location = New System.Drawing.Point(770, 72)
        Me.lblOrderStatus.Name = "lblOrderStatus"
        Me.lblOrderStatus.Size = New System.Drawing.Size(230, 20)
        Me.lblOrderStatus.TabIndex = 17
        Me.lblOrderStatus.Text = ""
        '
        'pnlprod
        '
        Me.pnlprod.Controls.Add(Me.Label5)
        Me.pnlprod.Controls.Add(Me.txtSupplierRef)
        Me.pnlprod.Controls.Add(Me.lblProductDescription)
        Me.pnlprod.Controls.Add(Me.Label11)
        Me.pnlprod.Controls.Add(Me.lblCaseQty)
        Me.pnlprod.Controls.Add(Me.Label9)
        Me.pnlprod.Controls.Add(Me.txtQty)
        Me.pnlprod.Controls.Add(Me.chkScanpal)
        Me.pnlprod.Location = New System.Drawing.Point(0, 112)
        Me.pnlprod.Name = "pnlprod"
        Me.pnlprod.Size = New System.Drawing.Size(1010, 34)
        Me.pnlprod.TabIndex = 18
        Me.pnlprod.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(4, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 20)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Product Code / Barcode (F1)"
        '
        'txtSupplierRef
        '
        Me.txtSupplierRef.Location = New System.Drawing.Point(165, 6)
        Me.txtSupplierRef.Name = "txtSupplierRef"
        Me.txtSupplierRef.Size = New System.Drawing.Size(130, 20)
        Me.txtSupplierRef.TabIndex = 20
        Me.txtSupplierRef.Text = ""
        '
        'lblProductDescription
        '
        Me.lblProductDescription.Location = New System.Drawing.Point(300, 8)
        Me.lblProductDescription.Name = "lblProductDescription"
        Me.lblProductDescription.Size = New System.Drawing.Size(300, 20)
        Me.lblProductDescription.TabIndex = 21
        Me.lblProductDescription.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(605, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 20)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Case qty"
        '
        'lblCaseQty
        '
        Me.lblCaseQty.Location = New System.Drawing.Point(660, 8)
        Me.lblCaseQty.Name = "lblCaseQty"
        Me.lblCaseQty.Size = New System.Drawing.Size(50, 20)
        Me.lblCaseQty.TabIndex = 23
        Me.lblCaseQty.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(715, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 20)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Qty (F2):"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(770, 6)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(60, 20)
        Me.txtQty.TabIndex = 25
        Me.txtQty.Text = ""
        '
        'chkScanpal
        '
        Me.chkScanpal.Location = New System.Drawing.Point(840, 6)
        Me.chkScanpal.Name = "chkScanpal"
        Me.chkScanpal.Size = New System.Drawing.Size(70, 22)
        Me.chkScanpal.TabIndex = 26
        Me.chkScanpal.Text = "Scanpal"
        '
        'grdPurchaseOrderList
        '
        Me.grdPurchaseOrderList.ColumnInfo = "15,1,0,0,0,85,Columns:" & "0{Width:1;}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:40;Caption:""Sr.No."";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "2{Width:90;Caption:""Product Code"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "3{Width:200;Caption:""Product Description"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "4{Width:90;Caption:""Supp Prod. Code"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "5{Width:80;Caption:""Notes"";}" & Microsoft.VisualBasic.ChrW(9) & "6{Width:60;Caption:""Stock"";AllowEditing:False;DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "7{Width:70;Caption:""Cost Price"";DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "8{Width:70;Caption:""Return Qty"";DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "9{Width:70;Caption:""Total Cost"";AllowEditing:False;DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "10{Width:50;Caption:""VAT %"";DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "11{Width:60;Caption:""VAT"";AllowEditing:False;DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "12{Width:80;Caption:""Total Inc VAT"";AllowEditing:False;DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "13{Width:60;Caption:""Supplier"";Visible:False;}" & Microsoft.VisualBasic.ChrW(9) & "14{Width:50;Caption:""Qty"";Visible:False;}"
        Me.grdPurchaseOrderList.ExtendLastCol = True
        Me.grdPurchaseOrderList.AllowEditing = True
        Me.grdPurchaseOrderList.Location = New System.Drawing.Point(0, 148)
        Me.grdPurchaseOrderList.Name = "grdPurchaseOrderList"
        Me.grdPurchaseOrderList.Size = New System.Drawing.Size(1010, 330)
        Me.grdPurchaseOrderList.TabIndex = 27
        '
        'lblBranchLinesText
        '
        Me.lblBranchLinesText.Location = New System.Drawing.Point(0, 482)
        Me.lblBranchLinesText.Name = "lblBranchLinesText"
        Me.lblBranchLinesText.Size = New System.Drawing.Size(400, 18)
        Me.lblBranchLinesText.TabIndex = 28
        Me.lblBranchLinesText.Text = "** Click On Line to see the Individual Branch Purchases"
        Me.lblBranchLinesText.Visible = False
        '
        'grdIndividualBranches
        '
        Me.grdIndividualBranches.ColumnInfo = "7,1,0,0,0,85,Columns:" & "0{Width:1;}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:40;Caption:""Sr.No"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "2{Width:110;Caption:""Branch Code"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "3{Width:120;Caption:""Actual Requested UOS"";AllowEditing:False;DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "4{Width:70;Caption:""New UOS"";DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "5{Width:95;Caption:""Already Received"";AllowEditing:False;DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "6{Width:60;Caption:""Purchase ID"";Visible:False;}"
        Me.grdIndividualBranches.ExtendLastCol = True
        Me.grdIndividualBranches.AllowEditing = True
        Me.grdIndividualBranches.Location = New System.Drawing.Point(0, 500)
        Me.grdIndividualBranches.Name = "grdIndividualBranches"
        Me.grdIndividualBranches.Size = New System.Drawing.Size(500, 120)
        Me.grdIndividualBranches.TabIndex = 29
        Me.grdIndividualBranches.Visible = False
        '
        'lblTotalUOSBranchSummary
        '
        Me.lblTotalUOSBranchSummary.Location = New System.Drawing.Point(0, 624)
        Me.lblTotalUOSBranchSummary.Name = "lblTotalUOSBranchSummary"
        Me.lblTotalUOSBranchSummary.Size = New System.Drawing.Size(130, 18)
        Me.lblTotalUOSBranchSummary.TabIndex = 30
        Me.lblTotalUOSBranchSummary.Text = "Total UOS Quantities"
        Me.lblTotalUOSBranchSummary.Visible = False
        '
        'lblActualUOSTotal
        '
        Me.lblActualUOSTotal.Location = New System.Drawing.Point(135, 624)
        Me.lblActualUOSTotal.Name = "lblActualUOSTotal"
        Me.lblActualUOSTotal.Size = New System.Drawing.Size(60, 18)
        Me.lblActualUOSTotal.TabIndex = 31
        Me.lblActualUOSTotal.Text = "0"
        Me.lblActualUOSTotal.Visible = False
        '
        'lblNewUOSTotal
        '
        Me.lblNewUOSTotal.Location = New System.Drawing.Point(200, 624)
        Me.lblNewUOSTotal.Name = "lblNewUOSTotal"
        Me.lblNewUOSTotal.Size = New System.Drawing.Size(60, 18)
        Me.lblNewUOSTotal.TabIndex = 32
        Me.lblNewUOSTotal.Text = "0"
        Me.lblNewUOSTotal.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(760, 484)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 20)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Order Value (Exc VAT)"
        '
        'lblOrderValue
        '
        Me.lblOrderValue.Location = New System.Drawing.Point(900, 484)
        Me.lblOrderValue.Name = "lblOrderValue"
        Me.lblOrderValue.Size = New System.Drawing.Size(100, 20)
        Me.lblOrderValue.TabIndex = 34
        Me.lblOrderValue.Text = "0.00"
        Me.lblOrderValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(760, 508)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(140, 20)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "VAT Value"
        '
        'lblVATTotal
        '
        Me.lblVATTotal.Location = New System.Drawing.Point(900, 508)
        Me.lblVATTotal.Name = "lblVATTotal"
        Me.lblVATTotal.Size = New System.Drawing.Size(100, 20)
        Me.lblVATTotal.TabIndex = 36
        Me.lblVATTotal.Text = "0.00"
        Me.lblVATTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(760, 532)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 20)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Total Order Value"
        '
        'lblTotalIncVAT
        '
        Me.lblTotalIncVAT.Location = New System.Drawing.Point(900, 532)
        Me.lblTotalIncVAT.Name = "lblTotalIncVAT"
        Me.lblTotalIncVAT.Size = New System.Drawing.Size(100, 20)
        Me.lblTotalIncVAT.TabIndex = 38
        Me.lblTotalIncVAT.Text = "0.00"
        Me.lblTotalIncVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdSelectProduct)
        Me.Panel2.Controls.Add(Me.cmdGetReorderProducts)
        Me.Panel2.Controls.Add(Me.cmdGetAllProducts)
        Me.Panel2.Controls.Add(Me.cmdAddProduct)
        Me.Panel2.Controls.Add(Me.cmdUpdatePrices)
        Me.Panel2.Controls.Add(Me.cmdImportfromPDA)
        Me.Panel2.Controls.Add(Me.cmdDeletequeuefromPDA)
        Me.Panel2.Controls.Add(Me.cmdDeletefromqueue)
        Me.Panel2.Controls.Add(Me.cmdSave)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Location = New System.Drawing.Point(0, 640)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1010, 50)
        Me.Panel2.TabIndex = 39
        Me.Panel2.Text = ""
        '
        'cmdSelectProduct
        '
        Me.cmdSelectProduct.Location = New System.Drawing.Point(4, 8)
        Me.cmdSelectProduct.Name = "cmdSelectProduct"
        Me.cmdSelectProduct.Size = New System.Drawing.Size(110, 34)
        Me.cmdSelectProduct.TabIndex = 40
        Me.cmdSelectProduct.Text = "Select &Product"
        Me.cmdSelectProduct.UseVisualStyleBackColor = True
        '
        'cmdGetReorderProducts
        '
        Me.cmdGetReorderProducts.Location = New System.Drawing.Point(118, 8)
        Me.cmdGetReorderProducts.Name = "cmdGetReorderProducts"
        Me.cmdGetReorderProducts.Size = New System.Drawing.Size(130, 34)
        Me.cmdGetReorderProducts.TabIndex = 41
        Me.cmdGetReorderProducts.Text = "G&et Reorder Products"
        Me.cmdGetReorderProducts.UseVisualStyleBackColor = True
        Me.cmdGetReorderProducts.Visible = False
        '
        'cmdGetAllProducts
        '
        Me.cmdGetAllProducts.Location = New System.Drawing.Point(252, 8)
        Me.cmdGetAllProducts.Name = "cmdGetAllProducts"
        Me.cmdGetAllProducts.Size = New System.Drawing.Size(110, 34)
        Me.cmdGetAllProducts.TabIndex = 42
        Me.cmdGetAllProducts.Text = "Ge&t All Products"
        Me.cmdGetAllProducts.UseVisualStyleBackColor = True
        '
        'cmdAddProduct
        '
        Me.cmdAddProduct.Location = New System.Drawing.Point(366, 8)
        Me.cmdAddProduct.Name = "cmdAddProduct"
        Me.cmdAddProduct.Size = New System.Drawing.Size(110, 34)
        Me.cmdAddProduct.TabIndex = 43
        Me.cmdAddProduct.Text = "&Add New Product"
        Me.cmdAddProduct.UseVisualStyleBackColor = True
        '
        'cmdUpdatePrices
        '
        Me.cmdUpdatePrices.Location = New System.Drawing.Point(480, 8)
        Me.cmdUpdatePrices.Name = "cmdUpdatePrices"
        Me.cmdUpdatePrices.Size = New System.Drawing.Size(110, 34)
        Me.cmdUpdatePrices.TabIndex = 44
        Me.cmdUpdatePrices.Text = "&Update the Prices"
        Me.cmdUpdatePrices.UseVisualStyleBackColor = True
        '
        'cmdImportfromPDA
        '
        Me.cmdImportfromPDA.Location = New System.Drawing.Point(594, 8)
        Me.cmdImportfromPDA.Name = "cmdImportfromPDA"
        Me.cmdImportfromPDA.Size = New System.Drawing.Size(100, 34)
        Me.cmdImportfromPDA.TabIndex = 45
        Me.cmdImportfromPDA.Text = "&Import from PDA"
        Me.cmdImportfromPDA.UseVisualStyleBackColor = True
        '
        'cmdDeletequeuefromPDA
        '
        Me.cmdDeletequeuefromPDA.Location = New System.Drawing.Point(698, 8)
        Me.cmdDeletequeuefromPDA.Name = "cmdDeletequeuefromPDA"
        Me.cmdDeletequeuefromPDA.Size = New System.Drawing.Size(110, 34)
        Me.cmdDeletequeuefromPDA.TabIndex = 46
        Me.cmdDeletequeuefromPDA.Text = "&Delete Queue from PDA"
        Me.cmdDeletequeuefromPDA.UseVisualStyleBackColor = True
        '
        'cmdDeletefromqueue
        '
        Me.cmdDeletefromqueue.Location = New System.Drawing.Point(812, 8)
        Me.cmdDeletefromqueue.Name = "cmdDeletefromqueue"
        Me.cmdDeletefromqueue.Size = New System.Drawing.Size(60, 34)
        Me.cmdDeletefromqueue.TabIndex = 47
        Me.cmdDeletefromqueue.Text = "De&lete Line"
        Me.cmdDeletefromqueue.UseVisualStyleBackColor = True
        Me.cmdDeletefromqueue.Visible = False
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(876, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(60, 34)
        Me.cmdSave.TabIndex = 48
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(940, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 34)
        Me.Button1.TabIndex = 49
        Me.Button1.Text = "&Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(520, 560)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(230, 18)
        Me.Label14.TabIndex = 50
        Me.Label14.Text = "Qty in UOP - Number of packs/cases"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(520, 580)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(230, 18)
        Me.Label15.TabIndex = 51
        Me.Label15.Text = "Qty in UOS - Total number of selling units"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(520, 600)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(230, 34)
        Me.Label17.TabIndex = 52
        Me.Label17.Text = "If case qty is 12, Qty in UOP would be 2 and Qty in UOS 24"
        '
        'pnlMissingBarcodes
        '
        Me.pnlMissingBarcodes.Controls.Add(Me.Label19)
        Me.pnlMissingBarcodes.Controls.Add(Me.txtMissingBarcodes)
        Me.pnlMissingBarcodes.Controls.Add(Me.grdMissingProducts)
        Me.pnlMissingBarcodes.Controls.Add(Me.Button2)
        Me.pnlMissingBarcodes.Location = New System.Drawing.Point(300, 200)
        Me.pnlMissingBarcodes.Name = "pnlMissingBarcodes"
        Me.pnlMissingBarcodes.Size = New System.Drawing.Size(420, 260)
        Me.pnlMissingBarcodes.TabIndex = 53
        Me.pnlMissingBarcodes.Text = ""
        Me.pnlMissingBarcodes.Visible = False
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(300, 20)
        Me.Label19.TabIndex = 54
        Me.Label19.Text = "Barcodes that doesn't exist"
        '
        'txtMissingBarcodes
        '
        Me.txtMissingBarcodes.Location = New System.Drawing.Point(8, 28)
        Me.txtMissingBarcodes.Name = "txtMissingBarcodes"
        Me.txtMissingBarcodes.Size = New System.Drawing.Size(400, 90)
        Me.txtMissingBarcodes.TabIndex = 55
        Me.txtMissingBarcodes.Text = ""
        Me.txtMissingBarcodes.Multiline = True
        '
        'grdMissingProducts
        '
        Me.grdMissingProducts.ColumnInfo = "4,1,0,0,0,85,Columns:" & "0{Width:1;}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:90;Caption:""Code"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "2{Width:200;Caption:""Description"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "3{Width:60;Caption:""Qty"";AllowEditing:False;DataType:System.Decimal;}"
        Me.grdMissingProducts.ExtendLastCol = True
        Me.grdMissingProducts.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdMissingProducts.AllowEditing = False
        Me.grdMissingProducts.Location = New System.Drawing.Point(8, 122)
        Me.grdMissingProducts.Name = "grdMissingProducts"
        Me.grdMissingProducts.Size = New System.Drawing.Size(400, 100)
        Me.grdMissingProducts.TabIndex = 56
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(330, 226)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 28)
        Me.Button2.TabIndex = 57
        Me.Button2.Text = "OK"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frmGoodsReturn
        '
        Me.ClientSize = New System.Drawing.Size(1010, 690)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlprod)
        Me.Controls.Add(Me.grdPurchaseOrderList)
        Me.Controls.Add(Me.lblBranchLinesText)
        Me.Controls.Add(Me.grdIndividualBranches)
        Me.Controls.Add(Me.lblTotalUOSBranchSummary)
        Me.Controls.Add(Me.lblActualUOSTotal)
        Me.Controls.Add(Me.lblNewUOSTotal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblOrderValue)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblVATTotal)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblTotalIncVAT)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.pnlMissingBarcodes)
        Me.Name = "frmGoodsReturn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Goods Return"
        CType(Me.grdPurchaseOrderList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdIndividualBranches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMissingProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlprod.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlMissingBarcodes.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
