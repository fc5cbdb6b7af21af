' Runs a first-run setup wizard for a till, driven by an on-screen keyboard. The keyboard handlers
' write into whichever textbox last took focus, held in CtrlDisplayAt. On Load the app exits at
' once if ValidLicense.txt next to the executable already contains "Valid"; otherwise the form
' shows Panel1, where the user chooses between two paths. Yes leads to license activation through
' the GCV2 key form, and No lists SQL Server instances so the till can point at an existing
' server. Either path, once it succeeds, writes the ValidLicense.txt marker, saves till settings
' through getConfigFilePath and WriteSetting, calls ChangeComputerName1 and closes the form, so
' the wizard does not run again.
Imports System.ServiceProcess
Imports System.Management
Imports System.Collections.Specialized
Imports System.Configuration
Imports System.Net
Imports System.IO
Imports System.Windows.Forms
Public Class Form1

    ''' <summary>
    ''' Length cap applied by every keyboard handler before it edits the text; 0 turns the cap off.
    ''' Nothing in this class assigns it, so as initialised the check is skipped.
    ''' </summary>
    Private restrictlength As Integer = 0
    ''' <summary>
    ''' Target of the on-screen keyboard. Only the GotFocus handler for the company and key boxes
    ''' sets it, so clicking a keyboard button, which takes focus itself, still edits the last
    ''' textbox the user focused.
    ''' </summary>
    Private CtrlDisplayAt As TextBox

    Private Sub cmd0_Click(sender As System.Object, e As System.EventArgs) Handles cmd1.Click, cmd0.Click, cmd2.Click, cmd3.Click, cmd4.Click, cmd5.Click, cmd6.Click, cmd7.Click, cmd8.Click, cmd9.Click
        ''=====================================================================================================================================================================
        ''Purpose           :   This proc will display the appropriate number in the appropriate textbox when its corresponding button is clicked
        ''Procedure Type    :   cmd_Click
        ''Parameters        :   
        ''Returns           :   
        ''Date Created      :   19 sept 2017
        ''=====================================================================================================================================================================
        ''=====================================================================================================================================================================
        Dim btn As Button = DirectCast(sender, Button)
        ' Appending a placeholder character tests the length the text would have after one more
        ' key. With restrictlength 5, "1234" gives Len("12340") = 5 and is allowed, while "12345"
        ' gives 6 and is blocked.
        If restrictlength > 0 Then
            If Len(CtrlDisplayAt.Text & "0") > restrictlength Then Exit Sub
        End If
        If CtrlDisplayAt Is Nothing Then Exit Sub
        ' Each digit button shares this handler, so the button's caption is the character
        ' appended.
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & btn.Text
    End Sub
    Private Sub cmdQ_Click(sender As System.Object, e As System.EventArgs) Handles cmdX.Click, cmdW.Click, cmdV.Click, cmdU.Click, cmdT.Click, cmdS.Click, cmdR.Click, cmdQ.Click, cmdP.Click, cmdO.Click, cmdN.Click, cmdM.Click, cmdL.Click, cmdK.Click, cmdJ.Click, cmdI.Click, cmdH1.Click, cmdG.Click, cmdF.Click, cmdE.Click, cmdD.Click, cmdC.Click, cmdB.Click, cmdA.Click, cmdY.Click, cmdZ.Click
        ''=====================================================================================================================================================================
        ''Purpose           :   This proc will display the appropriate text values in the appropriate textbox when its corresponding button is clicked
        ''Procedure Type    :   cmd_Click
        ''Parameters        :   
        ''Returns           :   
        ''Date Created      :   19 sept 2017
        ''=====================================================================================================================================================================
        ''=====================================================================================================================================================================
        Dim btn As Button = DirectCast(sender, Button)
        If restrictlength > 0 Then
            If Len(CtrlDisplayAt.Text & "0") > restrictlength Then Exit Sub
        End If
        If CtrlDisplayAt Is Nothing Then Exit Sub
        ' The letter buttons append their caption, so a button's Text must be exactly the
        ' character it should type.
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & btn.Text
    End Sub
    Private Sub cmdBkp_Click(sender As System.Object, e As System.EventArgs) Handles cmdBkp.Click
        ''=====================================================================================================================================================================
        ''Purpose           :   This proc will delete the previous character in the textbox
        ''Procedure Type    :   cmd_Click
        ''Parameters        :   
        ''Returns           :   
        ''Date Created      :   19 sept 2017
        ''=====================================================================================================================================================================
        ''=====================================================================================================================================================================
        If restrictlength > 0 Then
            If Len(CtrlDisplayAt.Text & "0") > restrictlength Then Exit Sub
        End If
        If CtrlDisplayAt Is Nothing Then Exit Sub
        ' Guards the empty case, because Mid with a length of -1 would raise an exception.
        If Len(CtrlDisplayAt.Text) = 0 Then Exit Sub
        ' Keeps every character but the last, so "AB1" becomes "AB".
        CtrlDisplayAt.Text = Mid(CtrlDisplayAt.Text, 1, Len(CtrlDisplayAt.Text) - 1)
    End Sub
    Private Sub cmdClear1_Click(sender As System.Object, e As System.EventArgs) Handles cmdClear1.Click
        ''=====================================================================================================================================================================
        ''Purpose           :   This proc will clear all the value in the textbox
        ''Procedure Type    :   cmd_Click
        ''Parameters        :   
        ''Returns           :   
        ''Date Created      :   19 sept 2017
        ''=====================================================================================================================================================================
        ''=====================================================================================================================================================================
        If restrictlength > 0 Then
            If Len(CtrlDisplayAt.Text & "0") > restrictlength Then Exit Sub
        End If
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = ""
    End Sub

    Private Sub CmdSpace_Click(sender As System.Object, e As System.EventArgs) Handles CmdSpace.Click
        ''=====================================================================================================================================================================
        ''Purpose           :   This proc will display the a space in the textbox
        ''Procedure Type    :   cmd_Click
        ''Parameters        :   
        ''Returns           :   
        ''Date Created      :   19 sept 2017
        ''=====================================================================================================================================================================
        ''=====================================================================================================================================================================
        If restrictlength > 0 Then
            If Len(CtrlDisplayAt.Text & "0") > restrictlength Then Exit Sub
        End If
        If CtrlDisplayAt Is Nothing Then Exit Sub

        CtrlDisplayAt.Text = CtrlDisplayAt.Text & " "
    End Sub

    Private Sub frmAlphabetHeader_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ''=====================================================================================================================================================================
        ''Purpose           :   This proc will be automatically called when the form loads and will be used to set autosize properties
        ''Procedure Type    :   Form_Load
        ''Parameters        :   
        ''Returns           :   
        ''Date Created      :   19 sept 2017
        ''=====================================================================================================================================================================
        Softgroup.NetResize.License.LicenseName = "Example Licensee Ltd"
        ' Licensing details are set on the resize library before anything else on the form is laid
        ' out.
        Softgroup.NetResize.License.LicenseUser = "licensing@licensee.example"
        Softgroup.NetResize.License.LicenseKey = "<NETRESIZE_LICENSE_KEY>"
        Dim appSettings As NameValueCollection = System.Configuration.ConfigurationSettings.AppSettings
        ' SoftwareType is read once here, and every later branch and message-box title depends on
        ' it.
        SoftwareType = appSettings.Get("SOFTWARETYPE")
        Try
            Dim fileName As String = "ValidLicense.txt"
            ' A missing marker file throws here and the empty Catch swallows it, so a first run
            ' simply goes on to show the wizard.
            Dim sr As New StreamReader(Application.StartupPath & "\" & fileName)
            Dim licensekeyvalidate As String
            licensekeyvalidate = sr.ReadToEnd
            ' Any occurrence of "Valid" in the file counts. The success paths write exactly that
            ' word, so a configured till closes the application at start-up.
            If InStr(licensekeyvalidate, "Valid") > 0 Then
                Application.Exit()
                Exit Sub
            End If
            sr.Dispose()
        Catch ex As Exception

        End Try

        Label8.Text = "Thank you for choosing a quariren system" & vbCrLf & "We will now ask you some questions to configure your system." & vbCrLf & vbCrLf & "Is this the only system you have or the server?"

        ' Centres the picture horizontally inside Panel1. With a panel 800 wide and a picture 200
        ' wide, Left becomes 300.
        PictureBox1.Left = Me.Panel1.Width / 2 - PictureBox1.Width / 2
        PictureBox1.Top = 20 : PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage

        PictureBox2.Left = Me.Panel1.Width / 2 - PictureBox2.Width / 2
        PictureBox2.Top = 20 : PictureBox2.SizeMode = PictureBoxSizeMode.CenterImage
        ' The loading panel starts hidden and behind the others; the long-running handlers bring
        ' it forward while they work.
        pnlLoading.SendToBack()
        pnlLoading.Visible = False

        Panel1.BringToFront()

    End Sub
    ''' <summary>
    ''' Turns any value, including Nothing and DBNull from data rows, into a string, so callers can
    ''' compare results without null checks.
    ''' </summary>
    Function getStringValue(ByVal Val As Object, Optional ByVal trimval As Boolean = True) As String
        If Val Is Nothing Then
            getStringValue = ""
        ElseIf IsDBNull(Val) = True Then
            getStringValue = ""
        ElseIf Len(Val) = 0 Then
            getStringValue = ""
        Else
            If trimval = True Then
                ' With trimming on, "  abc " returns "abc"; pass False to keep the surrounding
                ' spaces.
                getStringValue = Trim(Val)
            Else
                getStringValue = Val
            End If
        End If
    End Function

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If restrictlength > 0 Then
            ' Uses the same one-more-character length test as the digit and letter buttons.
            If Len(Me.CtrlDisplayAt.Text & "0") > restrictlength Then Exit Sub
        End If
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "."
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If restrictlength > 0 Then
            If Len(Me.CtrlDisplayAt.Text & "0") > restrictlength Then Exit Sub
        End If
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "@"
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        If restrictlength > 0 Then
            If Len(Me.CtrlDisplayAt.Text & "0") > restrictlength Then Exit Sub
        End If
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "_"
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub txtCompanyName_GotFocus(sender As Object, e As System.EventArgs) Handles txtCompanyName.GotFocus, txtkey1.GotFocus, txtkey2.GotFocus, txtkey3.GotFocus, txtkey4.GotFocus, txtkey5.GotFocus, txtkey6.GotFocus
        ' Records the focused box so the keyboard handlers know where to type. Textboxes not
        ' listed here never become targets.
        CtrlDisplayAt = sender
    End Sub

    Private Sub txtkey1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtkey1.TextChanged, txtkey2.TextChanged, txtkey3.TextChanged, txtkey4.TextChanged, txtkey5.TextChanged, txtkey6.TextChanged
        Dim keyTxtbox As TextBox = sender
        ' Each key box holds five characters. Reaching five moves focus to the next box, and the
        ' sixth box has no Case, so focus stays there.
        If keyTxtbox.TextLength = 5 Then
            Select Case keyTxtbox.Name
                Case "txtkey1"
                    txtkey2.Focus()
                Case "txtkey2"
                    txtkey3.Focus()
                Case "txtkey3"
                    txtkey4.Focus()
                Case "txtkey4"
                    txtkey5.Focus()
                Case "txtkey5"
                    txtkey6.Focus()
            End Select
        End If
        ' Input longer than five characters is cut to its first five, so pasting "ABCDEFG" leaves
        ' "ABCDE". Setting Text raises TextChanged again, and that second pass, now at length 5,
        ' moves focus on.
        If keyTxtbox.TextLength > 5 Then
            keyTxtbox.Text = keyTxtbox.Text.Substring(0, 5)
        End If
    End Sub


    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles cmdValidateLicense.Click
        Dim frmEnterKey As GCV2.frmEnterKey
        Dim sDatabase As String
        ' The till number is fixed to Till01 before validation, so on this path the empty till
        ' check further down always passes.
        cmbTillNo_LicenseKey.Text = "Till01"
        If txtCompanyName.Text = "" Then
            MsgBox("Company Name needs To be entered", MsgBoxStyle.Critical, SoftwareType)
            txtCompanyName.Focus()
            Exit Sub
        End If
        ' Every key box must hold exactly five characters. The message is shown once, then focus
        ' goes to the first box that fails, checked from 1 to 6.
        If Len(txtkey1.Text) <> 5 Or Len(txtkey2.Text) <> 5 Or Len(txtkey3.Text) <> 5 Or Len(txtkey4.Text) <> 5 Or Len(txtkey5.Text) <> 5 Or Len(txtkey6.Text) <> 5 Then
            MsgBox("License key Is invalid,Each box should have 5 characters", MsgBoxStyle.Information, SoftwareType)
            If Len(txtkey1.Text) <> 5 Then
                txtkey1.Focus()
                Exit Sub
            ElseIf Len(txtkey2.Text) <> 5 Then
                txtkey2.Focus()
                Exit Sub
            ElseIf Len(txtkey3.Text) <> 5 Then
                txtkey3.Focus()
                Exit Sub
            ElseIf Len(txtkey4.Text) <> 5 Then
                txtkey4.Focus()
                Exit Sub
            ElseIf Len(txtkey5.Text) <> 5 Then
                txtkey5.Focus()
                Exit Sub
            ElseIf Len(txtkey6.Text) <> 5 Then
                txtkey6.Focus()
                Exit Sub
            End If
        End If
        If txtkey6.TextLength > 0 Then
            If SoftwareType = "QUARIREN" Then
                ' For the first software type, the first letter of the sixth block must be R or H,
                ' because that letter later chooses the database and config file.
                If Mid(txtkey6.Text, 1, 1) <> "R" And Mid(txtkey6.Text, 1, 1) <> "H" Then
                    MsgBox("Invalid License key", MsgBoxStyle.Information, SoftwareType)
                    txtkey6.Focus()
                    Exit Sub
                End If
            End If
        End If
        If cmbTillNo_LicenseKey.Text = "" Then
            MsgBox("Please Select the Till No", MsgBoxStyle.Information, SoftwareType)
            cmbTillNo_LicenseKey.Focus()
            Exit Sub
        End If
        frmEnterKey = New GCV2.frmEnterKey
        ''-------------------------
        GCV2.modGenareteClient.LicenseActivationfromActivationScreen = True
        If SoftwareType = "QUARIREN" Then
            ' The server name is the local host name followed by a backslash and a named instance,
            ' so activation configures this machine as its own database server.
            GCV2.modGenareteClient.dbserverName = Dns.GetHostName & "\QUARIREN"
            GCV2.modGenareteClient.DatabaseServer = Dns.GetHostName & "\QUARIREN"
            ' The first letter of the sixth key block selects the database, the configFile value
            ' and sDatabase: R picks the retail set and H the hospitality set.
            If Mid(txtkey6.Text, 1, 1) = "R" Then
                GCV2.modGenareteClient.Database = "RetailV2"
                GCV2.modGenareteClient.dbDatabase = "RetailV2"
                configFile = "Retail"
                sDatabase = "RetailV2"
            End If
            If Mid(txtkey6.Text, 1, 1) = "H" Then
                GCV2.modGenareteClient.Database = "HospitalityV2"
                GCV2.modGenareteClient.dbDatabase = "HospitalityV2"
                configFile = "Hospitality"
                sDatabase = "HospitalityV2"
            End If
            GCV2.modGenareteClient.UserID = "QUARIREN"
            GCV2.modGenareteClient.dbUserName = "QUARIREN"
            GCV2.modGenareteClient.Password = "<TILL_DB_PASSWORD>"
            GCV2.modGenareteClient.dbPwd = "<TILL_DB_PASSWORD>"
        ElseIf SoftwareType = "OBSATIA" Then
            ' The second software type uses the same host-and-instance pattern, with its own
            ' database names and credentials, and does not assign sDatabase.
            GCV2.modGenareteClient.dbserverName = Dns.GetHostName & "\QUARIREN"

            If Mid(txtkey6.Text, 1, 1) = "R" Then
                GCV2.modGenareteClient.Database = "Obsatia_RetailV2"
                GCV2.modGenareteClient.dbDatabase = "Obsatia_RetailV2"
                configFile = "Retail"
            End If
            If Mid(txtkey6.Text, 1, 1) = "H" Then
                GCV2.modGenareteClient.Database = "Obsatia_HospitalityV2"
                GCV2.modGenareteClient.dbDatabase = "Obsatia_HospitalityV2"
                configFile = "Hospitality"
            End If
            GCV2.modGenareteClient.UserID = "TeldeNia"
            GCV2.modGenareteClient.dbUserName = "QUARIREN"
            GCV2.modGenareteClient.Password = "<SECOND_DB_PASSWORD>"
            GCV2.modGenareteClient.dbPwd = "<TILL_DB_PASSWORD>"
        End If
        ''--------------------------
        frmEnterKey.txtKey1.Text = txtkey1.Text
        frmEnterKey.txtKey2.Text = txtkey2.Text
        frmEnterKey.txtKey3.Text = txtkey3.Text
        frmEnterKey.txtKey4.Text = txtkey4.Text
        frmEnterKey.txtKey5.Text = txtkey5.Text
        frmEnterKey.lblCompanyName.Text = txtCompanyName.Text
        frmEnterKey.lblExpiresOn.Text = Today.Date.ToString("dd/MM/yyyy")
        ' Shown modally, so the code below runs only after the key form closes, then reads the
        ' result from GCV2.modGenareteClient.ValidLicense.
        frmEnterKey.ShowDialog()
        ''--------------------------
        If GCV2.modGenareteClient.ValidLicense = True Then
            pnlLoading.Visible = True
            pnlLoading.BringToFront()
            Label10.Text = "Please be patient whilst we are configuring your system." & vbCrLf & vbCrLf & "The system may restart once configuration is complete."
            ' Lets the loading panel paint before the file writes and settings changes that
            ' follow, which run on the UI thread.
            Application.DoEvents()
            Dim fileName As String = "ValidLicense.txt"
            ' Writes the marker that Load checks, so the wizard is skipped on the next start.
            Dim sw As New StreamWriter(Application.StartupPath & "\" & fileName)
            sw.Write("Valid")
            sw.Dispose()
            ' Called before the WriteSetting calls that take adminpath and TillPath, and after
            ' configFile was set above.
            getConfigFilePath()
            WriteSetting("TillNo", cmbTillNo_LicenseKey.Text, adminpath)
            WriteSetting("TillNo", cmbTillNo_LicenseKey.Text, TillPath)
            RemoveOtherShortCuts(cmbTillNo_LicenseKey.Text, sDatabase, "")
            MsgBox("Valid License", MsgBoxStyle.Information, SoftwareType)
            ' Runs after the success message and just before the form closes, using the trimmed
            ' till number.
            ChangeComputerName1(Trim(cmbTillNo_LicenseKey.Text))
            Me.Close()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub cmdYes_Click(sender As System.Object, e As System.EventArgs) Handles cmdYes.Click
        ' Switches to the activation panel by hiding the question and IP panels and bringing
        ' pnlActivation forward.
        Panel1.Visible = False : Panel1.SendToBack() : Me.pnlIpConfig.SendToBack()
        Me.pnlIpConfig.Visible = False : pnlActivation.BringToFront() : pnlActivation.Visible = True
    End Sub

    Private Sub cmdNo_Click(sender As System.Object, e As System.EventArgs) Handles cmdNo.Click
        ''=====================================================================================================================================================================
        ''Purpose           :   This event is used to determine whether the software is the server or not
        ''Procedure Type    :   cmd_Click
        ''Parameters        :
        ''Returns           :
        ''Date Created      :   19 sept 2017
        ''=====================================================================================================================================================================
        ''=====================================================================================================================================================================
        Try
            pnlLoading.BringToFront() : pnlLoading.Visible = True
            ' Lets the loading panel appear before the network enumeration, which can take several
            ' seconds.
            Application.DoEvents()
            ' Asks the network for visible SQL Server instances. Column 0 of each row is the
            ' server name and column 1 the instance name.
            Dim instance As System.Data.Sql.SqlDataSourceEnumerator = System.Data.Sql.SqlDataSourceEnumerator.Instance
            Dim dt As System.Data.DataTable = instance.GetDataSources()
            cmbSqlInstances.Items.Clear()
            For i = 0 To dt.Rows.Count - 1
                If SoftwareType = "QUARIREN" Then
                    ' For the first software type, only instances whose name matches that type,
                    ' ignoring case, are offered. A server with no matching instance does not
                    ' appear.
                    If LCase(getStringValue(dt.Rows(i)(1))) = "quariren" Then
                        cmbSqlInstances.Items.Add(dt.Rows(i)(0) & "\" & dt.Rows(i)(1))
                    End If
                Else
                    ' For other types every server is listed, as "server\instance" when an
                    ' instance name exists and as the bare server name for a default instance.
                    If getStringValue(dt.Rows(i)(1)) <> "" Then
                        cmbSqlInstances.Items.Add(dt.Rows(i)(0) & "\" & dt.Rows(i)(1))
                    Else
                        cmbSqlInstances.Items.Add(dt.Rows(i)(0))
                    End If

                End If

            Next
        Catch ex As Exception
            ' Enumeration errors are reported but not rethrown, so the panel switch below still
            ' happens and the list may simply be empty.
            MsgBox(ex.Message, MsgBoxStyle.Information, SoftwareType)

        End Try
        ' Stopping the timer stops the blinking of Label8 once the user has left the question
        ' screen.
        Timer1.Enabled = False
        Panel1.Visible = False : Panel1.SendToBack() : pnlLoading.SendToBack() : pnlLoading.Visible = False
        Me.pnlActivation.SendToBack() : Me.pnlActivation.Visible = False : pnlIpConfig.BringToFront() : pnlIpConfig.Visible = True
        Exit Sub
    End Sub



    Private Sub Button4_Click_1(sender As System.Object, e As System.EventArgs) Handles cmdConfigureTill_Close.Click
        Me.Close()
    End Sub

    Private Sub Button5_Click_1(sender As System.Object, e As System.EventArgs) Handles cmdConfigureTill.Click
        ' Both the server and the till number must be chosen before any setting is written.
        If Trim(cmbSqlInstances.Text) = "" Then
            MsgBox("Please Select the Database server Detail", MsgBoxStyle.Information, SoftwareType)
            cmbSqlInstances.Focus()
            Exit Sub
        End If
        If Trim(cmbTillNo_IpAddress.Text) = "" Then
            MsgBox("Please Select the Till No", MsgBoxStyle.Information, SoftwareType)
            cmbTillNo_IpAddress.Focus()
            Exit Sub
        End If

        pnlLoading.Visible = True
        pnlLoading.BringToFront()
        Label10.Text = "Please be patient whilst we are configuring your system." & vbCrLf & vbCrLf & "The system may restart once configuration is complete."
        Application.DoEvents()
        Dim connStr As String = ""
        If SoftwareType = "QUARIREN" Then
            ' The chosen server is tried for the retail product first, then for hospitality. The
            ' first CheckSyskeys call that returns a non-empty string decides configFile and the
            ' database passed to RemoveOtherShortCuts.
            If CheckSyskeys("RetailV2", cmbSqlInstances.Text) <> "" Then
                configFile = "Retail"
                getConfigFilePath()
                ' ServerName and TillNo go to both the admin and the till config paths, so both
                ' programs on this machine point at the same server and till.
                WriteSetting("ServerName", cmbSqlInstances.Text, adminpath)
                WriteSetting("TillNo", cmbTillNo_IpAddress.Text, adminpath)
                WriteSetting("ServerName", cmbSqlInstances.Text, TillPath)
                WriteSetting("TillNo", cmbTillNo_IpAddress.Text, TillPath)
                RemoveOtherShortCuts(cmbTillNo_IpAddress.Text, "RetailV2", cmbSqlInstances.Text)
                disableSQLservices()
                ' Same marker as the activation path, so this path also prevents the wizard from
                ' running again.
                Dim fileName As String = "ValidLicense.txt"
                Dim sw As New StreamWriter(Application.StartupPath & "\" & fileName)
                sw.Write("Valid") : sw.Dispose()
                MsgBox("Configured Till successfully", MsgBoxStyle.Information, AppTitle)
                ChangeComputerName1(Trim(cmbTillNo_IpAddress.Text))
                Me.Close()

            Else

                If CheckSyskeys("HospitalityV2", cmbSqlInstances.Text) <> "" Then
                    configFile = "Hospitality"
                    getConfigFilePath()
                    WriteSetting("ServerName", cmbSqlInstances.Text, adminpath)
                    WriteSetting("TillNo", cmbTillNo_IpAddress.Text, adminpath)
                    WriteSetting("ServerName", cmbSqlInstances.Text, TillPath)
                    WriteSetting("TillNo", cmbTillNo_IpAddress.Text, TillPath)
                    RemoveOtherShortCuts(cmbTillNo_IpAddress.Text, "HospitalityV2", cmbSqlInstances.Text)
                    disableSQLservices()
                    Dim fileName As String = "ValidLicense.txt"
                    Dim sw As New StreamWriter(Application.StartupPath & "\" & fileName)
                    sw.Write("Valid") : sw.Dispose()
                    MsgBox("Configured Till successfully", MsgBoxStyle.Information, AppTitle)
                    ChangeComputerName1(Trim(cmbTillNo_IpAddress.Text))
                    Me.Close() : Exit Sub
                Else  '' Neither Hospitality nor Retail are configured
                    ' When neither database answers, nothing is written, and the loading panel is
                    ' hidden so the user can pick another server.
                    MsgBox("No software is configured on the target server. Please configure the server system and then try again.")
                    pnlLoading.Visible = False : pnlLoading.SendToBack()
                    Exit Sub
                End If
            End If
        Else  ''============================= Non quariren cases here 
        End If
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Shows Label8 on even seconds and hides it on odd ones, so second 14 shows it and second
        ' 15 hides it, making the question blink about once a second.
        If Second(Date.Now) Mod 2 = 0 Then
            Label8.Visible = True
        Else
            Label8.Visible = False
        End If
    End Sub

    Private Sub txtCompanyName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompanyName.KeyUp, txtkey6.KeyUp, txtkey5.KeyUp, txtkey4.KeyUp, txtkey3.KeyUp, txtkey2.KeyUp, txtkey1.KeyUp
        Dim txt As TextBox = CType(sender, TextBox)
        ' Upper-cases what was typed. Assigning Text moves the caret to the start, so the next
        ' line puts it back at the end to keep typing in order.
        txt.Text = txt.Text.ToUpper()
        ' Starts the selection at the end of the text, where no characters remain to select, so it
        ' acts as a caret placed after the last letter.
        txt.Select(Len(txt.Text), 1)
    End Sub
    Private Sub Form1_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim oRectangle As New Rectangle(0, 0, Me.Width, Me.Height)
        Dim oGraphics As Graphics = e.Graphics
        Dim oColorConvertor As New ColorConverter()
        ' ColorConverter reads the comma-separated strings as red, green and blue values.
        Dim oColor1 As Color = oColorConvertor.ConvertFromString("0,224,255")
        Dim oColor2 As Color = oColorConvertor.ConvertFromString("0,142,162")
        ' Fills the whole form with a gradient between the two colours at an angle of -37 degrees.
        ' The brush is disposed after each paint because a new one is made every time.
        Dim oBrush As New Drawing2D.LinearGradientBrush(oRectangle, oColor1, oColor2, -37)
        oGraphics.FillRectangle(oBrush, oRectangle)
        oBrush.Dispose()
    End Sub

    Private Sub panel1_tofront(sender As System.Object, e As System.EventArgs) Handles cmdBack.Click, cmdConfigureTill_Back.Click
        ' Both back buttons return to the question panel only by bringing it forward, so the other
        ' panels keep their visibility underneath it.
        Panel1.BringToFront() : Panel1.Visible = True
    End Sub

End Class
