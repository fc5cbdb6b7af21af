''' <summary>
''' The magazine types (daily, Sunday, weekly...) customers' magazines are delivered under: the general list screen
''' on the "Magazine Types" list.
''' </summary>
Public Class frmMagazineType
    Inherits frmGeneralReasonList

    Public Sub New()
        MyBase.New()
        TableLinked = "Magazine Types"
    End Sub
End Class
