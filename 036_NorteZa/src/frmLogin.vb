''' <summary>
''' The back office's login, after the till's frmLogin: checks the user code and pass code against
''' User_Logins, records the login in Login_History and loads the user's access rights.
''' </summary>
Public Class frmLogin
    Inherits frmNumPad1

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ModColorSchemes.SetFormColors(Me)
        CtrlDisplayAt = txtUserCode
    End Sub

    Private Sub frmLogin_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txtUserCode.Focus()
    End Sub

    Private Sub txtUserCode_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.GotFocus
        CtrlDisplayAt = txtUserCode
    End Sub

    Private Sub txtPasscode_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPasscode.GotFocus
        CtrlDisplayAt = txtPasscode
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ValidateUser()
    End Sub

    Private Sub txtPasscode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPasscode.KeyPress
        If Asc(e.KeyChar()) = Keys.Enter Then ValidateUser()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        gUserID = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True and sets gUserID, gUserName and the access flags when the codes match a user
    ''' that is not deleted; otherwise shows the message and leaves gUserID empty.
    ''' </summary>
    Friend Function ValidateUser() As Boolean
        If Len(txtUserCode.Text) = 0 Then
            MsgBox("Please enter User Code", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Return False
        End If
        If Len(txtPasscode.Text) = 0 Then
            MsgBox("Please enter Pass Code", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Return False
        End If
        Dim cmd As New SqlClient.SqlCommand("Select *,Usr_Title + ' ' + Usr_FName + ' ' + CASE WHEN Usr_MName <> '' THEN Usr_MName + ' ' ELSE '' END + Usr_LName AS EmpName from User_Logins where usr_code=@code and Usr_Password=@pwd and Is_Deleted='N'")
        cmd.Parameters.AddWithValue("@code", txtUserCode.Text)
        cmd.Parameters.AddWithValue("@pwd", txtPasscode.Text)
        Dim dt As DataTable = LoadDataTableParameterised(cmd)
        If dt.Rows.Count = 0 Then
            MsgBox("Not a Valid User", MsgBoxStyle.Information, AppTitle)
            txtPasscode.Text = ""
            txtUserCode.Focus()
            Return False
        End If
        gUserID = getStringValue(dt.Rows(0)("Usr_Code"), True)
        gUserName = getStringValue(dt.Rows(0)("EmpName"), True)
        dt.Dispose()
        Dim rsInsertLoginHistory As New ADODB.Recordset
        rsInsertLoginHistory.Open("Select Top 1 * from Login_History", Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        rsInsertLoginHistory.AddNew()
        rsInsertLoginHistory.Fields("User_Id").Value = gUserID
        rsInsertLoginHistory.Fields("Login_DateTime").Value = Now()
        rsInsertLoginHistory.Update()
        rsInsertLoginHistory.Close()
        LoadAccessRights(gUserID)
        Me.Close()
        Return True
    End Function

End Class
