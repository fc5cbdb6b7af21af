''' <summary>
''' Keypad form that edits the text of whichever TextBox the caller assigns to CtrlDisplayAt. Digit
''' buttons append their caption, clear empties the text, and backspace drops the last character.
''' Every handler does nothing while CtrlDisplayAt is Nothing, so the target must be set before the
''' keys are used.
''' </summary>
Public Class frmNumPad1

    Public CtrlDisplayAt As TextBox
    Public NoOfDigitsAfterDot As Integer

    Private Sub cmd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd0.Click, cmd1.Click, cmd2.Click, cmd3.Click, cmd4.Click, cmd5.Click, cmd6.Click, cmd7.Click, cmd8.Click, cmd9.Click

        If Me.CtrlDisplayAt Is Nothing Then Exit Sub
        ' The limit passed to CheckLength is never below 3. For example, a NoOfDigitsAfterDot of 2
        ' passes 3, while 5 passes 5.
        If NoOfDigitsAfterDot > 3 Then

            If CheckLength(CtrlDisplayAt.Text, NoOfDigitsAfterDot) = False Then Exit Sub

        Else

            If CheckLength(CtrlDisplayAt.Text, 3) = False Then Exit Sub

        End If

        Dim btn As Button = CType(sender, Button)

        ' The button's caption is the digit that gets appended, so this one handler serves all ten
        ' keys.
        Me.CtrlDisplayAt.Text = Me.CtrlDisplayAt.Text & btn.Text


    End Sub

    Private Sub cmdclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclear.Click

        If Me.CtrlDisplayAt Is Nothing Then Exit Sub
        Me.CtrlDisplayAt.Text = ""
    End Sub

    Private Sub cmdBkp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBkp.Click

        If Me.CtrlDisplayAt Is Nothing Then Exit Sub
        ' Without this check, empty text would give Mid a length of -1.
        If Len(Me.CtrlDisplayAt.Text) = 0 Then Exit Sub

        Me.CtrlDisplayAt.Text = Mid(Me.CtrlDisplayAt.Text, 1, Len(Me.CtrlDisplayAt.Text) - 1)
    End Sub

    Private Sub frmNumPad1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
