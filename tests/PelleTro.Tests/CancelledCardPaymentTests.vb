Imports System.Diagnostics
Imports System.IO
Imports System.Linq
Imports PelleTro
Imports Xunit

''' <summary>
''' Issue 33: a YesPay card payment cancelled at "Customer Present?" (or at a refused Customer Not Present check)
''' leaves no card screen behind to take a later payment's answer; on the till's payment screen behind its licence
''' check, against the SQL Server stand-in (database PelleTroTest) and the YesPay terminal stand-in.
''' </summary>
<Collection("Till")>
Public Class CancelledCardPaymentTests
    Implements IClassFixture(Of SqlStandInFixture)

    Public Sub New()
        StartBehindTheLicenceCheck()
        DisableCashRegister = False
    End Sub

    <Fact>
    Public Sub CardPaymentsAfterACancelledOneTakeTheirOwnAnswers()
        ' C:\YESEFT lands in the working folder: a fresh one, answered by the YesPay terminal stand-in.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "yespay-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim terminal As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(RepoRoot(), "stubs/YesPayTerminal/bin/Debug/YesPayTerminal.exe") & """ --root """ & folder & """") With {.UseShellExecute = False})
        Dim before As String = Directory.GetCurrentDirectory()
        Dim lastRow As Integer = CInt(Scalar("Select isnull(max(CreditCardID), 0) from CreditCard_Details"))
        ' Cancel, then Customer Present; Customer Not Present refused, then Customer Present; two more.
        Dim answers As New Queue(Of String)({"cmdCancel", "cmdYes", "cmdNo", "cmdYes", "cmdYes", "cmdYes"})
        Dim f As New frmPaymentForm_1 With {.gPaymentCalledFrom = "Sales Payment", .gTotalBillAmt = 12D}
        Try
            Directory.SetCurrentDirectory(folder)
            Threading.Thread.Sleep(1500)
            ChipandPinActivated = True
            PaymentGateway = "YESPAY"
            DONOTASKFORCUSTOMERPRESENTORNOT_YESPAY = ""
            f.Show()
            Answering(Sub()
                          For Each pence As String In New String() {"150", "150", "250", "250", "350", "450"}
                              Pay(f, pence, "cmdCard")
                          Next
                      End Sub, Sub(dlg)
                                   If TypeOf dlg Is frmdialogForm Then
                                       Click(dlg, answers.Dequeue())
                                   ElseIf TypeOf dlg Is frmCustomerNotPresent Then
                                       Click(dlg, "cmdValidate")
                                       dlg.Close()
                                   ElseIf TypeOf dlg Is Frm_CCPAYMENTV2 Then
                                       ' The card screen waits for the terminal without end: cancelled after 20 seconds.
                                       Dim wait As New Timer With {.Interval = 20000, .Enabled = True}
                                       AddHandler wait.Tick, Sub()
                                                                 wait.Stop()
                                                                 If dlg.Visible Then Click(dlg, "Btn_Cancel")
                                                             End Sub
                                   Else
                                       dlg.Close()
                                   End If
                               End Sub)
        Finally
            ChipandPinActivated = False
            PaymentGateway = ""
            Directory.SetCurrentDirectory(before)
            If Not terminal.HasExited Then terminal.Kill()
        End Try
        Assert.True(f.gDone)
        ' The payment screen's card lines (auth code and amount) are the card rows the terminal's answers filled.
        Dim paid As String() = f.gPaymentDetails.Split({"~~~```"}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) Split(l, "¬¬¬```")(1) & " " & Split(l, "¬¬¬```")(2)).ToArray()
        Dim rows As String() = LoadDataTable("Select AuthCode, Amount from CreditCard_Details where CreditCardID > " & lastRow & " order by CreditCardID").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0)) & " " & Format(CDec(r(1)), "0.00")).ToArray()
        Assert.Equal(4, paid.Distinct().Count())
        Assert.Equal(paid, rows)
        Assert.All(rows, Sub(r) Assert.Matches("^\d{6} ", r))
    End Sub
End Class
