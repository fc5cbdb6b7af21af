Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports PelleTro
Imports Xunit

''' <summary>
''' A selling session on the till behind its licence check, long enough for the collector to finalize the
''' dialogs the till shows and never disposes (number pads, the hold's message), against the SQL Server stand-in
''' (database PelleTroTest); and the Sentinel sign-on, two YesPay payments in a row and the card terminal's receipt
''' printing through the till's own code.
''' </summary>
<Collection("Till")>
Public Class TillSessionTests
    Implements IClassFixture(Of SqlStandInFixture)

    Public Sub New()
        StartBehindTheLicenceCheck()
        If NewMainScreen Is Nothing Then NewMainScreen = New frmMain
        gSalesModule_Discount = True
        DisableCashRegister = False
    End Sub

    <Fact>
    Public Sub SellingSessionOutlastsTheCollectionOfItsDialogs()
        Dim held As Integer = CInt(LoadDataTable("Select count(*) from HoldSales_Mst").Rows(0)(0))
        Dim popups As New List(Of String)
        For i As Integer = 1 To 5
            Dim frm As New frmSales_V1
            Answering(Sub()
                          frm.Show()
                          Ctl(frm, "txtProductCode").Text = "5010029000078"
                          Raise(Ctl(frm, "txtProductCode"), "OnKeyPress", New KeyPressEventArgs(Chr(13)))
                          Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(frm, "grdSales")
                          grid.Row = 1
                          grid.Col = 8
                          Raise(grid, "OnClick", EventArgs.Empty)
                          CType(Ctl(frm, "cmdHoldSales"), Button).PerformClick()
                      End Sub,
                      Sub(dlg)
                          If TypeOf dlg Is frmPopUpMsg Then
                              popups.Add(CType(dlg, frmPopUpMsg).lblMsg.Text)
                              dlg.Close()
                          Else
                              Ctl(dlg, "txtDiscount").Text = "10"
                              CType(dlg.Controls.Find("lstDiscountReason", True)(0), ListBox).SelectedIndex = 0
                              CType(Ctl(dlg, "cmdOK"), Button).PerformClick()
                          End If
                      End Sub)
            frm.Dispose()
            GC.Collect()
            GC.WaitForPendingFinalizers()
        Next
        Assert.Equal(5, popups.FindAll(Function(p) p.StartsWith("Your Holding Sales Order Reference is ")).Count)
        Assert.Equal(held + 5, CInt(LoadDataTable("Select count(*) from HoldSales_Mst").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub TwoYesPayCardPaymentsInARowTakeTheirOwnAuthorisations()
        Dim auths As New List(Of String)
        OnYesPayTerminal(Sub()
                             For Each pence As String In New String() {"321", "432"}
                                 Dim f As New frmPaymentForm_1 With {.gPaymentCalledFrom = "Sales Payment", .gTotalBillAmt = CDec(pence) / 100}
                                 f.Show()
                                 Answering(Sub() Pay(f, pence, "cmdCard"), Sub(dlg)
                                                                              If TypeOf dlg Is frmdialogForm Then
                                                                                  Click(dlg, "cmdYes")
                                                                              Else
                                                                                  CancelLater(dlg)
                                                                              End If
                                                                          End Sub)
                                 Assert.True(f.gDone)
                                 auths.Add(Split(f.gPaymentDetails, "¬¬¬```")(1))
                                 f.Dispose()
                             Next
                         End Sub)
        Assert.Matches("^\d{6}$", auths(0))
        Assert.Matches("^\d{6}$", auths(1))
        Assert.NotEqual(auths(0), auths(1))
    End Sub

    <Fact>
    Public Sub SentinelSignOnIsAcceptedByTheTerminal()
        Dim terminal As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(RepoRoot(), "stubs/CommideaTerminal/bin/Debug/CommideaTerminal.exe") & """ 25001") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim main As New frmMain
        Try
            Dim line As Task(Of String) = terminal.StandardOutput.ReadLineAsync()
            Assert.True(line.Wait(20000), "the terminal did not start")
            ' As frmMain's Load connects before it signs on (here to the stand-in's port).
            CType(GetType(frmMain).GetField("clientSocket_1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main), Net.Sockets.TcpClient).Connect("127.0.0.1", 25001)
            GCommidealoginid = "1001"
            GCommideapinid = "1234"
            main.LoginProcess()
            line = terminal.StandardOutput.ReadLineAsync()
            Assert.True(line.Wait(10000), "the terminal did not answer")
            Assert.Equal("L2,1001,1234,4 -> OK", line.Result)
        Finally
            main.Dispose()
            If Not terminal.HasExited Then terminal.Kill()
        End Try
    End Sub

    ''' <summary>
    ''' The ECR terminal's print server on 5187: a connection the terminal drops before its line is confirmed is closed,
    ''' and the line of another connection, read while the till printed, is still confirmed.
    ''' </summary>
    <Fact>
    Public Sub ECRPrintServerGoesOnAfterAConnectionIsDropped()
        Dim ecr As New Services.ECRServices
        Dim lines As New List(Of String)
        ' Each line is printed (the print section ended) when the test says so.
        AddHandler ecr.OnDoPrintJobOutput, Sub() lines.Add(ecr.GetLine())
        Dim server As New Threading.Thread(AddressOf ecr.DoPrintJob) With {.IsBackground = True}
        server.Start()
        Threading.Thread.Sleep(500)
        Dim b As New Net.Sockets.TcpClient("127.0.0.1", 5187)
        Threading.Thread.Sleep(200)
        Dim a As New Net.Sockets.TcpClient("127.0.0.1", 5187)
        Threading.Thread.Sleep(200)
        PrintRequest(a, "A")
        Threading.Thread.Sleep(300)
        PrintRequest(b, "B")
        Threading.Thread.Sleep(300)
        ecr.UpdatePrintJobSection(False)
        Threading.Thread.Sleep(300)
        a.LingerState = New Net.Sockets.LingerOption(True, 0)
        a.Close()
        Threading.Thread.Sleep(300)
        ecr.UpdatePrintJobSection(False)
        Dim confirmed As Boolean = b.Client.Poll(5000000, Net.Sockets.SelectMode.SelectRead) AndAlso b.GetStream().Read(New Byte(15) {}, 0, 16) = 16
        b.Close()
        ecr.StopPrintServer()
        Assert.Equal(New String() {"A", "B"}, lines.ToArray())
        Assert.True(confirmed)
    End Sub

    ''' <summary>A print request as the terminal sends it: length, version, tag 4, then the line's TLV.</summary>
    Private Sub PrintRequest(ByVal terminal As Net.Sockets.TcpClient, ByVal text As String)
        Dim line As Byte() = System.Text.Encoding.ASCII.GetBytes(text & vbLf)
        Dim msg As New List(Of Byte)(BitConverter.GetBytes(4 + line.Length))
        msg.AddRange(BitConverter.GetBytes(CShort(&H100)))
        msg.Add(4)
        msg.AddRange(BitConverter.GetBytes(CShort(1)))
        msg.AddRange(BitConverter.GetBytes(CShort(line.Length)))
        msg.AddRange(line)
        terminal.GetStream().Write(msg.ToArray(), 0, msg.Count)
    End Sub
End Class
