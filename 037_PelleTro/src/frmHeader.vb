''' <summary>
''' Toolbar clicks are routed by button tag into NvgtActionMode, which records the chosen action in
''' HeaderMode for other code to read; no action is carried out here.
''' </summary>
Public Class frmHeader

    ''' <summary>
    ''' Stays Nothing until a recognized action arrives.
    ''' </summary>
    Public HeaderMode As String

    Private Sub tlbListHeader_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbListHeader.ButtonClick

        If e.Button.Tag = "Add" Then
            NvgtActionMode("Add")
        ElseIf e.Button.Tag = "Modify" Then
            NvgtActionMode("Modify")
        ElseIf e.Button.Tag = "Delete" Then
            NvgtActionMode("Delete")
        ElseIf e.Button.Tag = "Close" Then
            NvgtActionMode("Close")
        End If

    End Sub

    Public Sub NvgtActionMode(ByVal Action As String)
        ' Any other action string leaves HeaderMode unchanged.
        If Action = "Add" Then
            HeaderMode = "Add"
        ElseIf Action = "Modify" Then
            HeaderMode = "Modify"
        ElseIf Action = "Delete" Then
            HeaderMode = "Delete"
        ElseIf Action = "Close" Then
            HeaderMode = "Close"
        End If
    End Sub

End Class
