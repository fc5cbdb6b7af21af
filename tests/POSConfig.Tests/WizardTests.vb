Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Xml
Imports POSConfig
Imports Xunit

''' <summary>
''' The setup wizard (frmPosConfigv2) as its buttons drive it. The licence service is its stand-in
''' (stubs/LicenceService, 127.0.0.1:18090, always refuses); databases are on the SQL Server stand-in.
''' </summary>
Public Class WizardTests
    Implements IClassFixture(Of SqlStandInFixture), IClassFixture(Of LicenceServiceFixture)

    Private Shared Sub Click(ByVal frm As Form, ByVal handler As String)
        frm.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {Nothing, EventArgs.Empty})
    End Sub

    Private Shared Function NewWizard() As frmPosConfigv2
        SoftwareType = "QUARIREN"
        ' As modGeneral.Main: no WinForms context, or the licence calls deadlock under Mono.
        WindowsFormsSynchronizationContext.AutoInstall = False
        Dim frm As New frmPosConfigv2
        Ctl(frm, "txtCompanyName").Text = "Test Shop"
        For i As Integer = 1 To 5
            Ctl(frm, "txtkey" & i).Text = "ABCDE"
        Next
        Return frm
    End Function

    <Fact>
    Public Sub ValidLicenseFileMakesTheWizardExit()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "posconfig-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        For Each f As String In Directory.GetFiles(Path.Combine(RepoRoot(), "033_POSConfig/src/bin/Debug"))
            File.Copy(f, Path.Combine(dir, Path.GetFileName(f)))
        Next
        File.WriteAllText(Path.Combine(dir, "ValidLicense.txt"), "Valid")
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(dir, "POSConfig.exe") & """") With {.UseShellExecute = False})
        Dim exited As Boolean = p.WaitForExit(60000)
        If Not exited Then p.Kill()
        Assert.True(exited)
        Assert.Equal(0, p.ExitCode)
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub UnknownProductLetterIsRefused()
        Dim frm As frmPosConfigv2 = NewWizard()
        Ctl(frm, "txtkey6").Text = "ZBCDE"
        Dim dialogs As Integer = 0
        Dim seen As List(Of String) = Answering(Sub() Click(frm, "Button4_Click"), Sub(dlg)
                                                                                       dialogs += 1
                                                                                       dlg.Close()
                                                                                   End Sub)
        Assert.Equal(New String() {"QUARIREN: Invalid License key"}, seen.ToArray())
        Assert.Equal(0, dialogs)
    End Sub

    <Fact>
    Public Sub TypedKeyIsHandedToTheKeyDialogAndRefused()
        ' The wizard names this host's QUARIREN instance, which the stand-in serves.
        Dim frm As frmPosConfigv2 = NewWizard()
        Ctl(frm, "txtkey6").Text = "RBCDE"
        Dim handedKey As String = ""
        Dim seen As List(Of String) = Answering(Sub() Click(frm, "Button4_Click"), Sub(dlg)
                                                                                       Dim key As GeneratorKeyClient.frmEnterKey = dlg
                                                                                       handedKey = key.txtKey1.Text & key.txtKey5.Text & " " & key.lblCompanyName.Text
                                                                                       CType(Ctl(dlg, "cmdValidate"), Button).PerformClick()
                                                                                       dlg.Close()
                                                                                   End Sub)
        Assert.Equal("ABCDEABCDE Test Shop", handedKey)
        Assert.Equal(New String() {"Key Renewal: Invalid Key"}, seen.ToArray())
        Assert.Equal("RetailV2", GeneratorKeyClient.modGenareteClient.dbDatabase)
        Assert.False(GeneratorKeyClient.modGenareteClient.ValidLicense)
    End Sub

    <Fact>
    Public Sub OnlineActivationShowsTheLicenceServiceRefusal()
        Dim frm As frmPosConfigv2 = NewWizard()
        Click(frm, "cmdYes_Click")
        Ctl(frm, "txtActivationCodeLicense").Text = "ACT-123"
        Dim dialogs As Integer = 0
        Dim seen As List(Of String) = Answering(Sub() Click(frm, "Button4_Click"), Sub(dlg)
                                                                                       dialogs += 1
                                                                                       dlg.Close()
                                                                                   End Sub)
        Assert.Equal(New String() {"Software Activation: Activation refused: this licence service does not issue licences."}, seen.ToArray())
        Assert.Equal(0, dialogs)
        Assert.Equal("ABCDE", Ctl(frm, "txtkey1").Text)
    End Sub

    <Fact>
    Public Sub ActivationCodeRequestShowsTheLicenceServiceRefusal()
        Dim frm As frmPosConfigv2 = NewWizard()
        Dim seen As List(Of String) = Answering(Sub() Click(frm, "cmdRequestActivationcode_Click"), Sub(dlg)
                                                                                                        For Each box As String In New String() {"txtBusinessName", "txtCustomerName", "txtEmail", "cmbSoftware"}
                                                                                                            Ctl(dlg, box).Text = "Retail"
                                                                                                        Next
                                                                                                        CType(Ctl(dlg, "cmdSend"), Button).PerformClick()
                                                                                                        dlg.Close()
                                                                                                    End Sub)
        Assert.Equal(New String() {"Software Activation: Activation refused: this licence service does not issue licences."}, seen.ToArray())
        Assert.Equal("Retail", RequestedActivationforSoftwareType)
    End Sub

    <Fact>
    Public Sub ConfigureTillAgainstAnUnlicensedServerIsRefused()
        Dim frm As frmPosConfigv2 = NewWizard()
        Ctl(frm, "cmbSqlInstances").Text = "127.0.0.1"
        Ctl(frm, "cmbTillNo_IpAddress").Text = "Till02"
        configFile = ""
        Dim seen As List(Of String) = Answering(Sub() Click(frm, "Button5_Click_1"))
        Assert.Single(seen)
        Assert.EndsWith(": No software is configured on the target server. Please configure the server system and then try again.", seen(0))
        Assert.Equal("", configFile)
    End Sub

    <Fact>
    Public Sub WriteSettingSetsServerAndTillInAProgramsConfig()
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllText(file, "<?xml version=""1.0""?><configuration><appSettings><add key=""ServerName"" value=""OLD"" /><add key=""DBName"" value=""RetailV2"" /></appSettings></configuration>")
        WriteSetting("ServerName", "127.0.0.1", file)
        WriteSetting("TillNo", "Till02", file)
        Dim doc As New XmlDocument
        doc.Load(file)
        Dim values As String = String.Join(";", doc.SelectNodes("/configuration/appSettings/add").Cast(Of XmlElement).Select(Function(e) e.GetAttribute("key") & "=" & e.GetAttribute("value")))
        Assert.Equal("ServerName=127.0.0.1;DBName=RetailV2;TillNo=Till02", values)
    End Sub
End Class

''' <summary>
''' The licence service stand-in (127.0.0.1:18090) for the wizard's tests, one for the class.
''' </summary>
Public Class LicenceServiceFixture
    Implements IDisposable
    Private ReadOnly server As IDisposable = Serving(18090, "stubs/LicenceService/bin/Debug/LicenceService.exe", "18090")
    Public Sub Dispose() Implements IDisposable.Dispose
        server.Dispose()
    End Sub
End Class
