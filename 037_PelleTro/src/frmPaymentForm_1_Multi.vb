''' <summary>
''' The payment screen Customer Payments opens when EnableDhs is set (several tenders and currencies): frmPaymentForm_1,
''' which already takes any number of payment lines, in each currency ExchangeRates holds. Both return the same fields.
''' </summary>
Public Class frmPaymentForm_1_Multi
    Inherits frmPaymentForm_1
End Class
