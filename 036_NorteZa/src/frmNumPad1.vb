''' <summary>
''' On-screen number pad that edits the TextBox the caller assigns to CtrlDisplayAt; each button
''' handler does nothing until it is set. The ten digit buttons share one handler that appends the
''' pressed caption, while clear and backspace empty or shorten the text.
''' </summary>
Public Class frmNumPad1
    Public CtrlDisplayAt As Windows.Forms.TextBox
    Public NoOfDigitsAfterDot As Integer


    Private Sub cmd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1.Click, cmd2.Click, cmd3.Click, cmd4.Click, cmd5.Click, cmd6.Click, cmd7.Click, cmd8.Click, cmd9.Click, cmd0.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        ' CheckLength gets NoOfDigitsAfterDot when above 2, else 2; False drops the key press.
        If NoOfDigitsAfterDot > 2 Then
            If CheckLength(CtrlDisplayAt.Text, NoOfDigitsAfterDot) = False Then Exit Sub
        Else
            If CheckLength(CtrlDisplayAt.Text, 2) = False Then Exit Sub
        End If

        Dim c As System.Windows.Forms.Button
        ' The appended digit is the clicked button's caption.
        c = sender
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & c.Text
    End Sub

    Private Sub cmdclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclear.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = ""
    End Sub

    Private Sub cmdBkp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBkp.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        ' Mid with length -1 would throw on empty text; "12.5" becomes "12.".
        If Len(CtrlDisplayAt.Text) = 0 Then Exit Sub
        CtrlDisplayAt.Text = Mid(CtrlDisplayAt.Text, 1, Len(CtrlDisplayAt.Text) - 1)
    End Sub

    Private Sub frmNumPad1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
