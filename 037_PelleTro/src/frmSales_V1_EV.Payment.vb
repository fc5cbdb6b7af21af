Partial Public Class frmSales_V1_EV

    ''' <summary>
    ''' Opens the payment screen for what is left to pay; a completed payment (gDone) records the
    ''' sale. A quick payment from the sales screen's own cash or card button, or a note button,
    ''' hands over the tendered value and the payment type so the payment screen takes it at once.
    ''' </summary>
    Private Sub cmdTakePayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTakePayment.Click
        Dim lfrmPaymentForm As frmPaymentForm_1

        If grdSales.Rows.Count = 1 Then
            QuickPayment = False
            ClickedDenominationType = ""
            txtProductCode.Focus()
            Exit Sub
        End If

        gCashBackValue = 0
        lfrmPaymentForm = New frmPaymentForm_1
        lfrmPaymentForm.gPaymentCalledFrom = "Sales Payment"
        If Len(lblAddress.Tag) > 0 Then lfrmPaymentForm.gCustomerAccNo = lblAddress.Tag
        lfrmPaymentForm.gTotalBillAmt = getDecimalValue(lblNettAmounttoPay.Text)
        lfrmPaymentForm.gDeposit = getDecimalValue(lblDeposit.Text)
        If QuickPayment = True Then
            lfrmPaymentForm.ClickedDenominationType = ClickedDenominationType
            lfrmPaymentForm.QuickScreenEnteredVal = getDecimalValue(txtNumPad.Text)
            txtNumPad.Text = ""
        End If
        QuickPayment = False
        ClickedDenominationType = ""

        lfrmPaymentForm.ShowDialog()

        If lfrmPaymentForm.gDone = True Then
            AddSalesItemsDb(lfrmPaymentForm.PayDeliveryToTitle, lfrmPaymentForm.PayDeliveryFirstName, lfrmPaymentForm.PayDeliveryLastName, _
                 lfrmPaymentForm.PayDeliveryCompany, lfrmPaymentForm.PayDeliveryAddress, lfrmPaymentForm.PayDeliveryTown, lfrmPaymentForm.PayDeliveryCounty, _
                 lfrmPaymentForm.PayDeliveryPostCode, lfrmPaymentForm.gPaymentDetails, lfrmPaymentForm.gChange, lfrmPaymentForm.gDeliveryCharges, lfrmPaymentForm.PayDeliveryAddressSameAsCustomerAddress, _
                 lfrmPaymentForm.gTotalBillAmt, lfrmPaymentForm.gTotalPaidAmt, lfrmPaymentForm.PayDeliveryType, lfrmPaymentForm.PayDeliveryDate, lfrmPaymentForm.gGratuity, lfrmPaymentForm.gTotalExcludingCredit)
        End If
        lfrmPaymentForm.Dispose()
        txtProductCode.Focus()
    End Sub

End Class
