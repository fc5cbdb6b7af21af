Imports System.Math

Partial Public Class frmPaymentForm_1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The keypad value as an amount: with the cash register on (PaymentValasCashRegister) the pad
    ''' holds minor units, so "1250" is 12.50.
    ''' </summary>
    Private Function EnteredAmount() As Decimal
        If PaymentValasCashRegister = True Then
            Return CDec(FormatNumber(getDecimalValue(txtNumPad.Text) / 100, 2))
        Else
            Return getDecimalValue(txtNumPad.Text)
        End If
    End Function

    ''' <summary>
    ''' Puts an amount into the keypad in the unit EnteredAmount reads it back in.
    ''' </summary>
    Private Sub SetPadAmount(ByVal Amount As Decimal)
        If PaymentValasCashRegister = True Then
            txtNumPad.Text = FormatNumber(Amount * 100, 0, , , TriState.False)
        Else
            txtNumPad.Text = FormatNumber(Amount, 2, , , TriState.False)
        End If
    End Sub

    ''' <summary>
    ''' Adds the keyed amount as a row of the clicked payment type, with VoucherReason (auth code,
    ''' voucher number) as its details. Only cash may exceed the balance, the excess being change.
    ''' A covered balance completes the payment.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim PayAmt As Decimal
        Dim RowCtr, PrevRow As Integer

        If ClickedType = "" Then ClickedType = "Cash"
        PayAmt = EnteredAmount()
        If PayAmt = 0 Then Exit Sub

        If UCase(ClickedType) <> "CASH" And PayAmt > CDec(lblBalance.Text) And gPaymentCalledFrom <> "Refund" Then
            MsgBox("Amount to pay cannot be greater than Balance to pay", MsgBoxStyle.Information, AppTitle)
            txtNumPad.Text = ""
            Exit Sub
        End If

        ' One row per payment type and details; a repeat adds to that row's amount.
        For RowCtr = 1 To grdPayment.Rows.Count - 1
            If grdPayment.Item(RowCtr, 2) = ClickedType And getStringValue(grdPayment.Item(RowCtr, 3), True) = getStringValue(VoucherReason, True) Then
                PrevRow = RowCtr
                Exit For
            End If
        Next
        If PrevRow = 0 Then
            grdPayment.Rows.Add()
            PrevRow = grdPayment.Rows.Count - 1
            grdPayment.Item(PrevRow, 2) = ClickedType
            grdPayment.Item(PrevRow, 3) = getStringValue(VoucherReason, True)
            grdPayment.Item(PrevRow, 4) = Format(PayAmt, "0.00")
            grdPayment.Item(PrevRow, 5) = ""
            grdPayment.Item(PrevRow, 6) = "0"
            grdPayment.Item(PrevRow, 7) = "0"
        Else
            grdPayment.Item(PrevRow, 4) = Format(getDecimalValue(grdPayment.Item(PrevRow, 4)) + PayAmt, "0.00")
        End If
        For RowCtr = 1 To grdPayment.Rows.Count - 1
            grdPayment.Item(RowCtr, 1) = RowCtr
        Next

        VoucherReason = ""
        txtNumPad.Text = ""
        Call UpdateTotals()

        If CDec(lblBalance.Text) = 0 Then
            Call cmdDone_Click(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Paid, balance and change from the payment rows; balance and change exclude each other. A refund (a
    ''' negative amount to pay) keeps a negative balance until it is paid back.
    ''' </summary>
    Private Sub UpdateTotals()
        Dim X As Integer
        Dim TotalPaidAmt As Decimal

        lblPaidAmt.Text = "0.00"
        lblBalance.Text = "0.00"
        lblChange.Text = "0.00"

        For X = 1 To grdPayment.Rows.Count - 1
            TotalPaidAmt = TotalPaidAmt + getDecimalValue(grdPayment.Item(X, 4))
        Next
        lblPaidAmt.Text = Format(TotalPaidAmt, "0.00")

        If getDecimalValue(lblBalanceToPay.Text) >= TotalPaidAmt Or getDecimalValue(lblBalanceToPay.Text) < 0 Then
            lblBalance.Text = Format(getDecimalValue(lblBalanceToPay.Text) - TotalPaidAmt, "0.00")
        Else
            lblChange.Text = Format(TotalPaidAmt - getDecimalValue(lblBalanceToPay.Text), "0.00")
        End If
        cmdExactValue.Text = lblBalance.Text
    End Sub

    Private Sub cmdCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCash.Click
        ClickedType = "Cash"
        VoucherReason = ""
        If txtNumPad.Text = "" Then
            If FireExactValue_OnCash = "Yes" Or ProcessPaymentonPaymentTypeClick = "Y" Then
                SetPadAmount(getDecimalValue(lblBalance.Text))
            Else
                Exit Sub
            End If
        End If
        If ASKCONFIRMATIONATCASH = "Yes" Then
            Dim frmdialog As New frmdialogForm
            frmdialog.DIALOGINPUTS("Accept " & Format(EnteredAmount(), "0.00") & " in Cash?", True, "Yes", True, "No")
            frmdialog.ShowDialog()
            If frmdialog.ReturnedString <> "Yes" Then Exit Sub
        End If
        Call cmdOK_Click(sender, e)
    End Sub

    ''' <summary>
    ''' A voucher or gift card pays up to its balance; its number becomes the row's details, which
    ''' the sale posts to the gift card as a redemption.
    ''' </summary>
    Private Sub cmdVoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVoucher.Click
        Dim frmAlpha As New frmAlphaNumericPad
        Dim DT As DataTable
        Dim VoucherBalance As Decimal

        frmAlpha.CallingForm = "Voucher Number"
        frmAlpha.ShowDialog()
        If Trim(frmAlpha.gEnteredText) = "" Then Exit Sub

        If HASGIFTCARDS = "Yes" Then
            DT = GetgiftcardInfo(Trim(frmAlpha.gEnteredText), True)
            If DT Is Nothing OrElse DT.Rows.Count = 0 Then
                DialogScreen("Invalid Voucher")
                Exit Sub
            End If
            VoucherBalance = getDecimalValue(DT.Rows(0)("Balance"))
            If VoucherBalance <= 0 Then
                DialogScreen("Voucher has no balance")
                Exit Sub
            End If
            If txtNumPad.Text = "" Or EnteredAmount() > VoucherBalance Then
                SetPadAmount(Min(VoucherBalance, getDecimalValue(lblBalance.Text)))
            End If
        End If

        VoucherReason = Trim(frmAlpha.gEnteredText)
        Call cmdCard_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Cash in another currency: the rate comes from ExchangeRates and the keyed amount is in that
    ''' currency; the row carries the currency, rate and foreign amount, and its amount in pounds.
    ''' </summary>
    Private Sub cmdMultiCurrency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMultiCurrency.Click
        Dim DT As DataTable
        Dim frmAlpha As New frmAlphaNumericPad
        Dim Rate, ForeignAmt, PayAmt As Decimal

        If getDecimalValue(txtNumPad.Text) = 0 Then Exit Sub
        ForeignAmt = EnteredAmount()

        frmAlpha.CallingForm = "Currency"
        frmAlpha.ShowDialog()
        If Trim(frmAlpha.gEnteredText) = "" Then Exit Sub

        DT = LoadDataTable("Select ExchangeRate from ExchangeRates where CurrencyDisplay='" & FixQuotes(Trim(frmAlpha.gEnteredText)) & "'")
        If DT.Rows.Count = 0 Then
            DialogScreen("Currency not found")
            Exit Sub
        End If
        Rate = getDecimalValue(DT.Rows(0)("ExchangeRate"))
        DT.Dispose()
        If Rate <= 0 Then Exit Sub

        PayAmt = Round(ForeignAmt / Rate, 2)
        grdPayment.Rows.Add()
        grdPayment.Item(grdPayment.Rows.Count - 1, 1) = grdPayment.Rows.Count - 1
        grdPayment.Item(grdPayment.Rows.Count - 1, 2) = "Cash"
        grdPayment.Item(grdPayment.Rows.Count - 1, 3) = ""
        grdPayment.Item(grdPayment.Rows.Count - 1, 4) = Format(PayAmt, "0.00")
        grdPayment.Item(grdPayment.Rows.Count - 1, 5) = Trim(frmAlpha.gEnteredText)
        grdPayment.Item(grdPayment.Rows.Count - 1, 6) = Rate
        grdPayment.Item(grdPayment.Rows.Count - 1, 7) = Format(ForeignAmt, "0.00")
        txtNumPad.Text = ""
        Call UpdateTotals()
        If CDec(lblBalance.Text) <= 0 Then Call cmdDone_Click(Me, e)
    End Sub

    Private Sub cmd0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd0.Click, cmd1.Click, cmd2.Click, cmd3.Click, cmd4.Click, cmd5.Click, cmd6.Click, cmd7.Click, cmd8.Click, cmd9.Click, cmd00.Click
        txtNumPad.Text = txtNumPad.Text & CType(sender, Button).Text
        txtNumPad.Focus()
        txtNumPad.SelectionStart = Len(txtNumPad.Text)
    End Sub

    Private Sub cmddot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddot.Click
        If InStr(txtNumPad.Text, ".") = 0 Then txtNumPad.Text = txtNumPad.Text & "."
        txtNumPad.Focus()
        txtNumPad.SelectionStart = Len(txtNumPad.Text)
    End Sub

    Private Sub cmdclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclear.Click
        txtNumPad.Text = ""
        txtNumPad.Focus()
    End Sub

    Private Sub cmdBkp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBkp.Click
        If Len(txtNumPad.Text) > 0 Then txtNumPad.Text = Mid(txtNumPad.Text, 1, Len(txtNumPad.Text) - 1)
        txtNumPad.Focus()
        txtNumPad.SelectionStart = Len(txtNumPad.Text)
    End Sub

    ''' <summary>
    ''' A note button pays its value in cash (the caption, as set from the note settings).
    ''' </summary>
    Private Sub cmdpound5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdpound5.Click, cmd10.Click, cmd20.Click, cmd50.Click
        SetPadAmount(getDecimalValue(Replace(CType(sender, Button).Text, ChrW(163), "")))
        Call cmdCash_Click(sender, e)
    End Sub

    Private Sub cmdExactAmount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExactAmount.Click, cmdExactValue.Click
        SetPadAmount(getDecimalValue(lblBalance.Text))
        Call cmdCash_Click(sender, e)
    End Sub

    Private Sub cmdNearestValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNearestValue.Click
        SetPadAmount(Ceiling(getDecimalValue(lblBalance.Text)))
        Call cmdCash_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Manual cashback: the amount is added to what the customer pays and given back in cash.
    ''' </summary>
    Private Sub lblcashBackValue1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblcashBackValue1.Click, lblCASHbackcaption.Click
        Dim frmNumPadObj As New frmNumPad
        frmNumPadObj.CallingForm = "Cash Back"
        frmNumPadObj.DisplayDiscountType = False
        frmNumPadObj.SalesUnitPrice = getDecimalValue(lblcashBackValue1.Text)
        frmNumPadObj.ShowDialog()
        If frmNumPadObj.ClickedClose = True Then Exit Sub

        gCashBackValue = frmNumPadObj.EnteredDiscount
        lblcashBackValue1.Text = Format(gCashBackValue, "0.00")
        lblBalanceToPay.Text = Format(gTotalBillAmt + gCashBackValue, "0.00")
        Call UpdateTotals()
    End Sub

    Private Sub cmdDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteItem.Click
        Dim ColCtr As Integer
        If grdPayment.Row > 0 Then grdPayment.RemoveItem(grdPayment.Row)
        For ColCtr = 1 To grdPayment.Rows.Count - 1
            grdPayment.Item(ColCtr, 1) = ColCtr
        Next
        Call UpdateTotals()
    End Sub

    ''' <summary>
    ''' Completes the payment once the balance is covered: the rows become gPaymentDetails (columns
    ''' 2 to 7 joined by "¬¬¬```", rows by "~~~```"), which the sales screen records.
    ''' </summary>
    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        Dim intCounter, intCounter1 As Integer
        Dim myValue As String

        If grdPayment.Rows.Count = 1 Or CDec(lblBalance.Text) <> 0 Then
            DialogScreen("Please take the Balance Amount")
            Exit Sub
        End If

        For intCounter = 1 To grdPayment.Rows.Count - 1
            If gPaymentCalledFrom <> "Refund" And grdPayment.Item(intCounter, 2) = "Credit Customer" Then
                If getDecimalValue(lblCreditAvailable.Text) < getDecimalValue(grdPayment.Item(intCounter, 4)) Then
                    DialogScreen("Credit Limit Exceeded")
                    Exit Sub
                End If
            End If
        Next

        gPaymentDetails = ""
        gTotalExcludingCredit = 0
        For intCounter = 1 To grdPayment.Rows.Count - 1
            myValue = ""
            For intCounter1 = 2 To grdPayment.Cols.Count - 1
                If intCounter1 = 2 Then
                    myValue = getStringValue(grdPayment.Item(intCounter, intCounter1), True)
                Else
                    myValue = myValue & "¬¬¬```" & getStringValue(grdPayment.Item(intCounter, intCounter1), True)
                End If
            Next
            gPaymentDetails = gPaymentDetails & "~~~```" & myValue
            If grdPayment.Item(intCounter, 2) <> "Credit Customer" Then gTotalExcludingCredit = gTotalExcludingCredit + getDecimalValue(grdPayment.Item(intCounter, 4))
        Next

        gGratuity = Format(getDecimalValue(lblGratuity.Text), "0.00")
        gTotalBillAmt = Format(getDecimalValue(lblBalanceToPay.Text) - getDecimalValue(lblcashBackValue1.Text), "0.00")
        gTotalPaidAmt = Format(getDecimalValue(lblPaidAmt.Text) - getDecimalValue(lblChange.Text), "0.00")
        gChange = Format(getDecimalValue(lblChange.Text), "0.00")
        gDone = True
        Me.Close()
    End Sub

    Private Sub frmPaymentForm_1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' A payment left without Done records nothing, cashback included.
        If gDone = False Then
            gPaymentDetails = ""
            gCashBackValue = 0
        End If
    End Sub

    Private Sub frmPaymentForm_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Call cmdClose_Click(Me, e)
        ElseIf e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call cmdCash_Click(cmdCash, e)
        ElseIf e.KeyCode = Keys.F12 Then
            Call cmdDone_Click(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' YESPAY: the card screen exchanges request and reply files with the terminal; an approved
    ''' reply's auth code is recorded with the card row.
    ''' </summary>
    Private Sub cmdCardTransaction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCardTransaction.Click
        Dim CCToPayAmt As Decimal
        Dim Refund As Boolean

        PrintReceiptTo = SalesPrinter
        If getDecimalValue(txtNumPad.Text) = 0 Then Exit Sub
        CCToPayAmt = EnteredAmount()
        If CCToPayAmt > CDec(lblBalanceToPay.Text) Then
            MsgBox("Amount to pay cannot be greater than Balance to pay", MsgBoxStyle.Information, AppTitle)
            txtNumPad.Text = ""
            Exit Sub
        End If
        Refund = (gPaymentCalledFrom = "Refund" Or CCToPayAmt < 0)

        Dim CC As New Frm_CCPAYMENTV2
        CC.Amounts = Format(Abs(CCToPayAmt), "0.00")
        CC.Transype = IIf(Refund, "Refund", "Sales")
        If DONOTASKFORCUSTOMERPRESENTORNOT_YESPAY <> "Yes" Then
            Dim frmdialog As New frmdialogForm
            frmdialog.ReduceFontSize = True
            frmdialog.setButtonColors = True
            frmdialog.DIALOGINPUTS("Please select Card Transaction Type?", True, "Customer Present", True, "Customer Not Present", True)
            frmdialog.ShowDialog()
            If UCase(frmdialog.ReturnedString) = "CANCEL" Then CC.Timer1.Dispose() : Exit Sub
            If frmdialog.ReturnedString = "Customer Not Present" Then
                Dim CNP As New frmCustomerNotPresent
                CNP.ShowDialog()
                If CNP.VALIDATE1 = False Then CC.Timer1.Dispose() : Exit Sub
                CC.CallingfromCNP = True
                CC.CNP = "1"
                CC.Transype = IIf(Refund, "CNPR", "CNPS")
                CC.CardNumber = CNP.txt_Cardnumber.Text
                CC.ExpiryDate = CNP.txt_ExpiryDate.Text
                CC.StartDate = CNP.txt_StartDate.Text
                CC.IssueNumber = CNP.txt_IssueNumber.Text
                CC.CVV = CNP.txt_cv2.Text
                CC.Address1 = CNP.txt_address1.Text
                CC.Address2 = CNP.txt_address2.Text
                CC.PostCode = CNP.txt_postcode.Text
            End If
        End If

        TransId = CStr(TillId1) & GetMaxID("CreditCard_Details")
        Transid1 = TransId
        CC.ShowDialog()

        AuthCode = getStringValue(CC.authCode1, True)
        AmountsReturn1 = CC.AmountsReturn
        REfNum1 = CC.REfNumber1
        TransType1 = CC.TransType1
        If Len(AuthCode) > 0 And InStr(TransType1, "Approved") = 1 Then
            VoucherReason = AuthCode
            Call cmdOK_Click(Me, e)
        Else
            PlaySound_Error()
            Write_ChipandPin_Log(Date.Now.ToString & "/" & AuthCode & " - " & TransType1, "cmdCardTransaction_Click")
            DialogScreen("Payment Unsuccessful")
        End If
    End Sub

End Class
