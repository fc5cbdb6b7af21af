Imports System.Diagnostics
Imports System.IO
Imports System.Linq
Imports PelleTro
Imports Xunit

''' <summary>
''' A YesPay card payment cancelled at "Customer Present?" (or at a refused Customer Not Present check)
''' leaves no card screen behind to take a later payment's answer; on the till's payment screen behind its licence
''' check, against the SQL Server stand-in (database PelleTroTest) and the YesPay terminal stand-in.
''' </summary>
<Collection("Till")>
Public Class CancelledCardPaymentTests
    Implements IClassFixture(Of SqlStandInFixture)

    Public Sub New()
        StartBehindTheLicenceCheck()
        If NewMainScreen Is Nothing Then NewMainScreen = New frmMain
        DisableCashRegister = False
    End Sub

    <Fact>
    Public Sub CardPaymentsAfterACancelledOneTakeTheirOwnAnswers()
        Dim lastRow As Integer = CInt(Scalar("Select isnull(max(CreditCardID), 0) from CreditCard_Details"))
        ' Cancel, then Customer Present; Customer Not Present refused, then Customer Present; two more.
        Dim answers As New Queue(Of String)({"cmdCancel", "cmdYes", "cmdNo", "cmdYes", "cmdYes", "cmdYes"})
        Dim f As New frmPaymentForm_1 With {.gPaymentCalledFrom = "Sales Payment", .gTotalBillAmt = 12D}
        OnYesPayTerminal(Sub()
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
                                                        CancelLater(dlg)
                                                    Else
                                                        dlg.Close()
                                                    End If
                                                End Sub)
                         End Sub)
        Assert.True(f.gDone)
        ' The payment screen's card lines (auth code and amount) are the card rows the terminal's answers filled.
        Dim paid As String() = f.gPaymentDetails.Split({"~~~```"}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) Split(l, "¬¬¬```")(1) & " " & Split(l, "¬¬¬```")(2)).ToArray()
        Dim rows As String() = LoadDataTable("Select AuthCode, Amount from CreditCard_Details where CreditCardID > " & lastRow & " order by CreditCardID").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0)) & " " & Format(CDec(r(1)), "0.00")).ToArray()
        Assert.Equal(4, paid.Distinct().Count())
        Assert.Equal(paid, rows)
        Assert.All(rows, Sub(r) Assert.Matches("^\d{6} ", r))
    End Sub
End Class
