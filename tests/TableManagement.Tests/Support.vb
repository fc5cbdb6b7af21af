Imports System.Diagnostics
Imports System.IO
Imports System.Linq
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Test support: the SQL Server stand-in (started here when nothing listens on 1433), database
''' TableManagementTest, and answering the message boxes a handler opens.
''' </summary>
Public Module Support
    Public Const ConnStr As String = "Driver={SQL Server};Server=127.0.0.1;Database=TableManagementTest;Uid=sa;Pwd=x"

    Public Function RepoRoot() As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(dir, "Enterprise.sln"))
            dir = Path.GetDirectoryName(dir)
        End While
        Return dir
    End Function

    Public Class SqlStandInFixture
        Implements IDisposable
        Private ReadOnly p As Process
        Public Sub New()
            If Listening() Then Return
            Dim data As String = Path.Combine(Path.GetTempPath(), "tablemanagementtests-" & Guid.NewGuid().ToString("N"))
            p = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(RepoRoot(), "stubs/SqlServerStandIn/bin/Debug/SqlServerStandIn.exe") & """ --data """ & data & """") With {.UseShellExecute = False})
            For i As Integer = 1 To 100
                If Listening() Then Exit For
                Thread.Sleep(100)
            Next
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            If p IsNot Nothing AndAlso Not p.HasExited Then p.Kill()
        End Sub
    End Class

    Private Function Listening() As Boolean
        Try
            Using New TcpClient("127.0.0.1", 1433)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

    ''' <summary>Runs SQL on a connection of its own; a query's first value is returned.</summary>
    Public Function Sql(ByVal text As String) As Object
        Dim c As New ADODB.Connection
        c.Open(ConnStr)
        Try
            If text.TrimStart().StartsWith("Select", StringComparison.OrdinalIgnoreCase) Then
                Dim rs As ADODB.Recordset = c.Execute(text)
                Sql = If(rs.EOF, Nothing, rs.Fields(0).Value)
                rs.Close()
            Else
                c.Execute(text)
                Sql = Nothing
            End If
        Finally
            c.Close()
        End Try
    End Function

    ''' <summary>Runs action; each message box it opens is recorded as "caption: text" and closed.</summary>
    Public Function Answering(ByVal action As Action) As List(Of String)
        Dim seen As New List(Of String)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       Dim text As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       seen.Add(f.Text & ": " & CStr(text.GetValue(f)))
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>The control named name anywhere on form.</summary>
    Public Function Ctl(ByVal form As Control, ByVal name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    ''' <summary>The spool files the Crystal stand-in has written so far.</summary>
    Public Function SpoolFiles() As String()
        Dim dir As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Spool")
        Return If(Directory.Exists(dir), Directory.GetFiles(dir), New String() {})
    End Function

    ''' <summary>What was printed since the spool held the files before.</summary>
    Public Function Printed(ByVal before As String()) As String()
        Return SpoolFiles().Except(before).OrderBy(Function(f) f).Select(Function(f) File.ReadAllText(f)).ToArray()
    End Function
End Module
