Imports System.Diagnostics
Imports System.IO
Imports System.Linq
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Test support (shared with POSConfig.Tests): starts a stand-in server when nothing listens on its
''' port, and answers the dialogs a handler opens.
''' </summary>
Public Module Support
    Public Function RepoRoot() As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(dir, "Enterprise.sln"))
            dir = Path.GetDirectoryName(dir)
        End While
        Return dir
    End Function

    ''' <summary>
    ''' Starts stubs/&lt;exe&gt; (arguments args) unless something listens on 127.0.0.1:port; disposing
    ''' the result stops what was started here.
    ''' </summary>
    Public Function Serving(ByVal port As Integer, ByVal exe As String, ByVal args As String) As IDisposable
        If Listening(port) Then Return New Started(Nothing)
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(RepoRoot(), exe) & """ " & args) With {.UseShellExecute = False})
        For i As Integer = 1 To 100
            If Listening(port) Then Exit For
            Thread.Sleep(100)
        Next
        Return New Started(p)
    End Function

    ''' <summary>The SQL Server stand-in on 127.0.0.1:1433 (own data folder when started here).</summary>
    Public Function SqlStandIn() As IDisposable
        Dim data As String = Path.Combine(Path.GetTempPath(), "licencetests-" & Guid.NewGuid().ToString("N"))
        Return Serving(1433, "stubs/SqlServerStandIn/bin/Debug/SqlServerStandIn.exe", "--data """ & data & """")
    End Function

    ''' <summary>Test class fixture: the SQL Server stand-in for the class's tests, stopped after them if started here.</summary>
    Public Class SqlStandInFixture
        Implements IDisposable
        Private ReadOnly server As IDisposable = SqlStandIn()
        Public Sub Dispose() Implements IDisposable.Dispose
            server.Dispose()
        End Sub
    End Class

    Private Class Started
        Implements IDisposable
        Private ReadOnly p As Process
        Public Sub New(ByVal p As Process)
            Me.p = p
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            If p IsNot Nothing AndAlso Not p.HasExited Then p.Kill()
        End Sub
    End Class

    Private Function Listening(ByVal port As Integer) As Boolean
        Try
            Using New TcpClient("127.0.0.1", port)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs action on this thread. Each message box it opens is recorded as "caption: text" and
    ''' closed; any other modal form is handed once to onDialog (run from the form's message loop),
    ''' which must close it.
    ''' </summary>
    Public Function Answering(ByVal action As Action, Optional ByVal onDialog As Action(Of Form) = Nothing) As List(Of String)
        ' The fonts and graphics of the forms the programs never dispose are freed by Mono's finalizer thread in libgdiplus;
        ' freed while this thread drew, test hosts died now and then of a heap corruption found there (a double free in
        ' GdipDeleteFont). What is pending is freed here, while this thread waits.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Dim seen As New List(Of String)
        Dim handled As New HashSet(Of Form)
        ' The pointer waits in a corner no dialog covers: under Mono a window mapped or unmapped under it starts or stops
        ' the driver's one hover timer on that window's thread, so CommServer's worker (its message boxes) edited this
        ' thread's timer list while this thread's loop read it; the loop threw inside an answer, and BeginInvoke drops that.
        Cursor.Position = New Drawing.Point(Screen.PrimaryScreen.Bounds.Right - 1, Screen.PrimaryScreen.Bounds.Bottom - 1)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In OpenForms()
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       Dim text As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       seen.Add(f.Text & ": " & CStr(text.GetValue(f)))
                                       f.Close()
                                   ElseIf f.Modal AndAlso onDialog IsNot Nothing AndAlso handled.Add(f) Then
                                       Dim dlg As Form = f
                                       dlg.BeginInvoke(Sub() onDialog(dlg))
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

    ''' <summary>
    ''' Like Answering, but a message box is answered Yes (an OK box closes the same way) and its text alone is
    ''' recorded; a modal form goes to onDialog, which fills it and saves (what it throws is recorded too).
    ''' </summary>
    Public Function AnsweringYes(ByVal action As Action, Optional ByVal onDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                For Each f As Form In OpenForms()
                    If f.GetType().Name = "MessageBoxForm" Then
                        If handled.Add(f) Then
                            seen.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                            f.DialogResult = DialogResult.Yes
                        End If
                    ElseIf f.Modal AndAlso f.IsHandleCreated AndAlso onDialog IsNot Nothing AndAlso handled.Add(f) Then
                        Dim dlg As Form = f
                        dlg.BeginInvoke(Sub()
                                            Try
                                                onDialog(dlg)
                                            Catch ex As Exception
                                                seen.Add(ex.ToString())
                                            End Try
                                            If dlg.Visible Then dlg.Close()
                                        End Sub)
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

    ''' <summary>
    ''' The open forms, taken under the lock Mono adds and removes them under: other threads' message boxes (CommServer's
    ''' worker) come and go meanwhile, and read unlocked the list can change under the reader, which then throws.
    ''' </summary>
    Public Function OpenForms() As Form()
        SyncLock Application.OpenForms
            Return Application.OpenForms.Cast(Of Form).ToArray()
        End SyncLock
    End Function

    ''' <summary>The control named name anywhere on form.</summary>
    Public Function Ctl(ByVal form As Form, ByVal name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function
End Module
