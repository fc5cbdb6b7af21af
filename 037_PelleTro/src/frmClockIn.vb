Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.ServiceModel
Imports System.Web.Services.Protocols

''' <summary>
''' Time-clock form where staff identify themselves and then sign in or sign out. They give a swipe
''' ID, or a user code and pass code, typed or entered with the on-screen digit buttons. cmdOK_Click
''' checks the credentials against User_Logins, appends a Login_History row and caches the name,
''' code, pay and salary type in fields. It then reads the user's latest User_ClockIn_ClockOut row
''' to decide which of the sign-in or sign-out buttons to enable. Those buttons insert a clock row
''' or stamp the newest open one using the cached fields, so OK must succeed first; ClearValues then
''' resets the form. With resilience and head-office settings present, clock rows go through
''' FetchRs_otherdb instead of the local connection.
''' </summary>
Public Class frmClockIn
    Private UserName As String
    Private LastSignedIn As String
    Private LastSignedOut As String
    ''' <summary>
    ''' Copied from the user code box only after a successful credential check; sign in and sign out
    ''' use this value, not the box.
    ''' </summary>
    Private UserCode As String
    Private ClockedState As String
    ''' <summary>
    ''' Amount from User_Logins, copied into every new clock row alongside SalaryType.
    ''' </summary>
    Private Pay As Decimal
    Private SalaryType As String
    ''' <summary>
    ''' Text box that the digit, clear and backspace buttons act on, set by the GotFocus handlers;
    ''' while it is Nothing those buttons do nothing.
    ''' </summary>
    Private CtrlDisplayAt As System.Windows.Forms.TextBox

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub txtSwipeID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSwipeID.GotFocus
        CtrlDisplayAt = txtSwipeID
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Shows the current date and time on each tick, using the default string conversion of
        ' Now.
        lblTime.Text = Now
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        ' Without a defined branch code the form skips connection, focus setup and caption
        ' translation.
        If Not GetBranchCodeDefined() Then Exit Sub

        ' Called directly so the connection check and initial focus also run during load.
        frmLogin_Activated(Me, e)
        Try
            ' Translated captions apply only when the setting is "Yes", using rows for screen
            ' SIGNINOUT; any error here is swallowed so the form still opens.
            If SHOWMULTILANGUAGECTRLS = "Yes" Then
                Dim DRSCREENS() As DataRow = DTMULTLANGCTRLS.Select("ScreenName='SIGNINOUT'")
                If DRSCREENS.Length > 0 Then AddMultiLang_Form(Me, DRSCREENS)
            End If
        Catch
        End Try
    End Sub

    Private Sub frmLogin_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Every handler uses the shared Conn, so it is reopened here whenever the form is
        ' activated with it closed.
        If Conn.State = ADODB.ObjectStateEnum.adStateClosed Then OpenConnection()
        GetBranchCodeDefined()

        ' Swipe-capable setups start in the swipe box, others in the user code box.
        If gHasSwipeFeature Then
            txtSwipeID.Focus()
        Else
            txtUserCode.Focus()
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim SelRS As New ADODB.Recordset
        Try

            ' A non-blank swipe ID is turned into the user code and password in the boxes, so the
            ' checks below treat swipe and typed entry the same way; an unknown ID clears the box
            ' and stops.
            If Len(Trim(txtSwipeID.Text)) > 0 Then
                SelRS = Conn.Execute("Select Usr_Code,Usr_Password from User_Logins where Is_Deleted='N' and SwipeID='" & FixQuotes(txtSwipeID.Text) & "'")
                If Not SelRS.EOF Then
                    txtUserCode.Text = SelRS("Usr_Code").Value
                    txtPasscode.Text = SelRS("Usr_Password").Value
                    SelRS.Close()
                Else
                    SelRS.Close()
                    MsgBox("Not a Valid User", MsgBoxStyle.Information, AppTitle)
                    txtSwipeID.Text = ""
                    txtSwipeID.Focus()
                    Exit Sub
                End If
            End If

            If Len(txtUserCode.Text) = 0 Then
                MsgBox("Please enter User Code", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If

            If Len(txtPasscode.Text) = 0 Then
                MsgBox("Please enter Pass Code", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If


            ' EmpName joins title, first, middle (only when non-blank, with its trailing space)
            ' and last name; for example "Mr", "A", "", "B" gives "Mr A B".
            SelRS = Conn.Execute("Select *,Usr_Title + ' ' + Usr_FName + ' ' + CASE WHEN Usr_MName <> '' THEN Usr_MName + ' ' ELSE '' END + Usr_LName AS EmpName,Amount,SalaryType from User_Logins where usr_code='" & FixQuotes(txtUserCode.Text) & "' and Usr_Password='" & FixQuotes(txtPasscode.Text) & "' and Is_Deleted='N'")

            If Not SelRS.EOF Then
                UserName = SelRS.Fields("EmpName").Value
                lblUserDetails.Text = "Hello ," & UserName
                UserCode = txtUserCode.Text
                Pay = SelRS.Fields("Amount").Value
                SalaryType = SelRS.Fields("SalaryType").Value

                Dim r As New ADODB.Recordset

                ' A one-row keyset/optimistic recordset gives an updatable cursor for AddNew, so
                ' each successful check appends one Login_History row with the time.
                r.Open("Select Top 1 * from Login_History", Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                r.AddNew()
                r.Fields("User_Id").Value = txtUserCode.Text
                r.Fields("Login_DateTime").Value = Now
                r.Update()
                r.Close()

                ' Only the newest clock row for the user, by ClockedInDateTime, decides the button
                ' state.
                If HasResilience And HODBSETTINGS <> "" Then
                    r = FetchRs_otherdb("Select Top 1 * from User_ClockIn_ClockOut where UserCode='" & FixQuotes(txtUserCode.Text) & "' Order by ClockedInDateTime desc", HODBSETTINGS)
                Else
                    r.Open("Select Top 1 * from User_ClockIn_ClockOut where UserCode='" & FixQuotes(txtUserCode.Text) & "' Order by ClockedInDateTime desc")
                End If
                If Not r.EOF Then
                    ' A clocked-out latest row, or no row at all, offers sign in; an open row
                    ' offers sign out. EnableButtons gets True to mean "currently signed in".
                    If r.Fields("ClockedOut").Value = True Then
                        EnableButtons(False)
                        lblLastClockedIn.Text = "Last Signed Out At:" & r.Fields("ClockedOutDateTime").Value
                    Else
                        lblLastClockedIn.Text = "Last Signed In At:" & r.Fields("ClockedInDateTime").Value
                        EnableButtons(True)
                    End If
                Else
                    EnableButtons(False)
                End If
                r.Close()
            Else
                MsgBox("Not a Valid User", MsgBoxStyle.Information, AppTitle)
                txtPasscode.Text = ""
                txtUserCode.Focus()
                SelRS.Close()
                Exit Sub
            End If
            SelRS.Close()

        Catch
            ' Any failure shows the VB Err description and closes the user recordset if it is
            ' still open.
            MsgBox(Err().Description)
            If SelRS.State <> ADODB.ObjectStateEnum.adStateClosed Then SelRS.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enables exactly one of the two buttons: True leaves only sign out enabled, False only sign
    ''' in.
    ''' </summary>
    Private Sub EnableButtons(ByVal SignedIn As Boolean)
        If SignedIn Then
            cmdSignIn.Enabled = False
            cmdSignOut.Enabled = True
        Else
            cmdSignIn.Enabled = True
            cmdSignOut.Enabled = False
        End If
    End Sub

    Private Sub txtUserCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserCode.KeyPress, txtPasscode.KeyPress
        onlyNumbers(txtUserCode, e, False, False)
        ' Enter in either the user code or pass code box runs the same check as the OK button.
        If Asc(e.KeyChar) = 13 Then cmdOK_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Appends a clock row with ClockedIn=1, the time, the cached pay and salary type and the
    ''' branch. It does not check for an open row itself; the button is enabled only when
    ''' cmdOK_Click found the latest row clocked out or absent.
    ''' </summary>
    Private Sub cmdSignIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSignIn.Click
        Try
            Dim r As New ADODB.Recordset

            If HasResilience And HODBSETTINGS <> "" Then
                r = FetchRs_otherdb("Select Top 1 * from User_ClockIn_ClockOut", HODBSETTINGS)
            Else
                r.Open("Select Top 1 * from User_ClockIn_ClockOut", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If
            r.AddNew()
            r.Fields("UserCode").Value = UserCode
            r.Fields("ClockedIn").Value = 1
            r.Fields("ClockedInDateTime").Value = Now
            r.Fields("Pay").Value = Pay
            r.Fields("SalaryType").Value = SalaryType
            r.Fields("Br_Code").Value = gBranchCode
            r.Update()
            r.Close()
            MsgBox("Successfully Signed In", MsgBoxStyle.Information, AppTitle)
            ClearValues()
        Catch ex As Exception
            MsgBox("Error in Sign In " & Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Updates, rather than inserts, the newest ClockedIn=1 row for the cached user, marking it
    ''' clocked out and overwriting Br_Code with the current branch.
    ''' </summary>
    Private Sub cmdSignOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSignOut.Click
        Try
            Dim r As New ADODB.Recordset

            If HasResilience And HODBSETTINGS <> "" Then
                r = FetchRs_otherdb("Select Top 1 * from User_ClockIn_ClockOut where ClockedIn=1 and  UserCode='" & FixQuotes(UserCode) & "' order by ClockedInDateTime Desc", HODBSETTINGS)
            Else
                r.Open("Select Top 1 * from User_ClockIn_ClockOut where ClockedIn=1 and  UserCode='" & FixQuotes(UserCode) & "' order by ClockedInDateTime Desc", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If
            r.Fields("ClockedOut").Value = True
            r.Fields("ClockedOutDateTime").Value = Now
            r.Fields("Br_Code").Value = gBranchCode
            r.Update()
            r.Close()
            MsgBox("Successfully Signed Out", MsgBoxStyle.Information, AppTitle)
            ClearValues()
        Catch ex As Exception
            MsgBox("Error in Sign In " & Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Both buttons end up disabled, so another successful OK is needed before the next sign
    ''' action; focus returns to the swipe box.
    ''' </summary>
    Private Sub ClearValues()
        cmdSignIn.Enabled = False
        cmdSignOut.Enabled = False
        lblLastClockedIn.Text = ""
        lblUserDetails.Text = ""
        txtUserCode.Text = ""
        txtPasscode.Text = ""
        txtSwipeID.Text = ""
        txtSwipeID.Focus()
    End Sub

    ''' <summary>
    ''' Needs typed code and pass code, since no swipe lookup happens here. It repeats the
    ''' credential check, then requires a 'Clock In Adjustment' rights row with non-zero AccessTrue.
    ''' </summary>
    Private Sub cmdAdjustSignOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdjustSignOut.Click
        If Len(txtUserCode.Text) = 0 Then
            MsgBox("Please enter User Code", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If

        If Len(txtPasscode.Text) = 0 Then
            MsgBox("Please enter Pass Code", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If

        'check if user exist
        Dim SelRS As New ADODB.Recordset
        Dim RSAccess As New ADODB.Recordset
        Dim TFRM As frmAdjustSignOut


        SelRS = Conn.Execute("Select *,Usr_Title + ' ' + Usr_FName + ' ' + CASE WHEN Usr_MName <> '' THEN Usr_MName + ' ' ELSE '' END + Usr_LName AS EmpName,Amount,SalaryType from User_Logins where usr_code='" & FixQuotes(txtUserCode.Text) & "' and Usr_Password='" & FixQuotes(txtPasscode.Text) & "' and Is_Deleted='N'")

        If SelRS.EOF Then
            MsgBox("User doesn't exist", MsgBoxStyle.Information, AppTitle)
            txtUserCode.Text = ""
            txtPasscode.Text = ""
            txtSwipeID.Text = ""
            SelRS.Close()
        Else
            If Not SelRS.EOF Then
                ' A missing rights row and AccessTrue = 0 both show gAccessRights_Command and
                ' stop.
                RSAccess = FetchRs("Select AccessTrue from AccessRights_Employees where AccessRightScreen='Clock In Adjustment' and User_Code='" & FixQuotes(txtUserCode.Text) & "'")
                If RSAccess.EOF Then
                    MsgBox(gAccessRights_Command, MsgBoxStyle.Information, AppTitle)
                    RSAccess.Close()
                    SelRS.Close()
                    Exit Sub
                Else
                    If RSAccess.Fields(0).Value = 0 Then
                        MsgBox(gAccessRights_Command, MsgBoxStyle.Information, AppTitle)
                        RSAccess.Close()
                        SelRS.Close()
                        Exit Sub
                    End If
                End If
                RSAccess.Close()

            End If
            SelRS.Close()

            ' The adjustment form opens modally and receives no user details from this form.
            TFRM = New frmAdjustSignOut
            TFRM.ShowDialog()

            txtUserCode.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Each digit button appends its own caption to the focused box; for example "12" followed by
    ''' cmd3 gives "123".
    ''' </summary>
    Private Sub cmd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1.Click, cmd2.Click, cmd3.Click, cmd4.Click, cmd5.Click, cmd6.Click, cmd7.Click, cmd8.Click, cmd9.Click, cmd0.Click
        Dim tempCmd As Button
        tempCmd = sender
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & tempCmd.Text
    End Sub

    Private Sub txtPasscode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPasscode.GotFocus, txtUserCode.GotFocus
        ' The user code and pass code boxes become the keypad target when focused, as the swipe
        ' box does in its own handler.
        CtrlDisplayAt = sender
    End Sub

    Private Sub cmdclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclear.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = ""
    End Sub

    Private Sub cmdBkp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBkp.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        If Len(CtrlDisplayAt.Text) = 0 Then Exit Sub
        ' Drops the last character, so "123" becomes Mid("123", 1, 2) = "12"; the length check
        ' above keeps Mid from getting a negative length.
        CtrlDisplayAt.Text = Mid(CtrlDisplayAt.Text, 1, Len(CtrlDisplayAt.Text) - 1)
    End Sub

    Private Sub txtSwipeID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSwipeID.KeyPress

        ' Enter in the swipe box runs the same check as the OK button, starting with the swipe
        ' lookup.
        If Asc(e.KeyChar) = 13 Then cmdOK_Click(Me, e)
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
