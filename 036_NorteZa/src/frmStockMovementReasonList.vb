''' <summary>
''' The reasons a stock movement can be given: the general list screen on its own list.
''' </summary>
Public Class frmStockMovementReasonList
    Inherits frmGeneralReasonList

    Public Const ListName As String = "Stock Movement Reasons"

    Public Sub New()
        MyBase.New()
        TableLinked = ListName
    End Sub
End Class
