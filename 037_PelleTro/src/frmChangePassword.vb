''' <summary>
''' Changes the logged in user's password in User_Logins after checking the current one.
''' </summary>
Public Class frmChangePassword

    Private Sub frmChangePassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)
    End Sub

    ''' <summary>
    ''' Returns True when the password was changed; otherwise shows why and changes nothing.
    ''' </summary>
    Friend Function SavePassword() As Boolean
        If Len(txtNewPassword.Text) = 0 Then
            MsgBox("Please enter the new password", MsgBoxStyle.Information, AppTitle)
            txtNewPassword.Focus()
            Return False
        End If
        If txtNewPassword.Text <> txtConfirmPassword.Text Then
            MsgBox("The new password and its confirmation do not match", MsgBoxStyle.Information, AppTitle)
            txtConfirmPassword.Focus()
            Return False
        End If
        Dim cmd As New SqlClient.SqlCommand("Select Usr_Code from User_Logins where Usr_Code=@code and Usr_Password=@old and Is_Deleted='N'")
        cmd.Parameters.AddWithValue("@code", getStringValue(gUserID, True))
        cmd.Parameters.AddWithValue("@old", txtOldPassword.Text)
        If LoadDataTableParameterised(cmd).Rows.Count = 0 Then
            MsgBox("Not a valid password,please verify", MsgBoxStyle.Information, AppTitle)
            txtOldPassword.Focus()
            Return False
        End If
        cmd = New SqlClient.SqlCommand("Update User_Logins set Usr_Password=@new,ModifiedBy=@code,ModifiedDateTime=getdate() where Usr_Code=@code")
        cmd.Parameters.AddWithValue("@new", txtNewPassword.Text)
        cmd.Parameters.AddWithValue("@code", getStringValue(gUserID, True))
        ExecuteParameterised(cmd)
        MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
        Me.Close()
        Return True
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SavePassword()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
