Partial Class frmGoodsReceiptConfirmation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGoodsReceiptConfirmation))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdConfirm = New System.Windows.Forms.Button
        Me.cmbDeliveryNote = New System.Windows.Forms.ComboBox
        Me.lbldeliveryNoteCaption = New System.Windows.Forms.Label
        Me.cmbPurchaseOrderList = New System.Windows.Forms.ComboBox
        Me.lblOrderRefCaption = New System.Windows.Forms.Label
        Me.cmbSupplierList = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtSupplierInvRef = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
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
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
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
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtCaseQty1 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCasePrice1 = New System.Windows.Forms.TextBox
        Me.pnlAddNewProduct = New System.Windows.Forms.Panel
        Me.txtReceivedcases = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmdAddtoGRN = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdDeliveryNote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.grdProductPricing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.grdMultipleProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAddNewProduct.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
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
        Me.GroupBox1.Size = New System.Drawing.Size(571, 108)
        Me.GroupBox1.TabIndex = 140
        Me.GroupBox1.TabStop = False
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.Location = New System.Drawing.Point(485, 57)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(80, 42)
        Me.cmdClear.TabIndex = 34
        Me.cmdClear.Text = "C&lear"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'cmdConfirm
        '
        Me.cmdConfirm.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdConfirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfirm.Location = New System.Drawing.Point(485, 12)
        Me.cmdConfirm.Name = "cmdConfirm"
        Me.cmdConfirm.Size = New System.Drawing.Size(80, 42)
        Me.cmdConfirm.TabIndex = 33
        Me.cmdConfirm.Text = "S&how Order"
        Me.cmdConfirm.UseVisualStyleBackColor = False
        '
        'cmbDeliveryNote
        '
        Me.cmbDeliveryNote.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeliveryNote.Location = New System.Drawing.Point(125, 77)
        Me.cmbDeliveryNote.Name = "cmbDeliveryNote"
        Me.cmbDeliveryNote.Size = New System.Drawing.Size(352, 21)
        Me.cmbDeliveryNote.TabIndex = 2
        '
        'lbldeliveryNoteCaption
        '
        Me.lbldeliveryNoteCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbldeliveryNoteCaption.Location = New System.Drawing.Point(9, 75)
        Me.lbldeliveryNoteCaption.Name = "lbldeliveryNoteCaption"
        Me.lbldeliveryNoteCaption.Size = New System.Drawing.Size(110, 24)
        Me.lbldeliveryNoteCaption.TabIndex = 32
        Me.lbldeliveryNoteCaption.Text = "Delivery Note:"
        Me.lbldeliveryNoteCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPurchaseOrderList
        '
        Me.cmbPurchaseOrderList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurchaseOrderList.Location = New System.Drawing.Point(125, 47)
        Me.cmbPurchaseOrderList.Name = "cmbPurchaseOrderList"
        Me.cmbPurchaseOrderList.Size = New System.Drawing.Size(352, 21)
        Me.cmbPurchaseOrderList.TabIndex = 1
        '
        'lblOrderRefCaption
        '
        Me.lblOrderRefCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOrderRefCaption.Location = New System.Drawing.Point(9, 45)
        Me.lblOrderRefCaption.Name = "lblOrderRefCaption"
        Me.lblOrderRefCaption.Size = New System.Drawing.Size(110, 24)
        Me.lblOrderRefCaption.TabIndex = 25
        Me.lblOrderRefCaption.Text = "Purchase Order Ref:"
        Me.lblOrderRefCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSupplierList
        '
        Me.cmbSupplierList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSupplierList.Location = New System.Drawing.Point(125, 17)
        Me.cmbSupplierList.Name = "cmbSupplierList"
        Me.cmbSupplierList.Size = New System.Drawing.Size(352, 21)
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
        Me.GroupBox2.Controls.Add(Me.txtSupplierInvRef)
        Me.GroupBox2.Controls.Add(Me.Label11)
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
        Me.GroupBox2.Location = New System.Drawing.Point(5, 107)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1008, 91)
        Me.GroupBox2.TabIndex = 143
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Order Summary"
        '
        'txtSupplierInvRef
        '
        Me.txtSupplierInvRef.Location = New System.Drawing.Point(758, 58)
        Me.txtSupplierInvRef.MaxLength = 50
        Me.txtSupplierInvRef.Name = "txtSupplierInvRef"
        Me.txtSupplierInvRef.Size = New System.Drawing.Size(143, 20)
        Me.txtSupplierInvRef.TabIndex = 152
        '
        'Label11
        '
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(637, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(121, 27)
        Me.Label11.TabIndex = 153
        Me.Label11.Text = "Supplier Invoice/Delivery Ref."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.lblDeliveryNoteDateCaption.Size = New System.Drawing.Size(81, 27)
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
        Me.grdDeliveryNote.Location = New System.Drawing.Point(2, 200)
        Me.grdDeliveryNote.Name = "grdDeliveryNote"
        Me.grdDeliveryNote.Rows.MinSize = 30
        Me.grdDeliveryNote.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdDeliveryNote.Size = New System.Drawing.Size(1014, 294)
        Me.grdDeliveryNote.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdDeliveryNote.Styles"))
        Me.grdDeliveryNote.TabIndex = 144
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.cmdSave)
        Me.Panel2.Location = New System.Drawing.Point(1, 633)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1019, 55)
        Me.Panel2.TabIndex = 145
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(900, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 48)
        Me.Button2.TabIndex = 46
        Me.Button2.Text = "&Update Product Details"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(328, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(566, 22)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Double Click to see the Locations if the Multiple is checked against the Selected" & _
            " Product"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(13, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(148, 48)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "&Close"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(161, 4)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(148, 48)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "&Save"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtNotes)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(584, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(430, 108)
        Me.GroupBox3.TabIndex = 146
        Me.GroupBox3.TabStop = False
        '
        'txtNotes
        '
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNotes.Location = New System.Drawing.Point(57, 11)
        Me.txtNotes.MaxLength = 200
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(365, 92)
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
        Me.GroupBox5.Location = New System.Drawing.Point(291, 495)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(333, 125)
        Me.GroupBox5.TabIndex = 147
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Product Pricing"
        '
        'Label7
        '
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(4, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 24)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Case Price:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCasePrice
        '
        Me.txtCasePrice.BackColor = System.Drawing.Color.White
        Me.txtCasePrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCasePrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCasePrice.ForeColor = System.Drawing.Color.Black
        Me.txtCasePrice.Location = New System.Drawing.Point(70, 18)
        Me.txtCasePrice.Name = "txtCasePrice"
        Me.txtCasePrice.ReadOnly = True
        Me.txtCasePrice.Size = New System.Drawing.Size(72, 26)
        Me.txtCasePrice.TabIndex = 36
        Me.txtCasePrice.Text = "0.00"
        '
        'Label6
        '
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(148, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 29)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Cost Price:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCostPrice
        '
        Me.txtCostPrice.BackColor = System.Drawing.Color.White
        Me.txtCostPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostPrice.ForeColor = System.Drawing.Color.Black
        Me.txtCostPrice.Location = New System.Drawing.Point(208, 18)
        Me.txtCostPrice.Name = "txtCostPrice"
        Me.txtCostPrice.ReadOnly = True
        Me.txtCostPrice.Size = New System.Drawing.Size(72, 26)
        Me.txtCostPrice.TabIndex = 20
        Me.txtCostPrice.Text = "0.00"
        '
        'grdProductPricing
        '
        Me.grdProductPricing.BackColor = System.Drawing.SystemColors.Window
        Me.grdProductPricing.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdProductPricing.ColumnInfo = resources.GetString("grdProductPricing.ColumnInfo")
        Me.grdProductPricing.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdProductPricing.Location = New System.Drawing.Point(6, 60)
        Me.grdProductPricing.Name = "grdProductPricing"
        Me.grdProductPricing.Size = New System.Drawing.Size(306, 57)
        Me.grdProductPricing.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdProductPricing.Styles"))
        Me.grdProductPricing.TabIndex = 19
        '
        'txtProductcode
        '
        Me.txtProductcode.Location = New System.Drawing.Point(143, 500)
        Me.txtProductcode.Name = "txtProductcode"
        Me.txtProductcode.Size = New System.Drawing.Size(143, 20)
        Me.txtProductcode.TabIndex = 148
        '
        'Label9
        '
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Location = New System.Drawing.Point(2, 498)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(139, 26)
        Me.Label9.TabIndex = 149
        Me.Label9.Text = "Product Code  /     Supplier product code (F1)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Location = New System.Drawing.Point(8, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(121, 27)
        Me.Label10.TabIndex = 151
        Me.Label10.Text = "Product Code/BarCode (F5)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(145, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(143, 20)
        Me.TextBox1.TabIndex = 150
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.grdMultipleProducts)
        Me.GroupBox4.Controls.Add(Me.TextBox1)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Location = New System.Drawing.Point(628, 495)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(386, 125)
        Me.GroupBox4.TabIndex = 152
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Show Linked Products"
        Me.GroupBox4.Visible = False
        '
        'grdMultipleProducts
        '
        Me.grdMultipleProducts.BackColor = System.Drawing.SystemColors.Window
        Me.grdMultipleProducts.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdMultipleProducts.ColumnInfo = resources.GetString("grdMultipleProducts.ColumnInfo")
        Me.grdMultipleProducts.ExtendLastCol = True
        Me.grdMultipleProducts.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None
        Me.grdMultipleProducts.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdMultipleProducts.Location = New System.Drawing.Point(5, 59)
        Me.grdMultipleProducts.Name = "grdMultipleProducts"
        Me.grdMultipleProducts.Size = New System.Drawing.Size(378, 57)
        Me.grdMultipleProducts.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdMultipleProducts.Styles"))
        Me.grdMultipleProducts.TabIndex = 152
        '
        'lblDescription
        '
        Me.lblDescription.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDescription.Location = New System.Drawing.Point(9, 5)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(274, 23)
        Me.lblDescription.TabIndex = 153
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCaseQty1
        '
        Me.txtCaseQty1.Location = New System.Drawing.Point(84, 38)
        Me.txtCaseQty1.Name = "txtCaseQty1"
        Me.txtCaseQty1.Size = New System.Drawing.Size(71, 20)
        Me.txtCaseQty1.TabIndex = 154
        '
        'Label12
        '
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.Location = New System.Drawing.Point(6, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 20)
        Me.Label12.TabIndex = 200
        Me.Label12.Text = "Case Size:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.Location = New System.Drawing.Point(6, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(68, 20)
        Me.Label13.TabIndex = 201
        Me.Label13.Text = "Case Price:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCasePrice1
        '
        Me.txtCasePrice1.Location = New System.Drawing.Point(84, 64)
        Me.txtCasePrice1.Name = "txtCasePrice1"
        Me.txtCasePrice1.Size = New System.Drawing.Size(71, 20)
        Me.txtCasePrice1.TabIndex = 155
        '
        'pnlAddNewProduct
        '
        Me.pnlAddNewProduct.Controls.Add(Me.txtReceivedcases)
        Me.pnlAddNewProduct.Controls.Add(Me.Label14)
        Me.pnlAddNewProduct.Controls.Add(Me.cmdAddtoGRN)
        Me.pnlAddNewProduct.Controls.Add(Me.txtCasePrice1)
        Me.pnlAddNewProduct.Controls.Add(Me.Label13)
        Me.pnlAddNewProduct.Controls.Add(Me.lblDescription)
        Me.pnlAddNewProduct.Controls.Add(Me.txtCaseQty1)
        Me.pnlAddNewProduct.Controls.Add(Me.Label12)
        Me.pnlAddNewProduct.Location = New System.Drawing.Point(2, 525)
        Me.pnlAddNewProduct.Name = "pnlAddNewProduct"
        Me.pnlAddNewProduct.Size = New System.Drawing.Size(288, 93)
        Me.pnlAddNewProduct.TabIndex = 158
        Me.pnlAddNewProduct.Visible = False
        '
        'txtReceivedcases
        '
        Me.txtReceivedcases.Location = New System.Drawing.Point(214, 38)
        Me.txtReceivedcases.Name = "txtReceivedcases"
        Me.txtReceivedcases.Size = New System.Drawing.Size(71, 20)
        Me.txtReceivedcases.TabIndex = 202
        '
        'Label14
        '
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.Location = New System.Drawing.Point(156, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 27)
        Me.Label14.TabIndex = 203
        Me.Label14.Text = "Received Cases:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdAddtoGRN
        '
        Me.cmdAddtoGRN.Location = New System.Drawing.Point(179, 65)
        Me.cmdAddtoGRN.Name = "cmdAddtoGRN"
        Me.cmdAddtoGRN.Size = New System.Drawing.Size(106, 23)
        Me.cmdAddtoGRN.TabIndex = 156
        Me.cmdAddtoGRN.Text = "Add to GRN"
        '
        'frmGoodsReceiptConfirmation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 689)
        Me.Controls.Add(Me.pnlAddNewProduct)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtProductcode)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.grdDeliveryNote)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGoodsReceiptConfirmation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Goods Receipt Confirmation"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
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
        Me.pnlAddNewProduct.ResumeLayout(False)
        Me.pnlAddNewProduct.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
