Imports System.Diagnostics
Imports System.IO
Imports PelleTro
Imports Xunit

''' <summary>
''' The till's jobs behind its licence check, against the SQL Server stand-in, database PelleTroTest
''' (the test host's config). Seeded user: 1001, pass code 1234 (database/schema/00_core.sql).
''' </summary>
<Collection("Till")>
Public Class TillTests
    Implements IClassFixture(Of SqlStandInFixture)

    Public Sub New()
        If Conn.State = 0 Then OpenConnection()
        If NewMainScreen Is Nothing Then NewMainScreen = New frmMain
    End Sub

    <Fact>
    Public Sub LoginRefusesWrongPasscodeAndAcceptsSeededUser()
        gUserID = ""
        Dim loginsBefore As Integer = Scalar("Select count(*) from Login_History where User_Id='1001'")
        Dim refusedUser As Object = Nothing
        Dim seen As List(Of String) = Answering(Sub() Call New frmLogin().ShowDialog(),
            Sub(dlg)
                Ctl(dlg, "txtUserCode").Text = "1001"
                Ctl(dlg, "txtPasscode").Text = "9999"
                CType(Ctl(dlg, "cmdOK"), Button).PerformClick()
                refusedUser = gUserID
                Ctl(dlg, "txtPasscode").Text = "1234"
                CType(Ctl(dlg, "cmdOK"), Button).PerformClick()
            End Sub)
        Assert.Equal(New String() {AppTitle & ": Not a Valid User"}, seen.ToArray())
        Assert.Equal("", refusedUser)
        Assert.Equal("1001", gUserID)
        Assert.True(gSalesModule_Sales)
        Assert.Equal(loginsBefore + 1, CInt(Scalar("Select count(*) from Login_History where User_Id='1001'")))
    End Sub

    <Fact>
    Public Sub ClockInThenClockOutWritesOneClosedRow()
        Dim rowsBefore As Integer = Scalar("Select count(*) from User_ClockIn_ClockOut where UserCode='1001'")
        Dim seen As List(Of String) = Answering(Sub() Call New frmClockIn().ShowDialog(),
            Sub(dlg)
                For Each button As String In New String() {"cmdSignIn", "cmdSignOut"}
                    Ctl(dlg, "txtUserCode").Text = "1001"
                    Ctl(dlg, "txtPasscode").Text = "1234"
                    CType(Ctl(dlg, "cmdOK"), Button).PerformClick()
                    CType(Ctl(dlg, button), Button).PerformClick()
                Next
                dlg.Close()
            End Sub)
        Dim title As String = AppTitle
        Assert.Equal(New String() {title & ": Successfully Signed In", title & ": Successfully Signed Out"}, seen.ToArray())
        Dim rows As DataTable = LoadDataTable("Select ClockedIn, ClockedOut, ClockedOutDateTime from User_ClockIn_ClockOut where UserCode='1001' order by ClockedInDateTime desc")
        Assert.Equal(rowsBefore + 1, rows.Rows.Count)
        Assert.True(CBool(rows.Rows(0)("ClockedIn")))
        Assert.True(CBool(rows.Rows(0)("ClockedOut")))
        Assert.False(IsDBNull(rows.Rows(0)("ClockedOutDateTime")))
    End Sub

    <Fact>
    Public Sub LogOutReturnsToLogin()
        gUserID = "1001"
        Dim loginShown As Boolean = False
        Answering(Sub() NewMainScreen.mnuLogOut_Click(Nothing, Nothing),
            Sub(dlg)
                If TypeOf dlg Is frmLogin Then
                    loginShown = True
                    Ctl(dlg, "txtUserCode").Text = "1001"
                    Ctl(dlg, "txtPasscode").Text = "1234"
                    CType(Ctl(dlg, "cmdOK"), Button).PerformClick()
                Else
                    dlg.Close()
                End If
            End Sub)
        Assert.True(loginShown)
        Assert.Equal("1001", gUserID)
        Assert.True(CInt(Scalar("Select count(*) from Login_History where User_Id='1001' and LogOut_DateTime is not null")) > 0)
    End Sub
End Class

''' <summary>
''' The start with no licence key (syskeys empty): the till hands over to the activation program in
''' ..\SOFTWARE ACTIVATION and ends. The activation program here is a probe that records its arguments.
''' </summary>
<Collection("Till")>
Public Class LicencePathTests
    Implements IClassFixture(Of SqlStandInFixture)

    <Fact>
    Public Sub StartWithoutLicenceKeyStartsActivationAndEnds()
        Dim root As String = Path.Combine(Path.GetTempPath(), "pelletro-" & Guid.NewGuid().ToString("N"))
        Dim app As String = Path.Combine(root, "Till")
        Dim activation As String = Path.Combine(root, "SOFTWARE ACTIVATION")
        Directory.CreateDirectory(app)
        Directory.CreateDirectory(activation)
        Dim here As String = AppDomain.CurrentDomain.BaseDirectory
        For Each f As String In Directory.GetFiles(here)
            If f.EndsWith(".dll") OrElse Path.GetFileName(f).StartsWith("RetailTillV2.") Then File.Copy(f, Path.Combine(app, Path.GetFileName(f)), True)
        Next
        File.Copy(Path.Combine(here, "testhost.net48.exe.config"), Path.Combine(app, "RetailTillV2.exe.config"), True)
        Dim probe As String = Path.Combine(activation, "POSConfig.exe")
        File.WriteAllText(probe, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & Path.Combine(activation, "started.txt") & """" & vbLf)
        Process.Start("chmod", "+x """ & probe & """").WaitForExit()

        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(app, "RetailTillV2.exe") & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim till As Process = Process.Start(start)
        Dim ended As Boolean = till.WaitForExit(120000)
        If Not ended Then till.Kill()
        Assert.True(ended)
        Assert.Equal(0, till.ExitCode)
        Assert.Equal("Online,Retail,Obsatia", File.ReadAllText(Path.Combine(activation, "started.txt")).Trim())
    End Sub
End Class
