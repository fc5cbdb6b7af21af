''' <summary>
''' The payment screen Customer Payments opens (New frmPaymentForm_1): the back office's own payment screen,
''' frmPaymentForm, which takes the same fields (gPaymentCalledFrom "Customer Payments", gTotalBillAmt, gCustomerAccNo)
''' and returns gPaymentDetails, gTotalPaidAmt, gChange and gGratuity.
''' </summary>
Public Class frmPaymentForm_1
    Inherits frmPaymentForm
End Class
