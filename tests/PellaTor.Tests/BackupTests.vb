Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.IO
Imports Xunit

''' <summary>
''' PellaTor's job: sp_EPOSBackup on master, through the server name its code holds ((local)\obsatia, found by
''' the SQL Server stand-in's instance look-up). The backup lands in the stand-in's data folder as
''' EPOSBackup/NorteZa.bak (database/schema/40_cards.sql).
''' </summary>
Public Class BackupTests
    Private Const Server As String = "server=(local)\obsatia;Uid=backup_user;Pwd=x;database="

    ''' <summary>The stand-in's backup file of NorteZa (the data folder is where master's file is).</summary>
    Private Function BackupFile() As String
        Using cn As New SqlConnection(Server & "NorteZa")
            cn.Open()
        End Using
        Using cn As New SqlConnection(Server & "master")
            cn.Open()
            Dim r As SqlDataReader = New SqlCommand("PRAGMA database_list", cn).ExecuteReader()
            r.Read()
            Return Path.Combine(Path.GetDirectoryName(CStr(r(2))), "EPOSBackup", "NorteZa.bak")
        End Using
    End Function

    <Fact>
    Public Sub BackupMakesACopyThenAFailureIsReported()
        Using SqlStandIn()
            Dim bak As String = BackupFile()
            If File.Exists(bak) Then File.Delete(bak)
            ' The program as started: it closes its form after the backup and ends with code 0.
            Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(RepoRoot(), "023_PellaTor/src/bin/Debug/PellaTor.exe") & """") With {.UseShellExecute = False})
            Dim exited As Boolean = p.WaitForExit(60000)
            If Not exited Then p.Kill()
            Assert.True(exited)
            Assert.Equal(0, p.ExitCode)
            Assert.True(File.Exists(bak))

            ' A folder where the backup file goes: the backup fails and the program says so.
            File.Delete(bak)
            Directory.CreateDirectory(bak)
            Dim seen As List(Of String)
            Try
                seen = Answering(Sub() Call New PellaTor.Form1().ShowDialog())
            Finally
                Directory.Delete(bak)
            End Try
            Assert.Equal(1, seen.Count)
        End Using
    End Sub
End Class
