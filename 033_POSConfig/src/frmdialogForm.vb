''' <summary>
''' Question box with up to three buttons. DIALOGINPUTS sets the text and buttons; after ShowDialog
''' ReturnedString holds the caption of the button pressed ("" if closed otherwise).
''' </summary>
Public Class frmdialogForm
    Public ReturnedString As String = ""

    Public Sub DIALOGINPUTS(ByVal DisplayText As String, ByVal DisplayYes As Boolean, ByVal YesText As String, ByVal DisplayNo As Boolean, ByVal NoText As String, Optional ByVal DisplayCancel As Boolean = False)
        lblMessage.Text = DisplayText
        cmdYes.Visible = DisplayYes
        cmdYes.Text = YesText
        cmdNo.Visible = DisplayNo
        cmdNo.Text = NoText
        cmdCancel.Visible = DisplayCancel
    End Sub

    Private Sub cmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYes.Click, cmdNo.Click, cmdCancel.Click
        ReturnedString = CType(sender, Button).Text
        Me.Close()
    End Sub
End Class
