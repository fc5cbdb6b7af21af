Imports System.Configuration
Imports System.Data.SqlClient
Imports System.IO
Imports System.Management
Imports System.ServiceProcess
Imports System.Xml

''' <summary>
''' Settings and machine steps of the setup wizard (Form1, frmPosConfigv2).
''' The till starts the wizard as "POSConfig.exe Online,Retail,Obsatia": an "Online" first argument
''' means the software was downloaded and is activated by activation code; the second names the
''' software asked for.
''' </summary>
Public Module modGeneral
    Private StartArgs() As String = Split(Command(), ",")
    Public OnlineDownload As Boolean = (UCase(Trim(StartArgs(0))) = "ONLINE")
    Public RequestedActivationforSoftwareType As String = If(StartArgs.Length > 1, Trim(StartArgs(1)), "")
    ''' <summary>Brand from app.config SOFTWARETYPE (QUARIREN or OBSATIA).</summary>
    Public SoftwareType As String = ""
    Public AppTitle As String = ConfigurationManager.AppSettings("ApplicationTitle")
    ''' <summary>Retail, Hospitality or Fashion: picks the pair of program config files.</summary>
    Public configFile As String = ""
    ''' <summary>The back office's and the till's .exe.config files (set by getConfigFilePath).</summary>
    Public adminpath As String = ""
    Public TillPath As String = ""
    ' Database login the wizard uses on the server it is pointed at.
    Private Const SqlUser As String = "QUARIREN"
    Private Const SqlPwd As String = "DB_PASSWORD_A"

    ''' <summary>
    ''' Start: runs the wizard. Its Load ends the program with Application.Exit when ValidLicense.txt
    ''' says setup is done; Mono then disposes the form before Run shows it, which ends the run here.
    ''' </summary>
    Public Sub Main()
        ' No WinForms context on this thread: under Mono 6.8 the forms' synchronous WCF licence calls
        ' post their answer's continuation to it, while this thread is blocked in the call (deadlock).
        WindowsFormsSynchronizationContext.AutoInstall = False
        Dim frm As New frmPosConfigv2
        Try
            Application.Run(frm)
        Catch ex As ObjectDisposedException When frm.IsDisposed
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the config files of the chosen software in app.config ("RetailAdminConfig",
    ''' "RetailTillConfig", ...); relative paths are from the wizard's folder.
    ''' </summary>
    Public Sub getConfigFilePath()
        adminpath = Path.GetFullPath(Path.Combine(Application.StartupPath, ConfigurationManager.AppSettings(configFile & "AdminConfig")))
        TillPath = Path.GetFullPath(Path.Combine(Application.StartupPath, ConfigurationManager.AppSettings(configFile & "TillConfig")))
    End Sub

    ''' <summary>Sets (or adds) appSettings key in the .exe.config file at FilePath.</summary>
    Public Sub WriteSetting(ByVal Key As String, ByVal Value As String, ByVal FilePath As String)
        Try
            Dim doc As New XmlDocument
            doc.Load(FilePath)
            Dim settings As XmlElement = doc.SelectSingleNode("/configuration/appSettings")
            If settings Is Nothing Then
                settings = doc.CreateElement("appSettings")
                doc.DocumentElement.AppendChild(settings)
            End If
            Dim node As XmlElement = Nothing
            For Each el As XmlElement In settings.SelectNodes("add")
                If el.GetAttribute("key") = Key Then node = el
            Next
            If node Is Nothing Then
                node = doc.CreateElement("add")
                node.SetAttribute("key", Key)
                settings.AppendChild(node)
            End If
            node.SetAttribute("value", Value)
            doc.Save(FilePath)
        Catch ex As Exception
            MsgBox("Could not write " & Key & " to " & FilePath & ": " & ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the desktop shortcuts of the other software (e.g. Hospitality and Fashion when Retail
    ''' is set up), so the till shows only what it runs.
    ''' </summary>
    Public Sub RemoveOtherShortCuts(ByVal TillNo As String, ByVal DatabaseName As String, ByVal ServerName As String)
        Try
            For Each desktop As String In New String() {Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), Environment.GetFolderPath(Environment.SpecialFolder.CommonDesktopDirectory)}
                If desktop = "" OrElse Not Directory.Exists(desktop) Then Continue For
                For Each software As String In New String() {"Retail", "Hospitality", "Fashion"}
                    If InStr(DatabaseName, software, CompareMethod.Text) > 0 Then Continue For
                    For Each lnk As String In Directory.GetFiles(desktop, "*" & software & "*.lnk")
                        File.Delete(lnk)
                    Next
                Next
            Next
        Catch ex As Exception
            MsgBox("Could not remove shortcuts: " & ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Company name held in syskeys of DatabaseName on ServerName: "" when the database is not set
    ''' up (no row, no database, or the server cannot be reached).
    ''' </summary>
    Public Function CheckSyskeys(ByVal DatabaseName As String, ByVal ServerName As String) As String
        Try
            Dim value As Object = ExcuteQry_SqlConn_Scalar_otherdb("Select C2 from syskeys", DatabaseName, ServerName)
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Return Trim(value)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>Runs Qry on DatabaseName at ServerName and returns the first value.</summary>
    Public Function ExcuteQry_SqlConn_Scalar_otherdb(ByVal Qry As String, ByVal DatabaseName As String, ByVal ServerName As String) As Object
        Using cn As New SqlConnection("server=" & ServerName & ";database=" & DatabaseName & ";Uid=" & SqlUser & ";Pwd=" & SqlPwd)
            cn.Open()
            Using cmd As New SqlCommand(Qry, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Names this computer after the till (takes effect after a restart).</summary>
    Public Sub ChangeComputerName1(ByVal NewName As String)
        Try
            Dim computer As New ManagementObject("Win32_ComputerSystem.Name='" & Environment.MachineName & "'")
            Dim result As Object = computer.InvokeMethod("Rename", New Object() {NewName, Nothing, Nothing})
            If CInt(result) <> 0 Then MsgBox("Could not rename the computer (error " & result & ")", MsgBoxStyle.Information, AppTitle)
        Catch ex As Exception
            MsgBox("Could not rename the computer: " & ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' A till that uses another machine's server needs no SQL Server of its own: stops the local
    ''' SQL Server services and sets them to start by hand.
    ''' </summary>
    Public Sub disableSQLservices()
        Try
            For Each svc As ServiceController In ServiceController.GetServices()
                If svc.ServiceName.StartsWith("MSSQL", StringComparison.OrdinalIgnoreCase) OrElse svc.ServiceName.StartsWith("SQLAgent", StringComparison.OrdinalIgnoreCase) Then
                    If svc.Status <> ServiceControllerStatus.Stopped Then svc.Stop()
                    Dim service As New ManagementObject("Win32_Service.Name='" & svc.ServiceName & "'")
                    service.InvokeMethod("ChangeStartMode", New Object() {"Manual"})
                End If
            Next
        Catch ex As Exception
            MsgBox("Could not stop the SQL Server services: " & ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Public Sub DisplayPopScreen(ByVal Message As String)
        MsgBox(Message, MsgBoxStyle.Information, AppTitle)
    End Sub

    ''' <summary>
    ''' True when the activation service (its address in app.config) answers an HTTP request.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean
        Dim objResp As System.Net.WebResponse
        Dim objWebReq As System.Net.WebRequest
        Try
            Dim objUrl As System.Uri = New ServiceReference1.GetLicenseVersionV3SoapClient().Endpoint.Address.Uri
            objWebReq = System.Net.WebRequest.Create(objUrl)
            objWebReq.Timeout = 10000
            objResp = objWebReq.GetResponse()
            objResp.Close()
            objWebReq = Nothing
            Return True
        Catch ex As Exception
            objWebReq = Nothing
            Return False
        End Try
    End Function
End Module
