Imports System.IO
Imports System.Reflection
Imports PelleTro
Imports Xunit

''' <summary>
''' The till's other screens: appointments, petty cash, cash drawer and end of day, X and Z readings, sales
''' enquiry, till settings, barcode linking and the password change, against the SQL Server stand-in (PelleTroTest).
''' </summary>
<Collection("Till")>
Public Class TillScreensTests
    Implements IClassFixture(Of SqlStandInFixture)

    Public Sub New()
        StartBehindTheLicenceCheck()
        If NewMainScreen Is Nothing Then NewMainScreen = New frmMain
        ' Set by the till's Main before any screen opens (modTeldeNia.Startup.vb).
        gCustomer_DetailsQuery = "Select Customers.CompanyName,Customers.Customer_Title,Customer_FirstName,Customer_LastName,Customer_Address,Customer_AddressLine2,Customer_Town,Customer_PostCode,Credit_Limit,(Select isNull(Sum(TotalBillAmount-ActuallyPaidExcludingCredit),0) from Sales_Mst where  Cust_Id=Customer_AcNo) as SalesDueAmount,(Select isNull(Sum(TotalAmount-ActuallyPaidExcludingCredit),0) from Appointments_Master where  CustomerAccNo=Customer_AcNo  and (SalesID is Null or SalesID=0)) as ServicesDueAmount,(Select isNull(Sum(RefundAmount-RefundActuallyPaidExcludingCredit),0) from Refund_Mst where  CustomerID=Customer_AcNo) as RefundAmt,DoNotDisplayOnReceipt,(Select Flat_Discount from Customer_Types where Customer_TypeId=Customers.Customer_Type) as FlatDiscountPercentage from Customers "
    End Sub

    ''' <summary>Types text into a box and presses Enter, as a scanner does.</summary>
    Private Shared Sub Enter(ByVal box As Control, ByVal text As String)
        box.Text = text
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, New Object() {New KeyPressEventArgs(Chr(13))})
    End Sub

    ''' <summary>The spool files the Crystal stand-in has printed, oldest first.</summary>
    Private Shared Function Printed() As String()
        Dim spool As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Spool")
        If Not Directory.Exists(spool) Then Return New String() {}
        Dim files As String() = Directory.GetFiles(spool)
        Array.Sort(files)
        Return files
    End Function

    <Fact>
    Public Sub AppointmentIsBookedTakesADepositAndIsCancelled()
        If LoadDataTable("Select Service_Code from Services_Master where Service_Code='S15'").Rows.Count = 0 Then
            ParamExecute("Insert into Services_Master(Service_Code,ServiceName,Vat_Percentage,ServiceTime,Service_BarCode,CommissionPercentage,Is_Deleted) values ('S15','Massage',20,30,'S15BC',5,'N')")
            ParamExecute("Insert into Services_Pricing(Service_Code,NumberOfServices,Price,Is_Deleted) values ('S15',1,30,'N')")
        End If
        Dim frm As New frmNewAppointment
        frm.Show()
        Ctl(frm, "txtCustomerRef").Text = "Jane Walker"
        Ctl(frm, "txtCustomerRef").Tag = "C0001"
        Assert.Empty(Answering(Sub() Enter(Ctl(frm, "txtServiceBarCode"), "S15BC")))
        CType(Ctl(frm, "grdSubService"), C1.Win.C1FlexGrid.C1FlexGrid)(1, 7) = "Room 1"
        Assert.Equal("30.00", Ctl(frm, "lblBalance").Text)
        ' A deposit of 10.00, paid with a 20.00 note.
        Dim seen As List(Of String) = Answering(Sub() Click(frm, "cmdDeposit"), Sub(dlg)
                                                                                    If TypeOf dlg Is frmNumPad Then
                                                                                        Ctl(dlg, "txtDiscount").Text = "10"
                                                                                        Click(dlg, "cmdOK")
                                                                                    Else
                                                                                        Ctl(dlg, "txtNumPad").Text = "2000"
                                                                                        Click(dlg, "cmdCash")
                                                                                    End If
                                                                                End Sub)
        Dim id As Integer = CInt(Scalar("Select max(AppointmentID) from Appointments_Master"))
        Assert.Contains(AppTitle & ": Deposit of 10.00 taken", seen)
        Assert.Equal("C0001", Scalar("Select CustomerAccNo from Appointments_Master where AppointmentID=" & id))
        Assert.Equal(10D, CDec(Scalar("Select Deposit from Appointments_Master where AppointmentID=" & id)))
        Assert.Equal(10D, CDec(Scalar("Select sum(Payment_Amount-Change) from Payment_Details where PaymentFor='Appointment Deposit' and AppointmentID=" & id)))
        frm.Dispose()

        Dim reopened As New frmNewAppointment With {.SelectedAppointmentID = id}
        reopened.Show()
        Assert.Equal("20.00", Ctl(reopened, "lblBalance").Text)
        Ctl(reopened, "txtCancellationReason").Text = "Customer ill"
        Dim cancelSeen As List(Of String) = Answering(Sub() Click(reopened, "cmdCancelWholeAppointment"))
        Assert.Equal(New String() {AppTitle & ": Are you sure you want to Cancel the whole Appointment?", AppTitle & ": " & RecordUpdated}, cancelSeen.ToArray())
        reopened.Dispose()
        Assert.Equal(0, CInt(Scalar("Select count(*) from Appointments_Sub_Detail where ServiceStatus<>'Cancelled' and Appointment_MasterID=" & id)))
        Assert.Equal("Cancelled", Scalar("Select FinalStatus from Appointments_Master where AppointmentID=" & id))
    End Sub

    <Fact>
    Public Sub PettyCashPaidOutIsRecordedAndPrinted()
        Dim before As Integer = Printed().Length
        Dim petty As New frmPettyCash
        petty.Show()
        CType(Ctl(petty, "cmbReason"), ComboBox).Text = "Cleaning"
        Ctl(petty, "txtAmount").Text = "3.50"
        Assert.Empty(Answering(Sub() Click(petty, "cmdSave")))
        petty.Dispose()
        Dim row As DataTable = LoadDataTable("Select TransactionType,Amount,ReasonForTransaction from PettyCash where PettyCashID=(Select max(PettyCashID) from PettyCash)")
        Assert.Equal("Paid Out", row.Rows(0)(0))
        Assert.Equal(3.5D, CDec(row.Rows(0)(1)))
        Dim files As String() = Printed()
        Assert.Equal(before + 1, files.Length)
        Assert.Contains("Cleaning", File.ReadAllText(files(files.Length - 1)))
    End Sub

    <Fact>
    Public Sub CashDrawerAndEndOfDayRecordCountedDenominationsMatchingTheDay()
        Dim drawer As New frmCashDrawer
        drawer.Show()
        Ctl(drawer, "txtAmount").Text = "100"
        Click(drawer, "cmdSave")
        drawer.Dispose()

        Dim eod As New frmEndOfDayBalancing
        eod.Show()
        Click(eod, "cmdCalculate")
        Dim day As Date = Today
        Dim cash As Decimal = getDecimalValue(ParamTable("Select sum(Payment_Amount-isNull(Change,0)) from Payment_Details where TillNo=@p0 and PaymentType='Cash' and Payment_Date>=@p1", Appinfo(4), day).Rows(0)(0))
        Dim petty As Decimal = getDecimalValue(ParamTable("Select sum(case when TransactionType='Paid In' then Amount else -Amount end) from PettyCash where TillNo=@p0 and TransactionDateTime>=@p1", Appinfo(4), day).Rows(0)(0))
        Dim drawn As Decimal = getDecimalValue(ParamTable("Select sum(case when TransactionType in ('Float','Cash In') then Amount else -Amount end) from CashDrawer_BankedAmt where TillNo=@p0 and TransactionDateTime>=@p1", Appinfo(4), day).Rows(0)(0))
        Assert.Equal(Format(cash + petty + drawn, "0.00"), Ctl(eod, "lblCashExpected").Text)
        Assert.Equal(Format(getDecimalValue(ParamTable("Select sum(TotalBillAmount) from Sales_Mst where TillNo=@p0 and Sales_OrderDate>=@p1", Appinfo(4), day).Rows(0)(0)), "0.00"), Ctl(eod, "lblTotalSales").Text)

        ' Two 50s counted.
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(eod, "grdDenominations")
        Assert.True(grid.StartEditing(1, 3))
        grid.Editor.Text = "2"
        grid.FinishEditing(False)
        Assert.Equal("100.00", Ctl(eod, "lblCashCounted").Text)
        Dim seen As List(Of String) = Answering(Sub() Click(eod, "cmdSave"))
        Dim id As Integer = CInt(Scalar("Select max(DailyBalancingId) from EndDay_BalancingMst"))
        Assert.Contains(AppTitle & ": End Of Day Balancing saved, Reference " & id, seen)
        Assert.Equal(CDbl(cash + petty + drawn), CDbl(Scalar("Select CashExpected from EndDay_BalancingMst where DailyBalancingId=" & id)))
        Assert.Equal(100D, CDec(Scalar("Select sum(Amount) from EndDay_BalancingDtl where LineType='Denomination' and DailyBalancingId=" & id)))
    End Sub

    ''' <summary>Records a cash sale of 2.30 on this till now (paid 5.00, change 2.70) and returns its number.</summary>
    Private Function CashSale() As Integer
        ' The sale number is taken as the sales screens take it.
        Dim ref As Integer = CInt(GetMaxID("Sales_Mst"))
        ParamExecute("Insert into Sales_Mst(Sales_OrderID,Sales_OrderDate,TillNo,UserID,TotalBillAmount,PaidAmount,Change,Cust_Id) values (@p0,getdate(),@p1,'1001',2.3,5,2.7,'')", ref, Appinfo(4))
        ParamExecute("Insert into Payment_Details(Sales_OrderID,PaymentType,Payment_Amount,Payment_Date,TillNo,PaymentFor,Change) values (@p0,'Cash',5,getdate(),@p1,'Sales',2.7)", ref, Appinfo(4))
        Return ref
    End Function

    <Fact>
    Public Sub XAndZReadingsPrintTheTakingsSinceTheLastZReading()
        ' A user without the Disable X Reading right (the seeded 1001 has it, set at login).
        gsalesModule_DisableXReading = False
        Dim admin As New frmAdmin
        admin.Show()
        ' A Z reading closes what went before; then one sale of 2.30 in cash.
        Answering(Sub() Click(admin, "cmdZReading"))
        Threading.Thread.Sleep(1100)
        CashSale()
        Dim before As Integer = Printed().Length
        Assert.Empty(Answering(Sub() Click(admin, "cmdXReading")))
        Answering(Sub() Click(admin, "cmdZReading"))
        admin.Dispose()
        Dim files As String() = Printed()
        Assert.Equal(before + 2, files.Length)
        Dim x As String = File.ReadAllText(files(files.Length - 2)), z As String = File.ReadAllText(files(files.Length - 1))
        Assert.Contains("X Reading", x)
        Assert.Contains("Z Reading", z)
        For Each reading As String In New String() {x, z}
            Assert.Matches("Reading +\| " & Appinfo(4) & " +\| [^|]+\| 1 +\| 2\.3", reading)
            Assert.Matches("Cash +\| 2\.3", reading)
        Next
        ' The next X reading starts after this Z reading.
        admin = New frmAdmin
        admin.Show()
        Answering(Sub() Click(admin, "cmdXReading"))
        admin.Dispose()
        files = Printed()
        Assert.Matches("X Reading +\| " & Appinfo(4) & " +\| [^|]+\| 0 ", File.ReadAllText(files(files.Length - 1)))
    End Sub

    <Fact>
    Public Sub AVoucherPrintsWhenItIsTheFirstPrintOfTheSession()
        Dim ref As String = "GV" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ParamExecute("Delete from GiftCardLog where SalesOrderID=987654")
        ParamExecute("Insert into GiftCardMaster (GiftCardRef,Balance,Picked,CreatedDate) values (@p0,10,0,getdate())", ref)
        ParamExecute("Insert into GiftCardLog (GiftCardRef,TransactionValue,SalesOrderID,TransactionType) values (@p0,10,987654,'Buying')", ref)
        ReceiptPaperSize = ""
        Dim before As Integer = Printed().Length
        Assert.Empty(Answering(Sub() CheckandPrintVouchers(987654, "POSPrinter")))
        Dim files As String() = Printed()
        Assert.Equal(before + 1, files.Length)
        Dim voucher As String = File.ReadAllText(files(files.Length - 1))
        Assert.StartsWith("Printer: POSPrinter", voucher)
        Assert.Contains(ref, voucher)
    End Sub

    <Fact>
    Public Sub SalesEnquiryFindsTodaysSaleByNumber()
        Dim ref As Integer = CashSale()
        Dim enquiry As New frmSalesEnquiry
        enquiry.Show()
        Ctl(enquiry, "ComboBox1").Text = Appinfo(4)
        Ctl(enquiry, "cmbPaymentType").Text = "Cash"
        Ctl(enquiry, "txtOrderRef").Text = CStr(ref)
        Click(enquiry, "cmdSearch")
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(enquiry, "grdSales")
        enquiry.Dispose()
        Assert.Equal(2, grid.Rows.Count)
        Assert.Equal(ref, CInt(getDecimalValue(grid(1, 11))))
    End Sub

    <Fact>
    Public Sub TillSettingsChangeTheReceiptPrinter()
        ' The till starts with no receipt printer set; POSPrinter is the printer this machine has.
        ParamExecute("Update TillSettings set Sales='' where TillNo=@p0", Appinfo(4))
        Dim settings As New frmPrinterSettings
        settings.Show()
        Assert.Equal("", Ctl(settings, "cmbSales").Text)
        Ctl(settings, "cmbSales").Text = "POSPrinter"
        Dim seen As List(Of String) = Answering(Sub() Click(settings, "cmdSave"))
        settings.Dispose()
        Assert.Equal(New String() {AppTitle & ": " & RecordUpdated}, seen.ToArray())
        Assert.Equal("POSPrinter", Scalar("Select Sales from TillSettings where TillNo='" & Appinfo(4) & "'"))

        Dim petty As New frmPettyCash
        petty.Show()
        CType(Ctl(petty, "cmbReason"), ComboBox).Text = "Stationery"
        Ctl(petty, "txtAmount").Text = "1.00"
        Answering(Sub() Click(petty, "cmdSave"))
        petty.Dispose()
        Dim files As String() = Printed()
        Assert.StartsWith("Printer: POSPrinter", File.ReadAllText(files(files.Length - 1)))
    End Sub

    <Fact>
    Public Sub UnknownBarcodeIsLinkedFromTheSalesScreenAndThenSellsItsProduct()
        ParamExecute("Delete from Product_Supplier_BarCodes where Supplier_Product_Code='5012345678900'")
        LinkBarcodefromTill = "Yes"
        Dim sales As New frmSales
        Dim seen As New List(Of String)
        Try
            ' The scan opens the link screen on the barcode; its Load opens the product search, which picks P1002; once
            ' the search has closed the link is saved.
            Dim answer As Action(Of Form) = Nothing
            answer = Sub(dlg)
                         If TypeOf dlg Is frmProductSalesSearch Then
                             CType(dlg, frmProductSalesSearch).searchstr = "P1002¬~"
                             dlg.Close()
                         ElseIf TypeOf dlg Is frmLinkBarCodetoProduct AndAlso Ctl(dlg, "txtProductCode").Text = "" Then
                             ' Again once the search is answered; a BeginInvoke loop would starve the answering timer.
                             Dim again As New System.Windows.Forms.Timer With {.Interval = 100}
                             AddHandler again.Tick, Sub()
                                                        again.Dispose()
                                                        answer(dlg)
                                                    End Sub
                             again.Start()
                         ElseIf TypeOf dlg Is frmLinkBarCodetoProduct Then
                             seen.Add(Ctl(dlg, "txtBarCode").Text & " " & Ctl(dlg, "txtProductCode").Text)
                             Ctl(dlg, "txtNumberOfItems").Text = "1"
                             Click(dlg, "cmdUpdate")
                         Else
                             If TypeOf dlg Is frmPopUpMsg Then seen.Add(CType(dlg, frmPopUpMsg).lblMsg.Text)
                             dlg.Close()
                         End If
                     End Sub
            Answering(Sub()
                          sales.Show()
                          Enter(Ctl(sales, "txtProductCode"), "5012345678900")
                      End Sub, answer)
            Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(sales, "grdSales")
            Assert.Equal(1, grid.Rows.Count)
            Answering(Sub() Enter(Ctl(sales, "txtProductCode"), "5012345678900"), Sub(dlg) dlg.Close())
            Assert.Equal(New String() {"5012345678900 P1002", "Linked Barcode to product successfully"}, seen.ToArray())
            Assert.Equal("P1002", grid(1, 0))
        Finally
            LinkBarcodefromTill = ""
            sales.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ChangePasswordRefusesAWrongOldPassword()
        Dim change As New frmChangePassword
        change.Show()
        Ctl(change, "txtOldPassword").Text = "9999"
        Ctl(change, "txtNewPassword").Text = "4321"
        Ctl(change, "txtConfirmPassword").Text = "4321"
        Dim seen As List(Of String) = Answering(Sub() Click(change, "cmdSave"))
        change.Dispose()
        Assert.Equal(New String() {AppTitle & ": Not a valid password,please verify"}, seen.ToArray())
        Assert.Equal("1234", Scalar("Select Usr_Password from User_Logins where Usr_Code='1001'"))
    End Sub

    <Fact>
    Public Sub SignOutClosesTheShiftOfTheEmployeeWhoLoggedInOnly()
        ParamExecute("Delete from User_ClockIn_ClockOut where UserCode in ('9001','9002')")
        ParamExecute("Delete from User_Logins where Usr_Code in ('9001','9002')")
        For Each code As String In New String() {"9001", "9002"}
            ParamExecute("Insert into User_Logins(Usr_Code,Usr_Password,Usr_Title,Usr_FName,Usr_MName,Usr_LName,Is_Deleted,Amount,SalaryType) values (@p0,'1234','Mr','Shift','','Worker','N',10,'Hourly')", code)
            ParamExecute("Insert into User_ClockIn_ClockOut(UserCode,ClockedIn,ClockedInDateTime,ClockedOut,Br_Code) values (@p0,1,getdate(),0,@p1)", code, gBranchCode)
        Next
        Dim clock As New frmClockIn
        clock.Show()
        Ctl(clock, "txtUserCode").Text = "9001"
        Ctl(clock, "txtPasscode").Text = "1234"
        Answering(Sub() Click(clock, "cmdOK"))
        ' Another employee's code typed into the box after the login.
        Ctl(clock, "txtUserCode").Text = "9002"
        Dim seen As List(Of String) = Answering(Sub() Click(clock, "cmdSignOut"))
        clock.Dispose()
        Assert.Equal(New String() {AppTitle & ": Successfully Signed Out"}, seen.ToArray())
        Assert.True(CBool(Scalar("Select ClockedOut from User_ClockIn_ClockOut where UserCode='9001'")))
        Assert.False(CBool(Scalar("Select ClockedOut from User_ClockIn_ClockOut where UserCode='9002'")))
    End Sub

    <Fact>
    Public Sub CustomerWithAPaymentOnAccountIsNotDeleted()
        Dim acc As String = "PAY" & (DateTime.Now.Ticks Mod 100000).ToString()
        ParamExecute("Insert into Customers(CUSTOMER_ACNO,CompanyName,Is_Deleted) values (@p0,'Paid Ltd','N')", acc)
        ParamExecute("Insert into Sales_Payment_Master(Payment_Id,PaymentType,Payment_Amount,Customer_AccNo) values (990201,'Cash',5,@p0)", acc)
        Dim list As New frmCustomersList
        list.Show()
        Click(list, "btnShowAll")
        Dim g As C1.Win.C1FlexGrid.C1FlexGrid = Grid(list, "grdCustomers")
        g.Select(Enumerable.Range(1, g.Rows.Count - 1).First(Function(r) CStr(g(r, 2)) = acc), 2)
        Dim seen As List(Of String) = AnsweringYes(Sub() Click(list, "Button2"))
        list.Dispose()
        Assert.Equal(New String() {DeleteRecordText, "You cannot delete this record as some Customer Transactions Exists"}, seen.ToArray())
        Assert.Equal(1, CInt(Scalar("Select count(*) from Customers where CUSTOMER_ACNO='" & acc & "'")))
    End Sub

    <Fact>
    Public Sub CustomerNotPresentAddressKeepsItsTextWhenThePadIsCancelled()
        Dim cnp As New frmCustomerNotPresent
        cnp.Show()
        Ctl(cnp, "txt_address1").Text = "1 High Street"
        Answering(Sub() Raise(Ctl(cnp, "txt_address1"), "OnClick", EventArgs.Empty), Sub(dlg) dlg.Close())
        Dim address As String = Ctl(cnp, "txt_address1").Text
        cnp.Dispose()
        Assert.Equal("1 High Street", address)
    End Sub

    <Fact>
    Public Sub AccountPayOffThatFailsPartWayWritesNothingAndFreesTheScreen()
        Dim acc As String = "MAG" & (DateTime.Now.Ticks Mod 100000).ToString()
        ParamExecute("Insert into Customers(CUSTOMER_ACNO,CompanyName,Customer_Address,Customer_AddressLine2,Customer_Town,Customer_PostCode,Credit_Limit,PopUpNotes,CUSTOMER_Type) values (@p0,'Acme','1 High St','','Leeds','LS1 1AA',100,'',1)", acc)
        ' A bill with no appointment on it (as the back office's Magazine Billing once wrote them): paying it stops after the payment's master row.
        Dim sale As Integer = CInt(Scalar("Select isNull(max(Sales_OrderID),0)+1000 from Sales_Mst"))
        ParamExecute("Insert into Sales_Mst(Sales_OrderID,Sales_OrderDate,Sales_Type,Cust_Id,TotalBillAmount,PaidAmount,Change,ActuallyPaidExcludingCredit) values (@p0,@p1,'Magazine Billing',@p2,7.5,0,0,0)", sale, Now, acc)
        Dim frm As New frmCustomerSalesPayments
        frm.Show()
        frm.FillInvoiceDetails("Acme", acc)
        Dim g As C1.Win.C1FlexGrid.C1FlexGrid = Grid(frm, "grdRemmits")
        g(1, 10) = True
        g(1, 11) = g(1, 9)
        Ctl(frm, "lblToPay").Text = "7.50"
        Dim seen As List(Of String) = Answering(Sub() Click(frm, "cmdPaymentDetails"), Sub(dlg) Pay(CType(dlg, frmPaymentForm_1), "750", "cmdCash"))
        Assert.DoesNotContain(AppTitle & ": Payments Successfully Posted", seen)
        Assert.True(frm.Enabled)
        Assert.Equal(0, CInt(Scalar("Select count(*) from Sales_Payment_Master where Customer_AccNo='" & acc & "'")))
        frm.Dispose()
    End Sub
End Class
