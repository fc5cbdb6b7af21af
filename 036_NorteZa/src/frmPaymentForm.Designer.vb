<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdCreditCustomer As System.Windows.Forms.Button
    Friend WithEvents cmdVoucher As System.Windows.Forms.Button
    Friend WithEvents cmdCheque As System.Windows.Forms.Button
    Friend WithEvents cmdCard As System.Windows.Forms.Button
    Friend WithEvents cmdCash As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteItem As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblCreditAvailable As System.Windows.Forms.Label
    Friend WithEvents lblCreditAvailableCaption As System.Windows.Forms.Label
    Friend WithEvents lblCreditLimitValue As System.Windows.Forms.Label
    Friend WithEvents lblCreditLimit As System.Windows.Forms.Label
    Friend WithEvents lblCaptionPostCode As System.Windows.Forms.Label
    Friend WithEvents lblCaptionTown As System.Windows.Forms.Label
    Friend WithEvents lblCaptionAddress As System.Windows.Forms.Label
    Friend WithEvents lblCaptionCustomerName As System.Windows.Forms.Label
    Friend WithEvents lblCustomerName As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPaidAmt As System.Windows.Forms.Label
    Friend WithEvents lblChange As System.Windows.Forms.Label
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents grdPayment As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents lblDeposit As System.Windows.Forms.Label
    Friend WithEvents lblGratuity As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblPaymentFor As System.Windows.Forms.Label
    Friend WithEvents grpCustomerDetails As System.Windows.Forms.GroupBox
    Friend WithEvents grpPreviousPaymentDetails As System.Windows.Forms.GroupBox
    Friend WithEvents lblCredit As System.Windows.Forms.Label
    Friend WithEvents lblVoucher As System.Windows.Forms.Label
    Friend WithEvents lblCheque As System.Windows.Forms.Label
    Friend WithEvents lblCard As System.Windows.Forms.Label
    Friend WithEvents lblCash As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblGratuity_Caption As System.Windows.Forms.Label
    Friend WithEvents lblDeposit_Caption As System.Windows.Forms.Label
    Friend WithEvents lblCustomerTown As System.Windows.Forms.Label
    Friend WithEvents lblCustomerAddress As System.Windows.Forms.Label
    Friend WithEvents lblCustomerPostCode As System.Windows.Forms.Label
    Friend WithEvents cmdBankTransfer As System.Windows.Forms.Button
    Friend WithEvents lblBalanceToPay As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grdPayment = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdDone = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdCreditCustomer = New System.Windows.Forms.Button
        Me.cmdVoucher = New System.Windows.Forms.Button
        Me.cmdCheque = New System.Windows.Forms.Button
        Me.cmdCard = New System.Windows.Forms.Button
        Me.cmdCash = New System.Windows.Forms.Button
        Me.cmdDeleteItem = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblGratuity_Caption = New System.Windows.Forms.Label
        Me.lblGratuity = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblDeposit_Caption = New System.Windows.Forms.Label
        Me.lblTotalAmount = New System.Windows.Forms.Label
        Me.lblDeposit = New System.Windows.Forms.Label
        Me.lblBalanceToPay = New System.Windows.Forms.Label
        Me.grpCustomerDetails = New System.Windows.Forms.GroupBox
        Me.lblCreditAvailable = New System.Windows.Forms.Label
        Me.lblCreditAvailableCaption = New System.Windows.Forms.Label
        Me.lblCustomerTown = New System.Windows.Forms.Label
        Me.lblCustomerAddress = New System.Windows.Forms.Label
        Me.lblCreditLimitValue = New System.Windows.Forms.Label
        Me.lblCreditLimit = New System.Windows.Forms.Label
        Me.lblCaptionPostCode = New System.Windows.Forms.Label
        Me.lblCaptionTown = New System.Windows.Forms.Label
        Me.lblCaptionAddress = New System.Windows.Forms.Label
        Me.lblCaptionCustomerName = New System.Windows.Forms.Label
        Me.lblCustomerPostCode = New System.Windows.Forms.Label
        Me.lblCustomerName = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblPaidAmt = New System.Windows.Forms.Label
        Me.lblChange = New System.Windows.Forms.Label
        Me.lblBalance = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblPaymentFor = New System.Windows.Forms.Label
        Me.grpPreviousPaymentDetails = New System.Windows.Forms.GroupBox
        Me.lblCredit = New System.Windows.Forms.Label
        Me.lblVoucher = New System.Windows.Forms.Label
        Me.lblCheque = New System.Windows.Forms.Label
        Me.lblCard = New System.Windows.Forms.Label
        Me.lblCash = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmdBankTransfer = New System.Windows.Forms.Button
        CType(Me.grdPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpCustomerDetails.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpPreviousPaymentDetails.SuspendLayout()
        Me.SuspendLayout()
        Me.grdPayment.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
        Me.grdPayment.BackColor = System.Drawing.Color.White
        Me.grdPayment.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdPayment.ColumnInfo = "9,1,0,0,0,75,Columns:0{Width:1;}" & vbTab & "1{Width:50;Caption:""Sr.No"";AllowEditing:False;TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab & "2{Width:130;Caption:""Payment Type"";AllowEditing:False;}" & vbTab & "3{Width:224;Caption:""Details"";AllowEditing:False;}" & vbTab & "4{Width:72;Caption:""Paid Amt"";AllowEditing:False;DataType:System.Decimal;Format:""0.00"";TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab & "5{Caption:""Currency Type"";AllowEditing:False;DataType:System.String;TextAlign:LeftCenter;}" & vbTab & "6{Width:82;Caption:""Exchange Rate"";AllowEditing:False;DataType:System.Decimal;}" & vbTab & "7{Width:96;Caption:""Exchange Amount"";AllowEditing:False;DataType:System.Decimal;Format:""0.00"";}" & vbTab & "8{Caption:""Card Details"";Visible:False;DataType:System.String;TextAlign:LeftCenter;}" & vbTab
        Me.grdPayment.Location = New System.Drawing.Point(119, 264)
        Me.grdPayment.Name = "grdPayment"
        Me.grdPayment.Rows.MinSize = 30
        Me.grdPayment.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.grdPayment.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdPayment.Size = New System.Drawing.Size(731, 153)
        Me.grdPayment.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{BackColor:White;}" & vbTab & "Alternate{BackColor:214, 241, 250;}" & vbTab & "Fixed{BackColor:147, 205, 230;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & vbTab & "Highlight{BackColor:MidnightBlue;ForeColor:White;}" & vbTab & "Focus{BackColor:MidnightBlue;ForeColor:White;}" & vbTab & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & vbTab & "Frozen{BackColor:Beige;}" & vbTab & "EmptyArea{BackColor:ActiveCaptionText;Border:Flat,1,ControlDarkDark,Both;}" & vbTab & "GrandTotal{BackColor:Black;ForeColor:RosyBrown;}" & vbTab & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab)
        Me.grdPayment.TabIndex = 32
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(147, 205, 230)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.cmdDone)
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Location = New System.Drawing.Point(-3, 571)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(856, 67)
        Me.Panel1.TabIndex = 97
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Button1.Location = New System.Drawing.Point(696, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(146, 48)
        Me.Button1.TabIndex = 71
        Me.Button1.Text = "&Print Cheque"
        Me.Button1.Visible = False
        Me.cmdDone.BackColor = System.Drawing.Color.FromArgb(147, 205, 230)
        Me.cmdDone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDone.Location = New System.Drawing.Point(152, 8)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(142, 48)
        Me.cmdDone.TabIndex = 70
        Me.cmdDone.Text = "D&one"
        Me.cmdClose.BackColor = System.Drawing.Color.FromArgb(147, 205, 230)
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(10, 8)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(142, 48)
        Me.cmdClose.TabIndex = 69
        Me.cmdClose.Text = "C&lose"
        Me.cmdCreditCustomer.BackColor = System.Drawing.Color.White
        Me.cmdCreditCustomer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCreditCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCreditCustomer.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdCreditCustomer.Location = New System.Drawing.Point(8, 278)
        Me.cmdCreditCustomer.Name = "cmdCreditCustomer"
        Me.cmdCreditCustomer.Size = New System.Drawing.Size(106, 58)
        Me.cmdCreditCustomer.TabIndex = 103
        Me.cmdCreditCustomer.Text = "C&redit Customer"
        Me.cmdVoucher.BackColor = System.Drawing.Color.White
        Me.cmdVoucher.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVoucher.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVoucher.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdVoucher.Location = New System.Drawing.Point(8, 352)
        Me.cmdVoucher.Name = "cmdVoucher"
        Me.cmdVoucher.Size = New System.Drawing.Size(106, 58)
        Me.cmdVoucher.TabIndex = 102
        Me.cmdVoucher.Text = "&Voucher"
        Me.cmdCheque.BackColor = System.Drawing.Color.White
        Me.cmdCheque.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCheque.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdCheque.Location = New System.Drawing.Point(8, 204)
        Me.cmdCheque.Name = "cmdCheque"
        Me.cmdCheque.Size = New System.Drawing.Size(106, 58)
        Me.cmdCheque.TabIndex = 101
        Me.cmdCheque.Text = "C&heque"
        Me.cmdCard.BackColor = System.Drawing.Color.White
        Me.cmdCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCard.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdCard.Location = New System.Drawing.Point(8, 130)
        Me.cmdCard.Name = "cmdCard"
        Me.cmdCard.Size = New System.Drawing.Size(106, 58)
        Me.cmdCard.TabIndex = 100
        Me.cmdCard.Text = "C&ard"
        Me.cmdCash.BackColor = System.Drawing.Color.White
        Me.cmdCash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCash.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdCash.Location = New System.Drawing.Point(8, 56)
        Me.cmdCash.Name = "cmdCash"
        Me.cmdCash.Size = New System.Drawing.Size(106, 58)
        Me.cmdCash.TabIndex = 99
        Me.cmdCash.Text = "&Cash"
        Me.cmdDeleteItem.BackColor = System.Drawing.Color.White
        Me.cmdDeleteItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDeleteItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteItem.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdDeleteItem.Location = New System.Drawing.Point(8, 500)
        Me.cmdDeleteItem.Name = "cmdDeleteItem"
        Me.cmdDeleteItem.Size = New System.Drawing.Size(106, 58)
        Me.cmdDeleteItem.TabIndex = 98
        Me.cmdDeleteItem.Text = "D&elete Row"
        Me.GroupBox1.Controls.Add(Me.lblGratuity_Caption)
        Me.GroupBox1.Controls.Add(Me.lblGratuity)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.lblDeposit_Caption)
        Me.GroupBox1.Controls.Add(Me.lblTotalAmount)
        Me.GroupBox1.Controls.Add(Me.lblDeposit)
        Me.GroupBox1.Controls.Add(Me.lblBalanceToPay)
        Me.GroupBox1.Location = New System.Drawing.Point(521, 42)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(329, 205)
        Me.GroupBox1.TabIndex = 104
        Me.GroupBox1.TabStop = False
        Me.lblGratuity_Caption.BackColor = System.Drawing.Color.Transparent
        Me.lblGratuity_Caption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGratuity_Caption.Location = New System.Drawing.Point(40, 120)
        Me.lblGratuity_Caption.Name = "lblGratuity_Caption"
        Me.lblGratuity_Caption.Size = New System.Drawing.Size(120, 20)
        Me.lblGratuity_Caption.TabIndex = 98
        Me.lblGratuity_Caption.Text = "Gratuity"
        Me.lblGratuity_Caption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGratuity.BackColor = System.Drawing.Color.White
        Me.lblGratuity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGratuity.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGratuity.Location = New System.Drawing.Point(176, 115)
        Me.lblGratuity.Name = "lblGratuity"
        Me.lblGratuity.Size = New System.Drawing.Size(143, 31)
        Me.lblGratuity.TabIndex = 97
        Me.lblGratuity.Text = "0.00"
        Me.lblGratuity.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(40, 170)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(108, 20)
        Me.Label16.TabIndex = 96
        Me.Label16.Text = "Balance To Pay"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(40, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 20)
        Me.Label14.TabIndex = 95
        Me.Label14.Text = "Total Amount"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDeposit_Caption.BackColor = System.Drawing.Color.Transparent
        Me.lblDeposit_Caption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeposit_Caption.Location = New System.Drawing.Point(40, 70)
        Me.lblDeposit_Caption.Name = "lblDeposit_Caption"
        Me.lblDeposit_Caption.Size = New System.Drawing.Size(120, 20)
        Me.lblDeposit_Caption.TabIndex = 94
        Me.lblDeposit_Caption.Text = "Deposit"
        Me.lblDeposit_Caption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTotalAmount.BackColor = System.Drawing.Color.White
        Me.lblTotalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.Location = New System.Drawing.Point(176, 15)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(143, 31)
        Me.lblTotalAmount.TabIndex = 92
        Me.lblTotalAmount.Text = "0.00"
        Me.lblTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDeposit.BackColor = System.Drawing.Color.White
        Me.lblDeposit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeposit.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeposit.Location = New System.Drawing.Point(176, 65)
        Me.lblDeposit.Name = "lblDeposit"
        Me.lblDeposit.Size = New System.Drawing.Size(143, 31)
        Me.lblDeposit.TabIndex = 91
        Me.lblDeposit.Text = "0.00"
        Me.lblDeposit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBalanceToPay.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.lblBalanceToPay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBalanceToPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalanceToPay.Location = New System.Drawing.Point(176, 165)
        Me.lblBalanceToPay.Name = "lblBalanceToPay"
        Me.lblBalanceToPay.Size = New System.Drawing.Size(143, 31)
        Me.lblBalanceToPay.TabIndex = 93
        Me.lblBalanceToPay.Text = "0.00"
        Me.lblBalanceToPay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.grpCustomerDetails.Controls.Add(Me.lblCreditAvailable)
        Me.grpCustomerDetails.Controls.Add(Me.lblCreditAvailableCaption)
        Me.grpCustomerDetails.Controls.Add(Me.lblCustomerTown)
        Me.grpCustomerDetails.Controls.Add(Me.lblCustomerAddress)
        Me.grpCustomerDetails.Controls.Add(Me.lblCreditLimitValue)
        Me.grpCustomerDetails.Controls.Add(Me.lblCreditLimit)
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionPostCode)
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionTown)
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionAddress)
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionCustomerName)
        Me.grpCustomerDetails.Controls.Add(Me.lblCustomerPostCode)
        Me.grpCustomerDetails.Controls.Add(Me.lblCustomerName)
        Me.grpCustomerDetails.Location = New System.Drawing.Point(119, 43)
        Me.grpCustomerDetails.Name = "grpCustomerDetails"
        Me.grpCustomerDetails.Size = New System.Drawing.Size(398, 204)
        Me.grpCustomerDetails.TabIndex = 105
        Me.grpCustomerDetails.TabStop = False
        Me.lblCreditAvailable.AutoSize = True
        Me.lblCreditAvailable.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditAvailable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditAvailable.Location = New System.Drawing.Point(111, 184)
        Me.lblCreditAvailable.Name = "lblCreditAvailable"
        Me.lblCreditAvailable.Size = New System.Drawing.Size(27, 16)
        Me.lblCreditAvailable.TabIndex = 123
        Me.lblCreditAvailable.Text = "0.00"
        Me.lblCreditAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCreditAvailableCaption.AutoSize = True
        Me.lblCreditAvailableCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditAvailableCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditAvailableCaption.Location = New System.Drawing.Point(14, 184)
        Me.lblCreditAvailableCaption.Name = "lblCreditAvailableCaption"
        Me.lblCreditAvailableCaption.Size = New System.Drawing.Size(87, 16)
        Me.lblCreditAvailableCaption.TabIndex = 122
        Me.lblCreditAvailableCaption.Text = "Credit Available"
        Me.lblCreditAvailableCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCustomerTown.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomerTown.Location = New System.Drawing.Point(111, 96)
        Me.lblCustomerTown.Name = "lblCustomerTown"
        Me.lblCustomerTown.Size = New System.Drawing.Size(278, 16)
        Me.lblCustomerTown.TabIndex = 121
        Me.lblCustomerTown.Text = "Customer Details"
        Me.lblCustomerTown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCustomerAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomerAddress.Location = New System.Drawing.Point(111, 40)
        Me.lblCustomerAddress.Name = "lblCustomerAddress"
        Me.lblCustomerAddress.Size = New System.Drawing.Size(282, 42)
        Me.lblCustomerAddress.TabIndex = 120
        Me.lblCustomerAddress.Text = "Customer Details"
        Me.lblCreditLimitValue.AutoSize = True
        Me.lblCreditLimitValue.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditLimitValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditLimitValue.Location = New System.Drawing.Point(111, 152)
        Me.lblCreditLimitValue.Name = "lblCreditLimitValue"
        Me.lblCreditLimitValue.Size = New System.Drawing.Size(27, 16)
        Me.lblCreditLimitValue.TabIndex = 119
        Me.lblCreditLimitValue.Text = "0.00"
        Me.lblCreditLimitValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCreditLimit.AutoSize = True
        Me.lblCreditLimit.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditLimit.Location = New System.Drawing.Point(14, 152)
        Me.lblCreditLimit.Name = "lblCreditLimit"
        Me.lblCreditLimit.Size = New System.Drawing.Size(64, 16)
        Me.lblCreditLimit.TabIndex = 118
        Me.lblCreditLimit.Text = "Credit Limit"
        Me.lblCreditLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaptionPostCode.AutoSize = True
        Me.lblCaptionPostCode.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionPostCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionPostCode.Location = New System.Drawing.Point(14, 128)
        Me.lblCaptionPostCode.Name = "lblCaptionPostCode"
        Me.lblCaptionPostCode.Size = New System.Drawing.Size(59, 16)
        Me.lblCaptionPostCode.TabIndex = 117
        Me.lblCaptionPostCode.Text = "Post Code"
        Me.lblCaptionPostCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaptionTown.AutoSize = True
        Me.lblCaptionTown.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionTown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionTown.Location = New System.Drawing.Point(14, 96)
        Me.lblCaptionTown.Name = "lblCaptionTown"
        Me.lblCaptionTown.Size = New System.Drawing.Size(33, 16)
        Me.lblCaptionTown.TabIndex = 116
        Me.lblCaptionTown.Text = "Town"
        Me.lblCaptionTown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaptionAddress.AutoSize = True
        Me.lblCaptionAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionAddress.Location = New System.Drawing.Point(14, 56)
        Me.lblCaptionAddress.Name = "lblCaptionAddress"
        Me.lblCaptionAddress.Size = New System.Drawing.Size(47, 16)
        Me.lblCaptionAddress.TabIndex = 115
        Me.lblCaptionAddress.Text = "Address"
        Me.lblCaptionAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaptionCustomerName.AutoSize = True
        Me.lblCaptionCustomerName.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionCustomerName.Location = New System.Drawing.Point(14, 16)
        Me.lblCaptionCustomerName.Name = "lblCaptionCustomerName"
        Me.lblCaptionCustomerName.Size = New System.Drawing.Size(89, 16)
        Me.lblCaptionCustomerName.TabIndex = 114
        Me.lblCaptionCustomerName.Text = "Customer Name"
        Me.lblCaptionCustomerName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCustomerPostCode.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomerPostCode.Location = New System.Drawing.Point(111, 128)
        Me.lblCustomerPostCode.Name = "lblCustomerPostCode"
        Me.lblCustomerPostCode.Size = New System.Drawing.Size(280, 16)
        Me.lblCustomerPostCode.TabIndex = 113
        Me.lblCustomerPostCode.Text = "Customer Details"
        Me.lblCustomerPostCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCustomerName.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomerName.Location = New System.Drawing.Point(111, 16)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(278, 16)
        Me.lblCustomerName.TabIndex = 112
        Me.lblCustomerName.Text = "Customer Details"
        Me.lblCustomerName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.lblPaidAmt)
        Me.GroupBox3.Controls.Add(Me.lblChange)
        Me.GroupBox3.Controls.Add(Me.lblBalance)
        Me.GroupBox3.Location = New System.Drawing.Point(520, 429)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(329, 139)
        Me.GroupBox3.TabIndex = 106
        Me.GroupBox3.TabStop = False
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(48, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 20)
        Me.Label1.TabIndex = 98
        Me.Label1.Text = "Paid Amount"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(48, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 25)
        Me.Label4.TabIndex = 97
        Me.Label4.Text = "Change"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 20)
        Me.Label3.TabIndex = 96
        Me.Label3.Text = "Balance"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPaidAmt.BackColor = System.Drawing.Color.White
        Me.lblPaidAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPaidAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidAmt.Location = New System.Drawing.Point(176, 16)
        Me.lblPaidAmt.Name = "lblPaidAmt"
        Me.lblPaidAmt.Size = New System.Drawing.Size(143, 31)
        Me.lblPaidAmt.TabIndex = 95
        Me.lblPaidAmt.Text = "0.00"
        Me.lblPaidAmt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblChange.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.lblChange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChange.Location = New System.Drawing.Point(176, 96)
        Me.lblChange.Name = "lblChange"
        Me.lblChange.Size = New System.Drawing.Size(143, 31)
        Me.lblChange.TabIndex = 94
        Me.lblChange.Text = "0.00"
        Me.lblChange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBalance.BackColor = System.Drawing.Color.White
        Me.lblBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.Location = New System.Drawing.Point(176, 56)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(143, 31)
        Me.lblBalance.TabIndex = 93
        Me.lblBalance.Text = "0.00"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(147, 205, 230)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblPaymentFor)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(853, 40)
        Me.Panel2.TabIndex = 108
        Me.lblPaymentFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaymentFor.Location = New System.Drawing.Point(6, 5)
        Me.lblPaymentFor.Name = "lblPaymentFor"
        Me.lblPaymentFor.Size = New System.Drawing.Size(326, 25)
        Me.lblPaymentFor.TabIndex = 0
        Me.lblPaymentFor.Text = "Payment Details"
        Me.lblPaymentFor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.grpPreviousPaymentDetails.Controls.Add(Me.lblCredit)
        Me.grpPreviousPaymentDetails.Controls.Add(Me.lblVoucher)
        Me.grpPreviousPaymentDetails.Controls.Add(Me.lblCheque)
        Me.grpPreviousPaymentDetails.Controls.Add(Me.lblCard)
        Me.grpPreviousPaymentDetails.Controls.Add(Me.lblCash)
        Me.grpPreviousPaymentDetails.Controls.Add(Me.Label9)
        Me.grpPreviousPaymentDetails.Controls.Add(Me.Label10)
        Me.grpPreviousPaymentDetails.Controls.Add(Me.Label11)
        Me.grpPreviousPaymentDetails.Controls.Add(Me.Label12)
        Me.grpPreviousPaymentDetails.Controls.Add(Me.Label13)
        Me.grpPreviousPaymentDetails.Location = New System.Drawing.Point(123, 429)
        Me.grpPreviousPaymentDetails.Name = "grpPreviousPaymentDetails"
        Me.grpPreviousPaymentDetails.Size = New System.Drawing.Size(392, 139)
        Me.grpPreviousPaymentDetails.TabIndex = 109
        Me.grpPreviousPaymentDetails.TabStop = False
        Me.grpPreviousPaymentDetails.Text = "Previous Payment Details"
        Me.grpPreviousPaymentDetails.Visible = False
        Me.lblCredit.AutoSize = True
        Me.lblCredit.BackColor = System.Drawing.Color.Transparent
        Me.lblCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCredit.Location = New System.Drawing.Point(136, 120)
        Me.lblCredit.Name = "lblCredit"
        Me.lblCredit.Size = New System.Drawing.Size(27, 16)
        Me.lblCredit.TabIndex = 134
        Me.lblCredit.Text = "0.00"
        Me.lblCredit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVoucher.AutoSize = True
        Me.lblVoucher.BackColor = System.Drawing.Color.Transparent
        Me.lblVoucher.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoucher.Location = New System.Drawing.Point(136, 96)
        Me.lblVoucher.Name = "lblVoucher"
        Me.lblVoucher.Size = New System.Drawing.Size(27, 16)
        Me.lblVoucher.TabIndex = 133
        Me.lblVoucher.Text = "0.00"
        Me.lblVoucher.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCheque.AutoSize = True
        Me.lblCheque.BackColor = System.Drawing.Color.Transparent
        Me.lblCheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheque.Location = New System.Drawing.Point(136, 72)
        Me.lblCheque.Name = "lblCheque"
        Me.lblCheque.Size = New System.Drawing.Size(27, 16)
        Me.lblCheque.TabIndex = 132
        Me.lblCheque.Text = "0.00"
        Me.lblCheque.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCard.AutoSize = True
        Me.lblCard.BackColor = System.Drawing.Color.Transparent
        Me.lblCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCard.Location = New System.Drawing.Point(136, 48)
        Me.lblCard.Name = "lblCard"
        Me.lblCard.Size = New System.Drawing.Size(27, 16)
        Me.lblCard.TabIndex = 131
        Me.lblCard.Text = "0.00"
        Me.lblCard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCash.AutoSize = True
        Me.lblCash.BackColor = System.Drawing.Color.Transparent
        Me.lblCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCash.Location = New System.Drawing.Point(136, 24)
        Me.lblCash.Name = "lblCash"
        Me.lblCash.Size = New System.Drawing.Size(27, 16)
        Me.lblCash.TabIndex = 130
        Me.lblCash.Text = "0.00"
        Me.lblCash.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 16)
        Me.Label9.TabIndex = 129
        Me.Label9.Text = "Card"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 16)
        Me.Label10.TabIndex = 128
        Me.Label10.Text = "Credit Customer"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 16)
        Me.Label11.TabIndex = 127
        Me.Label11.Text = "Voucher"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 16)
        Me.Label12.TabIndex = 126
        Me.Label12.Text = "Cheque"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 16)
        Me.Label13.TabIndex = 125
        Me.Label13.Text = "Cash"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBankTransfer.BackColor = System.Drawing.Color.White
        Me.cmdBankTransfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBankTransfer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBankTransfer.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdBankTransfer.Location = New System.Drawing.Point(8, 426)
        Me.cmdBankTransfer.Name = "cmdBankTransfer"
        Me.cmdBankTransfer.Size = New System.Drawing.Size(106, 58)
        Me.cmdBankTransfer.TabIndex = 110
        Me.cmdBankTransfer.Text = "&Bank Transfer"
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(852, 637)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdBankTransfer)
        Me.Controls.Add(Me.grpPreviousPaymentDetails)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.grpCustomerDetails)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdCreditCustomer)
        Me.Controls.Add(Me.cmdVoucher)
        Me.Controls.Add(Me.cmdCheque)
        Me.Controls.Add(Me.cmdCard)
        Me.Controls.Add(Me.cmdCash)
        Me.Controls.Add(Me.cmdDeleteItem)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.grdPayment)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmPaymentForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.grdPayment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.grpCustomerDetails.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.grpPreviousPaymentDetails.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
