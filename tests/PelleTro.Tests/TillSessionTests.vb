Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports PelleTro
Imports Xunit

''' <summary>
''' A selling session on the till behind its licence check, long enough for the collector to finalize the
''' dialogs the till shows and never disposes (number pads, the hold's message), against the SQL Server stand-in
''' (database PelleTroTest); and the Sentinel sign-on and two YesPay payments in a row through the till's own code.
''' </summary>
<Collection("Till")>
Public Class TillSessionTests
    Implements IClassFixture(Of SqlStandInFixture)

    Public Sub New()
        StartBehindTheLicenceCheck()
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
End Class
