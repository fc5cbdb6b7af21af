' Runs the payment screen for a bill whose total is in gTotalBillAmt. Load fills the amount
' labels, the customer panel and the quick-amount buttons, then applies settings that hide,
' disable or restyle controls. Card, Cheque, Bank Transfer and Credit Customer share
' cmdCard_Click, which records the type in ClickedType, may prefill txtNumPad with the balance,
' and passes control to cmdOK_Click or, for Card with chip and pin active, to a gateway routine.
' Load must run first, because it sets SalesPrinter and TillId1, which the card routines use for
' the receipt printer and the transaction number.
Imports System.Drawing.Printing
Imports ADODB
Imports System.Data.SqlClient
Imports System.IO
Imports System.Math

Partial Public Class frmPaymentForm_1
    Inherits System.Windows.Forms.Form

    Private Sub frmPaymentForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error ends the rest of the setup and is shown, so later steps may not run.
        Try
            Dim DT As DataTable
            ' Starts each opening of the form with no payment details left over from an earlier
            ' payment.
            gPaymentDetails = ""
            ' Cuts the grid back to a single row, dropping payment lines from any earlier use.
            grdPayment.Rows.Count = 1

            ' With the cash register option off, pad entries are read as plain amounts; the card
            ' routines below divide by 100 only when PaymentValasCashRegister is True.
            If DisableCashRegister Then PaymentValasCashRegister = False

            lblTotalAmount.Text = Format(gTotalBillAmt, "0.00")

            ' GetCustomerDetails clears the customer panel first and fills it only when an account
            ' number is set.
            Call GetCustomerDetails(gCustomerAccNo)
            ' For every caller except Deposit, ControlsDisplay also sets lblBalanceToPay.
            ' cmdExactValue reads that label further down, so this call must come first.
            Call ControlsDisplay(gPaymentCalledFrom)

            ' Card's colours are saved here, before any restyling below, so they are the designer
            ' values.
            DefaultBackColor1 = cmdCard.BackColor
            DefaultForeColor1 = cmdCard.ForeColor

            cmdNearestValue.BackColor = Color.Red
            cmdNearestValue.ForeColor = Color.White
            ' Ceiling rounds up to the next whole unit: a total of 12.30 shows 13, and 12.00 stays
            ' 12.
            cmdNearestValue.Text = Ceiling(gTotalBillAmt)
            ' Uses the total's default text form, unlike lblTotalAmount, which is formatted to two
            ' decimals.
            cmdExactAmount.Text = gTotalBillAmt

            cmdDeleteItem.ForeColor = System.Drawing.Color.FromArgb(61, 117, 177)
            cmdCash.ForeColor = System.Drawing.Color.FromArgb(61, 117, 177)
            cmdCard.ForeColor = System.Drawing.Color.FromArgb(61, 117, 177)
            cmdCheque.ForeColor = System.Drawing.Color.FromArgb(61, 117, 177)
            cmdCreditCustomer.ForeColor = System.Drawing.Color.FromArgb(61, 117, 177)
            cmdBankTransfer.ForeColor = System.Drawing.Color.FromArgb(61, 117, 177)
            cmdVoucher.ForeColor = System.Drawing.Color.FromArgb(61, 117, 177)

            cmdExactAmount.BackColor = Color.Green
            cmdExactAmount.ForeColor = Color.White

            ' At other resolutions the form is rescaled and the button images are dropped, with
            ' white text so the captions stay readable.
            If ScreenResolution <> 1 Then
                Dim R As New Resolution.SResolution
                R.ScreenResoultion(Me, 600, 412, 0.7)
                Call HideButtonImages()
                cmdDeleteItem.BackgroundImage = Nothing
                cmdDeleteItem.ForeColor = Color.White
            End If
            'MULTILANGUAGE CODE BEGIN

            Try
                ' Any error in this step is swallowed by the inner Try, so the rest of Load still
                ' runs.
                If SHOWMULTILANGUAGECTRLS = "Yes" Then
                    Dim DR() As DataRow
                    DR = DTMULTLANGCTRLS.Select("ScreenName='Payment Form'")
                    If DR.Length > 0 Then
                        AddMultiLang_Form(Me, DR)
                    End If
                End If
            Catch
            End Try

            'END MULTILANGUAGE CODE

            cmdExactValue.BackColor = Color.FromArgb(192, 255, 192)
            cmdExactValue.ForeColor = Color.DarkCyan
            ' For a Deposit call ControlsDisplay does not set this label, so the button shows
            ' whatever the label already held.
            cmdExactValue.Text = getDecimalValue(lblBalanceToPay.Text)

            ' In multi-currency mode the quick-cash captions come from settings, falling back to
            ' 5, 10, 20 and 50 when a setting is empty.
            If IsMultiCurrency = True Then
                Call HideButtonImages()

                If gcmdpound5 <> "" Then
                    cmdpound5.Text = gcmdpound5
                Else
                    cmdpound5.Text = "5"
                End If
                If gcmdpound10 <> "" Then
                    cmd10.Text = gcmdpound10
                Else
                    cmd10.Text = "10"
                End If
                If gcmdpound20 <> "" Then
                    cmd20.Text = gcmdpound20
                Else
                    cmd20.Text = "20"
                End If
                If gcmdpound50 <> "" Then
                    cmd50.Text = gcmdpound50
                Else
                    cmd50.Text = "50"
                End If

                cmdCash.TextAlign = ContentAlignment.MiddleCenter
                cmdCard.TextAlign = ContentAlignment.MiddleCenter
                cmdVoucher.TextAlign = ContentAlignment.MiddleCenter
                cmdBankTransfer.TextAlign = ContentAlignment.MiddleCenter
                cmdCheque.TextAlign = ContentAlignment.MiddleCenter
                cmdCreditCustomer.TextAlign = ContentAlignment.MiddleCenter
            End If

            ' Bolds the amount displays at size 8, and the balance to pay at size 12.
            If AfricanCurrency = "Yes" Then
                Call ChangeControlfont(cmdExactValue, 8, True)
                Call ChangeControlfont(cmdNearestValue, 8, True)
                Call ChangeControlfont(lblBalance, 8, True)
                Call ChangeControlfont(lblChange, 8, True)
                Call ChangeControlfont(lblPaidAmt, 8, True)
                Call ChangeControlfont(lblBalanceToPay, 12, True)

            End If


            If HasMultiCurrency_CashPayment = "Yes" Then
                cmdMultiCurrency.Visible = True
            Else
                cmdMultiCurrency.Visible = False
            End If

            ' Looks up the till by Appinfo(4). Its Sales printer becomes SalesPrinter, which the
            ' card routines copy to PrintReceiptTo, and its TillId prefixes card transaction
            ' numbers. With no row, both keep their earlier values and only a message is shown.
            DT = LoadDataTable("Select Sales,IsNull(TillId,0) as TillId from TillSettings where TillNo='" & FixQuotes(Appinfo(4)) & "'")
            If DT.Rows.Count > 0 Then
                SalesPrinter = DT.Rows(0)("Sales")
                TillId1 = DT.Rows(0)("TillId")
            Else
                MsgBox("Please set the sales printer", MsgBoxStyle.Information, AppTitle)
            End If
            DT.Dispose()
            ' The manual cashback display appears only for sales payments.
            If HASMANUALCASHBACK = "Y" And gPaymentCalledFrom = "Sales Payment" Then
                lblCASHbackcaption.Visible = True
                lblcashBackValue1.Visible = True
            End If

            ' When a quick screen has already picked a denomination, its value goes on the pad and
            ' the matching handler runs at once, so a payment can go through during Load itself.
            If ClickedDenominationType <> "" Then
                txtNumPad.Text = QuickScreenEnteredVal
                If ClickedDenominationType = "Cash" Then
                    cmdCash_Click(Me, e)
                End If
                If ClickedDenominationType = "Card" Then
                    cmdCard_Click(cmdCard, e)
                End If
            End If
            txtNumPad.Focus()
            txtNumPad.Select()

            Dim SQ As Int16

            ' Starts at six and drops by one for each payment type turned off below.
            SQ = 6
            If DisableCheque = "Yes" Then
                cmdCheque.Enabled = False
                ' A transparent fore colour hides the caption as well as disabling the button.
                cmdCheque.ForeColor = Color.Transparent
                SQ = SQ - 1
            End If
            If DisableAccount = "Yes" Then
                cmdCreditCustomer.Enabled = False
                cmdCreditCustomer.ForeColor = Color.Transparent
                SQ = SQ - 1
            End If
            If DisableBankTransfer = "Yes" Then
                cmdBankTransfer.Enabled = False
                cmdBankTransfer.ForeColor = Color.Transparent
                SQ = SQ - 1
            End If

            ' The form takes half the main screen's width and its full height.
            Me.Width = CInt(NewMainScreen.Width / 2)
            Me.Height = NewMainScreen.Height

            NetResize1.Refresh()

            SetFormColors(Me)

        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the background images from the payment-type buttons and turns their text white. Load
    ''' calls this for non-standard resolutions and for multi-currency mode, which overrides the
    ''' blue fore colours set earlier in Load.
    ''' </summary>
    Private Sub HideButtonImages()
        cmdCash.BackgroundImage = Nothing
        cmdCard.BackgroundImage = Nothing
        cmdCheque.BackgroundImage = Nothing
        cmdCreditCustomer.BackgroundImage = Nothing
        cmdBankTransfer.BackgroundImage = Nothing
        cmdVoucher.BackgroundImage = Nothing
        'MULTILANGUAGE CODE BEGIN
        If SHOWMULTILANGUAGECTRLS = "Yes" Then
            cmdDeleteItem.BackgroundImage = Nothing
            cmdClose.BackgroundImage = Nothing
            cmdDeleteItem.ForeColor = Color.White
        End If
        'END MULTILANGUAGE CODE
        cmdCash.ForeColor = Color.White
        cmdCard.ForeColor = Color.White
        cmdCheque.ForeColor = Color.White
        cmdCreditCustomer.ForeColor = Color.White
        cmdBankTransfer.ForeColor = Color.White
        cmdVoucher.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Deposit hides the gratuity labels and bars account credit. Every other caller hides the
    ''' deposit labels and sets the balance to pay to the full total before UpdateTotals. Customer
    ''' Payments and Refund then hide more; a Refund call ends with the deposit and gratuity labels
    ''' both hidden and the balance seeded.
    ''' </summary>
    Private Sub ControlsDisplay(ByVal CalledForm As String)
        'Handle labels
        If CalledForm = "Deposit" Then
            lblGratuity.Visible = False
            lblGratuity_Caption.Visible = False
            cmdCreditCustomer.Enabled = False
        Else
            lblDeposit.Visible = False
            lblDeposit_Caption.Visible = False

            lblBalanceToPay.Text = Format(gTotalBillAmt, "0.00")
            Call UpdateTotals()
        End If
        If CalledForm = "Customer Payments" Then
            cmdCreditCustomer.Enabled = False
            lblGratuity.Visible = False
            lblGratuity_Caption.Visible = False
            lblDeposit.Visible = False
            lblDeposit_Caption.Visible = False
        End If
        If CalledForm = "Refund" Then
            lblGratuity.Visible = False
            lblGratuity_Caption.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the customer panel using gCustomer_DetailsQuery filtered by account number. With
    ''' HasResilience set, it reads from the database in HODBSETTINGS instead of the default one. An
    ''' unknown account leaves the panel as ClearCustomerDetails left it.
    ''' </summary>
    Private Sub GetCustomerDetails(ByVal CustomerAccNo As String)
        Dim DT As DataTable
        Call ClearCustomerDetails()
        If CustomerAccNo = "" Then
            Exit Sub
        End If
        Dim RS As New Recordset
        Dim SQLStr As String

        SQLStr = gCustomer_DetailsQuery & " where Customer_AcNo='" & FixQuotes(CustomerAccNo) & "'"
        If HasResilience Then
            DT = LoadDataTable_otherdb(SQLStr, HODBSETTINGS)
        Else
            DT = LoadDataTable(SQLStr)
        End If
        If DT.Rows.Count > 0 Then
            lblCustomerName.Text = getStringValue(DT.Rows(0)("CompanyName"), True)
            lblCustomerAddress.Text = getStringValue(DT.Rows(0)("Customer_Address"), True) & vbLf & getStringValue(DT.Rows(0)("Customer_AddressLine2"), True)
            lblCustomerTown.Text = getStringValue(DT.Rows(0)("Customer_Town"), True)
            lblCustomerPostCode.Text = getStringValue(DT.Rows(0)("Customer_PostCode"), True)

            lblCreditLimitValue.Text = FormatNumber(getDecimalValue(DT.Rows(0)("Credit_Limit")), 2)
            ' Available credit is the limit minus (sales due + services due − refunds). A limit of
            ' 500 with 200 sales, 50 services and 30 refunded gives 500 − 220 = 280.
            lblCreditAvailable.Text = FormatNumber((getDecimalValue(DT.Rows(0)("Credit_Limit")) - (getDecimalValue(DT.Rows(0)("SalesDueAmount")) + getDecimalValue(DT.Rows(0)("ServicesDueAmount")) - getDecimalValue(DT.Rows(0)("RefundAmt")))), 2)
            ' When this flag is set, both credit figures are shown as 0.
            If GetBooleanValue(DT.Rows(0)("DoNotDisplayOnReceipt")) Then
                lblCreditLimitValue.Text = 0
                lblCreditAvailable.Text = 0
            End If
        End If
        DT.Dispose()
    End Sub

    Private Sub ClearCustomerDetails()
        lblCustomerName.Text = ""
        lblCustomerAddress.Text = ""
        lblCustomerTown.Text = ""
        lblCustomerPostCode.Text = ""

        lblCreditLimitValue.Text = "0.00"
        lblCreditAvailable.Text = "0.00"

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub


    Private Sub SetDefaultColors()
    End Sub


    ''' <summary>
    ''' Removes the output and receipt files of an earlier card transaction before the next one
    ''' starts. cmdCard_Click calls it just before cmdCardTransaction_Click, and any error here is
    ''' ignored.
    ''' </summary>
    Private Sub DeleteYesPayFiles()
        Try
            If File.Exists("C:\YESEFT\FILE\OutPut.txt") Then Kill("C:\YESEFT\FILE\OutPut.txt")
            If File.Exists("C:\YESEFT\MainReceipt.txt") Then Kill("C:\YESEFT\MainReceipt.txt")
            If File.Exists("C:\YESEFT\CustomerReceipt.txt") Then Kill("C:\YESEFT\CustomerReceipt.txt")


            File.Delete("C:\YESEFT\FILE\OutPut.txt")
            File.Delete("C:\YESEFT\MainReceipt.txt")
            File.Delete("C:\YESEFT\CustomerReceipt.txt")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Takes a card payment through a terminal dialog. The amount is checked against the balance,
    ''' the operator picks Customer Present or Not Present, and the dialog is filled and shown. On
    ''' an authorisation code the payment is completed through cmdOK_Click.
    ''' </summary>
    Private Sub INVOKECOMMIDEAPAYMENTSCREEN()
        Dim CCCNPCP, CCCNPCPvalue, CCTType, CCTTypeValue, ua As String
        Dim TillNo As String
        Dim MaxID, CCTransNo As String
        Dim Res As Boolean
        Dim CCToPayAmt As Decimal

        ' Cashback is reset first, so a cancelled or failed attempt leaves it at zero.
        gCashBackValue = 0
        PrintReceiptTo = SalesPrinter

        ' An empty or zero pad ends the routine before any prompt.
        If getDecimalValue(txtNumPad.Text) = 0 Then Exit Sub
        If PaymentValasCashRegister = True Then
            ' In cash register mode the pad holds minor units: "1250" becomes 12.50.
            CCToPayAmt = CDec(FormatNumber(CDbl(txtNumPad.Text) / 100, 2))
        Else
            CCToPayAmt = CDec(txtNumPad.Text)
        End If

        ' An amount above the balance is rejected and the pad is cleared; 15.00 against a balance
        ' of 12.50 is refused.
        If CCToPayAmt > CDec(lblBalanceToPay.Text) Then
            MsgBox("Amount to pay cannot be greater than Balance to pay", MsgBoxStyle.Information, AppTitle)
            txtNumPad.Text = ""
            Exit Sub
        End If
        Dim frmdialog As New frmdialogForm
        frmdialog.ReduceFontSize = True
        frmdialog.setButtonColors = True
        frmdialog.DIALOGINPUTS("Please select Card Transaction Type?", True, "Customer Present", True, "Customer Not Present", True)
        frmdialog.ShowDialog()

        ' Cancelling ends the routine before a transaction number is taken.
        If UCase(frmdialog.ReturnedString) = "CANCEL" Then Exit Sub

        If frmdialog.ReturnedString = "Customer Present" Then
            CCCNPCPvalue = "Customer Present"
            CCCNPCP = "0000"
        ElseIf frmdialog.ReturnedString = "Customer Not Present" Then
            CCCNPCPvalue = "Customer Not Present"
            CCCNPCP = "0008"
        End If

        Dim RS As New Recordset

        ' The transaction number is TillId1 followed by what GetMaxID returns for
        ' CreditCard_Details; till 3 with "1045" gives "31045".
        CCTransNo = CStr(TillId1) & GetMaxID("CreditCard_Details")

        Dim SentC As New obsatia_commideachippin
        SentC.CCTransID1 = CCTransNo
        SentC.AccountID1 = CommideaAccountID
        SentC.TerminalIP1 = TerminalIP
        SentC.CCCNPCPvalue = CCCNPCPvalue
        SentC.CCCNPCP = CCCNPCP

        ' A Refund caller or a negative amount makes this a refund. The amount is then sent as
        ' positive, so −8.00 goes as a refund of 8.00.
        If gPaymentCalledFrom = "Refund" Or CCToPayAmt < 0 Then
            SentC.CCTType = "02"
            SentC.CCTTypeValue = "Refund"
        Else
            SentC.CCTType = "01"
            SentC.CCTTypeValue = "Sale"
        End If
        If CCToPayAmt < 0 Then
            CCToPayAmt = Abs(CCToPayAmt)
        End If

        SentC.CCToPayAmt = CCToPayAmt
        SentC.CCGratuityAmt = CStr(0)
        SentC.CCIsvx510 = ISVX510
        SentC.ShowDialog()
        ' Any non-empty auth code counts as approval here. The routine below also requires a
        ' "Success" status.
        If Len(SentC.opauthcode) > 0 Then
            ' This code is handled apart: the operator is told to check the merchant copy, and
            ' cmdOK_Click is not called.
            If SentC.opauthcode = "9999-8888" Then
                DialogScreen("Unexpected error occurred during Card Transaction,please check the Merchant copy for Auth. Code and process the Transaction accordingly")
                Exit Sub
            End If

            If SentC.opcashbackamt > 0 Then
                gCashBackValue = SentC.opcashbackamt
            End If
            ' The auth code is left in VoucherReason for cmdOK_Click, which completes the payment.
            VoucherReason = SentC.opauthcode
            cmdOK_Click(Me, Nothing)
        Else
            PlaySound_Error()
            ' A failure is logged with the time, auth code and status before the message appears.
            Write_ChipandPin_Log(Date.Now.ToString & "/" & SentC.opauthcode & " - " & SentC.opstatus, "INVOKECOMMIDEAPAYMENTSCREEN")
            DialogScreen("Payment Unsuccessful")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Serves the Card, Cheque, Bank Transfer and Credit Customer buttons (and Voucher, once its
    ''' number is taken); the quick screen's Card reaches it through the call in Load. The local
    ''' cmdCard hides the form field of the same name, so only the sender is recoloured.
    ''' </summary>
    Private Sub cmdCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreditCustomer.Click, cmdCard.Click, cmdCheque.Click, cmdBankTransfer.Click

        Dim cmdCard As Button
        ' Runs before the sender is turned red.
        SetDefaultColors()

        cmdCard = CType(sender, Button)
        cmdCard.BackColor = Color.Red

        ' With multi-language controls on, the type name comes from Tag rather than from the
        ' caption. Mnemonic "&" marks are stripped in both cases.
        If SHOWMULTILANGUAGECTRLS = "Yes" Then
            ClickedType = Replace(cmdCard.Tag, "&", "")
        Else
            ClickedType = Replace(cmdCard.Text, "&", "")
        End If

        ' Prefills an empty pad with the full balance. A balance of 12.50 gives "12.50", or "1250"
        ' in cash register mode.
        If ProcessPaymentonPaymentTypeClick = "Y" Then
            If txtNumPad.Text = "" Then
                If Not PaymentValasCashRegister Then
                    txtNumPad.Text = FormatNumber(getDecimalValue(lblBalanceToPay.Text), 2, , , TriState.False)
                Else
                    txtNumPad.Text = FormatNumber(getDecimalValue(lblBalanceToPay.Text) * 100, 0, , , TriState.False)
                End If
            End If
        End If

        ' Every type other than Card goes straight to cmdOK_Click.
        If UCase(ClickedType) <> UCase("Card") Then
            Call cmdOK_Click(Me, e)
        End If

        ' The gateway is matched by name, ignoring case. An unrecognised name does nothing.
        If UCase(ClickedType) = UCase("Card") And ChipandPinActivated Then
            If UCase(PaymentGateway) = "YESPAY" Then

                Call DeleteYesPayFiles()
                Call cmdCardTransaction_Click(Me, e)

            ElseIf UCase(PaymentGateway) = "COMMIDEA" Then
                Call INVOKECOMMIDEAPAYMENTSCREEN()
            ElseIf UCase(PaymentGateway) = "SENTINEL" Then
                Call INVOKESENTINELPAYMENTSCREEN()
            ElseIf UCase(PaymentGateway) = "BARCLAYS" Then
                Call INVOKEBARCLAYSPAYMENTSCREEN()
            End If
        End If
        ' Without chip and pin, a non-zero card amount is recorded directly through cmdOK_Click.
        If UCase(ClickedType) = UCase("Card") And ChipandPinActivated = False Then

            If getDecimalValue(txtNumPad.Text) = 0 Then Exit Sub

            Call cmdOK_Click(Me, e)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps as INVOKECOMMIDEAPAYMENTSCREEN with obsatia_sentinelchippin. It sends
    ''' a different code for Customer Not Present and treats the payment as approved only when the
    ''' status is also "Success".
    ''' </summary>
    Private Sub INVOKESENTINELPAYMENTSCREEN()
        Dim CCCNPCP, CCCNPCPvalue, CCTType, CCTTypeValue, ua As String
        Dim TillNo As String
        Dim MaxID, CCTransNo As String
        Dim Res As Boolean
        Dim CCToPayAmt As Decimal

        gCashBackValue = 0
        PrintReceiptTo = SalesPrinter

        If getDecimalValue(txtNumPad.Text) = 0 Then Exit Sub
        If PaymentValasCashRegister = True Then
            CCToPayAmt = CDec(FormatNumber(CDbl(txtNumPad.Text) / 100, 2))
        Else
            CCToPayAmt = CDec(txtNumPad.Text)
        End If

        If CCToPayAmt > CDec(lblBalanceToPay.Text) Then
            MsgBox("Amount to pay cannot be greater than Balance to pay", MsgBoxStyle.Information, AppTitle)
            txtNumPad.Text = ""
            Exit Sub
        End If
        Dim frmdialog As New frmdialogForm
        frmdialog.ReduceFontSize = True
        frmdialog.setButtonColors = True

        frmdialog.DIALOGINPUTS("Please select Card Transaction Type?", True, "Customer Present", True, "Customer Not Present", True)
        frmdialog.ShowDialog()

        If UCase(frmdialog.ReturnedString) = "CANCEL" Then Exit Sub

        If frmdialog.ReturnedString = "Customer Present" Then
            CCCNPCPvalue = "Customer Present"
            CCCNPCP = "0000"
        ElseIf frmdialog.ReturnedString = "Customer Not Present" Then
            CCCNPCPvalue = "Customer Not Present"
            ' This code differs from the one the routine above sends for the same choice.
            CCCNPCP = "1000"
        End If

        Dim RS As New Recordset

        CCTransNo = CStr(TillId1) & GetMaxID("CreditCard_Details")

        Dim SentC As New obsatia_sentinelchippin
        SentC.CCTransID1 = CCTransNo
        SentC.AccountID1 = CommideaAccountID
        SentC.TerminalIP1 = TerminalIP
        SentC.CCCNPCPvalue = CCCNPCPvalue
        SentC.CCCNPCP = CCCNPCP


        If gPaymentCalledFrom = "Refund" Or CCToPayAmt < 0 Then
            SentC.CCTType = "02"
            SentC.CCTTypeValue = "Refund"
        Else
            SentC.CCTType = "01"
            SentC.CCTTypeValue = "Sale"
        End If

        If CCToPayAmt < 0 Then
            CCToPayAmt = Abs(CCToPayAmt)
        End If
        SentC.CCToPayAmt = CCToPayAmt
        SentC.CCGratuityAmt = CStr(0)


        SentC.CCIsvx510 = ISVX510
        SentC.ShowDialog()
        ' Both a non-empty auth code and a "Success" status are needed. Anything else is logged
        ' and reported as unsuccessful.
        If Len(SentC.opauthcode) > 0 And SentC.opstatus = "Success" Then
            If SentC.opauthcode = "9999-8888" Then
                DialogScreen("Unexpected error occurred during Card Transaction,please check the Merchant copy for Auth. Code and process the Transaction accordingly")
                Exit Sub
            End If
            If SentC.opcashbackamt > 0 Then
                gCashBackValue = SentC.opcashbackamt
            End If
            VoucherReason = SentC.opauthcode
            cmdOK_Click(Me, Nothing)
        Else
            PlaySound_Error()
            Write_ChipandPin_Log(Date.Now.ToString & "/" & SentC.opauthcode & " - " & SentC.opstatus, "INVOKESENTINELPAYMENTSCREEN")
            DialogScreen("Payment Unsuccessful")
            Exit Sub
        End If


    End Sub

End Class
