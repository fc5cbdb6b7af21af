''' <summary>
''' The reasons a stock adjustment can be given: the general list screen on its own list.
''' </summary>
Public Class frmAdjustmentReasonList
    Inherits frmGeneralReasonList

    Public Const ListName As String = "Stock Adjustment Reasons"

    Public Sub New()
        MyBase.New()
        TableLinked = ListName
    End Sub
End Class
