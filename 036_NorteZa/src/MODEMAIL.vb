' Sends email over SMTP using connection settings held in module-level properties, which
' GetEmailSettings fills from the first row of the Esettings table or which callers can set
' directly. The settings must be in place before sendemail runs, because it reads them on each
' call and never loads them itself. sendemail builds the message from semicolon-separated address
' lists and file paths, sends it, then writes one EmailSentLog row per attachment.
' getstringvaluefordatetime is a separate helper that formats the current time as a digit string.
Imports System.Net.Mail

Module MODEMAIL
    Private _EnableSSL As String
    Private _SendingEmailUserName As String
    Private _SMTPUsername As String
    Private _SMTPPassword As String

    Private _smtpdomainname As String
    Private _SMTPHOSTNAME As String
    Private _PortNo As String


    ''' <summary>
    ''' Returns an empty string on success, and the exception message on any failure after also
    ''' showing it in a message box. A failure while writing the log rows still returns an error
    ''' even though the mail has already gone. Passing Nothing for the attachment list fails at the
    ''' first For Each and is reported the same way. An empty list sends with no attachments and
    ''' logs nothing.
    ''' </summary>
    Public Function sendemail(ByVal ToemailAddress As String, ByVal Subject As String, ByVal EmailBody As String, ByVal attachemnst1 As ArrayList, Optional ByVal BCCEmailAdderess As String = "", Optional ByVal CCEmailAdderess As String = "", Optional ByVal ReportType As String = "") As String
        Dim MailMsg As New System.Net.Mail.MailMessage 'Instantiate a mail Message
        Dim SmtpServer As New System.Net.Mail.SmtpClient
        Try
            Dim Message As String = ""
            Dim mailAuthentication As New System.Net.NetworkCredential ' for Mail Authentication
            Dim Toaddress As Object
            Dim i As Integer
            ' The sender address doubles as its display name, and every recipient below is added
            ' the same way.
            MailMsg.From = New System.Net.Mail.MailAddress(SendingEmailUserName, SendingEmailUserName) 'Mail's FROM Address
            ' Empty entries, such as from a trailing ";", are skipped.
            Toaddress = Split(ToemailAddress, ";")
            For i = 0 To UBound(Toaddress)
                If Trim(CStr(Toaddress(i))) <> "" Then
                    MailMsg.To.Add(New MailAddress(Toaddress(i), Toaddress(i))) 'Adding Address to the Mail Message
                End If
            Next
            If CCEmailAdderess <> "" Then
                Toaddress = Split(CCEmailAdderess, ";")
                For i = 0 To UBound(Toaddress)
                    If Trim(CStr(Toaddress(i))) <> "" Then MailMsg.CC.Add(New MailAddress(Toaddress(i), Toaddress(i))) 'Adding Address to the Mail Message
                Next
            End If
            If BCCEmailAdderess <> "" Then
                Toaddress = Split(BCCEmailAdderess, ";")
                For i = 0 To UBound(Toaddress)
                    If Trim(CStr(Toaddress(i))) <> "" Then MailMsg.Bcc.Add(New MailAddress(Toaddress(i), Toaddress(i))) 'Adding Address to the Mail Message
                Next
            End If
            For Each attachemnst11 As String In attachemnst1
                Dim attachedfile As New Attachment(attachemnst11)
                MailMsg.Attachments.Add(attachedfile)
            Next
            MailMsg.Subject = Subject
            MailMsg.Body = EmailBody
            mailAuthentication.UserName = SMTPUsername
            mailAuthentication.Password = SMTPPassword
            SmtpServer.UseDefaultCredentials = False
            SmtpServer.Credentials = mailAuthentication 'This takes for username and Password for authentication
            ' Timeout is in milliseconds, so this allows up to 60,000 seconds per send.
            SmtpServer.Timeout = 60000000
            ' Only the exact string "1" turns SSL on, and any other value leaves the client
            ' default.
            If EnableSSL = "1" Then
                SmtpServer.EnableSsl = True
            End If
            ' A port of zero or less keeps SmtpClient's default port.
            If PortNo > 0 Then
                SmtpServer.Port = PortNo
            End If
            SmtpServer.Host = SMTPHOSTNAME
            SmtpServer.Send(MailMsg)
            For Each attachemnst11 As String In attachemnst1
                Dim FILENAMEARRY As Object = Split(attachemnst11, "\")
                ' The log row is written for each attachment after Send succeeds. Only the part
                ' after the last backslash is stored, and single quotes are doubled for the SQL literal.
                ExcuteQry_SqlConn_Scalar("Insert into EmailSentLog(ReportName,ReportFileName,ToEmailAddresss,CreatedBy,CreatedDateTime) values ('" & Replace(ReportType, "'", "''") & "','" & Replace(CStr(FILENAMEARRY(UBound(FILENAMEARRY))), "'", "''") & "','" & Replace(ToemailAddress, "'", "''") & "','" & gUserID & "',getdate())")
            Next
            MailMsg.Dispose()
            SmtpServer.Dispose()
            ' Setting both to Nothing here makes the Finally block skip a second Dispose on the
            ' success path.
            MailMsg = Nothing
            SmtpServer = Nothing
            Return Message
        Catch ex As Exception
            MsgBox("EMAIL EXCEPTION, " & ex.Message)
            Return ex.Message
        Finally
            If MailMsg IsNot Nothing Then MailMsg.Dispose()
            If SmtpServer IsNot Nothing Then SmtpServer.Dispose()
        End Try
    End Function

    Public Property EnableSSL() As String
        Get
            Return _EnableSSL
        End Get
        Set(ByVal value As String)
            _EnableSSL = value
        End Set
    End Property

    Public Property SendingEmailUserName() As String
        Get
            Return _SendingEmailUserName
        End Get
        Set(ByVal value As String)
            _SendingEmailUserName = value
        End Set
    End Property

    Public Property SMTPUsername() As String
        Get
            Return _SMTPUsername
        End Get
        Set(ByVal value As String)
            _SMTPUsername = value
        End Set
    End Property

    Public Property SMTPPassword() As String
        Get
            Return _SMTPPassword
        End Get
        Set(ByVal value As String)
            _SMTPPassword = value
        End Set
    End Property

    Public Property smtpdomainname() As String
        Get
            Return _smtpdomainname
        End Get
        Set(ByVal value As String)
            _smtpdomainname = value
        End Set
    End Property

    Public Property SMTPHOSTNAME() As String
        Get
            Return _SMTPHOSTNAME
        End Get
        Set(ByVal value As String)
            _SMTPHOSTNAME = value
        End Set
    End Property
    Public Property PortNo() As Integer
        Get
            Return (_PortNo)
        End Get
        Set(ByVal value As Integer)
            _PortNo = (value)
        End Set
    End Property

    Public Sub GetEmailSettings()
        Try
            ' Settings load only while the sender address is still empty, so later calls do
            ' nothing once a load has succeeded. A row with an empty EmailUserName leaves it
            ' empty, and the table is read again next time. Only the first row is used. Any error
            ' is swallowed, so a failed load shows up only later, when sendemail runs.
            If SendingEmailUserName = "" Then
                Dim DT As DataTable = LoadDataTable("Select * from Esettings")
                If DT.Rows.Count > 0 Then
                    SendingEmailUserName = getStringValue(DT.Rows(0)("EmailUserName"), True)
                    SMTPUsername = getStringValue(DT.Rows(0)("EmailUserName1"), True)
                    SMTPPassword = getStringValue(DT.Rows(0)("EmailPassword"), True)
                    PortNo = getDecimalValue(DT.Rows(0)("EmailPort"))
                    SMTPHOSTNAME = getStringValue(DT.Rows(0)("EmailSMTP"), True)
                    smtpdomainname = getStringValue(DT.Rows(0)("smtpdomainname"), True)
                    EnableSSL = getStringValue(DT.Rows(0)("EnableSSL"), True)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Function getstringvaluefordatetime() As String
        Dim d As DateTime = Now
        ' Gives day, month, year, hour, minute and second with no separators. The "00" format pads
        ' each part to at least two digits, so a four-digit year stays whole and the result is
        ' fourteen characters long.
        getstringvaluefordatetime = d.Day.ToString("00") & d.Month.ToString("00") & d.Year.ToString("00") & d.Hour.ToString("00") & d.Minute.ToString("00") & d.Second.ToString("00")
    End Function

End Module
