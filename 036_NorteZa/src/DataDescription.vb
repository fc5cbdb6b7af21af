''' <summary>
''' A list entry that shows Description and carries ItemData (the row's key), as FillList1_ItemData
''' adds them.
''' </summary>
Public Class DataDescription
    Public Description As String
    Public ItemData As Object

    Public Sub New(ByVal Description As Object, ByVal ItemData As Object)
        Me.Description = getStringValue(Description, True)
        Me.ItemData = ItemData
    End Sub

    Public Overrides Function ToString() As String
        Return Description
    End Function
End Class
