Partial Class frmNewAppointment
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblCreditAvailable = New System.Windows.Forms.Label
        Me.lblCreditAvailableCaption = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmdDeactivateDiscount = New System.Windows.Forms.Button
        Me.cmdActivateDiscount = New System.Windows.Forms.Button
        Me.lblGratuity = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblOverallDiscountPercentage = New System.Windows.Forms.Label
        Me.cmbDiscountReason = New System.Windows.Forms.ComboBox
        Me.lblTotalAmount = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lbl_Services_Total_Final = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblPredefinedDiscPerc = New System.Windows.Forms.Label
        Me.lblOverallDiscountPercentage1 = New System.Windows.Forms.TextBox
        Me.cmdDeleteLine = New System.Windows.Forms.Button
        Me.cmdSearchService = New System.Windows.Forms.Button
        Me.txtServiceBarCode = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblBalance = New System.Windows.Forms.Label
        Me.lbl_BalanaceCaption = New System.Windows.Forms.Label
        Me.lblTotalPaid = New System.Windows.Forms.Label
        Me.lbl_ProductsTotal = New System.Windows.Forms.Label
        Me.lbl_TotalPaid = New System.Windows.Forms.Label
        Me.lblProductsTotalCaption = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_ServiceCharge = New System.Windows.Forms.Label
        Me.lblPreDefinedDiscountValue = New System.Windows.Forms.Label
        Me.lbl_ActualTotal = New System.Windows.Forms.Label
        Me.grdSubService = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.grdMainService = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.lblCreditLimit = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblCustomerDetails = New System.Windows.Forms.Label
        Me.txtCancellationReason = New System.Windows.Forms.TextBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCustomerRef = New System.Windows.Forms.TextBox
        Me.cmdSelectCustomer = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdCancelWholeAppointment = New System.Windows.Forms.Button
        Me.cmdDeposit = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdSubService, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMainService, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCreditAvailable)
        Me.GroupBox1.Controls.Add(Me.lblCreditAvailableCaption)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.lblCreditLimit)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.lblCustomerDetails)
        Me.GroupBox1.Controls.Add(Me.txtCancellationReason)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtCustomerRef)
        Me.GroupBox1.Controls.Add(Me.cmdSelectCustomer)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1015, 674)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Add/Edit Appointment"
        '
        'lblCreditAvailable
        '
        Me.lblCreditAvailable.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditAvailable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditAvailable.ForeColor = System.Drawing.Color.Black
        Me.lblCreditAvailable.Location = New System.Drawing.Point(888, 41)
        Me.lblCreditAvailable.Name = "lblCreditAvailable"
        Me.lblCreditAvailable.Size = New System.Drawing.Size(54, 16)
        Me.lblCreditAvailable.TabIndex = 153
        Me.lblCreditAvailable.Text = "0.00"
        Me.lblCreditAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCreditAvailableCaption
        '
        Me.lblCreditAvailableCaption.AutoSize = True
        Me.lblCreditAvailableCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditAvailableCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditAvailableCaption.Location = New System.Drawing.Point(790, 41)
        Me.lblCreditAvailableCaption.Name = "lblCreditAvailableCaption"
        Me.lblCreditAvailableCaption.Size = New System.Drawing.Size(87, 16)
        Me.lblCreditAvailableCaption.TabIndex = 152
        Me.lblCreditAvailableCaption.Text = "Credit Available"
        Me.lblCreditAvailableCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdDeactivateDiscount)
        Me.GroupBox2.Controls.Add(Me.cmdActivateDiscount)
        Me.GroupBox2.Controls.Add(Me.lblGratuity)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.lblOverallDiscountPercentage)
        Me.GroupBox2.Controls.Add(Me.cmbDiscountReason)
        Me.GroupBox2.Controls.Add(Me.lblTotalAmount)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.lbl_Services_Total_Final)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblPredefinedDiscPerc)
        Me.GroupBox2.Controls.Add(Me.lblOverallDiscountPercentage1)
        Me.GroupBox2.Controls.Add(Me.cmdDeleteLine)
        Me.GroupBox2.Controls.Add(Me.cmdSearchService)
        Me.GroupBox2.Controls.Add(Me.txtServiceBarCode)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.lblBalance)
        Me.GroupBox2.Controls.Add(Me.lbl_BalanaceCaption)
        Me.GroupBox2.Controls.Add(Me.lblTotalPaid)
        Me.GroupBox2.Controls.Add(Me.lbl_ProductsTotal)
        Me.GroupBox2.Controls.Add(Me.lbl_TotalPaid)
        Me.GroupBox2.Controls.Add(Me.lblProductsTotalCaption)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.lbl_ServiceCharge)
        Me.GroupBox2.Controls.Add(Me.lblPreDefinedDiscountValue)
        Me.GroupBox2.Controls.Add(Me.lbl_ActualTotal)
        Me.GroupBox2.Controls.Add(Me.grdSubService)
        Me.GroupBox2.Controls.Add(Me.grdMainService)
        Me.GroupBox2.Location = New System.Drawing.Point(72, 191)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(864, 477)
        Me.GroupBox2.TabIndex = 151
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Service Details"
        '
        'cmdDeactivateDiscount
        '
        Me.cmdDeactivateDiscount.BackColor = System.Drawing.Color.White
        Me.cmdDeactivateDiscount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDeactivateDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeactivateDiscount.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdDeactivateDiscount.Location = New System.Drawing.Point(126, 219)
        Me.cmdDeactivateDiscount.Name = "cmdDeactivateDiscount"
        Me.cmdDeactivateDiscount.Size = New System.Drawing.Size(98, 52)
        Me.cmdDeactivateDiscount.TabIndex = 181
        Me.cmdDeactivateDiscount.Text = "D&eactivate Discount"
        '
        'cmdActivateDiscount
        '
        Me.cmdActivateDiscount.BackColor = System.Drawing.Color.White
        Me.cmdActivateDiscount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdActivateDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdActivateDiscount.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdActivateDiscount.Location = New System.Drawing.Point(14, 219)
        Me.cmdActivateDiscount.Name = "cmdActivateDiscount"
        Me.cmdActivateDiscount.Size = New System.Drawing.Size(98, 52)
        Me.cmdActivateDiscount.TabIndex = 180
        Me.cmdActivateDiscount.Text = "&Activate Discount"
        '
        'lblGratuity
        '
        Me.lblGratuity.BackColor = System.Drawing.Color.Transparent
        Me.lblGratuity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGratuity.Location = New System.Drawing.Point(768, 256)
        Me.lblGratuity.Name = "lblGratuity"
        Me.lblGratuity.Size = New System.Drawing.Size(71, 24)
        Me.lblGratuity.TabIndex = 179
        Me.lblGratuity.Text = "0.00"
        Me.lblGratuity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(640, 253)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 24)
        Me.Label8.TabIndex = 178
        Me.Label8.Text = "Gratuity"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOverallDiscountPercentage
        '
        Me.lblOverallDiscountPercentage.BackColor = System.Drawing.Color.White
        Me.lblOverallDiscountPercentage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOverallDiscountPercentage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOverallDiscountPercentage.Location = New System.Drawing.Point(768, 184)
        Me.lblOverallDiscountPercentage.Name = "lblOverallDiscountPercentage"
        Me.lblOverallDiscountPercentage.Size = New System.Drawing.Size(75, 25)
        Me.lblOverallDiscountPercentage.TabIndex = 177
        Me.lblOverallDiscountPercentage.Text = "0.00"
        Me.lblOverallDiscountPercentage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbDiscountReason
        '
        Me.cmbDiscountReason.BackColor = System.Drawing.Color.White
        Me.cmbDiscountReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiscountReason.ItemHeight = 13
        Me.cmbDiscountReason.Location = New System.Drawing.Point(21, 299)
        Me.cmbDiscountReason.Name = "cmbDiscountReason"
        Me.cmbDiscountReason.Size = New System.Drawing.Size(67, 21)
        Me.cmbDiscountReason.TabIndex = 175
        Me.cmbDiscountReason.Tag = "Category Level 2 ¬~¬!"
        Me.cmbDiscountReason.Visible = False
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.Location = New System.Drawing.Point(768, 274)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(71, 24)
        Me.lblTotalAmount.TabIndex = 174
        Me.lblTotalAmount.Text = "0.00"
        Me.lblTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(640, 274)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 24)
        Me.Label7.TabIndex = 173
        Me.Label7.Text = "Total Amount"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Services_Total_Final
        '
        Me.lbl_Services_Total_Final.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Services_Total_Final.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Services_Total_Final.Location = New System.Drawing.Point(765, 208)
        Me.lbl_Services_Total_Final.Name = "lbl_Services_Total_Final"
        Me.lbl_Services_Total_Final.Size = New System.Drawing.Size(74, 24)
        Me.lbl_Services_Total_Final.TabIndex = 172
        Me.lbl_Services_Total_Final.Text = "0.00"
        Me.lbl_Services_Total_Final.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(640, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 20)
        Me.Label6.TabIndex = 171
        Me.Label6.Text = "Services Total"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPredefinedDiscPerc
        '
        Me.lblPredefinedDiscPerc.BackColor = System.Drawing.Color.Transparent
        Me.lblPredefinedDiscPerc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPredefinedDiscPerc.Location = New System.Drawing.Point(654, 160)
        Me.lblPredefinedDiscPerc.Name = "lblPredefinedDiscPerc"
        Me.lblPredefinedDiscPerc.Size = New System.Drawing.Size(57, 24)
        Me.lblPredefinedDiscPerc.TabIndex = 170
        Me.lblPredefinedDiscPerc.Text = "0.00"
        Me.lblPredefinedDiscPerc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOverallDiscountPercentage1
        '
        Me.lblOverallDiscountPercentage1.Location = New System.Drawing.Point(21, 323)
        Me.lblOverallDiscountPercentage1.Name = "lblOverallDiscountPercentage1"
        Me.lblOverallDiscountPercentage1.Size = New System.Drawing.Size(66, 20)
        Me.lblOverallDiscountPercentage1.TabIndex = 4
        Me.lblOverallDiscountPercentage1.Text = ""
        Me.lblOverallDiscountPercentage1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblOverallDiscountPercentage1.Visible = False
        '
        'cmdDeleteLine
        '
        Me.cmdDeleteLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdDeleteLine.Location = New System.Drawing.Point(13, 149)
        Me.cmdDeleteLine.Name = "cmdDeleteLine"
        Me.cmdDeleteLine.Size = New System.Drawing.Size(95, 45)
        Me.cmdDeleteLine.TabIndex = 168
        Me.cmdDeleteLine.Tag = ""
        Me.cmdDeleteLine.Text = "&Delete Line"
        '
        'cmdSearchService
        '
        Me.cmdSearchService.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdSearchService.Location = New System.Drawing.Point(353, 18)
        Me.cmdSearchService.Name = "cmdSearchService"
        Me.cmdSearchService.Size = New System.Drawing.Size(57, 21)
        Me.cmdSearchService.TabIndex = 167
        Me.cmdSearchService.Tag = "Suppliers"
        Me.cmdSearchService.Text = "S&earch"
        '
        'txtServiceBarCode
        '
        Me.txtServiceBarCode.BackColor = System.Drawing.Color.MintCream
        Me.txtServiceBarCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtServiceBarCode.Location = New System.Drawing.Point(107, 18)
        Me.txtServiceBarCode.MaxLength = 50
        Me.txtServiceBarCode.Name = "txtServiceBarCode"
        Me.txtServiceBarCode.Size = New System.Drawing.Size(239, 20)
        Me.txtServiceBarCode.TabIndex = 3
        Me.txtServiceBarCode.Tag = ""
        Me.txtServiceBarCode.Text = ""
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(11, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 24)
        Me.Label5.TabIndex = 165
        Me.Label5.Text = "Service BarCode:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(640, 184)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 163
        Me.Label14.Text = "Overall &Discount (%)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBalance
        '
        Me.lblBalance.BackColor = System.Drawing.Color.Transparent
        Me.lblBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.ForeColor = System.Drawing.Color.Red
        Me.lblBalance.Location = New System.Drawing.Point(768, 322)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(71, 24)
        Me.lblBalance.TabIndex = 162
        Me.lblBalance.Text = "0.00"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_BalanaceCaption
        '
        Me.lbl_BalanaceCaption.BackColor = System.Drawing.Color.Transparent
        Me.lbl_BalanaceCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BalanaceCaption.Location = New System.Drawing.Point(640, 322)
        Me.lbl_BalanaceCaption.Name = "lbl_BalanaceCaption"
        Me.lbl_BalanaceCaption.Size = New System.Drawing.Size(90, 24)
        Me.lbl_BalanaceCaption.TabIndex = 161
        Me.lbl_BalanaceCaption.Text = "Balance"
        Me.lbl_BalanaceCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalPaid
        '
        Me.lblTotalPaid.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPaid.Location = New System.Drawing.Point(768, 298)
        Me.lblTotalPaid.Name = "lblTotalPaid"
        Me.lblTotalPaid.Size = New System.Drawing.Size(71, 24)
        Me.lblTotalPaid.TabIndex = 160
        Me.lblTotalPaid.Text = "0.00"
        Me.lblTotalPaid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ProductsTotal
        '
        Me.lbl_ProductsTotal.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ProductsTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ProductsTotal.Location = New System.Drawing.Point(768, 232)
        Me.lbl_ProductsTotal.Name = "lbl_ProductsTotal"
        Me.lbl_ProductsTotal.Size = New System.Drawing.Size(71, 24)
        Me.lbl_ProductsTotal.TabIndex = 159
        Me.lbl_ProductsTotal.Text = "0.00"
        Me.lbl_ProductsTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_TotalPaid
        '
        Me.lbl_TotalPaid.BackColor = System.Drawing.Color.Transparent
        Me.lbl_TotalPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TotalPaid.Location = New System.Drawing.Point(640, 298)
        Me.lbl_TotalPaid.Name = "lbl_TotalPaid"
        Me.lbl_TotalPaid.Size = New System.Drawing.Size(90, 24)
        Me.lbl_TotalPaid.TabIndex = 158
        Me.lbl_TotalPaid.Text = "Total Paid"
        Me.lbl_TotalPaid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProductsTotalCaption
        '
        Me.lblProductsTotalCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblProductsTotalCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductsTotalCaption.Location = New System.Drawing.Point(640, 232)
        Me.lblProductsTotalCaption.Name = "lblProductsTotalCaption"
        Me.lblProductsTotalCaption.Size = New System.Drawing.Size(85, 24)
        Me.lblProductsTotalCaption.TabIndex = 157
        Me.lblProductsTotalCaption.Text = "Products Total"
        Me.lblProductsTotalCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(438, 160)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 24)
        Me.Label1.TabIndex = 156
        Me.Label1.Text = "Totals"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ServiceCharge
        '
        Me.lbl_ServiceCharge.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ServiceCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ServiceCharge.Location = New System.Drawing.Point(502, 160)
        Me.lbl_ServiceCharge.Name = "lbl_ServiceCharge"
        Me.lbl_ServiceCharge.Size = New System.Drawing.Size(61, 24)
        Me.lbl_ServiceCharge.TabIndex = 155
        Me.lbl_ServiceCharge.Text = "0.00"
        Me.lbl_ServiceCharge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPreDefinedDiscountValue
        '
        Me.lblPreDefinedDiscountValue.BackColor = System.Drawing.Color.Transparent
        Me.lblPreDefinedDiscountValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreDefinedDiscountValue.Location = New System.Drawing.Point(582, 160)
        Me.lblPreDefinedDiscountValue.Name = "lblPreDefinedDiscountValue"
        Me.lblPreDefinedDiscountValue.Size = New System.Drawing.Size(52, 24)
        Me.lblPreDefinedDiscountValue.TabIndex = 154
        Me.lblPreDefinedDiscountValue.Text = "0.00"
        Me.lblPreDefinedDiscountValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ActualTotal
        '
        Me.lbl_ActualTotal.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ActualTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ActualTotal.Location = New System.Drawing.Point(776, 160)
        Me.lbl_ActualTotal.Name = "lbl_ActualTotal"
        Me.lbl_ActualTotal.Size = New System.Drawing.Size(65, 24)
        Me.lbl_ActualTotal.TabIndex = 153
        Me.lbl_ActualTotal.Text = "0.00"
        Me.lbl_ActualTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdSubService
        '
        Me.grdSubService.BackColor = System.Drawing.Color.White
        Me.grdSubService.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdSubService.ColumnInfo = "14,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:55;Caption:""Sr.No"";AllowEditing:False;" & _
            "DataType:System.String;TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:108;Caption:""Servic" & _
            "e Name"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:126;Caption:""Sub Service Name"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:73;" & _
            "Caption:""Status"";TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:122;Caption:""Appointment Date Time"";AllowEditing:False" & _
            ";TextAlign:LeftCenter;ImageAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:101;Caption:""To be Served By"";AllowEditing:False;DataType:System.String;TextAlign" & _
            ":LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:68;Caption:""Room No."";TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Caption:""Served By"";Allow" & _
            "Editing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Caption:""CommissionPercentage"";Visible:False;AllowEditing:False;DataType:System.Decimal;}" & _
            Global.Microsoft.VisualBasic.ChrW(9) & "10{Caption:""MainServiecCode"";Visible:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "11{Caption:""AppointmentSlot"";Visible" & _
            ":False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "12{Caption:""IndividualServiceValue"";Visible:False;AllowEditing:False;DataType:System.Decim" & _
            "al;}" & Global.Microsoft.VisualBasic.ChrW(9) & "13{Caption:""DatabaseSubDetailID"";Visible:False;AllowEditing:False;DataType:System.Decimal;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.grdSubService.ExtendLastCol = True
        Me.grdSubService.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdSubService.Location = New System.Drawing.Point(11, 349)
        Me.grdSubService.Name = "grdSubService"
        Me.grdSubService.Rows.MinSize = 30
        Me.grdSubService.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdSubService.Size = New System.Drawing.Size(842, 121)
        Me.grdSubService.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{BackColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:174, 203, 232;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:129, 173, 220;ForeColor:Black;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{BackColor:223, 239, 255;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.grdSubService.TabIndex = 152
        '
        'grdMainService
        '
        Me.grdMainService.BackColor = System.Drawing.Color.White
        Me.grdMainService.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdMainService.ColumnInfo = "12,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:55;Caption:""Sr.No"";AllowEditing:False;TextAlign:CenterCenter;TextA" & _
            "lignFixed:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:99;Caption:""Service Bar Code"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:89" & _
            ";Caption:""Service Code"";AllowEditing:False;DataType:System.String;TextAlign:LeftCenter;ImageAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:245;Caption:""Ser" & _
            "vice Name"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:81;Caption:""Service Charge"";AllowEditing:False;DataType:System.Decimal;Format:""0.00"";}" & _
            Global.Microsoft.VisualBasic.ChrW(9) & "6{Caption:""NoOfServices"";Visible:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Caption:""VatPercentage"";Visible:Fal" & _
            "se;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Caption:""SubServiceRowSummary"";Visible:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Width:5" & _
            "2;Caption:""Disc (%)"";AllowEditing:False;DataType:System.Decimal;Format:""0.00"";TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "10{Width:106;Caption:""Disc Reason"";All" & _
            "owEditing:False;DataType:System.String;TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "11{Caption:""Actual Value"";AllowEditing:False;DataType:System.Decimal;Forma" & _
            "t:""0.00"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.grdMainService.ExtendLastCol = True
        Me.grdMainService.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdMainService.Location = New System.Drawing.Point(12, 49)
        Me.grdMainService.Name = "grdMainService"
        Me.grdMainService.Rows.MinSize = 30
        Me.grdMainService.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdMainService.Size = New System.Drawing.Size(842, 93)
        Me.grdMainService.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{BackColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:174, 203, 232;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:129, 173, 220;ForeColor:Black;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{BackColor:223, 239, 255;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:SlateGray;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.grdMainService.TabIndex = 151
        '
        'lblCreditLimit
        '
        Me.lblCreditLimit.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditLimit.ForeColor = System.Drawing.Color.Black
        Me.lblCreditLimit.Location = New System.Drawing.Point(882, 12)
        Me.lblCreditLimit.Name = "lblCreditLimit"
        Me.lblCreditLimit.Size = New System.Drawing.Size(60, 24)
        Me.lblCreditLimit.TabIndex = 147
        Me.lblCreditLimit.Text = "0.00"
        Me.lblCreditLimit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(790, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 24)
        Me.Label16.TabIndex = 146
        Me.Label16.Text = "Credit Limit"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCustomerDetails
        '
        Me.lblCustomerDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomerDetails.Location = New System.Drawing.Point(512, 10)
        Me.lblCustomerDetails.Name = "lblCustomerDetails"
        Me.lblCustomerDetails.Size = New System.Drawing.Size(258, 69)
        Me.lblCustomerDetails.TabIndex = 128
        '
        'txtCancellationReason
        '
        Me.txtCancellationReason.BackColor = System.Drawing.Color.White
        Me.txtCancellationReason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCancellationReason.Location = New System.Drawing.Point(75, 141)
        Me.txtCancellationReason.MaxLength = 500
        Me.txtCancellationReason.Multiline = True
        Me.txtCancellationReason.Name = "txtCancellationReason"
        Me.txtCancellationReason.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCancellationReason.Size = New System.Drawing.Size(859, 48)
        Me.txtCancellationReason.TabIndex = 2
        Me.txtCancellationReason.Tag = ""
        Me.txtCancellationReason.Text = ""
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNotes.Location = New System.Drawing.Point(75, 85)
        Me.txtNotes.MaxLength = 500
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(860, 44)
        Me.txtNotes.TabIndex = 1
        Me.txtNotes.Tag = ""
        Me.txtNotes.Text = ""
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(10, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 24)
        Me.Label4.TabIndex = 121
        Me.Label4.Text = "Cancellation Reason:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(11, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 24)
        Me.Label3.TabIndex = 120
        Me.Label3.Text = "Notes:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCustomerRef
        '
        Me.txtCustomerRef.BackColor = System.Drawing.Color.MintCream
        Me.txtCustomerRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustomerRef.Location = New System.Drawing.Point(75, 21)
        Me.txtCustomerRef.MaxLength = 50
        Me.txtCustomerRef.Name = "txtCustomerRef"
        Me.txtCustomerRef.Size = New System.Drawing.Size(342, 20)
        Me.txtCustomerRef.TabIndex = 0
        Me.txtCustomerRef.Tag = ""
        Me.txtCustomerRef.Text = ""
        '
        'cmdSelectCustomer
        '
        Me.cmdSelectCustomer.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdSelectCustomer.Location = New System.Drawing.Point(424, 21)
        Me.cmdSelectCustomer.Name = "cmdSelectCustomer"
        Me.cmdSelectCustomer.Size = New System.Drawing.Size(57, 21)
        Me.cmdSelectCustomer.TabIndex = 0
        Me.cmdSelectCustomer.Tag = "Suppliers"
        Me.cmdSelectCustomer.Text = "Sele&ct"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(10, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 24)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "Customer:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel1.Controls.Add(Me.cmdCancelWholeAppointment)
        Me.Panel1.Controls.Add(Me.cmdDeposit)
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Location = New System.Drawing.Point(1, 680)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1019, 64)
        Me.Panel1.TabIndex = 32
        '
        'cmdCancelWholeAppointment
        '
        Me.cmdCancelWholeAppointment.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdCancelWholeAppointment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelWholeAppointment.ForeColor = System.Drawing.Color.White
        Me.cmdCancelWholeAppointment.Location = New System.Drawing.Point(800, 8)
        Me.cmdCancelWholeAppointment.Name = "cmdCancelWholeAppointment"
        Me.cmdCancelWholeAppointment.Size = New System.Drawing.Size(107, 48)
        Me.cmdCancelWholeAppointment.TabIndex = 177
        Me.cmdCancelWholeAppointment.Tag = ""
        Me.cmdCancelWholeAppointment.Text = "Cancel &Appointment"
        '
        'cmdDeposit
        '
        Me.cmdDeposit.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.cmdDeposit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeposit.Location = New System.Drawing.Point(907, 8)
        Me.cmdDeposit.Name = "cmdDeposit"
        Me.cmdDeposit.Size = New System.Drawing.Size(107, 48)
        Me.cmdDeposit.TabIndex = 8
        Me.cmdDeposit.Text = "&Deposit"
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(13, 8)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(107, 48)
        Me.cmdClose.TabIndex = 6
        Me.cmdClose.Text = "C&lose"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(120, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(107, 48)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "&Save"
        '
        'frmNewAppointment
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1018, 743)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewAppointment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add/Edit Appointment"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.grdSubService, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMainService, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
