' The returns screen's layout: the controls frmSalesReturns_EV.vb/.Totals.vb declare, a grid of the order's lines
' (columns as FillSalesDetail selects them) and a Close button.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesReturns_EV

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCaptionSalesRef = New System.Windows.Forms.Label()
        Me.lblCaptionOrderDate = New System.Windows.Forms.Label()
        Me.lblOrderDateTime = New System.Windows.Forms.Label()
        Me.lblRefund = New System.Windows.Forms.Label()
        Me.lblTypeOfCustomer = New System.Windows.Forms.Label()
        Me.lblCustomerName = New System.Windows.Forms.Label()
        Me.lblCompanyName = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.lblTown = New System.Windows.Forms.Label()
        Me.lblPostCode = New System.Windows.Forms.Label()
        Me.lblCaptionCreditLimit = New System.Windows.Forms.Label()
        Me.lblCreditLimitValue = New System.Windows.Forms.Label()
        Me.lblCaptionCreditAvailable = New System.Windows.Forms.Label()
        Me.lblCreditAvailable = New System.Windows.Forms.Label()
        Me.lblCaptionTotalAmount = New System.Windows.Forms.Label()
        Me.lblTotalAmount = New System.Windows.Forms.Label()
        Me.lblCaptionPaidTotal = New System.Windows.Forms.Label()
        Me.lblPaidTotal = New System.Windows.Forms.Label()
        Me.lblCaptionDeposit = New System.Windows.Forms.Label()
        Me.lblDeposit = New System.Windows.Forms.Label()
        Me.lblCaptionAlreadyRefundedDeposit = New System.Windows.Forms.Label()
        Me.lblAlreadyRefundedDeposit = New System.Windows.Forms.Label()
        Me.lblNumberOfItems = New System.Windows.Forms.Label()
        Me.lblCaptionSubtotal = New System.Windows.Forms.Label()
        Me.lblsubtotal = New System.Windows.Forms.Label()
        Me.lblCaptionVAT = New System.Windows.Forms.Label()
        Me.lblVATTotal = New System.Windows.Forms.Label()
        Me.lblCaptionReturnAmount = New System.Windows.Forms.Label()
        Me.lblReturnAmount = New System.Windows.Forms.Label()
        Me.txtSalesRef = New System.Windows.Forms.TextBox()
        Me.txtProductCode = New System.Windows.Forms.TextBox()
        Me.grdSales = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cmdClose = New System.Windows.Forms.Button()
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCaptionSalesRef
        '
        Me.lblCaptionSalesRef.Location = New System.Drawing.Point(10, 12)
        Me.lblCaptionSalesRef.Name = "lblCaptionSalesRef"
        Me.lblCaptionSalesRef.Size = New System.Drawing.Size(100, 24)
        Me.lblCaptionSalesRef.TabIndex = 0
        Me.lblCaptionSalesRef.Text = "Receipt No"
        '
        'lblCaptionOrderDate
        '
        Me.lblCaptionOrderDate.Location = New System.Drawing.Point(330, 12)
        Me.lblCaptionOrderDate.Name = "lblCaptionOrderDate"
        Me.lblCaptionOrderDate.Size = New System.Drawing.Size(90, 24)
        Me.lblCaptionOrderDate.TabIndex = 1
        Me.lblCaptionOrderDate.Text = "Order Date"
        '
        'lblOrderDateTime
        '
        Me.lblOrderDateTime.Location = New System.Drawing.Point(420, 12)
        Me.lblOrderDateTime.Name = "lblOrderDateTime"
        Me.lblOrderDateTime.Size = New System.Drawing.Size(180, 24)
        Me.lblOrderDateTime.TabIndex = 2
        '
        'lblRefund
        '
        Me.lblRefund.Location = New System.Drawing.Point(610, 12)
        Me.lblRefund.Name = "lblRefund"
        Me.lblRefund.Size = New System.Drawing.Size(150, 24)
        Me.lblRefund.TabIndex = 3
        Me.lblRefund.Text = "Refund allowed"
        '
        'lblTypeOfCustomer
        '
        Me.lblTypeOfCustomer.Location = New System.Drawing.Point(770, 12)
        Me.lblTypeOfCustomer.Name = "lblTypeOfCustomer"
        Me.lblTypeOfCustomer.Size = New System.Drawing.Size(150, 24)
        Me.lblTypeOfCustomer.TabIndex = 4
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Location = New System.Drawing.Point(10, 50)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(300, 22)
        Me.lblCustomerName.TabIndex = 5
        '
        'lblCompanyName
        '
        Me.lblCompanyName.Location = New System.Drawing.Point(320, 50)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(300, 22)
        Me.lblCompanyName.TabIndex = 6
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(10, 74)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(300, 40)
        Me.lblAddress.TabIndex = 7
        '
        'lblTown
        '
        Me.lblTown.Location = New System.Drawing.Point(320, 74)
        Me.lblTown.Name = "lblTown"
        Me.lblTown.Size = New System.Drawing.Size(150, 22)
        Me.lblTown.TabIndex = 8
        '
        'lblPostCode
        '
        Me.lblPostCode.Location = New System.Drawing.Point(480, 74)
        Me.lblPostCode.Name = "lblPostCode"
        Me.lblPostCode.Size = New System.Drawing.Size(140, 22)
        Me.lblPostCode.TabIndex = 9
        '
        'lblCaptionCreditLimit
        '
        Me.lblCaptionCreditLimit.Location = New System.Drawing.Point(630, 50)
        Me.lblCaptionCreditLimit.Name = "lblCaptionCreditLimit"
        Me.lblCaptionCreditLimit.Size = New System.Drawing.Size(100, 22)
        Me.lblCaptionCreditLimit.TabIndex = 10
        Me.lblCaptionCreditLimit.Text = "Credit Limit"
        '
        'lblCreditLimitValue
        '
        Me.lblCreditLimitValue.Location = New System.Drawing.Point(730, 50)
        Me.lblCreditLimitValue.Name = "lblCreditLimitValue"
        Me.lblCreditLimitValue.Size = New System.Drawing.Size(100, 22)
        Me.lblCreditLimitValue.TabIndex = 11
        '
        'lblCaptionCreditAvailable
        '
        Me.lblCaptionCreditAvailable.Location = New System.Drawing.Point(630, 74)
        Me.lblCaptionCreditAvailable.Name = "lblCaptionCreditAvailable"
        Me.lblCaptionCreditAvailable.Size = New System.Drawing.Size(100, 22)
        Me.lblCaptionCreditAvailable.TabIndex = 12
        Me.lblCaptionCreditAvailable.Text = "Available"
        '
        'lblCreditAvailable
        '
        Me.lblCreditAvailable.Location = New System.Drawing.Point(730, 74)
        Me.lblCreditAvailable.Name = "lblCreditAvailable"
        Me.lblCreditAvailable.Size = New System.Drawing.Size(100, 22)
        Me.lblCreditAvailable.TabIndex = 13
        '
        'lblCaptionTotalAmount
        '
        Me.lblCaptionTotalAmount.Location = New System.Drawing.Point(10, 430)
        Me.lblCaptionTotalAmount.Name = "lblCaptionTotalAmount"
        Me.lblCaptionTotalAmount.Size = New System.Drawing.Size(110, 22)
        Me.lblCaptionTotalAmount.TabIndex = 14
        Me.lblCaptionTotalAmount.Text = "Order Total"
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Location = New System.Drawing.Point(120, 430)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(90, 22)
        Me.lblTotalAmount.TabIndex = 15
        Me.lblTotalAmount.Text = "0.00"
        '
        'lblCaptionPaidTotal
        '
        Me.lblCaptionPaidTotal.Location = New System.Drawing.Point(220, 430)
        Me.lblCaptionPaidTotal.Name = "lblCaptionPaidTotal"
        Me.lblCaptionPaidTotal.Size = New System.Drawing.Size(60, 22)
        Me.lblCaptionPaidTotal.TabIndex = 16
        Me.lblCaptionPaidTotal.Text = "Paid"
        '
        'lblPaidTotal
        '
        Me.lblPaidTotal.Location = New System.Drawing.Point(280, 430)
        Me.lblPaidTotal.Name = "lblPaidTotal"
        Me.lblPaidTotal.Size = New System.Drawing.Size(90, 22)
        Me.lblPaidTotal.TabIndex = 17
        Me.lblPaidTotal.Text = "0.00"
        '
        'lblCaptionDeposit
        '
        Me.lblCaptionDeposit.Location = New System.Drawing.Point(380, 430)
        Me.lblCaptionDeposit.Name = "lblCaptionDeposit"
        Me.lblCaptionDeposit.Size = New System.Drawing.Size(70, 22)
        Me.lblCaptionDeposit.TabIndex = 18
        Me.lblCaptionDeposit.Text = "Deposit"
        '
        'lblDeposit
        '
        Me.lblDeposit.Location = New System.Drawing.Point(450, 430)
        Me.lblDeposit.Name = "lblDeposit"
        Me.lblDeposit.Size = New System.Drawing.Size(80, 22)
        Me.lblDeposit.TabIndex = 19
        Me.lblDeposit.Text = "0.00"
        '
        'lblCaptionAlreadyRefundedDeposit
        '
        Me.lblCaptionAlreadyRefundedDeposit.Location = New System.Drawing.Point(540, 430)
        Me.lblCaptionAlreadyRefundedDeposit.Name = "lblCaptionAlreadyRefundedDeposit"
        Me.lblCaptionAlreadyRefundedDeposit.Size = New System.Drawing.Size(130, 22)
        Me.lblCaptionAlreadyRefundedDeposit.TabIndex = 20
        Me.lblCaptionAlreadyRefundedDeposit.Text = "Deposit Refunded"
        '
        'lblAlreadyRefundedDeposit
        '
        Me.lblAlreadyRefundedDeposit.Location = New System.Drawing.Point(670, 430)
        Me.lblAlreadyRefundedDeposit.Name = "lblAlreadyRefundedDeposit"
        Me.lblAlreadyRefundedDeposit.Size = New System.Drawing.Size(80, 22)
        Me.lblAlreadyRefundedDeposit.TabIndex = 21
        Me.lblAlreadyRefundedDeposit.Text = "0.00"
        '
        'lblNumberOfItems
        '
        Me.lblNumberOfItems.Location = New System.Drawing.Point(760, 430)
        Me.lblNumberOfItems.Name = "lblNumberOfItems"
        Me.lblNumberOfItems.Size = New System.Drawing.Size(160, 22)
        Me.lblNumberOfItems.TabIndex = 22
        '
        'lblCaptionSubtotal
        '
        Me.lblCaptionSubtotal.Location = New System.Drawing.Point(10, 460)
        Me.lblCaptionSubtotal.Name = "lblCaptionSubtotal"
        Me.lblCaptionSubtotal.Size = New System.Drawing.Size(110, 22)
        Me.lblCaptionSubtotal.TabIndex = 23
        Me.lblCaptionSubtotal.Text = "Subtotal"
        '
        'lblsubtotal
        '
        Me.lblsubtotal.Location = New System.Drawing.Point(120, 460)
        Me.lblsubtotal.Name = "lblsubtotal"
        Me.lblsubtotal.Size = New System.Drawing.Size(90, 22)
        Me.lblsubtotal.TabIndex = 24
        Me.lblsubtotal.Text = "0.00"
        '
        'lblCaptionVAT
        '
        Me.lblCaptionVAT.Location = New System.Drawing.Point(220, 460)
        Me.lblCaptionVAT.Name = "lblCaptionVAT"
        Me.lblCaptionVAT.Size = New System.Drawing.Size(60, 22)
        Me.lblCaptionVAT.TabIndex = 25
        Me.lblCaptionVAT.Text = "VAT"
        '
        'lblVATTotal
        '
        Me.lblVATTotal.Location = New System.Drawing.Point(280, 460)
        Me.lblVATTotal.Name = "lblVATTotal"
        Me.lblVATTotal.Size = New System.Drawing.Size(90, 22)
        Me.lblVATTotal.TabIndex = 26
        Me.lblVATTotal.Text = "0.00"
        '
        'lblCaptionReturnAmount
        '
        Me.lblCaptionReturnAmount.Location = New System.Drawing.Point(380, 460)
        Me.lblCaptionReturnAmount.Name = "lblCaptionReturnAmount"
        Me.lblCaptionReturnAmount.Size = New System.Drawing.Size(120, 22)
        Me.lblCaptionReturnAmount.TabIndex = 27
        Me.lblCaptionReturnAmount.Text = "Return Amount"
        '
        'lblReturnAmount
        '
        Me.lblReturnAmount.Location = New System.Drawing.Point(500, 460)
        Me.lblReturnAmount.Name = "lblReturnAmount"
        Me.lblReturnAmount.Size = New System.Drawing.Size(100, 22)
        Me.lblReturnAmount.TabIndex = 28
        Me.lblReturnAmount.Text = "0.00"
        '
        'txtSalesRef
        '
        Me.txtSalesRef.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.txtSalesRef.Location = New System.Drawing.Point(110, 9)
        Me.txtSalesRef.Name = "txtSalesRef"
        Me.txtSalesRef.Size = New System.Drawing.Size(200, 26)
        Me.txtSalesRef.TabIndex = 0
        '
        'txtProductCode
        '
        Me.txtProductCode.Location = New System.Drawing.Point(930, 12)
        Me.txtProductCode.Name = "txtProductCode"
        Me.txtProductCode.Size = New System.Drawing.Size(10, 20)
        Me.txtProductCode.TabIndex = 50
        '
        'grdSales
        '
        Me.grdSales.ColumnInfo = "17,0,0,0,0,95,Columns:0{Width:0;Caption:""Id"";Visible:False;}" & ControlChars.Tab & "1{Width:35;Caption:""No"";AllowEditing:False;}" & ControlChars.Tab & "2{Width:90;Caption:""Code"";AllowEditing:False;}" & ControlChars.Tab & "3{Width:220;Caption:""Description"";AllowEditing:False;}" & ControlChars.Tab & "4{Width:0;Caption:""Unit"";Visible:False;}" & ControlChars.Tab & "5{Width:50;Caption:""Qty"";AllowEditing:False;}" & ControlChars.Tab & "6{Width:0;Caption:""Value"";Visible:False;}" & ControlChars.Tab & "7{Width:0;Caption:""Promotion"";Visible:False;}" & ControlChars.Tab & "8{Width:0;Caption:""Line Discount"";Visible:False;}" & ControlChars.Tab & "9{Width:80;Caption:""Total"";AllowEditing:False;Format:""0.00"";}" & ControlChars.Tab & "10{Width:80;Caption:""Return Qty"";AllowEditing:False;}" & ControlChars.Tab & "11{Width:80;Caption:""Return Price"";AllowEditing:False;Format:""0.00"";}" & ControlChars.Tab & "12{Width:90;Caption:""Return Value"";AllowEditing:False;Format:""0.00"";}" & ControlChars.Tab & "13{Width:80;Caption:""Returned"";AllowEditing:False;}" & ControlChars.Tab & "14{Width:0;Caption:""VAT %"";Visible:False;}" & ControlChars.Tab & "15{Width:0;Caption:""Cost"";Visible:False;}" & ControlChars.Tab & "16{Width:0;Caption:""Weight"";Visible:False;}"
        Me.grdSales.ExtendLastCol = True
        Me.grdSales.Location = New System.Drawing.Point(10, 122)
        Me.grdSales.Name = "grdSales"
        Me.grdSales.Rows.MinSize = 26
        Me.grdSales.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdSales.Size = New System.Drawing.Size(910, 300)
        Me.grdSales.TabIndex = 51
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cmdClose.Location = New System.Drawing.Point(800, 460)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(120, 50)
        Me.cmdClose.TabIndex = 52
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmSalesReturns_EV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(930, 520)
        Me.Controls.Add(Me.lblCaptionSalesRef)
        Me.Controls.Add(Me.lblCaptionOrderDate)
        Me.Controls.Add(Me.lblOrderDateTime)
        Me.Controls.Add(Me.lblRefund)
        Me.Controls.Add(Me.lblTypeOfCustomer)
        Me.Controls.Add(Me.lblCustomerName)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblTown)
        Me.Controls.Add(Me.lblPostCode)
        Me.Controls.Add(Me.lblCaptionCreditLimit)
        Me.Controls.Add(Me.lblCreditLimitValue)
        Me.Controls.Add(Me.lblCaptionCreditAvailable)
        Me.Controls.Add(Me.lblCreditAvailable)
        Me.Controls.Add(Me.lblCaptionTotalAmount)
        Me.Controls.Add(Me.lblTotalAmount)
        Me.Controls.Add(Me.lblCaptionPaidTotal)
        Me.Controls.Add(Me.lblPaidTotal)
        Me.Controls.Add(Me.lblCaptionDeposit)
        Me.Controls.Add(Me.lblDeposit)
        Me.Controls.Add(Me.lblCaptionAlreadyRefundedDeposit)
        Me.Controls.Add(Me.lblAlreadyRefundedDeposit)
        Me.Controls.Add(Me.lblNumberOfItems)
        Me.Controls.Add(Me.lblCaptionSubtotal)
        Me.Controls.Add(Me.lblsubtotal)
        Me.Controls.Add(Me.lblCaptionVAT)
        Me.Controls.Add(Me.lblVATTotal)
        Me.Controls.Add(Me.lblCaptionReturnAmount)
        Me.Controls.Add(Me.lblReturnAmount)
        Me.Controls.Add(Me.txtSalesRef)
        Me.Controls.Add(Me.txtProductCode)
        Me.Controls.Add(Me.grdSales)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmSalesReturns_EV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Refunds/Returns"
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCaptionSalesRef As System.Windows.Forms.Label
    Friend WithEvents lblCaptionOrderDate As System.Windows.Forms.Label
    Friend WithEvents lblCaptionCreditLimit As System.Windows.Forms.Label
    Friend WithEvents lblCaptionCreditAvailable As System.Windows.Forms.Label
    Friend WithEvents lblCaptionTotalAmount As System.Windows.Forms.Label
    Friend WithEvents lblCaptionPaidTotal As System.Windows.Forms.Label
    Friend WithEvents lblCaptionDeposit As System.Windows.Forms.Label
    Friend WithEvents lblCaptionAlreadyRefundedDeposit As System.Windows.Forms.Label
    Friend WithEvents lblCaptionSubtotal As System.Windows.Forms.Label
    Friend WithEvents lblCaptionVAT As System.Windows.Forms.Label
    Friend WithEvents lblCaptionReturnAmount As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
