Imports System.IO
Imports System.Threading
Imports PrivaVia
Imports Xunit

''' <summary>
''' 013's YesPayChipAndPin reading the YesPay terminal stand-in's answers (C:\YESEFT landing in a new working
''' folder): a declined and a cancelled sale are rejected, a sale with no answer stays undecided.
''' </summary>
<Collection("YESEFT")>
Public Class ChipAndPinTests
    Implements IDisposable

    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "privavia-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly before As String = Environment.CurrentDirectory
    Private ReadOnly terminal As YesPayTerminal.Terminal

    Public Sub New()
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        terminal = New YesPayTerminal.Terminal(folder)
    End Sub

    ''' <summary>
    ''' The finished callback's result and the receipt's outcome line, or "none" within 2 s. With inTwoWrites the
    ''' output file first holds only the lines before the result, and the rest 300 ms later.
    ''' </summary>
    Private Function Pay(ByVal amount As Single, ByVal answered As Boolean, Optional ByVal inTwoWrites As Boolean = False) As String
        Dim card As New YesPayChipAndPin
        Dim result As String = "none"
        card.InitializeChipAndPin("C:\YESEFT", "input.txt", "C:\YESEFT\FILE", "output.txt", "C:\YESEFT", "MainReceipt.txt", "CustomerReceipt.txt", amount, YesPayChipAndPin.TransactionType.Sales, "CP1")
        ' A window's loop for the class's Windows Forms timer, closed by the callback or after 2 s.
        Dim host As New Form With {.ShowInTaskbar = False}
        Dim stopper As New System.Windows.Forms.Timer With {.Interval = 2000}
        Dim rest As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler stopper.Tick, Sub() host.Close()
        card.setCardTransactionFinished(Sub(r, c)
                                            result = r.ToString() & " " & c.CustomerReceiptText.Split(Chr(10))(3)
                                            host.Close()
                                        End Sub)
        AddHandler host.Shown, Sub()
                                   card.ActivateChipAndPin()
                                   If answered Then terminal.AnswerRequests()
                                   If inTwoWrites Then
                                       Dim output As String = Path.Combine(folder, "C:/YESEFT/FILE/output.txt")
                                       Dim whole As String = File.ReadAllText(output)
                                       File.WriteAllText(output, whole.Substring(0, whole.IndexOf("3=")))
                                       AddHandler rest.Tick, Sub()
                                                                 rest.Stop()
                                                                 File.WriteAllText(output, whole)
                                                             End Sub
                                       rest.Start()
                                   End If
                                   stopper.Start()
                               End Sub
        host.ShowDialog()
        stopper.Dispose()
        rest.Dispose()
        card.KillFileSystemWatcher()
        Return result
    End Function

    <Fact>
    Public Sub DeclinedAndCancelledAreRejectedAndNoReplyStaysOnHold()
        Assert.Equal("Rejected DECLINED", Pay(12.05F, True))
        Assert.Equal("Rejected CANCELLED", Pay(12.09F, True))
        Assert.Equal("none", Pay(12.34F, False))
        ' The amount is written with a decimal point under a decimal-comma culture too: 12.05 is not sent as 12,05.
        Dim culture As Globalization.CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-FR")
        Try
            Assert.Equal("Rejected DECLINED", Pay(12.05F, True))
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub ResultWrittenAfterTheOutputFileIsMadeIsWaitedFor()
        Assert.Equal("Approved APPROVED", Pay(12.34F, True, True))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = before
        Try
            Directory.Delete(folder, True)
        Catch ex As IOException
            ' Under MONO_IOMAP the one-name folders ("C:\YESEFT") cannot be removed this way: left in the temp folder.
        End Try
    End Sub
End Class
