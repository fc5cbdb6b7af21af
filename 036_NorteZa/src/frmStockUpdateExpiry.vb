''' <summary>
''' Stock adjustment by barcode where expiry dates are managed (ManageExpiryDates): the count keeps its
''' expiry date.
''' </summary>
Public Class frmStockUpdateExpiry
    Inherits frmStockUpdate

    Public Sub New()
        MyBase.New()
        WithExpiry = True
        Me.Text = "Stock Adjustment by Barcode (Expiry Date)"
    End Sub
End Class
