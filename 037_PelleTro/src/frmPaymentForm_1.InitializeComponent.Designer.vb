Partial Class frmPaymentForm_1
    Inherits System.Windows.Forms.Form

    'Plain layout of the controls this form's files declare: the bill and its balance on the left, the keypad,
    'the note buttons and the payment types on the right and below; 540 wide, so that it stays inside the half
    'screen width Load gives the form once the form's font scaling has widened it.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblPaymentFor = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.grpCustomerDetails = New System.Windows.Forms.GroupBox
        Me.lblCaptionCustomerName = New System.Windows.Forms.Label
        Me.lblCustomerName = New System.Windows.Forms.Label
        Me.lblCaptionAddress = New System.Windows.Forms.Label
        Me.lblCustomerAddress = New System.Windows.Forms.Label
        Me.lblCaptionTown = New System.Windows.Forms.Label
        Me.lblCustomerTown = New System.Windows.Forms.Label
        Me.lblCaptionPostCode = New System.Windows.Forms.Label
        Me.lblCustomerPostCode = New System.Windows.Forms.Label
        Me.lblCreditLimit = New System.Windows.Forms.Label
        Me.lblCreditLimitValue = New System.Windows.Forms.Label
        Me.lblCreditAvailableCaption = New System.Windows.Forms.Label
        Me.lblCreditAvailable = New System.Windows.Forms.Label
        Me.grpPreviousPaymentDetails = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblCash = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblCard = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblCheque = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblVoucher = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblCredit = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblTotalAmount = New System.Windows.Forms.Label
        Me.lblDeposit_Caption = New System.Windows.Forms.Label
        Me.lblDeposit = New System.Windows.Forms.Label
        Me.lblGratuity_Caption = New System.Windows.Forms.Label
        Me.lblGratuity = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblBalanceToPay = New System.Windows.Forms.Label
        Me.lblCASHbackcaption = New System.Windows.Forms.Label
        Me.lblcashBackValue1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblPaidAmt = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblBalance = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblChange = New System.Windows.Forms.Label
        Me.grdPayment = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtNumPad = New System.Windows.Forms.TextBox
        Me.cmd7 = New System.Windows.Forms.Button
        Me.cmd8 = New System.Windows.Forms.Button
        Me.cmd9 = New System.Windows.Forms.Button
        Me.cmdpound5 = New System.Windows.Forms.Button
        Me.cmd4 = New System.Windows.Forms.Button
        Me.cmd5 = New System.Windows.Forms.Button
        Me.cmd6 = New System.Windows.Forms.Button
        Me.cmd10 = New System.Windows.Forms.Button
        Me.cmd1 = New System.Windows.Forms.Button
        Me.cmd2 = New System.Windows.Forms.Button
        Me.cmd3 = New System.Windows.Forms.Button
        Me.cmd20 = New System.Windows.Forms.Button
        Me.cmd0 = New System.Windows.Forms.Button
        Me.cmd00 = New System.Windows.Forms.Button
        Me.cmddot = New System.Windows.Forms.Button
        Me.cmd50 = New System.Windows.Forms.Button
        Me.cmdclear = New System.Windows.Forms.Button
        Me.cmdBkp = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdExactValue = New System.Windows.Forms.Button
        Me.cmdNearestValue = New System.Windows.Forms.Button
        Me.cmdExactAmount = New System.Windows.Forms.Button
        Me.cmdMultiCurrency = New System.Windows.Forms.Button
        Me.cmdCardTransaction = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdCash = New System.Windows.Forms.Button
        Me.cmdCard = New System.Windows.Forms.Button
        Me.cmdCheque = New System.Windows.Forms.Button
        Me.cmdVoucher = New System.Windows.Forms.Button
        Me.cmdCreditCustomer = New System.Windows.Forms.Button
        Me.cmdBankTransfer = New System.Windows.Forms.Button
        Me.cmdDeleteItem = New System.Windows.Forms.Button
        Me.cmdDone = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        CType(Me.grdPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(540, 40)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(61, 117, 177)
        '
        'lblPaymentFor
        '
        Me.lblPaymentFor.Location = New System.Drawing.Point(7, 8)
        Me.lblPaymentFor.Name = "lblPaymentFor"
        Me.lblPaymentFor.Size = New System.Drawing.Size(360, 24)
        Me.lblPaymentFor.Text = "Sales Payment"
        Me.lblPaymentFor.ForeColor = System.Drawing.Color.White
        Me.lblPaymentFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Panel2.Controls.Add(Me.lblPaymentFor)
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(504, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(29, 32)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        '
        'grpCustomerDetails
        '
        Me.grpCustomerDetails.Location = New System.Drawing.Point(4, 44)
        Me.grpCustomerDetails.Name = "grpCustomerDetails"
        Me.grpCustomerDetails.Size = New System.Drawing.Size(263, 150)
        Me.grpCustomerDetails.Text = "Customer"
        '
        'lblCaptionCustomerName
        '
        Me.lblCaptionCustomerName.Location = New System.Drawing.Point(5, 18)
        Me.lblCaptionCustomerName.Name = "lblCaptionCustomerName"
        Me.lblCaptionCustomerName.Size = New System.Drawing.Size(63, 16)
        Me.lblCaptionCustomerName.Text = "Name"
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionCustomerName)
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Location = New System.Drawing.Point(72, 18)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(185, 16)
        Me.lblCustomerName.Text = ""
        Me.grpCustomerDetails.Controls.Add(Me.lblCustomerName)
        '
        'lblCaptionAddress
        '
        Me.lblCaptionAddress.Location = New System.Drawing.Point(5, 36)
        Me.lblCaptionAddress.Name = "lblCaptionAddress"
        Me.lblCaptionAddress.Size = New System.Drawing.Size(63, 16)
        Me.lblCaptionAddress.Text = "Address"
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionAddress)
        '
        'lblCustomerAddress
        '
        Me.lblCustomerAddress.Location = New System.Drawing.Point(72, 36)
        Me.lblCustomerAddress.Name = "lblCustomerAddress"
        Me.lblCustomerAddress.Size = New System.Drawing.Size(185, 30)
        Me.lblCustomerAddress.Text = ""
        Me.grpCustomerDetails.Controls.Add(Me.lblCustomerAddress)
        '
        'lblCaptionTown
        '
        Me.lblCaptionTown.Location = New System.Drawing.Point(5, 68)
        Me.lblCaptionTown.Name = "lblCaptionTown"
        Me.lblCaptionTown.Size = New System.Drawing.Size(63, 16)
        Me.lblCaptionTown.Text = "Town"
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionTown)
        '
        'lblCustomerTown
        '
        Me.lblCustomerTown.Location = New System.Drawing.Point(72, 68)
        Me.lblCustomerTown.Name = "lblCustomerTown"
        Me.lblCustomerTown.Size = New System.Drawing.Size(185, 16)
        Me.lblCustomerTown.Text = ""
        Me.grpCustomerDetails.Controls.Add(Me.lblCustomerTown)
        '
        'lblCaptionPostCode
        '
        Me.lblCaptionPostCode.Location = New System.Drawing.Point(5, 86)
        Me.lblCaptionPostCode.Name = "lblCaptionPostCode"
        Me.lblCaptionPostCode.Size = New System.Drawing.Size(63, 16)
        Me.lblCaptionPostCode.Text = "Post Code"
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionPostCode)
        '
        'lblCustomerPostCode
        '
        Me.lblCustomerPostCode.Location = New System.Drawing.Point(72, 86)
        Me.lblCustomerPostCode.Name = "lblCustomerPostCode"
        Me.lblCustomerPostCode.Size = New System.Drawing.Size(185, 16)
        Me.lblCustomerPostCode.Text = ""
        Me.grpCustomerDetails.Controls.Add(Me.lblCustomerPostCode)
        '
        'lblCreditLimit
        '
        Me.lblCreditLimit.Location = New System.Drawing.Point(5, 106)
        Me.lblCreditLimit.Name = "lblCreditLimit"
        Me.lblCreditLimit.Size = New System.Drawing.Size(81, 16)
        Me.lblCreditLimit.Text = "Credit Limit"
        Me.grpCustomerDetails.Controls.Add(Me.lblCreditLimit)
        '
        'lblCreditLimitValue
        '
        Me.lblCreditLimitValue.Location = New System.Drawing.Point(90, 106)
        Me.lblCreditLimitValue.Name = "lblCreditLimitValue"
        Me.lblCreditLimitValue.Size = New System.Drawing.Size(72, 16)
        Me.lblCreditLimitValue.Text = "0.00"
        Me.grpCustomerDetails.Controls.Add(Me.lblCreditLimitValue)
        '
        'lblCreditAvailableCaption
        '
        Me.lblCreditAvailableCaption.Location = New System.Drawing.Point(5, 126)
        Me.lblCreditAvailableCaption.Name = "lblCreditAvailableCaption"
        Me.lblCreditAvailableCaption.Size = New System.Drawing.Size(81, 16)
        Me.lblCreditAvailableCaption.Text = "Credit Available"
        Me.grpCustomerDetails.Controls.Add(Me.lblCreditAvailableCaption)
        '
        'lblCreditAvailable
        '
        Me.lblCreditAvailable.Location = New System.Drawing.Point(90, 126)
        Me.lblCreditAvailable.Name = "lblCreditAvailable"
        Me.lblCreditAvailable.Size = New System.Drawing.Size(72, 16)
        Me.lblCreditAvailable.Text = "0.00"
        Me.grpCustomerDetails.Controls.Add(Me.lblCreditAvailable)
        '
        'grpPreviousPaymentDetails
        '
        Me.grpPreviousPaymentDetails.Location = New System.Drawing.Point(270, 44)
        Me.grpPreviousPaymentDetails.Name = "grpPreviousPaymentDetails"
        Me.grpPreviousPaymentDetails.Size = New System.Drawing.Size(266, 150)
        Me.grpPreviousPaymentDetails.Text = "Previous Payments"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(5, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 18)
        Me.Label9.Text = "Cash"
        Me.grpPreviousPaymentDetails.Controls.Add(Me.Label9)
        '
        'lblCash
        '
        Me.lblCash.Location = New System.Drawing.Point(90, 18)
        Me.lblCash.Name = "lblCash"
        Me.lblCash.Size = New System.Drawing.Size(72, 18)
        Me.lblCash.Text = "0.00"
        Me.grpPreviousPaymentDetails.Controls.Add(Me.lblCash)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(5, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 18)
        Me.Label10.Text = "Card"
        Me.grpPreviousPaymentDetails.Controls.Add(Me.Label10)
        '
        'lblCard
        '
        Me.lblCard.Location = New System.Drawing.Point(90, 42)
        Me.lblCard.Name = "lblCard"
        Me.lblCard.Size = New System.Drawing.Size(72, 18)
        Me.lblCard.Text = "0.00"
        Me.grpPreviousPaymentDetails.Controls.Add(Me.lblCard)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(5, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 18)
        Me.Label11.Text = "Cheque"
        Me.grpPreviousPaymentDetails.Controls.Add(Me.Label11)
        '
        'lblCheque
        '
        Me.lblCheque.Location = New System.Drawing.Point(90, 66)
        Me.lblCheque.Name = "lblCheque"
        Me.lblCheque.Size = New System.Drawing.Size(72, 18)
        Me.lblCheque.Text = "0.00"
        Me.grpPreviousPaymentDetails.Controls.Add(Me.lblCheque)
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(5, 90)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 18)
        Me.Label12.Text = "Voucher"
        Me.grpPreviousPaymentDetails.Controls.Add(Me.Label12)
        '
        'lblVoucher
        '
        Me.lblVoucher.Location = New System.Drawing.Point(90, 90)
        Me.lblVoucher.Name = "lblVoucher"
        Me.lblVoucher.Size = New System.Drawing.Size(72, 18)
        Me.lblVoucher.Text = "0.00"
        Me.grpPreviousPaymentDetails.Controls.Add(Me.lblVoucher)
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(5, 114)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 18)
        Me.Label13.Text = "Credit"
        Me.grpPreviousPaymentDetails.Controls.Add(Me.Label13)
        '
        'lblCredit
        '
        Me.lblCredit.Location = New System.Drawing.Point(90, 114)
        Me.lblCredit.Name = "lblCredit"
        Me.lblCredit.Size = New System.Drawing.Size(72, 18)
        Me.lblCredit.Text = "0.00"
        Me.grpPreviousPaymentDetails.Controls.Add(Me.lblCredit)
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(4, 198)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(263, 170)
        Me.GroupBox1.Text = "Bill"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(5, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(99, 18)
        Me.Label16.Text = "Total Amount"
        Me.GroupBox1.Controls.Add(Me.Label16)
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Location = New System.Drawing.Point(135, 20)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(117, 18)
        Me.lblTotalAmount.Text = "0.00"
        Me.lblTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupBox1.Controls.Add(Me.lblTotalAmount)
        '
        'lblDeposit_Caption
        '
        Me.lblDeposit_Caption.Location = New System.Drawing.Point(5, 44)
        Me.lblDeposit_Caption.Name = "lblDeposit_Caption"
        Me.lblDeposit_Caption.Size = New System.Drawing.Size(99, 18)
        Me.lblDeposit_Caption.Text = "Deposit"
        Me.GroupBox1.Controls.Add(Me.lblDeposit_Caption)
        '
        'lblDeposit
        '
        Me.lblDeposit.Location = New System.Drawing.Point(135, 44)
        Me.lblDeposit.Name = "lblDeposit"
        Me.lblDeposit.Size = New System.Drawing.Size(117, 18)
        Me.lblDeposit.Text = "0.00"
        Me.lblDeposit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupBox1.Controls.Add(Me.lblDeposit)
        '
        'lblGratuity_Caption
        '
        Me.lblGratuity_Caption.Location = New System.Drawing.Point(5, 68)
        Me.lblGratuity_Caption.Name = "lblGratuity_Caption"
        Me.lblGratuity_Caption.Size = New System.Drawing.Size(99, 18)
        Me.lblGratuity_Caption.Text = "Gratuity"
        Me.GroupBox1.Controls.Add(Me.lblGratuity_Caption)
        '
        'lblGratuity
        '
        Me.lblGratuity.Location = New System.Drawing.Point(135, 68)
        Me.lblGratuity.Name = "lblGratuity"
        Me.lblGratuity.Size = New System.Drawing.Size(117, 18)
        Me.lblGratuity.Text = "0.00"
        Me.lblGratuity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupBox1.Controls.Add(Me.lblGratuity)
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(5, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 24)
        Me.Label14.Text = "Balance to Pay"
        Me.GroupBox1.Controls.Add(Me.Label14)
        '
        'lblBalanceToPay
        '
        Me.lblBalanceToPay.Location = New System.Drawing.Point(117, 92)
        Me.lblBalanceToPay.Name = "lblBalanceToPay"
        Me.lblBalanceToPay.Size = New System.Drawing.Size(135, 30)
        Me.lblBalanceToPay.Text = "0.00"
        Me.lblBalanceToPay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBalanceToPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.Controls.Add(Me.lblBalanceToPay)
        '
        'lblCASHbackcaption
        '
        Me.lblCASHbackcaption.Location = New System.Drawing.Point(5, 132)
        Me.lblCASHbackcaption.Name = "lblCASHbackcaption"
        Me.lblCASHbackcaption.Size = New System.Drawing.Size(99, 24)
        Me.lblCASHbackcaption.Text = "Cash Back"
        Me.lblCASHbackcaption.Visible = False
        Me.GroupBox1.Controls.Add(Me.lblCASHbackcaption)
        '
        'lblcashBackValue1
        '
        Me.lblcashBackValue1.Location = New System.Drawing.Point(135, 132)
        Me.lblcashBackValue1.Name = "lblcashBackValue1"
        Me.lblcashBackValue1.Size = New System.Drawing.Size(117, 24)
        Me.lblcashBackValue1.Text = "0.00"
        Me.lblcashBackValue1.Visible = False
        Me.lblcashBackValue1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblcashBackValue1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GroupBox1.Controls.Add(Me.lblcashBackValue1)
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(4, 372)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(263, 100)
        Me.GroupBox3.Text = "Payment"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 18)
        Me.Label1.Text = "Paid"
        Me.GroupBox3.Controls.Add(Me.Label1)
        '
        'lblPaidAmt
        '
        Me.lblPaidAmt.Location = New System.Drawing.Point(135, 20)
        Me.lblPaidAmt.Name = "lblPaidAmt"
        Me.lblPaidAmt.Size = New System.Drawing.Size(117, 18)
        Me.lblPaidAmt.Text = "0.00"
        Me.lblPaidAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupBox3.Controls.Add(Me.lblPaidAmt)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(5, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 18)
        Me.Label3.Text = "Balance"
        Me.GroupBox3.Controls.Add(Me.Label3)
        '
        'lblBalance
        '
        Me.lblBalance.Location = New System.Drawing.Point(135, 44)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(117, 18)
        Me.lblBalance.Text = "0.00"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupBox3.Controls.Add(Me.lblBalance)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(5, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 24)
        Me.Label4.Text = "Change"
        Me.GroupBox3.Controls.Add(Me.Label4)
        '
        'lblChange
        '
        Me.lblChange.Location = New System.Drawing.Point(117, 64)
        Me.lblChange.Name = "lblChange"
        Me.lblChange.Size = New System.Drawing.Size(135, 30)
        Me.lblChange.Text = "0.00"
        Me.lblChange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.Controls.Add(Me.lblChange)
        '
        'grdPayment
        '
        Me.grdPayment.Location = New System.Drawing.Point(4, 476)
        Me.grdPayment.Name = "grdPayment"
        Me.grdPayment.Size = New System.Drawing.Size(263, 150)
        Me.grdPayment.Cols.Count = 8
        Me.grdPayment.Cols.Fixed = 0
        Me.grdPayment.Rows.Count = 1
        Me.grdPayment.Rows.Fixed = 1
        'Columns 2 to 7 are what Done joins into gPaymentDetails: type, details, amount, currency, rate, amount in currency.
        Me.grdPayment.Cols(0).Caption = ""
        Me.grdPayment.Cols(1).Caption = "Sr.No"
        Me.grdPayment.Cols(2).Caption = "Payment Type"
        Me.grdPayment.Cols(3).Caption = "Details"
        Me.grdPayment.Cols(4).Caption = "Amount"
        Me.grdPayment.Cols(5).Caption = "Currency"
        Me.grdPayment.Cols(6).Caption = "Rate"
        Me.grdPayment.Cols(7).Caption = "Currency Amount"
        Me.grdPayment.Cols(0).Visible = False
        Me.grdPayment.Cols(5).Visible = False
        Me.grdPayment.Cols(6).Visible = False
        Me.grdPayment.Cols(7).Visible = False
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(270, 198)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(266, 428)
        '
        'txtNumPad
        '
        Me.txtNumPad.Location = New System.Drawing.Point(4, 4)
        Me.txtNumPad.Name = "txtNumPad"
        Me.txtNumPad.Size = New System.Drawing.Size(259, 30)
        Me.txtNumPad.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.txtNumPad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Panel1.Controls.Add(Me.txtNumPad)
        '
        'cmd7
        '
        Me.cmd7.Location = New System.Drawing.Point(4, 40)
        Me.cmd7.Name = "cmd7"
        Me.cmd7.Size = New System.Drawing.Size(61, 48)
        Me.cmd7.Text = "7"
        Me.Panel1.Controls.Add(Me.cmd7)
        '
        'cmd8
        '
        Me.cmd8.Location = New System.Drawing.Point(68, 40)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.Size = New System.Drawing.Size(61, 48)
        Me.cmd8.Text = "8"
        Me.Panel1.Controls.Add(Me.cmd8)
        '
        'cmd9
        '
        Me.cmd9.Location = New System.Drawing.Point(133, 40)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.Size = New System.Drawing.Size(61, 48)
        Me.cmd9.Text = "9"
        Me.Panel1.Controls.Add(Me.cmd9)
        '
        'cmdpound5
        '
        Me.cmdpound5.Location = New System.Drawing.Point(198, 40)
        Me.cmdpound5.Name = "cmdpound5"
        Me.cmdpound5.Size = New System.Drawing.Size(61, 48)
        Me.cmdpound5.Text = "5"
        Me.Panel1.Controls.Add(Me.cmdpound5)
        '
        'cmd4
        '
        Me.cmd4.Location = New System.Drawing.Point(4, 92)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(61, 48)
        Me.cmd4.Text = "4"
        Me.Panel1.Controls.Add(Me.cmd4)
        '
        'cmd5
        '
        Me.cmd5.Location = New System.Drawing.Point(68, 92)
        Me.cmd5.Name = "cmd5"
        Me.cmd5.Size = New System.Drawing.Size(61, 48)
        Me.cmd5.Text = "5"
        Me.Panel1.Controls.Add(Me.cmd5)
        '
        'cmd6
        '
        Me.cmd6.Location = New System.Drawing.Point(133, 92)
        Me.cmd6.Name = "cmd6"
        Me.cmd6.Size = New System.Drawing.Size(61, 48)
        Me.cmd6.Text = "6"
        Me.Panel1.Controls.Add(Me.cmd6)
        '
        'cmd10
        '
        Me.cmd10.Location = New System.Drawing.Point(198, 92)
        Me.cmd10.Name = "cmd10"
        Me.cmd10.Size = New System.Drawing.Size(61, 48)
        Me.cmd10.Text = "10"
        Me.Panel1.Controls.Add(Me.cmd10)
        '
        'cmd1
        '
        Me.cmd1.Location = New System.Drawing.Point(4, 144)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(61, 48)
        Me.cmd1.Text = "1"
        Me.Panel1.Controls.Add(Me.cmd1)
        '
        'cmd2
        '
        Me.cmd2.Location = New System.Drawing.Point(68, 144)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(61, 48)
        Me.cmd2.Text = "2"
        Me.Panel1.Controls.Add(Me.cmd2)
        '
        'cmd3
        '
        Me.cmd3.Location = New System.Drawing.Point(133, 144)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.Size = New System.Drawing.Size(61, 48)
        Me.cmd3.Text = "3"
        Me.Panel1.Controls.Add(Me.cmd3)
        '
        'cmd20
        '
        Me.cmd20.Location = New System.Drawing.Point(198, 144)
        Me.cmd20.Name = "cmd20"
        Me.cmd20.Size = New System.Drawing.Size(61, 48)
        Me.cmd20.Text = "20"
        Me.Panel1.Controls.Add(Me.cmd20)
        '
        'cmd0
        '
        Me.cmd0.Location = New System.Drawing.Point(4, 196)
        Me.cmd0.Name = "cmd0"
        Me.cmd0.Size = New System.Drawing.Size(61, 48)
        Me.cmd0.Text = "0"
        Me.Panel1.Controls.Add(Me.cmd0)
        '
        'cmd00
        '
        Me.cmd00.Location = New System.Drawing.Point(68, 196)
        Me.cmd00.Name = "cmd00"
        Me.cmd00.Size = New System.Drawing.Size(61, 48)
        Me.cmd00.Text = "00"
        Me.Panel1.Controls.Add(Me.cmd00)
        '
        'cmddot
        '
        Me.cmddot.Location = New System.Drawing.Point(133, 196)
        Me.cmddot.Name = "cmddot"
        Me.cmddot.Size = New System.Drawing.Size(61, 48)
        Me.cmddot.Text = "."
        Me.Panel1.Controls.Add(Me.cmddot)
        '
        'cmd50
        '
        Me.cmd50.Location = New System.Drawing.Point(198, 196)
        Me.cmd50.Name = "cmd50"
        Me.cmd50.Size = New System.Drawing.Size(61, 48)
        Me.cmd50.Text = "50"
        Me.Panel1.Controls.Add(Me.cmd50)
        '
        'cmdclear
        '
        Me.cmdclear.Location = New System.Drawing.Point(4, 248)
        Me.cmdclear.Name = "cmdclear"
        Me.cmdclear.Size = New System.Drawing.Size(61, 48)
        Me.cmdclear.Text = "C"
        Me.Panel1.Controls.Add(Me.cmdclear)
        '
        'cmdBkp
        '
        Me.cmdBkp.Location = New System.Drawing.Point(68, 248)
        Me.cmdBkp.Name = "cmdBkp"
        Me.cmdBkp.Size = New System.Drawing.Size(61, 48)
        Me.cmdBkp.Text = "<"
        Me.Panel1.Controls.Add(Me.cmdBkp)
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(133, 248)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(61, 48)
        Me.cmdOK.Text = "OK"
        Me.Panel1.Controls.Add(Me.cmdOK)
        '
        'cmdExactValue
        '
        Me.cmdExactValue.Location = New System.Drawing.Point(198, 248)
        Me.cmdExactValue.Name = "cmdExactValue"
        Me.cmdExactValue.Size = New System.Drawing.Size(61, 48)
        Me.cmdExactValue.Text = "0.00"
        Me.Panel1.Controls.Add(Me.cmdExactValue)
        '
        'cmdNearestValue
        '
        Me.cmdNearestValue.Location = New System.Drawing.Point(4, 302)
        Me.cmdNearestValue.Name = "cmdNearestValue"
        Me.cmdNearestValue.Size = New System.Drawing.Size(126, 44)
        Me.cmdNearestValue.Text = "0"
        Me.Panel1.Controls.Add(Me.cmdNearestValue)
        '
        'cmdExactAmount
        '
        Me.cmdExactAmount.Location = New System.Drawing.Point(137, 302)
        Me.cmdExactAmount.Name = "cmdExactAmount"
        Me.cmdExactAmount.Size = New System.Drawing.Size(126, 44)
        Me.cmdExactAmount.Text = "0.00"
        Me.Panel1.Controls.Add(Me.cmdExactAmount)
        '
        'cmdMultiCurrency
        '
        Me.cmdMultiCurrency.Location = New System.Drawing.Point(4, 352)
        Me.cmdMultiCurrency.Name = "cmdMultiCurrency"
        Me.cmdMultiCurrency.Size = New System.Drawing.Size(126, 44)
        Me.cmdMultiCurrency.Text = "Multi Currency"
        Me.Panel1.Controls.Add(Me.cmdMultiCurrency)
        '
        'cmdCardTransaction
        '
        Me.cmdCardTransaction.Location = New System.Drawing.Point(137, 352)
        Me.cmdCardTransaction.Name = "cmdCardTransaction"
        Me.cmdCardTransaction.Size = New System.Drawing.Size(126, 44)
        Me.cmdCardTransaction.Text = "Card Transaction"
        Me.cmdCardTransaction.Visible = False
        Me.Panel1.Controls.Add(Me.cmdCardTransaction)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(4, 400)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(61, 24)
        Me.Button1.Text = ""
        Me.Button1.Visible = False
        Me.Panel1.Controls.Add(Me.Button1)
        '
        'cmdCash
        '
        Me.cmdCash.Location = New System.Drawing.Point(4, 632)
        Me.cmdCash.Name = "cmdCash"
        Me.cmdCash.Size = New System.Drawing.Size(86, 56)
        Me.cmdCash.Text = "Cash"
        Me.cmdCash.Tag = "Cash"
        '
        'cmdCard
        '
        Me.cmdCard.Location = New System.Drawing.Point(93, 632)
        Me.cmdCard.Name = "cmdCard"
        Me.cmdCard.Size = New System.Drawing.Size(86, 56)
        Me.cmdCard.Text = "Card"
        Me.cmdCard.Tag = "Card"
        '
        'cmdCheque
        '
        Me.cmdCheque.Location = New System.Drawing.Point(182, 632)
        Me.cmdCheque.Name = "cmdCheque"
        Me.cmdCheque.Size = New System.Drawing.Size(86, 56)
        Me.cmdCheque.Text = "C&heque"
        Me.cmdCheque.Tag = "Cheque"
        '
        'cmdVoucher
        '
        Me.cmdVoucher.Location = New System.Drawing.Point(271, 632)
        Me.cmdVoucher.Name = "cmdVoucher"
        Me.cmdVoucher.Size = New System.Drawing.Size(86, 56)
        Me.cmdVoucher.Text = "Voucher"
        Me.cmdVoucher.Tag = "Voucher"
        '
        'cmdCreditCustomer
        '
        Me.cmdCreditCustomer.Location = New System.Drawing.Point(360, 632)
        Me.cmdCreditCustomer.Name = "cmdCreditCustomer"
        Me.cmdCreditCustomer.Size = New System.Drawing.Size(86, 56)
        Me.cmdCreditCustomer.Text = "Credit Customer"
        Me.cmdCreditCustomer.Tag = "Credit Customer"
        '
        'cmdBankTransfer
        '
        Me.cmdBankTransfer.Location = New System.Drawing.Point(449, 632)
        Me.cmdBankTransfer.Name = "cmdBankTransfer"
        Me.cmdBankTransfer.Size = New System.Drawing.Size(86, 56)
        Me.cmdBankTransfer.Text = "Bank Transfer"
        Me.cmdBankTransfer.Tag = "Bank Transfer"
        '
        'cmdDeleteItem
        '
        Me.cmdDeleteItem.Location = New System.Drawing.Point(4, 692)
        Me.cmdDeleteItem.Name = "cmdDeleteItem"
        Me.cmdDeleteItem.Size = New System.Drawing.Size(130, 44)
        Me.cmdDeleteItem.Text = "Delete Payment"
        '
        'cmdDone
        '
        Me.cmdDone.Location = New System.Drawing.Point(205, 692)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(130, 44)
        Me.cmdDone.Text = "Done"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(407, 692)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(130, 44)
        Me.cmdClose.Text = "Close"
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmPaymentForm_1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 740)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.grpCustomerDetails)
        Me.Controls.Add(Me.grpPreviousPaymentDetails)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.grdPayment)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdCash)
        Me.Controls.Add(Me.cmdCard)
        Me.Controls.Add(Me.cmdCheque)
        Me.Controls.Add(Me.cmdVoucher)
        Me.Controls.Add(Me.cmdCreditCustomer)
        Me.Controls.Add(Me.cmdBankTransfer)
        Me.Controls.Add(Me.cmdDeleteItem)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.cmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frmPaymentForm_1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payment"
        CType(Me.grdPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
