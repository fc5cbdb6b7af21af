Imports GCV2
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.Management
Imports System.Net
Imports System.Net.Mail
Imports System.IO

Public Class frmPosConfigv2
    ''' <summary>
    ''' Length limit for the on-screen keyboard. It starts at 0, which turns the limit off. With a
    ''' limit of 10 and 10 characters already typed, Len(text &amp; "0") is 11, which is more than
    ''' 10, so the click is ignored. With 9 characters it is 10, so the key is appended.
    ''' </summary>
    Dim restrictlength As Integer = 0
    ''' <summary>
    ''' The text box that the on-screen keyboard buttons write into. It is set by the GotFocus
    ''' handler shared by the company name, the six key boxes and the activation code box, so the
    ''' last of these to take focus receives the typed characters.
    ''' </summary>
    Dim CtrlDisplayAt As TextBox

    ''' <summary>
    ''' Shared handler for the ten digit buttons. It appends the caption of the clicked button, so
    ''' the caption is the character that gets typed.
    ''' </summary>
    Private Sub cmd0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd0.Click, cmd1.Click, cmd2.Click, cmd3.Click, cmd4.Click, cmd5.Click, cmd6.Click, cmd7.Click, cmd8.Click, cmd9.Click
        Dim cmd As Button
        cmd = CType(sender, Button)
        ' Same length test as the other keyboard handlers. Appending "0" counts the character
        ' about to be added, so the limit is checked against the length after the key, not before
        ' it.
        If restrictlength > 0 AndAlso Len(Me.CtrlDisplayAt.Text & "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & cmd.Text
    End Sub
    ''' <summary>
    ''' Shared handler for the letter buttons and cmdhifun. Like the digit handler, it appends
    ''' whatever caption the clicked button shows.
    ''' </summary>
    Private Sub cmdQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdA.Click, cmdB.Click, cmdC.Click, cmdD.Click, cmdE.Click, cmdF.Click, cmdG.Click, cmdH1.Click, cmdI.Click, cmdJ.Click, cmdK.Click, cmdL.Click, cmdM.Click, cmdN.Click, cmdO.Click, cmdP.Click, cmdQ.Click, cmdR.Click, cmdS.Click, cmdT.Click, cmdU.Click, cmdV.Click, cmdW.Click, cmdX.Click, cmdY.Click, cmdZ.Click, cmdhifun.Click
        Dim cmd As Button
        cmd = CType(sender, Button)
        If restrictlength > 0 AndAlso Len(Me.CtrlDisplayAt.Text & "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & cmd.Text
    End Sub
    ''' <summary>
    ''' Backspace key. It removes the last character of the focused box.
    ''' </summary>
    Private Sub cmdBkp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBkp.Click
        If restrictlength > 0 AndAlso Len(Me.CtrlDisplayAt.Text & "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        ' Stops on an empty box, because Mid with a length of -1 would fail. For "AB" the next
        ' line keeps Mid("AB", 1, 1) = "A".
        If Len(CtrlDisplayAt.Text) = 0 Then Exit Sub
        CtrlDisplayAt.Text = Mid(CtrlDisplayAt.Text, 1, Len(CtrlDisplayAt.Text) - 1)
    End Sub
    ''' <summary>
    ''' Clears the whole focused box instead of removing one character.
    ''' </summary>
    Private Sub cmdClear1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear1.Click
        If restrictlength > 0 AndAlso Len(Me.CtrlDisplayAt.Text & "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = ""
    End Sub
    ''' <summary>
    ''' Appends a space, because the space bar has no caption to copy.
    ''' </summary>
    Private Sub CmdSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSpace.Click
        If restrictlength > 0 AndAlso Len(Me.CtrlDisplayAt.Text & "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & " "
    End Sub

    ''' <summary>
    ''' Fixed-character keys: this one appends ".", and the next two append "@" and "_". Each runs
    ''' the same limit and focus checks as the letter keys.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If restrictlength > 0 AndAlso Len(Me.CtrlDisplayAt.Text & "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "."
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If restrictlength > 0 AndAlso Len(Me.CtrlDisplayAt.Text & "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "@"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If restrictlength > 0 AndAlso Len(Me.CtrlDisplayAt.Text & "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "_"
    End Sub

    ''' <summary>
    ''' Closes the form without saving any configuration.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Chooses how cmdValidateLicense works. When True, it sends an activation code to the licence
    ''' web service. When False, it checks the six typed key boxes offline. Only cmdYes_Click sets
    ''' it to True.
    ''' </summary>
    Dim HasInternetConnection As Boolean = False
    ''' <summary>
    ''' Sets the form up for one of two entry paths. If OnlineDownload is set, it skips the welcome
    ''' panel and goes straight to activation code entry. Otherwise it stops the application if
    ''' setup was already completed, then brands and shows the welcome panel.
    ''' </summary>
    Private Sub frmAlphabetHeader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Softgroup.NetResize.License.LicenseName = "Sample Trading Company"
        Softgroup.NetResize.License.LicenseUser = "licensing@sample-trading.example"
        Softgroup.NetResize.License.LicenseKey = "YOUR_NETRESIZE_LICENSE_KEY"
        ' SOFTWARETYPE from the application settings decides the branding, the SQL instance names
        ' and the licence service used throughout the form.
        Dim appSettings As System.Collections.Specialized.NameValueCollection = System.Configuration.ConfigurationSettings.AppSettings
        SoftwareType = appSettings.Get("SOFTWARETYPE")
        ' Online download path: it hides the welcome panel and logos and puts the Request
        ' Activation Code button where the Back button was. It then calls cmdYes_Click directly,
        ' so the activation panel comes up already in activation code mode.
        If OnlineDownload = True Then
            Panel1.Visible = False
            Me.PictureBox1.Visible = False
            Me.PictureBox1.Image = Nothing
            Me.PictureBox2.Image = Nothing
            Me.PictureBox2.Visible = False
            Me.cmdRequestActivationcode.Visible = True
            Me.cmdBack.Visible = False
            Me.cmdRequestActivationcode.Left = Me.cmdBack.Left
            Me.cmdYes_Click(cmdYes, Nothing)
        Else
            Try
                Dim filep As String
                filep = "ValidLicense.txt"

                ' ValidLicense.txt is written by both successful setup paths. If it holds "Valid",
                ' a later start ends the application right away, so setup runs only once per
                ' install.
                Dim fs As New IO.StreamReader(Application.StartupPath + "\" + filep)
                Dim docfile As String

                docfile = fs.ReadToEnd

                ' InStr returns 0 when the text is absent, so any file content containing "Valid"
                ' counts as configured.
                If InStr(docfile, "Valid") > 0 Then

                    Application.Exit()
                    Exit Sub
                End If
                ' A missing file makes the StreamReader constructor throw. The empty Catch below
                ' turns that into "not yet configured", and the load carries on.
                fs.Dispose()
            Catch
            End Try

            ' Both branches load the same logo.png into both picture boxes. Only the wording of
            ' the welcome text differs, and the second branch also replaces the product name
            ' inside Label3.
            If SoftwareType = "QUARIREN" Then
                Me.PictureBox1.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "logo.png"))
                Me.PictureBox2.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "logo.png"))
                Me.Label8.Text = "Thank you for choosing a quariren system" & vbCrLf & "We will now ask you some questions to configure your system." & vbCrLf & vbCrLf & "Is this the only system you have or the server?"


                ' Centres the logo horizontally on Panel1. For example, a 600-pixel panel and a
                ' 200-pixel picture give Left = 300 - 100 = 200.
                Me.PictureBox1.Left = (Me.Panel1.Width / 2) - (Me.PictureBox1.Width / 2)
                Me.PictureBox1.Top = 20
                Me.PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
                Me.PictureBox2.Left = (Me.Panel1.Width / 2) - (Me.PictureBox2.Width / 2)
                Me.PictureBox2.Top = 20
                Me.PictureBox2.SizeMode = PictureBoxSizeMode.CenterImage


            Else

                Me.PictureBox1.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "logo.png"))
                Me.PictureBox2.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "logo.png"))
                Me.Label8.Text = "Thank you for choosing a Obsatia system" & vbCrLf & "We will now ask you some questions to configure your system." & vbCrLf & vbCrLf & "Is this the only system you have or the server?"

                Me.Label3.Text = Replace(Me.Label3.Text, "quariren", "Obsatia")

                Me.PictureBox1.Left = (Me.Panel1.Width / 2) - (Me.PictureBox1.Width / 2)
                Me.PictureBox1.Top = 20
                Me.PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage

                Me.PictureBox2.Left = (Me.Panel1.Width / 2) - (Me.PictureBox2.Width / 2)
                Me.PictureBox2.Top = 20
                Me.PictureBox2.SizeMode = PictureBoxSizeMode.CenterImage

            End If
            ' Hides the loading panel and brings the welcome panel (Panel1) to the front, so the
            ' yes/no question is what the user sees first.
            Me.pnlLoading.SendToBack()
            Me.pnlLoading.Visible = False

            Panel1.BringToFront()
        End If

    End Sub
    ''' <summary>
    ''' Turns a possibly missing database value into a string. Nothing, DBNull and zero-length
    ''' values all come back as "". Anything else is trimmed unless trimval is False. It is used to
    ''' read instance names from the SQL server list.
    ''' </summary>
    Public Function getStringValue(ByVal Val As Object, Optional ByVal trimval As Boolean = True) As String
        If Val Is Nothing Then Return ""
        If IsDBNull(Val) Then Return ""
        If Len(Val) = 0 Then Return ""
        If trimval = True Then Return Trim(Val)
        Return Val
    End Function

    ''' <summary>
    ''' Records which text box has focus, so the on-screen keyboard buttons type into it.
    ''' </summary>
    Private Sub txtCompanyName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompanyName.GotFocus, txtkey6.GotFocus, txtkey5.GotFocus, txtkey4.GotFocus, txtkey3.GotFocus, txtkey2.GotFocus, txtActivationCodeLicense.GotFocus, txtkey1.GotFocus
        CtrlDisplayAt = sender
    End Sub

    ''' <summary>
    ''' Moves focus to the next key box once the current one reaches 5 characters, so a key can be
    ''' typed in one go. Box 6 has no case because it is the last box.
    ''' </summary>
    Private Sub txtkey1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtkey3.TextChanged, txtkey2.TextChanged, txtkey1.TextChanged, txtkey4.TextChanged, txtkey5.TextChanged, txtkey6.TextChanged
        Dim txt As TextBox
        txt = CType(sender, TextBox)

        If txt.TextLength = 5 Then
            Select Case txt.Name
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

        ' A box longer than 5 characters is cut to 5 characters starting from the second one. For
        ' example, "ABCDEF" becomes "BCDEF".
        If txt.TextLength > 5 Then txt.Text = txt.Text.Substring(1, 5)
    End Sub
    ''' <summary>
    ''' Licence step. It validates the input. In online mode it exchanges the activation code for
    ''' six key groups and a company name. It then picks the database from the first letter of key
    ''' box 6 and shows GCV2.frmEnterKey. If ValidLicense is True afterwards, it finishes setup: the
    ''' tax question, the marker file, the till settings and the computer name.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValidateLicense.Click
        ' The till number is fixed to "Till01" before any checks, so this value is what later goes
        ' into the TillNo settings and the computer name.
        Me.cmbTillNo_LicenseKey.Text = "Till01"


        If txtCompanyName.Text = "" Then
            MsgBox("Company Name needs To be entered", MsgBoxStyle.Critical, SoftwareType)
            txtCompanyName.Focus()
            Exit Sub
        End If
        ' Offline checks run only without a web connection. Each of the six boxes must hold
        ' exactly 5 characters. Focus goes to the first box that does not, so the user fixes them
        ' in order.
        If HasInternetConnection = False Then
            If Not Len(Me.txtkey1.Text) = 5 Or Not Len(Me.txtkey2.Text) = 5 Or Not Len(Me.txtkey3.Text) = 5 Or Not Len(Me.txtkey4.Text) = 5 Or Not Len(Me.txtkey5.Text) = 5 Or Not Len(Me.txtkey6.Text) = 5 Then
                MsgBox("License key Is invalid,Each box should have 5 characters", MsgBoxStyle.Information, SoftwareType)
                If Not Len(Me.txtkey1.Text) = 5 Then
                    txtkey1.Focus()
                    Exit Sub
                End If
                If Not Len(Me.txtkey2.Text) = 5 Then
                    txtkey2.Focus()
                    Exit Sub
                End If
                If Not Len(Me.txtkey3.Text) = 5 Then
                    txtkey3.Focus()
                    Exit Sub
                End If
                If Not Len(Me.txtkey4.Text) = 5 Then
                    txtkey4.Focus()
                    Exit Sub
                End If
                If Not Len(Me.txtkey5.Text) = 5 Then
                    txtkey5.Focus()
                    Exit Sub
                End If
                If Not Len(Me.txtkey6.Text) = 5 Then
                    txtkey6.Focus()
                    Exit Sub
                End If
            End If

            ' For the software type checked first, the first letter of box 6 must be R, H or F.
            ' That letter later chooses the Retail, Hospitality or Fashion database.
            If txtkey6.TextLength > 0 Then

                If SoftwareType = "QUARIREN" Then
                    If Not Mid(txtkey6.Text, 1, 1) = "R" And Not Mid(txtkey6.Text, 1, 1) = "H" And Not Mid(txtkey6.Text, 1, 1) = "F" Then
                        MsgBox("Invalid License key", MsgBoxStyle.Information, SoftwareType)
                        txtkey6.Focus()
                        Exit Sub
                    End If
                End If

            End If
        End If

        ' In online mode the activation code is the only input required here, because the key
        ' boxes are filled from the service reply.
        If HasInternetConnection = True And Len(Trim(Me.txtActivationCodeLicense.Text)) = 0 Then
            MsgBox("Please enter Activation Code", MsgBoxStyle.Information, SoftwareType)
            txtkey6.Focus()
            Exit Sub
        End If

        If cmbTillNo_LicenseKey.Text = "" Then
            MsgBox("Please Select the Till No", MsgBoxStyle.Information, SoftwareType)
            cmbTillNo_LicenseKey.Focus()
            Exit Sub
        End If


        ' Online activation: the endpoint and service credentials are chosen by software type
        ' before the call.
        If HasInternetConnection Then
            Dim objWebMethod As New ServiceReference1.GetLicenseVersionV3SoapClient
            If UCase(SoftwareType) = "QUARIREN" Then
                objWebMethod.Endpoint.Address = New System.ServiceModel.EndpointAddress("http://lk.brand-a.example/v2/getlicenseversionv3.asmx")
                objWebMethod.ClientCredentials.UserName.UserName = "SERVICE_USERNAME_A"
                objWebMethod.ClientCredentials.UserName.Password = "SERVICE_PASSWORD_A"

            Else
                objWebMethod.Endpoint.Address = New System.ServiceModel.EndpointAddress("http://lk.brand-b.example/v2/getlicenseversionv3.asmx")
                objWebMethod.ClientCredentials.UserName.UserName = "SERVICE_USERNAME_B"
                objWebMethod.ClientCredentials.UserName.Password = "SERVICE_PASSWORD_B"

            End If

            ' TimeSpan(1, 10, 10) is 1 hour, 10 minutes and 10 seconds, applied to sending,
            ' opening and receiving.
            objWebMethod.Endpoint.Binding.SendTimeout = New System.TimeSpan(1, 10, 10)
            objWebMethod.Endpoint.Binding.OpenTimeout = New System.TimeSpan(1, 10, 10)
            objWebMethod.Endpoint.Binding.ReceiveTimeout = New System.TimeSpan(1, 10, 10)
            Dim res As String
            ' Sends the activation code, the trimmed company name,
            ' RequestedActivationforSoftwareType and the upper-cased software type. The reply
            ' string is either a licence or a message for the user.
            res = objWebMethod.IssueLicenseonActivationCode_NewVersion_New(txtActivationCodeLicense.Text, Trim(Me.txtCompanyName.Text), RequestedActivationforSoftwareType, UCase(SoftwareType))

            ' A successful reply looks like "AAAAA BBBBB CCCCC DDDDD EEEEE FFFFF@@@Company". The
            ' part before "@@@" holds the six key groups separated by spaces, and the part after
            ' is the company name to store.
            If InStr(res, "@@@") > 0 Then
                Dim resString() As String = Split(res, "@@@")
                Me.txtCompanyName.Text = resString(1)
                ' The key part must split into at least six space-separated groups, one for each
                ' key box.
                Dim LicenseKeys() As String = Split(resString(0), " ")
                Me.txtkey1.Text = LicenseKeys(0)
                Me.txtkey2.Text = LicenseKeys(1)
                Me.txtkey3.Text = LicenseKeys(2)
                Me.txtkey4.Text = LicenseKeys(3)
                Me.txtkey5.Text = LicenseKeys(4)
                Me.txtkey6.Text = LicenseKeys(5)
                Me.lblActivationcodeLicense.Visible = False
                Me.txtActivationCodeLicense.Visible = False
                Me.lblLicenseKey.Visible = True
                Me.txtkey1.Visible = True
                Me.txtkey2.Visible = True
                Me.txtkey3.Visible = True
                Me.txtkey4.Visible = True
                Me.txtkey5.Visible = True
                Me.txtkey6.Visible = True
            Else
                ' A reply without "@@@" is shown to the user as it stands, and the licence step
                ' stops.
                MsgBox(res, MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If

        End If

        Dim frm As New GCV2.frmEnterKey

        ' Set before the key dialog opens, so that code elsewhere can tell the dialog was started
        ' from this activation screen.
        LicenseActivationfromActivationScreen = True


        Dim DatabaseNameMgmt As String = ""

        ' The server is always the local machine's named instance (host name plus the instance for
        ' the software type). The first letter of key box 6 picks the database and config file. R
        ' gives RetailV2/Retail, H gives HospitalityV2/Hospitality and F gives FashionV2/Fashion.
        ' Any other letter leaves DatabaseNameMgmt as "".
        If UCase(SoftwareType) = "QUARIREN" Then
            dbserverName = Dns.GetHostName & "\QUARIREN"
            DatabaseServer = Dns.GetHostName & "\QUARIREN"


            If Mid(Me.txtkey6.Text, 1, 1) = "R" Then
                Database = "RetailV2"
                dbDatabase = "RetailV2"
                configFile = "Retail"
                DatabaseNameMgmt = "RetailV2"
            End If

            If Mid(Me.txtkey6.Text, 1, 1) = "H" Then
                Database = "HospitalityV2"
                dbDatabase = "HospitalityV2"
                configFile = "Hospitality"
                DatabaseNameMgmt = "HospitalityV2"
            End If

            If Mid(Me.txtkey6.Text, 1, 1) = "F" Then
                Database = "FashionV2"
                dbDatabase = "FashionV2"
                configFile = "Fashion"
                DatabaseNameMgmt = "FashionV2"
            End If

            ' Both the older and the newer sets of connection globals get the same user name and
            ' password, so code reading either set connects the same way.
            UserID = "QUARIREN"
            dbUserName = "QUARIREN"
            Password = "DB_PASSWORD_A"
            dbPwd = "DB_PASSWORD_A"
        ElseIf UCase(SoftwareType) = "OBSATIA" Then
            dbserverName = Dns.GetHostName & "\OBSATIA"
            DatabaseServer = Dns.GetHostName & "\OBSATIA"


            If Mid(Me.txtkey6.Text, 1, 1) = "R" Then
                Database = "RetailV2"
                dbDatabase = "RetailV2"
                configFile = "Retail"
                DatabaseNameMgmt = "RetailV2"
            End If

            If Mid(Me.txtkey6.Text, 1, 1) = "H" Then
                Database = "HospitalityV2"
                dbDatabase = "HospitalityV2"
                configFile = "Hospitality"
                DatabaseNameMgmt = "HospitalityV2"
            End If

            If Mid(Me.txtkey6.Text, 1, 1) = "F" Then
                Database = "FashionV2"
                dbDatabase = "FashionV2"
                configFile = "Fashion"
                DatabaseNameMgmt = "FashionV2"
            End If

            UserID = "TeldeNia"
            dbUserName = "TeldeNia"
            Password = "DB_PASSWORD_B"
            dbPwd = "DB_PASSWORD_B"
        End If


        ' Copies the first five key groups into the key dialog. Key box 6 only drives the database
        ' choice above.
        frm.txtKey1.Text = txtkey1.Text
        frm.txtKey2.Text = txtkey2.Text
        frm.txtKey3.Text = txtkey3.Text
        frm.txtKey4.Text = txtkey4.Text
        frm.txtKey5.Text = txtkey5.Text
        ' When an activation code was used, it is shown after the company name, separated by a
        ' space.
        If Not txtActivationCodeLicense.Text = "" Then
            frm.lblCompanyName.Text = txtCompanyName.Text & " " & txtActivationCodeLicense.Text
        Else
            frm.lblCompanyName.Text = txtCompanyName.Text
        End If

        ' Today's date, formatted as two-digit day, two-digit month and four-digit year.
        frm.lblExpiresOn.Text = Today.Date.ToString("dd/MM/yyyy")

        ' Runs modally. ValidLicense is read only after the dialog closes and decides whether
        ' setup continues.
        frm.ShowDialog()

        If ValidLicense = True Then
            ' Online download installs end here. The user is told to restart, the tax question is
            ' asked through UpdatePricingType, and the application exits without writing
            ' ValidLicense.txt or the till settings.
            If OnlineDownload = True Then
                DisplayPopScreen("Software activated successfully and ready to use, please run the application again.")
                UpdatePricingType(DatabaseNameMgmt)

                Me.Close()
                Application.Exit()
                Exit Sub
            End If
            ' Local instance for the chosen software type. If the type is neither of the two, this
            ' stays "".
            Dim DatabaseServer2 As String = ""
            If UCase(SoftwareType) = "QUARIREN" Then
                DatabaseServer2 = Dns.GetHostName & "\QUARIREN"
            ElseIf UCase(SoftwareType) = "OBSATIA" Then
                DatabaseServer2 = Dns.GetHostName & "\OBSATIA"
            End If
            Dim frmAskTaxSetup As New frmdialogForm
            frmAskTaxSetup.DIALOGINPUTS("Do you add sales tax at the point of sale? This is common in the USA", True, "Yes", True, "No", False)
            frmAskTaxSetup.ShowDialog()
            ' "Yes" (compared without regard to case) means sales tax is added at the point of
            ' sale. The PriceType reason becomes 'Wholesale', and the branch currency setting is
            ' adjusted for the chosen database. Any other answer writes 'Wholesale22' instead.
            If UCase(frmAskTaxSetup.ReturnedString) = UCase("Yes") Then
                modGeneral.ExcuteQry_SqlConn_Scalar_otherdb("Update General_ReasonList set Reason='Wholesale' where TableLinkedTo='PriceType'", DatabaseNameMgmt, DatabaseServer2)

                If UCase(DatabaseNameMgmt) = UCase("RetailV2") Or UCase(DatabaseNameMgmt) = UCase("HospitalityV2") Then
                    modGeneral.ExcuteQry_SqlConn_Scalar_otherdb("Update Branch_Information set MultiCurrency=1", DatabaseNameMgmt, DatabaseServer2)
                End If

                If UCase(DatabaseNameMgmt) = UCase("FashionV2") Then
                    modGeneral.ExcuteQry_SqlConn_Scalar_otherdb("Update Branch_Information set CurrencyType=' '", DatabaseNameMgmt, DatabaseServer2)
                End If

            Else
                modGeneral.ExcuteQry_SqlConn_Scalar_otherdb("Update General_ReasonList set Reason='Wholesale22' where TableLinkedTo='PriceType'", DatabaseNameMgmt, DatabaseServer2)
            End If

            ' Shows the loading panel. DoEvents lets it paint before the file and settings work
            ' below, which blocks the UI thread.
            Me.pnlLoading.Visible = True
            Me.pnlLoading.BringToFront()
            Me.Label10.Text = "Please be patient whilst we are configuring your system." & vbCrLf & vbCrLf & "The system may restart once configuration is complete."
            Application.DoEvents()

            ' Writes the marker that makes later starts of this form exit at load.
            Dim filep As String
            filep = "ValidLicense.txt"
            Dim fs As New IO.StreamWriter(Application.StartupPath + "\" + filep)
            fs.Write("Valid")
            fs.Dispose()

            ' getConfigFilePath runs after configFile has been set and before adminpath and
            ' TillPath are used. The till number is then written to both settings files.
            Call getConfigFilePath()
            Call WriteSetting("TillNo", cmbTillNo_LicenseKey.Text, adminpath)
            Call WriteSetting("TillNo", cmbTillNo_LicenseKey.Text, TillPath)
            ' The empty server argument matches this path's use of the local instance. The
            ' remote-till path passes the chosen server instead.
            Call RemoveOtherShortCuts(cmbTillNo_LicenseKey.Text, DatabaseNameMgmt, "")
            MsgBox("Valid License", MsgBoxStyle.Information, SoftwareType)
            ' Renames the computer after the trimmed till number. This happens after the success
            ' message and just before the form closes.
            modGeneral.ChangeComputerName1(Trim(cmbTillNo_LicenseKey.Text))
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Asks the sales-tax question and updates the pricing type in the given database on the local
    ''' instance. On "Yes", RetailV2 also gets DisableCashRegister=1 along with MultiCurrency=1,
    ''' HospitalityV2 gets MultiCurrency=1, and FashionV2 gets a blank CurrencyType. On any other
    ''' answer the reason becomes 'Wholesale12'.
    ''' </summary>
    Private Sub UpdatePricingType(ByVal DatabaseName As String)
        Dim DatabaseServer2 As String = ""
        If UCase(SoftwareType) = "QUARIREN" Then
            DatabaseServer2 = Dns.GetHostName & "\QUARIREN"
        ElseIf UCase(SoftwareType) = "OBSATIA" Then
            DatabaseServer2 = Dns.GetHostName & "\OBSATIA"
        End If
        Dim frmAskTaxSetup As New frmdialogForm
        frmAskTaxSetup.DIALOGINPUTS("Do you add sales tax at the point of sale? This is common in the USA", True, "Yes", True, "No", False)
        frmAskTaxSetup.ShowDialog()
        If UCase(frmAskTaxSetup.ReturnedString) = UCase("Yes") Then
            modGeneral.ExcuteQry_SqlConn_Scalar_otherdb("Update General_ReasonList set Reason='Wholesale' where TableLinkedTo='PriceType'", DatabaseName, DatabaseServer2)

            If UCase(DatabaseName) = UCase("RetailV2") Then
                modGeneral.ExcuteQry_SqlConn_Scalar_otherdb("Update Branch_Information set MultiCurrency=1,DisableCashRegister=1", DatabaseName, DatabaseServer2)
            End If
            If UCase(DatabaseName) = UCase("HospitalityV2") Then
                modGeneral.ExcuteQry_SqlConn_Scalar_otherdb("Update Branch_Information set MultiCurrency=1", DatabaseName, DatabaseServer2)
            End If
            If UCase(DatabaseName) = UCase("FashionV2") Then
                modGeneral.ExcuteQry_SqlConn_Scalar_otherdb("Update Branch_Information set CurrencyType=' '", DatabaseName, DatabaseServer2)
            End If
        Else
            modGeneral.ExcuteQry_SqlConn_Scalar_otherdb("Update General_ReasonList set Reason='Wholesale12' where TableLinkedTo='PriceType'", DatabaseName, DatabaseServer2)
        End If
    End Sub
    ''' <summary>
    ''' Answer "yes, this is the server or only system": shows the activation panel. With online
    ''' download, or when IsConnectionAvailable is True, it switches to activation code entry and
    ''' sets HasInternetConnection. Otherwise the activation code controls are hidden, the key boxes
    ''' are left in their designed state and the flag stays False, so licence validation runs
    ''' offline.
    ''' </summary>
    Private Sub cmdYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYes.Click
        Me.Panel1.Visible = False
        Me.Panel1.SendToBack()
        Me.pnlIpConfig.SendToBack()
        Me.pnlIpConfig.Visible = False

        Me.pnlActivation.BringToFront()
        Me.pnlActivation.Visible = True
        If OnlineDownload = True Then
            Me.Label3.Text = "Please enter the activation code provided by email, if you do do not have activation code, click on Request Activation Code button and fill your details"

            Me.lblActivationcodeLicense.Visible = True
            Me.lblLicenseKey.Visible = False

            Me.txtActivationCodeLicense.Visible = True
            Me.txtkey1.Visible = False
            Me.txtkey2.Visible = False
            Me.txtkey3.Visible = False
            Me.txtkey4.Visible = False
            Me.txtkey5.Visible = False
            Me.txtkey6.Visible = False
            HasInternetConnection = True
        Else

            If IsConnectionAvailable() = True Then
                Me.Label3.Text = "Please enter the activation code provided as part fo Invoice"

                Me.lblActivationcodeLicense.Visible = True
                Me.lblLicenseKey.Visible = False

                Me.txtActivationCodeLicense.Visible = True
                Me.txtkey1.Visible = False
                Me.txtkey2.Visible = False
                Me.txtkey3.Visible = False
                Me.txtkey4.Visible = False
                Me.txtkey5.Visible = False
                Me.txtkey6.Visible = False
                HasInternetConnection = True
            Else
                Me.lblActivationcodeLicense.Visible = False

                Me.txtActivationCodeLicense.Visible = False

            End If
        End If

    End Sub

    ''' <summary>
    ''' Answer "no", meaning this machine is a till: lists the SQL Server instances found on the
    ''' network, then shows the IP/server configuration panel.
    ''' </summary>
    Private Sub cmdNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNo.Click
        Try
            Me.pnlLoading.BringToFront()
            Me.pnlLoading.Visible = True
            Application.DoEvents()
            ' GetDataSources returns one row per server. Column 0 is the server name and column 1
            ' the instance name, which is DBNull for a default instance and is read safely through
            ' getStringValue.
            Dim sqlSources As Sql.SqlDataSourceEnumerator = Sql.SqlDataSourceEnumerator.Instance
            Dim Source As DataTable = sqlSources.GetDataSources()
            Me.cmbSqlInstances.Items.Clear()
            For i As Integer = 0 To Source.Rows.Count - 1
                ' For the software type checked first, only instances with that name (compared in
                ' lower case) are offered, as "server\instance". For other types, every server is
                ' listed, with "\instance" added only when the instance has a name.
                If SoftwareType = "QUARIREN" Then
                    If LCase(Me.getStringValue(Source.Rows(i)(1))) = "quariren" Then
                        Me.cmbSqlInstances.Items.Add(Source.Rows(i)(0) & "\" & Source.Rows(i)(1))
                    End If
                Else
                    If Not Me.getStringValue(Source.Rows(i)(1)) = "" Then
                        Me.cmbSqlInstances.Items.Add(Source.Rows(i)(0) & "\" & Source.Rows(i)(1))
                    Else
                        Me.cmbSqlInstances.Items.Add(Source.Rows(i)(0))
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, SoftwareType)
        End Try
        ' Runs even after an enumeration error (which is only shown in a message box), so the
        ' panel switch always happens. Stopping Timer1 ends the blinking of Label8.
        Me.Timer1.Enabled = False
        Me.Panel1.Visible = False
        Me.Panel1.SendToBack()
        Me.pnlLoading.SendToBack()
        Me.pnlLoading.Visible = False
        Me.pnlActivation.SendToBack()
        Me.pnlActivation.Visible = False
        Me.pnlIpConfig.BringToFront()
        Me.pnlIpConfig.Visible = True
    End Sub

    ''' <summary>
    ''' Closes the form from the till configuration panel without writing any settings.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfigureTill_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Configures a till against a chosen server. After checking that a server and till number are
    ''' selected, it looks for the first database that CheckSyskeys reports on that server, trying
    ''' RetailV2, then HospitalityV2, then FashionV2. It writes ServerName and TillNo to both
    ''' settings files, then writes the marker file and renames the computer.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfigureTill.Click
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
        Me.pnlLoading.Visible = True
        Me.pnlLoading.BringToFront()
        Me.Label10.Text = "Please be patient whilst we are configuring your system." & vbCrLf & vbCrLf & "The system may restart once configuration is complete."
        Application.DoEvents()
        Dim DatabaseServer2 As String = ""
        If SoftwareType = "QUARIREN" Then
            ' A non-empty CheckSyskeys result marks the database as set up on that server. The
            ' order of these checks decides which product wins if several exist.
            If Not CheckSyskeys("RetailV2", cmbSqlInstances.Text) = "" Then
                configFile = "Retail"
                Call getConfigFilePath()
                Call WriteSetting("ServerName", cmbSqlInstances.Text, adminpath)
                Call WriteSetting("TillNo", cmbTillNo_IpAddress.Text, adminpath)
                Call WriteSetting("ServerName", cmbSqlInstances.Text, TillPath)
                Call WriteSetting("TillNo", cmbTillNo_IpAddress.Text, TillPath)
                Call RemoveOtherShortCuts(cmbTillNo_IpAddress.Text, "RetailV2", cmbSqlInstances.Text)
                ' Called after the settings and shortcuts are written and before the marker file,
                ' in each of the three database branches.
                modGeneral.disableSQLservices()

                Dim filep As String
                filep = "ValidLicense.txt"
                Dim fs As New IO.StreamWriter(Application.StartupPath + "\" + filep)
                fs.Write("Valid")
                fs.Dispose()

                MsgBox("Configured Till successfully", MsgBoxStyle.Information, AppTitle)
                modGeneral.ChangeComputerName1(Trim(cmbTillNo_IpAddress.Text))
                Me.Close()
            ElseIf Not CheckSyskeys("HospitalityV2", cmbSqlInstances.Text) = "" Then
                configFile = "Hospitality"
                Call getConfigFilePath()
                Call WriteSetting("ServerName", cmbSqlInstances.Text, adminpath)
                Call WriteSetting("TillNo", cmbTillNo_IpAddress.Text, adminpath)
                Call WriteSetting("ServerName", cmbSqlInstances.Text, TillPath)
                Call WriteSetting("TillNo", cmbTillNo_IpAddress.Text, TillPath)
                Call RemoveOtherShortCuts(cmbTillNo_IpAddress.Text, "HospitalityV2", cmbSqlInstances.Text)
                modGeneral.disableSQLservices()
                Dim filep As String
                filep = "ValidLicense.txt"
                Dim fs As New IO.StreamWriter(Application.StartupPath + "\" + filep)
                fs.Write("Valid")
                fs.Dispose()

                MsgBox("Configured Till successfully", MsgBoxStyle.Information, AppTitle)
                modGeneral.ChangeComputerName1(Trim(cmbTillNo_IpAddress.Text))
                Me.Close()
            ElseIf Not CheckSyskeys("FashionV2", cmbSqlInstances.Text) = "" Then
                configFile = "Fashion"
                Call getConfigFilePath()
                Call WriteSetting("ServerName", cmbSqlInstances.Text, adminpath)
                Call WriteSetting("TillNo", cmbTillNo_IpAddress.Text, adminpath)
                Call WriteSetting("ServerName", cmbSqlInstances.Text, TillPath)
                Call WriteSetting("TillNo", cmbTillNo_IpAddress.Text, TillPath)
                Call RemoveOtherShortCuts(cmbTillNo_IpAddress.Text, "FashionV2", cmbSqlInstances.Text)
                modGeneral.disableSQLservices()
                Dim filep As String
                filep = "ValidLicense.txt"
                Dim fs As New IO.StreamWriter(Application.StartupPath + "\" + filep)
                fs.Write("Valid")
                fs.Dispose()

                MsgBox("Configured Till successfully", MsgBoxStyle.Information, AppTitle)
                modGeneral.ChangeComputerName1(Trim(cmbTillNo_IpAddress.Text))
                Me.Close()
            Else
                ' None of the three databases was found. The loading panel is hidden again so the
                ' user can pick another server.
                MsgBox("No software is configured on the target server. Please configure the server system and then try again.")
                Me.pnlLoading.Visible = False
                Me.pnlLoading.SendToBack()
            End If

        Else

        End If
    End Sub

    ''' <summary>
    ''' Blinks Label8 by showing it on even seconds and hiding it on odd ones. For example, second
    ''' 14 shows it and second 15 hides it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If Date.Now.Second Mod 2 = 0 Then
            Me.Label8.Visible = True

        Else
            Me.Label8.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Upper-cases the company name and key boxes on each key release. Setting Text moves the caret
    ''' to the start, so it is put back at the end to allow typing to continue.
    ''' </summary>
    Private Sub txtCompanyName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompanyName.KeyUp, txtkey6.KeyUp, txtkey5.KeyUp, txtkey4.KeyUp, txtkey3.KeyUp, txtkey2.KeyUp, txtkey1.KeyUp
        Dim txt As TextBox
        txt = CType(sender, TextBox)
        txt.Text = txt.Text.ToUpper
        txt.Select(Len(txt.Text), 1)
    End Sub
    ''' <summary>
    ''' Paints the form background with a diagonal gradient. Errors during painting are ignored so
    ''' that drawing never interrupts the form.
    ''' </summary>
    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MyBase.Paint
        Try
            Dim rectAngle As Rectangle = _
            New Rectangle(0, 0, Me.Width, Me.Height)
            Dim g As Graphics = e.Graphics
            ' ColorConverter reads "R,G,B" strings, giving a gradient from (0,224,255) to
            ' (0,142,162) at an angle of -37 degrees.
            Dim MyGradientBrush As LinearGradientBrush = _
            New LinearGradientBrush(rectAngle, _
                CType(New ColorConverter().ConvertFromString("0,224,255"), Color), _
            CType(New ColorConverter().ConvertFromString("0,142,162"), Color), -37.0F)

            g.FillRectangle(MyGradientBrush, rectAngle)
            ' The brush is disposed after each paint, because a new one is made on every Paint
            ' event.
            MyGradientBrush.Dispose()
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Both Back buttons bring the welcome panel back to the front. The panel being left stays
    ''' visible behind it.
    ''' </summary>
    Private Sub panel1_tofront(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfigureTill_Back.Click, cmdBack.Click
        Me.Panel1.BringToFront()
        Me.Panel1.Visible = True
    End Sub

    ''' <summary>
    ''' Opens the activation code request form modally. Nothing it returns is used here.
    ''' </summary>
    Private Sub cmdRequestActivationcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRequestActivationcode.Click
        Dim frm As New frmActivationCodeRequest
        frm.ShowDialog()
    End Sub

    Private Sub txtCompanyName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompanyName.TextChanged

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub txtActivationCodeLicense_TextChanged(sender As Object, e As EventArgs) Handles txtActivationCodeLicense.TextChanged

    End Sub
End Class
