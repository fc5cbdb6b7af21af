''' <summary>
''' Collects one or more payments against a bill through a grid of payment rows, then hands the
''' result back to the caller through its public fields. The caller sets the inputs (called-from
''' mode, customer account, bill total) before showing the form. Load fills the customer and credit
''' labels, and ControlsDisplay adapts the screen to the mode. Each payment button opens a number
''' pad and adds or merges a grid row, and UpdateTotals recomputes paid, balance and change from the
''' grid. cmdDone_Click validates the rows, packs them into gPaymentDetails and the totals fields,
''' and sets gDone before closing.
''' </summary>
Public Class frmPaymentForm

    Public gCaptionString As String
    Public gPaymentCalledFrom As String
    Public gDone As Boolean
    Public gCustomerAccNo As String
    Public gSalesRef As String
    Public gTotalBillAmt As Decimal
    Public gDeposit As Decimal
    Public gGratuity As Decimal
    Public gToPayAmt As Decimal
    Public gTotalPaidAmt As Decimal
    Public gChange As Decimal
    Public gPaymentDetails As String

    Public gTotalExcludingCredit As Decimal
    Public gProductsVatAmt As Decimal

    Public PayDeliveryTo As String
    Public PayDeliveryCompany As String
    Public PayDeliveryAddress As String
    Public PayDeliveryTown As String
    Public PayDeliveryCounty As String
    Public PayDeliveryPostCode As String
    Public PayDeliveryType As String
    Public PayDeliveryAddressSameAsCustomerAddress As String

    Public PayDeliveryToTitle As String
    Public PayDeliveryFirstName As String
    Public PayDeliveryLastName As String

    Public gExcludeVat As Boolean

    Public PayDeliveryDate As Date
    Public gDeliveryCharges As Decimal

    Private Sub frmPaymentForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Leaves only header row 0, so payment rows always start at row 1. Every loop and RowSel
        ' check below relies on that.
        grdPayment.Rows.Count = 1

        lblTotalAmount.Text = Format(gTotalBillAmt, "0.00")

        GetCustomerDetails(gCustomerAccNo)

        ' Runs after the labels are filled, because non-Deposit modes copy the bill total into
        ' lblBalanceToPay and call UpdateTotals.
        ControlsDisplay(gPaymentCalledFrom)


    End Sub

    Private Sub ControlsDisplay(ByVal CalledForm As String)

        ' In Deposit mode lblBalanceToPay is not set here. The amount to collect comes from
        ' lblDeposit_Click, so UpdateTotals is not called yet.
        If CalledForm = "Deposit" Then

            lblGratuity.Visible = False
            lblGratuity_Caption.Visible = False

            cmdCreditCustomer.Enabled = False
        Else

            lblDeposit.Visible = False
            lblDeposit_Caption.Visible = False

            lblBalanceToPay.Text = Format(gTotalBillAmt, "0.00")

            UpdateTotals()
        End If

        ' These checks are separate Ifs, not ElseIf branches. Customer Payments and Refund
        ' therefore also run the non-Deposit branch above, then hide more controls.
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
    Private Sub GetCustomerDetails(ByVal CustomerAccNo As String)

        Dim SQLstring As String

        ClearCustomerDetails()
        ' An empty account leaves credit available at 0.00. cmdDone_Click will then reject any
        ' Credit Customer row with an amount above zero.
        If CustomerAccNo = "" Then Exit Sub

        Dim rsResult As New ADODB.Recordset

        SQLstring = gCustomer_DetailsQuery & " where Customer_AcNo='" & FixQuotes(CustomerAccNo) & "'"

        rsResult = FetchRs(SQLstring)
        If rsResult.EOF = False Then

            lblCustomerName.Text = rsResult.Fields("Customer_Title").Value + rsResult.Fields("Customer_FirstName").Value + " " + rsResult.Fields("Customer_LastName").Value
            lblCustomerAddress.Text = rsResult.Fields("Customer_Address").Value + ControlChars.Lf + rsResult.Fields("Customer_AddressLine2").Value
            lblCustomerTown.Text = rsResult.Fields("Customer_Town").Value
            lblCustomerPostCode.Text = rsResult.Fields("Customer_PostCode").Value
            lblCreditLimitValue.Text = Format(rsResult.Fields("Credit_Limit").Value, "0.00")
            ' Available credit is the limit minus outstanding sales and services dues, net of
            ' refunds. Example: limit 500, sales due 200, services due 50, refunds 30 gives 500 -
            ' (200 + 50 - 30) = 280.00.
            lblCreditAvailable.Text = Format(rsResult.Fields("Credit_Limit").Value - (rsResult.Fields("SalesDueAmount").Value + rsResult.Fields("ServicesDueAmount").Value - rsResult.Fields("RefundAmt").Value), "0.00")

            ' When this flag is 1, both credit labels are zeroed. cmdDone_Click compares Credit
            ' Customer rows with lblCreditAvailable, so any credit amount above zero is refused.
            If rsResult.Fields("DoNotDisplayOnReceipt").Value = 1 Then
                lblCreditLimitValue.Text = 0
                lblCreditAvailable.Text = 0
            End If
        End If
        rsResult.Close()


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

        Close()

    End Sub


    ''' <summary>
    ''' Shared by every non-cash payment button, with the button's caption acting as the payment
    ''' method name. Grid columns: 1 holds the row number, 2 the method without its "&amp;"
    ''' mnemonic, 3 the details, 4 the amount. Cash rows also use 5 for currency, 6 for exchange
    ''' rate and 7 for the currency total.
    ''' </summary>
    Private Sub cmdCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCard.Click, cmdCheque.Click, cmdVoucher.Click, cmdCreditCustomer.Click, cmdBankTransfer.Click

        Dim PaymentButton As Button
        PaymentButton = CType(sender, Button)

        Dim frmNumPadObj As New frmNumPad
        Dim RowCtr, ColCtr, PrevRow As Integer

        frmNumPadObj.CallingForm = PaymentButton.Text & " Payment "
        frmNumPadObj.DisplayDiscountType = False

        ' The pad is pre-filled with the outstanding balance. Once the bill is overpaid,
        ' UpdateTotals has set lblBalance to 0.00, so it opens at zero.
        frmNumPadObj.SalesUnitPrice = Format(CDec(lblBalance.Text), "0.00")


        frmNumPadObj.ShowDialog()
        If frmNumPadObj.ClickedClose = True Then Exit Sub

        ' With the branch's swipe feature, a card amount is taken through the card terminal first
        ' (frmTakePaymentCardPresent); only a completed one is added, its auth code as the details.
        Dim CardAuthCode As String = ""
        If PaymentButton Is cmdCard And gHasSwipeFeature And frmNumPadObj.EnteredDiscount > 0 Then
            Dim CardScreen As New frmTakePaymentCardPresent
            CardScreen.PayAmount = frmNumPadObj.EnteredDiscount
            CardScreen.TransactionTypeForValidating = IIf(gPaymentCalledFrom = "Refund", "Refund", "Sales")
            CardScreen.ShowDialog()
            If Not CardScreen.SuccessFullTransaction Then Exit Sub
            ' The terminal's amount replaces the keyed amount, so the grid records what the card
            ' screen reports as taken.
            frmNumPadObj.EnteredDiscount = CardScreen.PayAmount
            CardAuthCode = CardScreen.AutorizationCode
        End If

        ' The caption is compared with its "&" mnemonic still in place. Only cheques are capped at
        ' the balance; the other methods may overpay and produce change.
        If PaymentButton.Text = "C&heque" And frmNumPadObj.EnteredDiscount > CDec(lblBalance.Text) Then

            MsgBox("Amount is exceeding the Balance Amount", MsgBoxStyle.Information, AppTitle)
            Exit Sub

        End If



        ' A zero entry adds no row, but the renumbering below still runs.
        If frmNumPadObj.EnteredDiscount > 0 Then

            ' Finds an existing row for the same method. The inner condition always holds when
            ' ColCtr equals RowCtr. Because Exit For only leaves the inner loop, PrevRow ends as
            ' the last matching row.
            For RowCtr = 1 To grdPayment.Rows.Count - 1

                For ColCtr = 1 To grdPayment.Rows.Count - 1

                    If grdPayment.Item(RowCtr, 2) = Replace(PaymentButton.Text, "&", "") And grdPayment.Item(RowCtr, 2) = grdPayment.Item(ColCtr, 2) Then
                        PrevRow = RowCtr
                        Exit For

                    End If
                Next
            Next

            If PrevRow = 0 Then
                grdPayment.Rows.Add()
                grdPayment.Item(grdPayment.Rows.Count - 1, 2) = Replace(PaymentButton.Text, "&", "")
                grdPayment.Item(grdPayment.Rows.Count - 1, 3) = CardAuthCode
                grdPayment.Item(grdPayment.Rows.Count - 1, 4) = Format(frmNumPadObj.EnteredDiscount, "0.00")
                PrevRow = grdPayment.Rows.Count - 1
            Else
                ' A repeat payment by the same method is folded into that row's amount. The row's
                ' details, including any earlier card auth code, are left unchanged.
                grdPayment.Item(PrevRow, 4) = grdPayment.Item(PrevRow, 4) + Format(frmNumPadObj.EnteredDiscount, "0.00")
            End If
            UpdateTotals()
        End If


        ' Rewrites column 1 as 1..n so the visible numbering stays sequential after rows are
        ' added.
        For ColCtr = 1 To grdPayment.Rows.Count - 1
            grdPayment.Item(ColCtr, 1) = ColCtr
        Next


    End Sub
    ''' <summary>
    ''' The single place that derives paid, balance and change. Every handler that changes the grid
    ''' or lblBalanceToPay calls it afterwards.
    ''' </summary>
    Private Sub UpdateTotals()

        lblPaidAmt.Text = "0.00"
        lblBalance.Text = "0.00"
        lblChange.Text = "0.00"

        Dim X As Integer
        Dim TotalPaidAmt As Decimal

        For X = 1 To grdPayment.Rows.Count - 1

            TotalPaidAmt = TotalPaidAmt + grdPayment.Item(X, 4)
        Next

        lblPaidAmt.Text = Format(TotalPaidAmt, "0.00")

        ' Only one of balance and change can be non-zero. Example: to pay 50.00 and paid 60.00
        ' gives balance 0.00 and change 10.00. Paid 30.00 instead gives balance 20.00 and change
        ' 0.00.
        If CDec(lblBalanceToPay.Text) >= CDec(lblPaidAmt.Text) Then
            lblBalance.Text = Format(lblBalanceToPay.Text - lblPaidAmt.Text, "0.00")
        Else
            lblChange.Text = Format(lblPaidAmt.Text - lblBalanceToPay.Text, "0.00")
        End If

    End Sub

    Private Sub lblDeposit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDeposit.Click

        ' Only Deposit mode can edit the deposit, and in other modes the label is hidden at load.
        If gPaymentCalledFrom = "Deposit" Then

            Dim frmNumPadObj As New frmNumPad
            frmNumPadObj.CallingForm = "Deposit"
            frmNumPadObj.DisplayDiscountType = False
            frmNumPadObj.SalesUnitPrice = Format(CDec(lblDeposit.Text), "0.00")

            frmNumPadObj.ShowDialog()
            If frmNumPadObj.ClickedClose = True Then Exit Sub

            If frmNumPadObj.EnteredDiscount > lblTotalAmount.Text Then

                MsgBox("Deposit cannot be greater than the Bill Amount", MsgBoxStyle.Information, AppTitle)
                Exit Sub

            End If

            lblDeposit.Text = Format(frmNumPadObj.EnteredDiscount, "0.00")

            ' The deposit becomes the amount to collect, replacing the bill total. cmdDone_Click
            ' later returns this as gTotalBillAmt.
            lblBalanceToPay.Text = Format(frmNumPadObj.EnteredDiscount, "0.00")

            lblBalance.Text = Format(frmNumPadObj.EnteredDiscount, "0.00")

            UpdateTotals()
        End If

    End Sub

    Private Sub grdPayment_LeaveCell(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPayment.LeaveCell

        ' Acts only when leaving the currency column on a row that already holds a currency total.
        ' The total in column 7 is blanked when GridComboEdited returns True for the currency list
        ' query.
        If grdPayment.Col = 5 Then
            If Not grdPayment.Item(grdPayment.Row, 7) Is Nothing Then
                If Len(grdPayment.Item(grdPayment.Row, 7)) > 0 Then
                    If GridComboEdited("Select CurrencyDisplay from ExchangeRates Order by CurrencyDisplay") Then
                        grdPayment.Item(grdPayment.Row, 7) = ""
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Cash goes through the currency number pad, which also supplies the currency, its exchange
    ''' rate and the total in that currency.
    ''' </summary>
    Private Sub cmdCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCash.Click

        Dim PaymentButton As Button
        PaymentButton = CType(sender, Button)

        Dim frmNumPad_CurrencyPayment_Obj As New frmNumPad_CurrencyPayment
        Dim RowCtr, ColCtr, PrevRow, PrevCol As Integer

        frmNumPad_CurrencyPayment_Obj.CallingForm = PaymentButton.Text & " Payment "
        frmNumPad_CurrencyPayment_Obj.DisplayDiscountType = False
        frmNumPad_CurrencyPayment_Obj.SalesUnitPrice = Format(CDec(lblBalance.Text), "0.00")


        frmNumPad_CurrencyPayment_Obj.ShowDialog()
        If frmNumPad_CurrencyPayment_Obj.ClickedClose = True Then Exit Sub

        If frmNumPad_CurrencyPayment_Obj.EnteredDiscount > 0 Then

            For RowCtr = 1 To grdPayment.Rows.Count - 1

                ' Cash rows are matched by currency as well as method, so each currency gets its
                ' own row. A blank currency groups with other blank-currency cash rows.
                If grdPayment.Item(RowCtr, 2) = Replace(PaymentButton.Text, "&", "") And grdPayment.Item(RowCtr, 5) = frmNumPad_CurrencyPayment_Obj.CurrencyType Then

                    If grdPayment.Item(RowCtr, 6) <> frmNumPad_CurrencyPayment_Obj.ExchangeRate Then

                        MsgBox("You cannot have 2 different exchange rates against the same currency, Please recheck", MsgBoxStyle.Information, AppTitle)
                        ' Rejects the entry without changing the grid, so one row never mixes two
                        ' exchange rates.
                        Return

                    Else
                        PrevRow = RowCtr
                        Exit For
                    End If
                End If
            Next

            If PrevRow = 0 Then

                grdPayment.Rows.Add()
                grdPayment.Item(grdPayment.Rows.Count - 1, 2) = Replace(PaymentButton.Text, "&", "")
                grdPayment.Item(grdPayment.Rows.Count - 1, 3) = ""
                grdPayment.Item(grdPayment.Rows.Count - 1, 4) = Format(frmNumPad_CurrencyPayment_Obj.EnteredDiscount, "0.00")
                grdPayment.Item(grdPayment.Rows.Count - 1, 5) = frmNumPad_CurrencyPayment_Obj.CurrencyType
                ' For local cash, with no currency chosen, columns 6 and 7 hold "0" rather than
                ' the pad's values.
                grdPayment.Item(grdPayment.Rows.Count - 1, 6) = IIf(Len(frmNumPad_CurrencyPayment_Obj.CurrencyType) = 0, "0", frmNumPad_CurrencyPayment_Obj.ExchangeRate)
                grdPayment.Item(grdPayment.Rows.Count - 1, 7) = IIf(Len(frmNumPad_CurrencyPayment_Obj.CurrencyType) = 0, "0", frmNumPad_CurrencyPayment_Obj.PaidTotal)
                PrevRow = grdPayment.Rows.Count - 1
            Else

                grdPayment.Item(PrevRow, 4) = grdPayment.Item(PrevRow, 4) + Format(frmNumPad_CurrencyPayment_Obj.EnteredDiscount, "0.00")
                grdPayment.Item(PrevRow, 5) = frmNumPad_CurrencyPayment_Obj.CurrencyType
                grdPayment.Item(PrevRow, 6) = IIf(Len(frmNumPad_CurrencyPayment_Obj.CurrencyType) = 0, "0", frmNumPad_CurrencyPayment_Obj.ExchangeRate)
                ' Merging keeps the currency and rate but combines the currency total with the new
                ' one, in the same way as the amount in column 4.
                grdPayment.Item(PrevRow, 7) = grdPayment.Item(PrevRow, 7) + IIf(Len(frmNumPad_CurrencyPayment_Obj.CurrencyType) = 0, "0", frmNumPad_CurrencyPayment_Obj.PaidTotal)
            End If

            UpdateTotals()

        End If

        For ColCtr = 1 To grdPayment.Rows.Count - 1
            grdPayment.Item(ColCtr, 1) = ColCtr
        Next


    End Sub

    Private Sub grdPayment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPayment.Click

        ' Clicking the details column opens a text pad captioned with the row's method.
        If grdPayment.Col = 3 Then

            Dim frmAlphaNumericObj As New frmAlphaNumericPad

            frmAlphaNumericObj.CallingForm = grdPayment.Item(grdPayment.Row, 2) & " Details "
            frmAlphaNumericObj.ShowDialog()

            ' An empty entry keeps the current details, so details cannot be cleared back to blank
            ' here.
            If frmAlphaNumericObj.gEnteredText <> "" Then grdPayment.Item(grdPayment.Row, 3) = frmAlphaNumericObj.gEnteredText
        End If

    End Sub

    Private Sub cmdDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteItem.Click

        Dim ColCtr As Integer

        ' RowSel 0 is the header row, so it is never removed.
        If grdPayment.RowSel > 0 Then grdPayment.RemoveItem(grdPayment.RowSel)

        For ColCtr = 1 To grdPayment.Rows.Count - 1
            grdPayment.Item(ColCtr, 1) = ColCtr
        Next

        UpdateTotals()

    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click

        ' Only an unpaid balance blocks completion. Overpayment is allowed and is returned as
        ' gChange.
        If CDec(lblBalance.Text) > 0 Then
            MsgBox("Please take the Balance Amount", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If

        If (MsgBox("Are you sure you want to complete the Transaction ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.No) Then Exit Sub

        Dim intCounter, intCounter1 As Integer

        Dim myValue As Object

        For intCounter = 1 To grdPayment.Rows.Count - 1

            ' Refunds skip the credit check. Each Credit Customer row is compared with available
            ' credit on its own, but merging normally leaves one such row.
            If gPaymentCalledFrom <> "Refund" Then

                If grdPayment.Item(intCounter, 2) = "Credit Customer" Then
                    If CDec(lblCreditAvailable.Text) < grdPayment.Item(intCounter, 4) Then


                        MsgBox("Credit Limit Exceeded", MsgBoxStyle.Information, AppTitle)
                        Exit Sub

                    End If
                End If

            End If
        Next


        For intCounter = 1 To grdPayment.Rows.Count - 1
            If Len(grdPayment.Item(intCounter, 3)) > 0 Then
                ' The details text must not contain the field or row separators used below, or the
                ' packed gPaymentDetails could not be split back into rows.
                If InStr(grdPayment.Item(intCounter, 3), "¬¬¬```") > 0 Or InStr(grdPayment.Item(intCounter, 3), "~~~```") > 0 Then
                    MsgBox("You cannot have these special characters in your payment details", MsgBoxStyle.Information, AppTitle)
                    Exit Sub

                End If
            End If
        Next


        ' Packs each row's columns from 2 to the last into one record separated by "¬¬¬```", with
        ' blank rate and currency-total cells written as 0. Records are appended with a leading
        ' "~~~```". When the caller passes gPaymentDetails empty, the string therefore starts with
        ' that separator.
        For intCounter = 1 To grdPayment.Rows.Count - 1
            myValue = ""
            For intCounter1 = 2 To grdPayment.Cols.Count - 1
                If myValue = "" Then
                    myValue = grdPayment.Item(intCounter, intCounter1)
                Else
                    If intCounter1 = 6 OrElse intCounter1 = 7 Then
                        If Len(grdPayment.Item(intCounter, intCounter1)) = 0 Then
                            grdPayment.Item(intCounter, intCounter1) = 0
                        End If
                    End If

                    myValue = myValue & "¬¬¬```" & grdPayment.Item(intCounter, intCounter1)
                End If
            Next
            If myValue = "" Then
                gPaymentDetails = myValue
            Else
                gPaymentDetails = gPaymentDetails & "~~~```" & myValue
            End If

            If Len(grdPayment.Item(intCounter, 2)) > 0 Then
                ' Sums every non-credit amount into gTotalExcludingCredit. The sum starts from
                ' whatever value the caller left in the field, since it is not reset here.
                If grdPayment.Item(intCounter, 2) <> "Credit Customer" Then gTotalExcludingCredit = gTotalExcludingCredit + grdPayment.Item(intCounter, 4)
            End If
        Next

        gGratuity = Format(CDec(lblGratuity.Text), "0.00")

        ' Returns the amount actually collected against: the bill plus gratuity, or the deposit in
        ' Deposit mode.
        gTotalBillAmt = Format(CDec(lblBalanceToPay.Text), "0.00")

        gTotalPaidAmt = Format(CDec(lblPaidAmt.Text), "0.00")

        gChange = Format(CDec(lblChange.Text), "0.00")

        ' Only this path sets gDone. Closing through cmdClose leaves it as the caller set it,
        ' which the caller can use to tell a completed payment from a cancelled one.
        gDone = True

        Close()

    End Sub

    Private Sub lblGratuity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGratuity.Click

        Dim frmNumPadObj As New frmNumPad
        frmNumPadObj.CallingForm = "Gratuity"
        frmNumPadObj.DisplayDiscountType = False
        frmNumPadObj.SalesUnitPrice = Format(CDec(lblGratuity.Text), "0.00")

        frmNumPadObj.ShowDialog()
        If frmNumPadObj.ClickedClose = True Then Exit Sub

        ' The new gratuity replaces any earlier one rather than adding to it.
        lblGratuity.Text = Format(frmNumPadObj.EnteredDiscount, "0.00")

        ' Balance to pay is rebuilt from the bill total each time. Example: bill 40.00 with
        ' gratuity 5 gives 45.00, and a later gratuity of 3 gives 43.00.
        lblBalanceToPay.Text = Format(frmNumPadObj.EnteredDiscount + lblTotalAmount.Text, "0.00")

        UpdateTotals()


    End Sub

End Class
