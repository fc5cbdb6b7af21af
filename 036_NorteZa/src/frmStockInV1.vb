''' <summary>
''' The newer stock-in screen (DisplayNewStockIn): stock taken in keeps its expiry date.
''' </summary>
Public Class frmStockInV1
    Inherits frmStockIn

    Public Sub New()
        MyBase.New()
        WithExpiry = True
    End Sub
End Class
