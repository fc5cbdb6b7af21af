Imports ADODB
Public Class frmValidateUserPassword
    ''' <summary>
    ''' Set by the caller before the form is shown; its value goes into lblUserCode, and that
    ''' label's text is the user code the login query checks.
    ''' </summary>
    Public SelectedUserId As String
    ''' <summary>
    ''' Read by the caller after the form closes: it is set True only when a matching login row is
    ''' found, and cmdClose sets it False.
    ''' </summary>
    Public ValidUser As Boolean
    Private Sub frmValidateUserPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        ' Len of an unset string is 0, so an empty SelectedUserId leaves the label's design-time
        ' text in place.
        If Len(SelectedUserId) > 0 Then
            lblUserCode.Text = SelectedUserId
        End If
    End Sub

    Private Sub frmValidateUserPassword_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Focus is set on each activation, so typing goes straight into the password box.
        txtUserPassword.Focus()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ValidUser = False
        Me.Close()
    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click

        If Len(txtUserPassword.Text) = 0 Then
            MsgBox("Please enter user password", MsgBoxStyle.Information, AppTitle)
            txtUserPassword.Focus()
            Exit Sub
        End If

        Dim Rst As New Recordset
        ' Single quotes in both values are doubled so they stay inside the SQL string literals,
        ' and only logins with Is_Deleted = 'N' can match.
        Rst = FetchRs("Select * from User_Logins where usr_code='" & Replace(lblUserCode.Text, "'", "''") & "' and Usr_Password='" & Replace(txtUserPassword.Text, "'", "''") & "' and Is_Deleted='N'")
        With Rst
            ' Any returned row counts as success; ValidUser is set before Close so the caller sees
            ' it.
            If Not .EOF Then
                ValidUser = True
                Me.Close()
            Else
                MsgBox("Not a valid password,please verify", MsgBoxStyle.Information, AppTitle)
            End If
        End With
        ' The recordset is closed on both branches; after a failed match the form stays open for
        ' another try.
        Rst.Close()

    End Sub

    Private Sub txtUserPassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserPassword.Click
        ' Tapping the box opens the numeric pad in password mode, and its result is copied only
        ' when the pad was not closed and EnteredDiscount is above 0.
        Using ofrm As New frmNumPad
            ofrm.PassWordChar = True
            ofrm.CallingForm = "Enter user Password"
            ofrm.ShowDialog()
            If ofrm.ClickedClose Then Exit Sub
            If ofrm.EnteredDiscount > 0 Then
                txtUserPassword.Text = ofrm.EnteredDiscount1
            End If
        End Using
    End Sub

    Private Sub txtUserPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserPassword.KeyPress
        ' onlyNumbers filters the keystroke first, then Enter (code 13) runs the same check as the
        ' Done button.
        onlyNumbers(txtUserPassword, e, False, False)
        If Asc(e.KeyChar) = 13 Then
            cmdDone_Click(Me, e)
        End If
    End Sub

    Private Sub txtUserPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserPassword.TextChanged

    End Sub
End Class
