Imports System.Diagnostics
Imports System.IO
Imports NorteZa
Imports Xunit

''' <summary>
''' The card payment (the payment screen's Card through frmTakePaymentCardPresent and 010's CommServer, against
''' the terminal stand-in stubs/CommServerTerminal, started here on the folder of the CommServerFolder setting) and a
''' customer's account pay-off, against the SQL Server stand-in (database NorteZaTest).
''' </summary>
Public Class CardPaymentTests
    Implements IClassFixture(Of SqlStandInFixture), IDisposable

    Private ReadOnly folder As String
    Private ReadOnly terminal As Process

    Public Sub New()
        If NewMainScreen Is Nothing Then
            Answering(Sub()
                          NewMainScreen = New frmMain
                          NewMainScreen.Show()
                      End Sub, Sub(dlg)
                                   Ctl(dlg, "txtUserCode").Text = "1001"
                                   Ctl(dlg, "txtPasscode").Text = "1234"
                                   CType(Ctl(dlg, "cmdOK"), Button).PerformClick()
                               End Sub)
        End If
        ' As Sub Main sets it (the tests start at frmMain).
        gCustomer_DetailsQuery = "Select CompanyName,Customers.Customer_Title,Customer_FirstName,Customer_LastName,Customer_Address,Customer_AddressLine2,Customer_Town,Customer_PostCode,Credit_Limit,(Select isNull(Sum(TotalBillAmount-ActuallyPaidExcludingCredit),0) from Sales_Mst where  Cust_Id=Customer_AcNo) as SalesDueAmount,(Select isNull(Sum(TotalAmount-ActuallyPaidExcludingCredit),0) from Appointments_Master where  CustomerAccNo=Customer_AcNo  and (SalesID is Null or SalesID=0)) as ServicesDueAmount,(Select isNull(Sum(RefundAmount-RefundActuallyPaidExcludingCredit),0) from Refund_Mst where  CustomerID=Customer_AcNo) as RefundAmt,DoNotDisplayOnReceipt,(Select Flat_Discount from Customer_Types where Customer_TypeId=Customers.Customer_Type) as FlatDiscountPercentage from Customers "
        ' The branch's swipe feature, loaded as the start loads it, and the terminal's request folder.
        ParamExecute("Update Branch_Information set HasSwipeFeature=1")
        GetBranchCodeDefined()
        folder = Path.GetFullPath(Appinfo(5))
        Directory.CreateDirectory(folder)
        terminal = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(RepoRoot(), "stubs/CommServerTerminal/bin/Debug/CommServerTerminal.exe") & """ --folder """ & folder & """") With {.UseShellExecute = False})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ParamExecute("Update Branch_Information set HasSwipeFeature=0")
        GetBranchCodeDefined()
        terminal.Kill()
        Directory.Delete(folder, True)
    End Sub

    Private ReadOnly answered As New HashSet(Of Form)

    ''' <summary>
    ''' Holding this thread, waits for the message box the card screen's status handler opens on CommServer's worker,
    ''' answers Yes where it asks (else closes it) and returns it as "caption: text"; "" when none came in tries looks.
    ''' </summary>
    Private Function WorkerBox(Optional ByVal tries As Integer = 400) As String
        For i As Integer = 1 To tries
            For Each f As Form In OpenForms()
                If f.GetType().Name = "MessageBoxForm" AndAlso f.IsHandleCreated AndAlso f.Visible AndAlso answered.Add(f) Then
                    Dim box As Form = f
                    Dim yes As Button = box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                    WorkerBox = box.Text & ": " & CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                    box.BeginInvoke(Sub() If yes IsNot Nothing Then yes.PerformClick() Else box.Close())
                    ' Off its message loop till the box has gone: polling the display, this thread could take the
                    ' worker's wake-up for that call under Mono, and the worker would wait on without end.
                    For j As Integer = 1 To 100
                        If Not OpenForms().Contains(box) Then Exit For
                        Threading.Thread.Sleep(50)
                    Next
                    Exit Function
                End If
            Next
            Threading.Thread.Sleep(50)
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Waits till CommServer's worker behind the card screen has done with the status it raised (after a decline it
    ''' still prints the void copy and sends the rejection; after Yes it has the sale confirmed and shows the result) and
    ''' has parked itself, as it does after each result, for up to 20 seconds; answers any further message box the worker
    ''' opens meanwhile and returns those boxes. Off this thread's message loop: under Mono the worker's message boxes
    ''' change this thread's timer list, which the loop reads unlocked.
    ''' </summary>
    Private Function WorkerParked(ByVal dlg As Form) As String
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim server As Object = dlg.GetType().GetField("_server", flags).GetValue(dlg)
        Dim worker As Threading.Thread = server.GetType().GetField("FileLookupThread", flags).GetValue(server)
        Dim more As String = ""
        For i As Integer = 1 To 400
            If (worker.ThreadState And Threading.ThreadState.Suspended) <> 0 Then Return more
            more &= WorkerBox(1)
        Next
        Return more & " (the worker did not park)"
    End Function

    ''' <summary>
    ''' Rings up P1002 (1.50) in the back office's sales screen and pays amount by card; returns the messages. After a
    ''' decline, declined gets the card screen before it is closed.
    ''' </summary>
    Private Function SaleByCard(ByVal amount As String, ByRef workerSaid As String, Optional ByVal declined As Action(Of Form) = Nothing) As List(Of String)
        NewMainScreen.mnuSales.PerformClick()
        Dim frm As Form = NewSalesScreen
        Answering(Sub() Enter(Ctl(frm, "txtProductCode"), "P1002"))
        CType(Ctl(frm, "cmbTherapistLinkedToSales"), ComboBox).SelectedIndex = 0
        Dim said As String = ""
        Dim seen As List(Of String) = Answering(Sub() Click(frm, "cmdTakePayment"), Sub(dlg)
                                                                                       If dlg.Name = "frmPaymentForm" Then
                                                                                           Click(dlg, "cmdCard")
                                                                                           Click(dlg, "cmdDone")
                                                                                           If dlg.Visible Then dlg.Close()
                                                                                       ElseIf dlg.Name = "frmTakePaymentCardPresent" Then
                                                                                           Enter(Ctl(dlg, "txtCardDetails"), ";4929123123123=041210100000?")
                                                                                           said = WorkerBox()
                                                                                           If said <> "" Then said &= WorkerParked(dlg)
                                                                                           If said.Contains("declined") AndAlso declined IsNot Nothing Then declined(dlg)
                                                                                           If said = "" OrElse said.Contains("declined") Then dlg.Close()
                                                                                       Else
                                                                                           Ctl(dlg, "txtDiscount").Text = amount
                                                                                           Click(dlg, "cmdOK")
                                                                                       End If
                                                                                   End Sub)
        workerSaid = said
        Answering(Sub() Click(frm, "cmdNewSales"))
        Return seen
    End Function

    <Fact>
    Public Sub SalePaidByCardThroughCommServerRecordsTheAuthCode()
        Dim ref As Integer = CInt(Scalar("Select UniqueColumnMaxValue from PrimaryKeyMax_IDS where UniqueTableName='Sales_Mst'"))
        Dim said As String = ""
        SaleByCard("1.50", said)
        Assert.StartsWith("Authrisation: Transaction authorised", said)
        Assert.Contains("Authrisation: Transaction successfull", said)
        Dim auth As String = CStr(Scalar("Select PaymentDetails from Payment_Details where PaymentType='Card' and Sales_OrderID=" & ref))
        Assert.Matches("^\d{6}$", auth)
    End Sub

    <Fact>
    Public Sub DeclinedCardLeavesTheSaleUnpaid()
        Dim ref As Integer = CInt(Scalar("Select UniqueColumnMaxValue from PrimaryKeyMax_IDS where UniqueTableName='Sales_Mst'"))
        Dim said As String = ""
        Dim seen As List(Of String) = SaleByCard("1.05", said)
        Assert.True(said = "Authrisation: Transaction declined. Error: DECLINED", said & "|" & String.Join(vbLf, seen))
        Assert.Contains(": Please take the Balance Amount", String.Join(vbLf, seen))
        Assert.Equal(0, CInt(Scalar("Select count(*) from Sales_Mst where Sales_OrderID=" & ref)))
    End Sub

    <Fact>
    Public Sub DeclinedCardLeavesTheCardBoxOpenForAnotherSwipe()
        Dim ready As Boolean
        Dim said As String = ""
        SaleByCard("1.05", said, Sub(dlg) ready = Ctl(dlg, "txtCardDetails").Visible AndAlso Ctl(dlg, "txtCardDetails").Text = "")
        Assert.True(ready, said)
    End Sub

    <Fact>
    Public Sub CustomerPaysOffAnAccountBalance()
        Dim acc As String = "PAY" & (DateTime.Now.Ticks Mod 100000).ToString()
        ParamExecute("Insert into Customers(CUSTOMER_ACNO,CompanyName,Customer_Address,Customer_AddressLine2,Customer_Town,Customer_PostCode,Credit_Limit,PopUpNotes,CUSTOMER_Type) values (@p0,'Acme','1 High St','','Leeds','LS1 1AA',100,'',1)", acc)
        Dim sale As Integer = CInt(Scalar("Select isNull(max(Sales_OrderID),0)+1000 from Sales_Mst"))
        ParamExecute("Insert into Sales_Mst(Sales_OrderID,Sales_OrderDate,Cust_Id,TotalBillAmount,ActuallyPaidExcludingCredit,AppointmentID) values (@p0,@p1,@p2,12.5,0,0)", sale, Now, acc)
        NewMainScreen.mnuCustomerPayments.PerformClick()
        Dim frm As frmCustomerSalesPayments = Application.OpenForms.OfType(Of frmCustomerSalesPayments)().Last()
        frm.FillInvoiceDetails("Acme", acc)
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(frm, "grdRemmits")
        Assert.Equal("12.50", Ctl(frm, "lblBalance").Text)
        grid(1, 10) = True
        grid(1, 11) = grid(1, 9)
        Ctl(frm, "lblToPay").Text = "12.50"
        Dim seen As List(Of String) = Answering(Sub() Click(frm, "cmdPaymentDetails"), Sub(dlg)
                                                                                          If dlg.Name = "frmPaymentForm" Then
                                                                                              Click(dlg, "cmdCash")
                                                                                              Click(dlg, "cmdDone")
                                                                                          Else
                                                                                              Ctl(dlg, "txtDiscount").Text = "12.50"
                                                                                              Click(dlg, "cmdOK")
                                                                                          End If
                                                                                      End Sub)
        Assert.Contains(": Payments Successfully Posted", String.Join(vbLf, seen))
        Assert.Equal(12.5, CDbl(Scalar("Select ActuallyPaidExcludingCredit from Sales_Mst where Sales_OrderID=" & sale)))
        Assert.Equal(12.5, CDbl(Scalar("Select Payment_Amount from Payment_Details where PaymentFor='Customer Payments' and Customer_AccNo='" & acc & "'")))
        frm.Close()
    End Sub
End Class
