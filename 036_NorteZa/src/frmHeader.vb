''' <summary>
''' Each toolbar click is routed by its button's Tag through NvgtActionMode, which records the
''' chosen action in HeaderMode for other code to read, and loading the form passes it to
''' prcSetColours.
''' </summary>
Public Class frmHeader

    ''' <summary>
    ''' Stays Nothing until a button click or an outside call sets it.
    ''' </summary>
    Public HeaderMode As String

    Private Sub tlbListHeader_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbListHeader.ButtonClick
        ' A button whose Tag matches none of the four values does nothing.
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
    ''' <summary>
    ''' Any string other than the four listed leaves HeaderMode unchanged.
    ''' </summary>
    Public Sub NvgtActionMode(ByVal Action As String)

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

    Private Sub frmHeader_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        prcSetColours(Me)
    End Sub

End Class
