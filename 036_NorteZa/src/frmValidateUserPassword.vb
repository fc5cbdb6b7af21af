''' <summary>
''' Asks for the password of a preset user and reports whether it matches. The caller sets
''' SelectedUserId before showing the form and reads ValidUser after it closes. ValidUser becomes
''' True only when User_Logins holds a non-deleted row with that code and password, and Close sets
''' it False. The password comes from the keyboard or a numeric pad dialog, and Enter runs the same
''' check as Done.
''' </summary>
Public Class frmValidateUserPassword
    Public SelectedUserId As String
    Public ValidUser As Boolean

    Private Sub frmValidateUserPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty or unset id leaves the label as designed, and the check queries whatever the
        ' label shows.
        If Len(SelectedUserId) > 0 Then lblUserCode.Text = SelectedUserId
    End Sub

    Private Sub frmValidateUserPassword_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txtUserPassword.Focus()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ValidUser = False
        Me.Close()
    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        If Len(txtUserPassword.Text) = 0 Then MsgBox("Please enter user password", MsgBoxStyle.Information, AppTitle) : txtUserPassword.Focus() : Exit Sub
        Dim lRs As New ADODB.Recordset
        ' Single quotes are doubled so that a quote in either value stays inside its SQL string
        ' literal.
        lRs = FetchRs("Select * from User_Logins where usr_code='" & Replace(lblUserCode.Text, "'", "''") & "' and Usr_Password='" & Replace(txtUserPassword.Text, "'", "''") & "' and Is_Deleted='N'")
        Dim lFound As Boolean = (lRs.EOF = False)
        lRs.Close()
        ' On a wrong password the form stays open for another try, and ValidUser keeps its prior
        ' value.
        If lFound Then ValidUser = True : Me.Close() : Exit Sub
        MsgBox("Not a valid password,please verify", MsgBoxStyle.Information, AppTitle)
    End Sub

    Private Sub txtUserPassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserPassword.Click
        Using oFrmNumPad As New frmNumPad
            oFrmNumPad.PassWordChar = True
            oFrmNumPad.CallingForm = "Enter user Password"
            oFrmNumPad.ShowDialog()
            ' Closing the pad leaves the current password text unchanged.
            If oFrmNumPad.ClickedClose = True Then Exit Sub
            If oFrmNumPad.EnteredDiscount > 0 Then txtUserPassword.Text = oFrmNumPad.EnteredDiscount1
        End Using
    End Sub

    Private Sub txtUserPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserPassword.KeyPress
        onlyNumbers(txtUserPassword, e, False, False)
        If Asc(e.KeyChar) = 13 Then cmdDone_Click(Me, e)
    End Sub

    Private Sub txtUserPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserPassword.TextChanged

    End Sub
End Class
