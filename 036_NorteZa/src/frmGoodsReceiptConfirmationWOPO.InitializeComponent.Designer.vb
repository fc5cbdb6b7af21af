Partial Class frmGoodsReceiptConfirmationWOPO
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGoodsReceiptConfirmationWOPO))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtSupplierInvRef = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdConfirm = New System.Windows.Forms.Button
        Me.cmbDeliveryNote = New System.Windows.Forms.ComboBox
        Me.lbldeliveryNoteCaption = New System.Windows.Forms.Label
        Me.cmbPurchaseOrderList = New System.Windows.Forms.ComboBox
        Me.lblOrderRefCaption = New System.Windows.Forms.Label
        Me.cmbSupplierList = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.lblMultiBranchingOrder = New System.Windows.Forms.Label
        Me.lblMultiBranchingOrderCaption = New System.Windows.Forms.Label
        Me.lblDeliveryNoteDate = New System.Windows.Forms.Label
        Me.lblDeliveryNoteDateCaption = New System.Windows.Forms.Label
        Me.lblOrderRef = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblOrderStatus = New System.Windows.Forms.Label
        Me.lblOrderedDate = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grdDeliveryNote = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdAddNewProduct = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.lblPname = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCasePrice = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtCostPrice = New System.Windows.Forms.TextBox
        Me.grdProductPricing = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.txtProductcode = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.grdMultipleProducts = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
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
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblSelectedSupplier_LastOrderQuantity = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblVATTotal = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblTotalIncVAT = New System.Windows.Forms.Label
        Me.lblOrderValue = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtcpcspc = New System.Windows.Forms.TextBox
        Me.lblCaseSize = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdDeliveryNote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.grdProductPricing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.grdMultipleProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtSupplierInvRef)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.cmdClear)
        Me.GroupBox1.Controls.Add(Me.cmdConfirm)
        Me.GroupBox1.Controls.Add(Me.cmbDeliveryNote)
        Me.GroupBox1.Controls.Add(Me.lbldeliveryNoteCaption)
        Me.GroupBox1.Controls.Add(Me.cmbPurchaseOrderList)
        Me.GroupBox1.Controls.Add(Me.lblOrderRefCaption)
        Me.GroupBox1.Controls.Add(Me.cmbSupplierList)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(571, 89)
        Me.GroupBox1.TabIndex = 140
        Me.GroupBox1.TabStop = False
        '
        'txtSupplierInvRef
        '
        Me.txtSupplierInvRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupplierInvRef.Location = New System.Drawing.Point(141, 49)
        Me.txtSupplierInvRef.MaxLength = 50
        Me.txtSupplierInvRef.Name = "txtSupplierInvRef"
        Me.txtSupplierInvRef.Size = New System.Drawing.Size(143, 26)
        Me.txtSupplierInvRef.TabIndex = 154
        '
        'Label11
        '
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(9, 47)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(121, 24)
        Me.Label11.TabIndex = 155
        Me.Label11.Text = "Supplier Invoice/Delivery Ref."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.Location = New System.Drawing.Point(485, 57)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(80, 12)
        Me.cmdClear.TabIndex = 34
        Me.cmdClear.Text = "C&lear"
        Me.cmdClear.UseVisualStyleBackColor = False
        Me.cmdClear.Visible = False
        '
        'cmdConfirm
        '
        Me.cmdConfirm.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdConfirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfirm.Location = New System.Drawing.Point(485, 12)
        Me.cmdConfirm.Name = "cmdConfirm"
        Me.cmdConfirm.Size = New System.Drawing.Size(80, 42)
        Me.cmdConfirm.TabIndex = 33
        Me.cmdConfirm.Text = "S&how Products"
        Me.cmdConfirm.UseVisualStyleBackColor = False
        '
        'cmbDeliveryNote
        '
        Me.cmbDeliveryNote.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeliveryNote.Location = New System.Drawing.Point(527, 77)
        Me.cmbDeliveryNote.Name = "cmbDeliveryNote"
        Me.cmbDeliveryNote.Size = New System.Drawing.Size(21, 21)
        Me.cmbDeliveryNote.TabIndex = 2
        Me.cmbDeliveryNote.Visible = False
        '
        'lbldeliveryNoteCaption
        '
        Me.lbldeliveryNoteCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbldeliveryNoteCaption.Location = New System.Drawing.Point(539, 58)
        Me.lbldeliveryNoteCaption.Name = "lbldeliveryNoteCaption"
        Me.lbldeliveryNoteCaption.Size = New System.Drawing.Size(25, 24)
        Me.lbldeliveryNoteCaption.TabIndex = 32
        Me.lbldeliveryNoteCaption.Text = "Delivery Note:"
        Me.lbldeliveryNoteCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbldeliveryNoteCaption.Visible = False
        '
        'cmbPurchaseOrderList
        '
        Me.cmbPurchaseOrderList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurchaseOrderList.Location = New System.Drawing.Point(487, 77)
        Me.cmbPurchaseOrderList.Name = "cmbPurchaseOrderList"
        Me.cmbPurchaseOrderList.Size = New System.Drawing.Size(21, 21)
        Me.cmbPurchaseOrderList.TabIndex = 1
        Me.cmbPurchaseOrderList.Visible = False
        '
        'lblOrderRefCaption
        '
        Me.lblOrderRefCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOrderRefCaption.Location = New System.Drawing.Point(488, 58)
        Me.lblOrderRefCaption.Name = "lblOrderRefCaption"
        Me.lblOrderRefCaption.Size = New System.Drawing.Size(25, 24)
        Me.lblOrderRefCaption.TabIndex = 25
        Me.lblOrderRefCaption.Text = "Purchase Order Ref:"
        Me.lblOrderRefCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOrderRefCaption.Visible = False
        '
        'cmbSupplierList
        '
        Me.cmbSupplierList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSupplierList.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSupplierList.Location = New System.Drawing.Point(142, 17)
        Me.cmbSupplierList.Name = "cmbSupplierList"
        Me.cmbSupplierList.Size = New System.Drawing.Size(339, 26)
        Me.cmbSupplierList.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(9, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 24)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Supplier :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.lblMultiBranchingOrder)
        Me.GroupBox2.Controls.Add(Me.lblMultiBranchingOrderCaption)
        Me.GroupBox2.Controls.Add(Me.lblDeliveryNoteDate)
        Me.GroupBox2.Controls.Add(Me.lblDeliveryNoteDateCaption)
        Me.GroupBox2.Controls.Add(Me.lblOrderRef)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.lblOrderStatus)
        Me.GroupBox2.Controls.Add(Me.lblOrderedDate)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 113)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(950, 91)
        Me.GroupBox2.TabIndex = 143
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Order Summary"
        Me.GroupBox2.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(917, 56)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(85, 25)
        Me.CheckBox1.TabIndex = 44
        Me.CheckBox1.Text = "Close All"
        '
        'lblMultiBranchingOrder
        '
        Me.lblMultiBranchingOrder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMultiBranchingOrder.ForeColor = System.Drawing.Color.Red
        Me.lblMultiBranchingOrder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMultiBranchingOrder.Location = New System.Drawing.Point(761, 18)
        Me.lblMultiBranchingOrder.Name = "lblMultiBranchingOrder"
        Me.lblMultiBranchingOrder.Size = New System.Drawing.Size(142, 24)
        Me.lblMultiBranchingOrder.TabIndex = 43
        Me.lblMultiBranchingOrder.Text = "False"
        Me.lblMultiBranchingOrder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMultiBranchingOrder.Visible = False
        '
        'lblMultiBranchingOrderCaption
        '
        Me.lblMultiBranchingOrderCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMultiBranchingOrderCaption.Location = New System.Drawing.Point(637, 18)
        Me.lblMultiBranchingOrderCaption.Name = "lblMultiBranchingOrderCaption"
        Me.lblMultiBranchingOrderCaption.Size = New System.Drawing.Size(110, 24)
        Me.lblMultiBranchingOrderCaption.TabIndex = 42
        Me.lblMultiBranchingOrderCaption.Text = "Multi Branching PO:"
        Me.lblMultiBranchingOrderCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMultiBranchingOrderCaption.Visible = False
        '
        'lblDeliveryNoteDate
        '
        Me.lblDeliveryNoteDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeliveryNoteDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDeliveryNoteDate.Location = New System.Drawing.Point(485, 56)
        Me.lblDeliveryNoteDate.Name = "lblDeliveryNoteDate"
        Me.lblDeliveryNoteDate.Size = New System.Drawing.Size(143, 24)
        Me.lblDeliveryNoteDate.TabIndex = 41
        Me.lblDeliveryNoteDate.Text = "Delivery Note Date"
        Me.lblDeliveryNoteDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDeliveryNoteDateCaption
        '
        Me.lblDeliveryNoteDateCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDeliveryNoteDateCaption.Location = New System.Drawing.Point(393, 56)
        Me.lblDeliveryNoteDateCaption.Name = "lblDeliveryNoteDateCaption"
        Me.lblDeliveryNoteDateCaption.Size = New System.Drawing.Size(81, 24)
        Me.lblDeliveryNoteDateCaption.TabIndex = 40
        Me.lblDeliveryNoteDateCaption.Text = "Delivery Note Date:"
        Me.lblDeliveryNoteDateCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrderRef
        '
        Me.lblOrderRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderRef.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOrderRef.Location = New System.Drawing.Point(106, 56)
        Me.lblOrderRef.Name = "lblOrderRef"
        Me.lblOrderRef.Size = New System.Drawing.Size(242, 24)
        Me.lblOrderRef.TabIndex = 39
        Me.lblOrderRef.Text = "Ordered Ref"
        Me.lblOrderRef.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(11, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 24)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "Order Ref:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrderStatus
        '
        Me.lblOrderStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderStatus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOrderStatus.Location = New System.Drawing.Point(485, 18)
        Me.lblOrderStatus.Name = "lblOrderStatus"
        Me.lblOrderStatus.Size = New System.Drawing.Size(142, 24)
        Me.lblOrderStatus.TabIndex = 37
        Me.lblOrderStatus.Text = "Ordered Status"
        Me.lblOrderStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrderedDate
        '
        Me.lblOrderedDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderedDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOrderedDate.Location = New System.Drawing.Point(106, 18)
        Me.lblOrderedDate.Name = "lblOrderedDate"
        Me.lblOrderedDate.Size = New System.Drawing.Size(242, 24)
        Me.lblOrderedDate.TabIndex = 36
        Me.lblOrderedDate.Text = "Ordered Date:"
        Me.lblOrderedDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(390, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 24)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Order Status:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(11, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 24)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Ordered Date:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdDeliveryNote
        '
        Me.grdDeliveryNote.BackColor = System.Drawing.SystemColors.Window
        Me.grdDeliveryNote.ColumnInfo = resources.GetString("grdDeliveryNote.ColumnInfo")
        Me.grdDeliveryNote.ExtendLastCol = True
        Me.grdDeliveryNote.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdDeliveryNote.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdDeliveryNote.Location = New System.Drawing.Point(2, 94)
        Me.grdDeliveryNote.Name = "grdDeliveryNote"
        Me.grdDeliveryNote.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdDeliveryNote.Size = New System.Drawing.Size(998, 436)
        Me.grdDeliveryNote.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdDeliveryNote.Styles"))
        Me.grdDeliveryNote.TabIndex = 144
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cmdAddNewProduct)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.cmdSave)
        Me.Panel2.Location = New System.Drawing.Point(1, 643)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1019, 55)
        Me.Panel2.TabIndex = 145
        '
        'cmdAddNewProduct
        '
        Me.cmdAddNewProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddNewProduct.Location = New System.Drawing.Point(711, 5)
        Me.cmdAddNewProduct.Name = "cmdAddNewProduct"
        Me.cmdAddNewProduct.Size = New System.Drawing.Size(91, 48)
        Me.cmdAddNewProduct.TabIndex = 48
        Me.cmdAddNewProduct.Text = "&Add New Product"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(902, 5)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(91, 48)
        Me.Button3.TabIndex = 47
        Me.Button3.Text = "S&earch"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(807, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(91, 48)
        Me.Button2.TabIndex = 46
        Me.Button2.Text = "&Update Product Details"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(231, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(449, 45)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Double Click to see the Locations if the Multiple is checked against the Selected" & _
            " Product"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(6, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 48)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "&Close"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(118, 4)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(108, 48)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "&Save"
        '
        'lblPname
        '
        Me.lblPname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPname.ForeColor = System.Drawing.Color.Black
        Me.lblPname.Location = New System.Drawing.Point(357, 592)
        Me.lblPname.Name = "lblPname"
        Me.lblPname.Size = New System.Drawing.Size(411, 21)
        Me.lblPname.TabIndex = 48
        Me.lblPname.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtNotes)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(584, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(435, 90)
        Me.GroupBox3.TabIndex = 146
        Me.GroupBox3.TabStop = False
        '
        'txtNotes
        '
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNotes.Location = New System.Drawing.Point(62, 11)
        Me.txtNotes.MaxLength = 200
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(350, 70)
        Me.txtNotes.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(5, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 24)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Notes:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.txtCasePrice)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.txtCostPrice)
        Me.GroupBox5.Controls.Add(Me.grdProductPricing)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 533)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(319, 109)
        Me.GroupBox5.TabIndex = 147
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Product Pricing"
        '
        'Label7
        '
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(5, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 24)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Case Price:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCasePrice
        '
        Me.txtCasePrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCasePrice.Enabled = False
        Me.txtCasePrice.Location = New System.Drawing.Point(93, 17)
        Me.txtCasePrice.Name = "txtCasePrice"
        Me.txtCasePrice.Size = New System.Drawing.Size(72, 20)
        Me.txtCasePrice.TabIndex = 36
        Me.txtCasePrice.Text = "0.00"
        '
        'Label6
        '
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(177, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 24)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Cost Price:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCostPrice
        '
        Me.txtCostPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostPrice.Enabled = False
        Me.txtCostPrice.Location = New System.Drawing.Point(240, 18)
        Me.txtCostPrice.Name = "txtCostPrice"
        Me.txtCostPrice.Size = New System.Drawing.Size(72, 20)
        Me.txtCostPrice.TabIndex = 20
        Me.txtCostPrice.Text = "0.00"
        '
        'grdProductPricing
        '
        Me.grdProductPricing.BackColor = System.Drawing.SystemColors.Window
        Me.grdProductPricing.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Fixed3D
        Me.grdProductPricing.ColumnInfo = resources.GetString("grdProductPricing.ColumnInfo")
        Me.grdProductPricing.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdProductPricing.Location = New System.Drawing.Point(6, 42)
        Me.grdProductPricing.Name = "grdProductPricing"
        Me.grdProductPricing.Size = New System.Drawing.Size(306, 57)
        Me.grdProductPricing.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdProductPricing.Styles"))
        Me.grdProductPricing.TabIndex = 19
        '
        'txtProductcode
        '
        Me.txtProductcode.Location = New System.Drawing.Point(13, 527)
        Me.txtProductcode.Name = "txtProductcode"
        Me.txtProductcode.Size = New System.Drawing.Size(3, 20)
        Me.txtProductcode.TabIndex = 148
        Me.txtProductcode.Visible = False
        '
        'Label9
        '
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Location = New System.Drawing.Point(18, 511)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(7, 24)
        Me.Label9.TabIndex = 149
        Me.Label9.Text = "Product Code  /     Supplier product code (F1)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Visible = False
        '
        'Label10
        '
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Location = New System.Drawing.Point(8, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(121, 24)
        Me.Label10.TabIndex = 151
        Me.Label10.Text = "Product Code/BarCode"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(145, 14)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(143, 20)
        Me.TextBox1.TabIndex = 150
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.grdMultipleProducts)
        Me.GroupBox4.Controls.Add(Me.TextBox1)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 487)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(18, 22)
        Me.GroupBox4.TabIndex = 152
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Show Linked Products"
        Me.GroupBox4.Visible = False
        '
        'grdMultipleProducts
        '
        Me.grdMultipleProducts.BackColor = System.Drawing.SystemColors.Window
        Me.grdMultipleProducts.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Fixed3D
        Me.grdMultipleProducts.ColumnInfo = resources.GetString("grdMultipleProducts.ColumnInfo")
        Me.grdMultipleProducts.ExtendLastCol = True
        Me.grdMultipleProducts.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdMultipleProducts.Location = New System.Drawing.Point(5, 42)
        Me.grdMultipleProducts.Name = "grdMultipleProducts"
        Me.grdMultipleProducts.Size = New System.Drawing.Size(318, 57)
        Me.grdMultipleProducts.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdMultipleProducts.Styles"))
        Me.grdMultipleProducts.TabIndex = 152
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lblLastPurchasedSupplier_PurchaseDate)
        Me.GroupBox6.Controls.Add(Me.lblLastPurchasedSupplier_CostPrice)
        Me.GroupBox6.Controls.Add(Me.lblLastPurchasedSupplier_LastOrderQuantity)
        Me.GroupBox6.Controls.Add(Me.lblLastSupplier)
        Me.GroupBox6.Controls.Add(Me.lblCurrentSupplier)
        Me.GroupBox6.Controls.Add(Me.cmdViewBackOrders)
        Me.GroupBox6.Controls.Add(Me.cmdViewCurrentStock)
        Me.GroupBox6.Controls.Add(Me.lblTotal4Weeks)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.lblSalesWeek4)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.lblSalesWeek3)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.lblSalesWeek2)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.lblSalesWeek1)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.lblBackOrder)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.lblCurrentStock)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.lblSelectedSupplier_PurchasedDate)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.lblSelectedSupplier_CostPrice)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.lblSelectedSupplier_LastOrderQuantity)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Location = New System.Drawing.Point(972, 662)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(27, 15)
        Me.GroupBox6.TabIndex = 155
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Product Summary"
        Me.GroupBox6.Visible = False
        '
        'lblLastPurchasedSupplier_PurchaseDate
        '
        Me.lblLastPurchasedSupplier_PurchaseDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastPurchasedSupplier_PurchaseDate.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLastPurchasedSupplier_PurchaseDate.Location = New System.Drawing.Point(360, 63)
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
        Me.lblLastPurchasedSupplier_CostPrice.Location = New System.Drawing.Point(280, 63)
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
        Me.lblLastPurchasedSupplier_LastOrderQuantity.Location = New System.Drawing.Point(184, 63)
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
        Me.lblLastSupplier.Location = New System.Drawing.Point(2, 58)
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
        Me.lblCurrentSupplier.Location = New System.Drawing.Point(2, 25)
        Me.lblCurrentSupplier.Name = "lblCurrentSupplier"
        Me.lblCurrentSupplier.Size = New System.Drawing.Size(171, 32)
        Me.lblCurrentSupplier.TabIndex = 119
        Me.lblCurrentSupplier.Text = "Selected Supplier"
        Me.lblCurrentSupplier.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdViewBackOrders
        '
        Me.cmdViewBackOrders.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdViewBackOrders.Location = New System.Drawing.Point(204, 129)
        Me.cmdViewBackOrders.Name = "cmdViewBackOrders"
        Me.cmdViewBackOrders.Size = New System.Drawing.Size(74, 24)
        Me.cmdViewBackOrders.TabIndex = 118
        Me.cmdViewBackOrders.Text = "View Orders"
        Me.cmdViewBackOrders.UseVisualStyleBackColor = False
        '
        'cmdViewCurrentStock
        '
        Me.cmdViewCurrentStock.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdViewCurrentStock.Location = New System.Drawing.Point(204, 100)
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
        Me.lblTotal4Weeks.Location = New System.Drawing.Point(576, 131)
        Me.lblTotal4Weeks.Name = "lblTotal4Weeks"
        Me.lblTotal4Weeks.Size = New System.Drawing.Size(82, 22)
        Me.lblTotal4Weeks.TabIndex = 36
        Me.lblTotal4Weeks.Text = "0.00"
        Me.lblTotal4Weeks.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label18.Location = New System.Drawing.Point(448, 131)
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
        Me.lblSalesWeek4.Location = New System.Drawing.Point(576, 107)
        Me.lblSalesWeek4.Name = "lblSalesWeek4"
        Me.lblSalesWeek4.Size = New System.Drawing.Size(82, 22)
        Me.lblSalesWeek4.TabIndex = 34
        Me.lblSalesWeek4.Text = "0.00"
        Me.lblSalesWeek4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label20.Location = New System.Drawing.Point(448, 107)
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
        Me.lblSalesWeek3.Location = New System.Drawing.Point(576, 75)
        Me.lblSalesWeek3.Name = "lblSalesWeek3"
        Me.lblSalesWeek3.Size = New System.Drawing.Size(82, 22)
        Me.lblSalesWeek3.TabIndex = 32
        Me.lblSalesWeek3.Text = "0.00"
        Me.lblSalesWeek3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label22.Location = New System.Drawing.Point(448, 75)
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
        Me.lblSalesWeek2.Location = New System.Drawing.Point(576, 51)
        Me.lblSalesWeek2.Name = "lblSalesWeek2"
        Me.lblSalesWeek2.Size = New System.Drawing.Size(82, 22)
        Me.lblSalesWeek2.TabIndex = 30
        Me.lblSalesWeek2.Text = "0.00"
        Me.lblSalesWeek2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label24.Location = New System.Drawing.Point(448, 51)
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
        Me.lblSalesWeek1.Location = New System.Drawing.Point(576, 19)
        Me.lblSalesWeek1.Name = "lblSalesWeek1"
        Me.lblSalesWeek1.Size = New System.Drawing.Size(82, 22)
        Me.lblSalesWeek1.TabIndex = 28
        Me.lblSalesWeek1.Text = "0.00"
        Me.lblSalesWeek1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label26.Location = New System.Drawing.Point(448, 19)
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
        Me.lblBackOrder.Location = New System.Drawing.Point(128, 129)
        Me.lblBackOrder.Name = "lblBackOrder"
        Me.lblBackOrder.Size = New System.Drawing.Size(73, 22)
        Me.lblBackOrder.TabIndex = 26
        Me.lblBackOrder.Text = "0.00"
        Me.lblBackOrder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label16.Location = New System.Drawing.Point(8, 129)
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
        Me.lblCurrentStock.Location = New System.Drawing.Point(128, 101)
        Me.lblCurrentStock.Name = "lblCurrentStock"
        Me.lblCurrentStock.Size = New System.Drawing.Size(76, 22)
        Me.lblCurrentStock.TabIndex = 24
        Me.lblCurrentStock.Text = "0.00"
        Me.lblCurrentStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label13.Location = New System.Drawing.Point(8, 101)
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
        Me.lblSelectedSupplier_PurchasedDate.Location = New System.Drawing.Point(360, 30)
        Me.lblSelectedSupplier_PurchasedDate.Name = "lblSelectedSupplier_PurchasedDate"
        Me.lblSelectedSupplier_PurchasedDate.Size = New System.Drawing.Size(78, 22)
        Me.lblSelectedSupplier_PurchasedDate.TabIndex = 22
        Me.lblSelectedSupplier_PurchasedDate.Text = "0.00"
        Me.lblSelectedSupplier_PurchasedDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label12.Location = New System.Drawing.Point(360, 12)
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
        Me.lblSelectedSupplier_CostPrice.Location = New System.Drawing.Point(280, 30)
        Me.lblSelectedSupplier_CostPrice.Name = "lblSelectedSupplier_CostPrice"
        Me.lblSelectedSupplier_CostPrice.Size = New System.Drawing.Size(69, 22)
        Me.lblSelectedSupplier_CostPrice.TabIndex = 20
        Me.lblSelectedSupplier_CostPrice.Text = "0.00"
        Me.lblSelectedSupplier_CostPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label14.Location = New System.Drawing.Point(280, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 17)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Last Cost Price"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSelectedSupplier_LastOrderQuantity
        '
        Me.lblSelectedSupplier_LastOrderQuantity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedSupplier_LastOrderQuantity.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSelectedSupplier_LastOrderQuantity.Location = New System.Drawing.Point(184, 30)
        Me.lblSelectedSupplier_LastOrderQuantity.Name = "lblSelectedSupplier_LastOrderQuantity"
        Me.lblSelectedSupplier_LastOrderQuantity.Size = New System.Drawing.Size(90, 22)
        Me.lblSelectedSupplier_LastOrderQuantity.TabIndex = 18
        Me.lblSelectedSupplier_LastOrderQuantity.Text = "0.00"
        Me.lblSelectedSupplier_LastOrderQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label15.Location = New System.Drawing.Point(176, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(106, 17)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Last Order Quantity"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVATTotal
        '
        Me.lblVATTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVATTotal.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblVATTotal.Location = New System.Drawing.Point(891, 584)
        Me.lblVATTotal.Name = "lblVATTotal"
        Me.lblVATTotal.Size = New System.Drawing.Size(96, 22)
        Me.lblVATTotal.TabIndex = 161
        Me.lblVATTotal.Text = "0.00"
        Me.lblVATTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label21.Location = New System.Drawing.Point(790, 611)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(99, 22)
        Me.Label21.TabIndex = 160
        Me.Label21.Text = "Total Order Value"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label23.Location = New System.Drawing.Point(790, 584)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(61, 24)
        Me.Label23.TabIndex = 159
        Me.Label23.Text = "VAT Value"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalIncVAT
        '
        Me.lblTotalIncVAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalIncVAT.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTotalIncVAT.Location = New System.Drawing.Point(892, 611)
        Me.lblTotalIncVAT.Name = "lblTotalIncVAT"
        Me.lblTotalIncVAT.Size = New System.Drawing.Size(96, 22)
        Me.lblTotalIncVAT.TabIndex = 158
        Me.lblTotalIncVAT.Text = "0.00"
        Me.lblTotalIncVAT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOrderValue
        '
        Me.lblOrderValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderValue.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOrderValue.Location = New System.Drawing.Point(892, 559)
        Me.lblOrderValue.Name = "lblOrderValue"
        Me.lblOrderValue.Size = New System.Drawing.Size(96, 22)
        Me.lblOrderValue.TabIndex = 157
        Me.lblOrderValue.Text = "0.00"
        Me.lblOrderValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label25.Location = New System.Drawing.Point(790, 559)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(70, 22)
        Me.Label25.TabIndex = 156
        Me.Label25.Text = "Total Value"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtQty
        '
        Me.txtQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty.ForeColor = System.Drawing.Color.Navy
        Me.txtQty.Location = New System.Drawing.Point(701, 556)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(71, 26)
        Me.txtQty.TabIndex = 165
        '
        'Label19
        '
        Me.Label19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.Location = New System.Drawing.Point(634, 556)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(61, 27)
        Me.Label19.TabIndex = 164
        Me.Label19.Text = "Case Quantity"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.Location = New System.Drawing.Point(354, 557)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(118, 27)
        Me.Label17.TabIndex = 163
        Me.Label17.Text = "Product Code  /     Supplier product code "
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtcpcspc
        '
        Me.txtcpcspc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcpcspc.ForeColor = System.Drawing.Color.Navy
        Me.txtcpcspc.Location = New System.Drawing.Point(478, 556)
        Me.txtcpcspc.Name = "txtcpcspc"
        Me.txtcpcspc.Size = New System.Drawing.Size(146, 26)
        Me.txtcpcspc.TabIndex = 162
        '
        'lblCaseSize
        '
        Me.lblCaseSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCaseSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaseSize.ForeColor = System.Drawing.Color.Black
        Me.lblCaseSize.Location = New System.Drawing.Point(478, 617)
        Me.lblCaseSize.Name = "lblCaseSize"
        Me.lblCaseSize.Size = New System.Drawing.Size(73, 21)
        Me.lblCaseSize.TabIndex = 166
        Me.lblCaseSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label28.Location = New System.Drawing.Point(354, 616)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(118, 24)
        Me.Label28.TabIndex = 167
        Me.Label28.Text = "Case Size"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmGoodsReceiptConfirmationWOPO
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1000, 698)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.lblCaseSize)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.txtcpcspc)
        Me.Controls.Add(Me.txtProductcode)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblVATTotal)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.lblTotalIncVAT)
        Me.Controls.Add(Me.lblOrderValue)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.grdDeliveryNote)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lblPname)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGoodsReceiptConfirmationWOPO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.grdDeliveryNote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.grdProductPricing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.grdMultipleProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
