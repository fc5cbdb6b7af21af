Imports NorteZa
Imports Xunit

''' <summary>
''' Jobs through the back office's sales, customers, payment, appointment and cash-up screens, against the
''' SQL Server stand-in (database NorteZaTest; products P1001 at 0.80 and P1002 at 1.50 from 21_sales.sql).
''' </summary>
Public Class SalesCustomersTests
    Implements IClassFixture(Of SqlStandInFixture), IClassFixture(Of NoUserAfterwards)

    ''' <summary>After the class: no user recorded, as at the back office's start (a refused login then leaves none).</summary>
    Public Class NoUserAfterwards
        Implements IDisposable
        Public Sub Dispose() Implements IDisposable.Dispose
            gUserID = ""
        End Sub
    End Class

    '''<summary>The number GetMaxID gives the table's next record.</summary>
    Private Function NextID(ByVal table As String) As Integer
        Return CInt(Scalar("Select UniqueColumnMaxValue from PrimaryKeyMax_IDS where UniqueTableName='" & table & "'"))
    End Function

    ''' <summary>Opens the sales screen with P1001 and P1002 rung up (2.30).</summary>
    Private Function RingUpTwoProducts() As Form
        SignIn()
        NewMainScreen.mnuSales.PerformClick()
        Dim frm As Form = NewSalesScreen
        Assert.Empty(Answering(Sub()
                                   Enter(Ctl(frm, "txtProductCode"), "5000112548167")
                                   Enter(Ctl(frm, "txtProductCode"), "P1002")
                               End Sub))
        CType(Ctl(frm, "cmbTherapistLinkedToSales"), ComboBox).SelectedIndex = 0
        Assert.Equal("2.30", Ctl(frm, "lblNettAmounttoPay").Text)
        Return frm
    End Function

    <Fact>
    Public Sub CustomerTypeAndCustomerAreAddedFoundAndEdited()
        SignIn()
        openForm(NewMainScreen, "CustomerTypesList")
        Dim types As Form = NewCustomerTypeList
        Dim name As String = "Trade" & (DateTime.Now.Ticks Mod 100000).ToString()
        Answering(Sub() Click(types, "cmdAdd"), Sub(dlg)
                                                    Ctl(dlg, "txtCustomerType").Text = name
                                                    Click(dlg, "cmdSave")
                                                End Sub)
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(types, "grdCustomerTypes")
        Assert.Contains(name, Enumerable.Range(1, grid.Rows.Count - 1).Select(Function(r) CStr(grid(r, 1))))
        Assert.Equal("N", Scalar("Select Is_Deleted from Customer_Types where Customer_Type='" & name & "'"))
        types.Close()

        ParamExecute("Insert into Customers(CUSTOMER_ACNO,CompanyName,CUSTOMER_Type) values (@p0,'Acme',(Select Customer_TypeID from Customer_Types where Customer_Type=@p1))", name, name)
        Dim history As New frmCustomerHistory With {.CustomerAccNo = name}
        history.Show()
        Assert.Contains("Acme", Ctl(history, "lblCustomer").Text)
        history.Close()
        Assert.Equal(name, Scalar("Select Customer_Type from ViewCustomerList where CUSTOMER_ACNO='" & name & "'"))
    End Sub

    <Fact>
    Public Sub CustomerWithAPaymentOnAccountIsNotDeleted()
        SignIn()
        Dim acc As String = "PAY" & (DateTime.Now.Ticks Mod 100000).ToString()
        ParamExecute("Insert into Customers(CUSTOMER_ACNO,CompanyName,Is_Deleted) values (@p0,'Paid Ltd','N')", acc)
        ParamExecute("Insert into Sales_Payment_Master(Payment_Id,PaymentType,Payment_Amount,Customer_AccNo) values (990201,'Cash',5,@p0)", acc)
        openForm(NewMainScreen, "CustomerList")
        Dim list As Form = NewCustomerList
        Click(list, "btnShowAll")
        Dim g As C1.Win.C1FlexGrid.C1FlexGrid = Grid(list, "grdCustomers")
        g.Select(Enumerable.Range(1, g.Rows.Count - 1).First(Function(r) CStr(g(r, 2)) = acc), 2)
        Dim seen As List(Of String) = AnsweringYes(Sub() Click(list, "Button2"))
        Assert.Equal(New String() {DeleteRecordText, "You cannot delete this record as some Customer Transactions Exists"}, seen.ToArray())
        Assert.Equal(1, CInt(Scalar("Select count(*) from Customers where CUSTOMER_ACNO=@p0", acc)))
        list.Close()
    End Sub

    <Fact>
    Public Sub NewCustomerIsSavedWithTheChosenGender()
        SignIn()
        Dim acc As String = "G" & (DateTime.Now.Ticks Mod 100000).ToString()
        Dim dlg As New frmCustomerDetails With {.mode = "Add"}
        Assert.Empty(Answering(Sub()
                                   dlg.Show()
                                   Ctl(dlg, "txtAccNo").Text = acc
                                   Ctl(dlg, "txtCustomerName").Text = "Ann Lee"
                                   Ctl(dlg, "txtAddressLine1").Text = "1 Park Road"
                                   Ctl(dlg, "txtTown").Text = "Leeds"
                                   Ctl(dlg, "txtPostCode").Text = "LS2 7AA"
                                   Dim types As ComboBox = CType(Ctl(dlg, "cmbCustomerType"), ComboBox)
                                   types.SelectedIndex = types.FindStringExact("Staff")
                                   CType(Ctl(dlg, "cmbGender"), ComboBox).SelectedIndex = 1
                                   Click(dlg, "cmdSave")
                               End Sub).Where(Function(m) Not m.Contains(RecordAdded)))
        Assert.Equal("Female", Scalar("Select Gender from Customers where CUSTOMER_ACNO=@p0", acc))
    End Sub

    <Fact>
    Public Sub SaleOfTwoProductsPaidInCashGivesChangeAndShowsInSalesEnquiry()
        Dim frm As Form = RingUpTwoProducts()
        Dim ref As Integer = NextID("Sales_Mst")
        Dim seen As List(Of String) = Answering(Sub() Click(frm, "cmdTakePayment"), Sub(dlg)
                                                                                       If dlg.Name = "frmPaymentForm" Then
                                                                                           Click(dlg, "cmdCash")
                                                                                           Click(dlg, "cmdDone")
                                                                                       Else
                                                                                           Pad(dlg, "5")
                                                                                       End If
                                                                                   End Sub)
        Assert.Contains(": Sales Order Reference is " & ref & vbCrLf & "Change: 2.70", String.Join(vbLf, seen))
        Assert.Equal(2, CInt(Scalar("Select count(*) from Sales_Dtl where Sales_OrderID=" & ref)))
        Assert.Equal(2.7, CDbl(Scalar("Select Change from Payment_Details where PaymentType='Cash' and Sales_OrderID=" & ref)))

        Dim enquiry As New frmSalesEnquiry
        enquiry.Show()
        Ctl(enquiry, "ComboBox1").Text = Appinfo(4)
        Ctl(enquiry, "cmbPaymentType").Text = "Cash"
        Assert.Empty(Answering(Sub() Click(enquiry, "cmdSearch")))
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(enquiry, "grdSales")
        Assert.Contains(ref, Enumerable.Range(1, grid.Rows.Count - 1).Select(Function(r) CInt(getDecimalValue(grid(r, 11)))))
        enquiry.Close()
    End Sub

    <Fact>
    Public Sub HeldSaleIsRecalled()
        Dim frm As Form = RingUpTwoProducts()
        Answering(Sub() Click(frm, "cmdHoldSales"))
        Assert.Equal(1, CType(Ctl(frm, "grdSales"), C1.Win.C1FlexGrid.C1FlexGrid).Rows.Count)
        Answering(Sub() Click(frm, "cmdUnHoldSales"), Sub(dlg)
                                                         Dim held As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(dlg, "grdSales")
                                                         held.Row = held.Rows.Count - 1
                                                         held.RowSel = held.Row
                                                         Click(dlg, "cmdSelect")
                                                     End Sub)
        Assert.Equal(3, CType(Ctl(frm, "grdSales"), C1.Win.C1FlexGrid.C1FlexGrid).Rows.Count)
        Assert.Equal("2.30", Ctl(frm, "lblNettAmounttoPay").Text)
        Answering(Sub() Click(frm, "cmdNewSales"))
    End Sub

    <Fact>
    Public Sub HigherSpendBandTakesItsPercentageOffTheUndiscountedNett()
        SignIn()
        ParamExecute("Insert into Promotions_Master(Promotion_ID,Promotion_Name,StartDate,EndDate,SpentAmount,OverallDiscountPercentage,Is_Deleted) values (990101,'Spend 1',@p0,@p1,1,5,'N')", Today.AddDays(-1), Today.AddDays(1))
        ParamExecute("Insert into Promotions_Master(Promotion_ID,Promotion_Name,StartDate,EndDate,SpentAmount,OverallDiscountPercentage,Is_Deleted) values (990102,'Spend 2',@p0,@p1,2,10,'N')", Today.AddDays(-1), Today.AddDays(1))
        Try
            NewMainScreen.mnuSales.PerformClick()
            Dim frm As Form = NewSalesScreen
            ' 1.50 reaches the 5% band, then 2.30 the 10% band: 10% off 2.30, not off 2.30 less 5%.
            Assert.Empty(Answering(Sub()
                                       Enter(Ctl(frm, "txtProductCode"), "P1002")
                                       Enter(Ctl(frm, "txtProductCode"), "5000112548167")
                                   End Sub))
            Assert.Equal("2.07", Ctl(frm, "lblNettAmounttoPay").Text)
            Answering(Sub() Click(frm, "cmdNewSales"))
        Finally
            ParamExecute("Delete from Promotions_Master where Promotion_ID in (990101,990102)")
        End Try
    End Sub

    <Fact>
    Public Sub ProductWithoutPopUpNotesIsAdded()
        SignIn()
        ParamExecute("Update Product_Master set PopUpNotes=NULL where Central_Product_Code='P1002'")
        Try
            NewMainScreen.mnuSales.PerformClick()
            Dim frm As Form = NewSalesScreen
            Assert.Empty(Answering(Sub() Enter(Ctl(frm, "txtProductCode"), "P1002")))
            Assert.Equal("P1002", CStr(CType(Ctl(frm, "grdSales"), C1.Win.C1FlexGrid.C1FlexGrid)(1, 0)))
            Answering(Sub() Click(frm, "cmdNewSales"))
        Finally
            ParamExecute("Update Product_Master set PopUpNotes='' where Central_Product_Code='P1002'")
        End Try
    End Sub

    <Fact>
    Public Sub RefundOfAReturnedItemIsRecorded()
        Dim frm As Form = RingUpTwoProducts()
        Dim ref As Integer = NextID("Sales_Mst")
        Answering(Sub() Click(frm, "cmdTakePayment"), Sub(dlg)
                                                         If dlg.Name = "frmPaymentForm" Then
                                                             Click(dlg, "cmdCash")
                                                             Click(dlg, "cmdDone")
                                                         Else
                                                             Pad(dlg, "2.30")
                                                         End If
                                                     End Sub)
        Dim stock As Decimal = getDecimalValue(Scalar("Select Physical_Qty from Product_Master where Central_Product_Code='P1002'"))
        Dim returns As New frmSalesReturns
        returns.Show()
        ' The receipt's reference starts with the branch id.
        Enter(Ctl(returns, "txtSalesRef"), gBranchID & ref)
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(returns, "grdSales")
        grid.Row = Enumerable.Range(1, grid.Rows.Count - 1).First(Function(r) CStr(grid(r, 2)) = "P1002")
        grid.Col = 10
        Answering(Sub() grid.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, New Object() {EventArgs.Empty}), Sub(dlg) Pad(dlg, "1"))
        Dim refund As Integer = NextID("Refund_Mst")
        Dim seen As List(Of String) = Answering(Sub() Click(returns, "cmdRefund"), Sub(dlg)
                                                                                      If dlg.Name = "frmPaymentForm" Then
                                                                                          Click(dlg, "cmdCash")
                                                                                          Click(dlg, "cmdDone")
                                                                                      Else
                                                                                          Pad(dlg, "1.50")
                                                                                      End If
                                                                                  End Sub)
        Assert.Contains(": Refund Reference is " & refund, String.Join(vbLf, seen))
        Assert.Equal(1.5, CDbl(Scalar("Select RefundAmount from Refund_Mst where Sales_OrderID=" & ref)))
        Assert.Equal(1, CInt(Scalar("Select RefundedQty from ViewSalesEnquiry where Main_Service_Code='P1002' and SalesID=" & ref)))
        Assert.Equal(stock + 1, getDecimalValue(Scalar("Select Physical_Qty from Product_Master where Central_Product_Code='P1002'")))
    End Sub

    <Fact>
    Public Sub PaymentBelowTheAmountDueShowsTheFormsWarning()
        SignIn()
        Dim f As New frmPaymentForm With {.gPaymentCalledFrom = "Sales Payment", .gTotalBillAmt = 10D}
        Dim seen As List(Of String) = Answering(Sub() f.ShowDialog(), Sub(dlg)
                                                                          If dlg Is f Then
                                                                              Click(f, "cmdCash")
                                                                              Click(f, "cmdDone")
                                                                              f.Close()
                                                                          Else
                                                                              Pad(dlg, "4")
                                                                          End If
                                                                      End Sub)
        Assert.EndsWith(": Please take the Balance Amount", String.Join(vbLf, seen))
        Assert.False(f.gDone)
    End Sub

    <Fact>
    Public Sub LonePointOnTheDiscountPadLeavesThePadOpen()
        SignIn()
        Dim pad As New frmNumPadWithDiscount With {.DisplayDiscountType = True}
        pad.Show()
        Click(pad, "cmdDot")
        Click(pad, "cmdOK")
        Assert.True(pad.Visible)
        pad.Close()
    End Sub

    <Fact>
    Public Sub PointKeyOnAnEmptyExchangeRateStartsItWithNought()
        SignIn()
        Dim pad As New frmNumPad_CurrencyPayment
        pad.Show()
        Ctl(pad, "txtDiscount").Text = "10"
        Ctl(pad, "txtPaidAmount").Text = "10"
        Ctl(pad, "txtExchangeRate").Text = ""
        pad.CtrlDisplayAt = CType(Ctl(pad, "txtExchangeRate"), TextBox)
        Click(pad, "cmdDot")
        Assert.Equal("0.", Ctl(pad, "txtExchangeRate").Text)
        pad.Close()
    End Sub

    <Fact>
    Public Sub PettyCashCashDrawerAndEndOfDayRecordTheirAmounts()
        SignIn()
        Dim petty As New frmPettyCash
        petty.Show()
        CType(Ctl(petty, "cmbReason"), ComboBox).SelectedIndex = 0
        Ctl(petty, "txtAmount").Text = "3.50"
        Assert.Empty(Answering(Sub() Click(petty, "cmdSave")))
        petty.Close()
        Dim drawer As New frmCashDrawer
        drawer.Show()
        Ctl(drawer, "txtAmount").Text = "100"
        Assert.Empty(Answering(Sub() Click(drawer, "cmdSave")))
        drawer.Close()

        Dim eod As New frmEndOfDayBalancing
        eod.Show()
        Assert.Empty(Answering(Sub() Click(eod, "cmdCalculate")))
        Dim tillToday As String = " where TillNo='" & Appinfo(4) & "' and " 
        Dim cash As Decimal = getDecimalValue(Scalar("Select isNull(sum(Payment_Amount-isNull(Change,0)),0) from Payment_Details" & tillToday & "PaymentType='Cash' and Payment_Date>='" & FormatDate(Today) & "'"))
        Dim petties As Decimal = getDecimalValue(Scalar("Select isNull(sum(case when TransactionType='Paid In' then Amount else -Amount end),0) from PettyCash" & tillToday & "TransactionDateTime>='" & FormatDate(Today) & "'"))
        Dim drawn As Decimal = getDecimalValue(Scalar("Select isNull(sum(Amount),0) from CashDrawer_BankedAmt" & tillToday & "TransactionDateTime>='" & FormatDate(Today) & "'"))
        Assert.Equal(Format(cash + petties + drawn, "0.00"), Ctl(eod, "lblCashExpected").Text)
        Assert.Equal(Format(getDecimalValue(Scalar("Select isNull(sum(TotalBillAmount),0) from Sales_Mst" & tillToday & "Sales_OrderDate>='" & FormatDate(Today) & "'")), "0.00"), Ctl(eod, "lblTotalSales").Text)
        Dim id As Integer = NextID("EndDay_BalancingMst")
        Dim seen As List(Of String) = Answering(Sub() Click(eod, "cmdSave"))
        Assert.Contains(": End Of Day Balancing saved, Reference " & id, String.Join(vbLf, seen))
        Assert.Equal(CDbl(cash + petties + drawn), CDbl(Scalar("Select CashExpected from EndDay_BalancingMst where DailyBalancingId=" & id)))
    End Sub

    <Fact>
    Public Sub AppointmentIsBookedForAServiceAndACustomer()
        SignIn()
        If LoadDataTable("Select Service_Code from Services_Master where Service_Code='S10'").Rows.Count = 0 Then
            ParamExecute("Insert into Services_Master(Service_Code,ServiceName,Vat_Percentage,ServiceTime,Service_BarCode,CommissionPercentage,Is_Deleted) values ('S10','Facial',20,30,'S10BC',5,'N')")
            ParamExecute("Insert into Services_Pricing(Service_Code,NumberOfServices,Price,Is_Deleted) values ('S10',1,25,'N')")
        End If
        Dim frm As New frmNewAppointment
        frm.Show()
        Ctl(frm, "txtCustomerRef").Text = "Jane Walker"
        Ctl(frm, "txtCustomerRef").Tag = "C0001"
        Assert.Empty(Answering(Sub() Enter(Ctl(frm, "txtServiceBarCode"), "S10BC")))
        CType(Ctl(frm, "grdSubService"), C1.Win.C1FlexGrid.C1FlexGrid)(1, 7) = "Room 1"
        Dim id As Integer = NextID("Appointments_Master")
        Dim seen As List(Of String) = Answering(Sub() Click(frm, "cmdSave"))
        Assert.EndsWith(": " & RecordAdded, String.Join(vbLf, seen))
        Assert.Equal("C0001", Scalar("Select CustomerAccNo from Appointments_Master where AppointmentID=" & id))
        Assert.Equal(1, CInt(Scalar("Select count(*) from Appointments_Sub_Detail where ServiceStatus='Booked' and Appointment_MasterID=" & id)))
    End Sub

    <Fact>
    Public Sub MagazineRoundNumbersEachCustomerOfItsGroup()
        SignIn()
        Dim road As String = "Lane " & (DateTime.Now.Ticks Mod 100000).ToString()
        For Each acc As String In {"R1", "R2"}
            ParamExecute("Insert into CustomerMagazinesLink_Master (LinkID,CustomerAccNo,CentralProductCode,MagazineType,Qty,DeliveryGroup,Shift,DeliveryOrder,Active,StartDate) values (1,@p0,'MZ1','Weekly',1,@p1,'Morning',1,1,@p2)", acc & road, road, Today.AddDays(-7))
        Next
        NewMainScreen.mnuCustomerMagazineRounding.PerformClick()
        Dim frm As frmCustomer_MagazinesDelivery = Child(Of frmCustomer_MagazinesDelivery)()
        Dim shift As ComboBox = Ctl(frm, "cmbShift"), group As ComboBox = Ctl(frm, "cmbAddressLine2")
        shift.SelectedIndex = shift.FindStringExact("Morning")
        Assert.Empty(Answering(Sub() group.SelectedIndex = group.FindStringExact(road)))
        ' One customer a row, so each has its own Sr.No.
        Dim g As C1.Win.C1FlexGrid.C1FlexGrid = Grid(frm, "grdCustomers")
        Assert.Equal({"1", "2"}, Enumerable.Range(1, g.Rows.Count - 1).Select(Function(r) CStr(g(r, 1))).ToArray())
        frm.Close()
    End Sub

    <Fact>
    Public Sub MagazineBillIsPaidOffAndAPayOffThatFailsPartWayWritesNothing()
        SignIn()
        ' As Sub Main sets it (the tests start at frmMain).
        gCustomer_DetailsQuery = "Select CompanyName,Customers.Customer_Title,Customer_FirstName,Customer_LastName,Customer_Address,Customer_AddressLine2,Customer_Town,Customer_PostCode,Credit_Limit,(Select isNull(Sum(TotalBillAmount-ActuallyPaidExcludingCredit),0) from Sales_Mst where  Cust_Id=Customer_AcNo) as SalesDueAmount,(Select isNull(Sum(TotalAmount-ActuallyPaidExcludingCredit),0) from Appointments_Master where  CustomerAccNo=Customer_AcNo  and (SalesID is Null or SalesID=0)) as ServicesDueAmount,(Select isNull(Sum(RefundAmount-RefundActuallyPaidExcludingCredit),0) from Refund_Mst where  CustomerID=Customer_AcNo) as RefundAmt,DoNotDisplayOnReceipt,(Select Flat_Discount from Customer_Types where Customer_TypeId=Customers.Customer_Type) as FlatDiscountPercentage from Customers "
        Dim acc As String = "MAG" & (DateTime.Now.Ticks Mod 100000).ToString()
        ParamExecute("Insert into Customers(CUSTOMER_ACNO,CompanyName,Customer_Address,Customer_AddressLine2,Customer_Town,Customer_PostCode,Credit_Limit,PopUpNotes,CUSTOMER_Type) values (@p0,'Acme','1 High St','','Leeds','LS1 1AA',100,'',1)", acc)
        Dim payOff As Func(Of List(Of String)) = Function()
                                                     NewMainScreen.mnuCustomerPayments.PerformClick()
                                                     Dim frm As frmCustomerSalesPayments = Application.OpenForms.OfType(Of frmCustomerSalesPayments)().Last()
                                                     frm.FillInvoiceDetails("Acme", acc)
                                                     Dim g As C1.Win.C1FlexGrid.C1FlexGrid = Grid(frm, "grdRemmits")
                                                     g(1, 10) = True
                                                     g(1, 11) = g(1, 9)
                                                     Ctl(frm, "lblToPay").Text = "7.50"
                                                     Dim seen As List(Of String) = Answering(Sub() Click(frm, "cmdPaymentDetails"), Sub(dlg)
                                                                                                                                       If dlg.Name = "frmPaymentForm" Then
                                                                                                                                           Click(dlg, "cmdCash")
                                                                                                                                           Click(dlg, "cmdDone")
                                                                                                                                       Else
                                                                                                                                           Pad(dlg, "7.50")
                                                                                                                                       End If
                                                                                                                                   End Sub)
                                                     Assert.True(frm.Enabled)
                                                     frm.Close()
                                                     Return seen
                                                 End Function
        ' A magazine delivered and billed by Magazine Billing is paid off.
        Dim delivery As Integer = GetMaxID("CustomerMagazines_DeliveryMaster")
        ParamExecute("Insert into CustomerMagazines_DeliveryMaster(DeliveryID,DeliveryDateTime) values (@p0,@p1)", delivery, Now)
        ParamExecute("Insert into CustomerMagazines_DeliveryDetail(DeliveryMstID,CustomerAccNo,CentralProductCode,MagazinePrice) values (@p0,@p1,'MZ1',7.5)", delivery, acc)
        AnsweringYes(Sub() NewMainScreen.MenuItem7.PerformClick(), Sub(dlg) Click(dlg, "cmdBill"))
        Assert.Contains(": Payments Successfully Posted", String.Join(vbLf, payOff()))
        ' A bill with no appointment on it (as Magazine Billing once wrote them): paying it stops after the payment's master row.
        Dim sale As Integer = CInt(Scalar("Select isNull(max(Sales_OrderID),0)+1000 from Sales_Mst"))
        ParamExecute("Insert into Sales_Mst(Sales_OrderID,Sales_OrderDate,Sales_Type,Cust_Id,TotalBillAmount,PaidAmount,Change,ActuallyPaidExcludingCredit) values (@p0,@p1,'Magazine Billing',@p2,7.5,0,0,0)", sale, Now, acc)
        Assert.DoesNotContain(": Payments Successfully Posted", String.Join(vbLf, payOff()))
        Assert.Equal(1, CInt(Scalar("Select count(*) from Sales_Payment_Master where Customer_AccNo=@p0", acc)))
        Assert.Equal(0D, getDecimalValue(Scalar("Select ActuallyPaidExcludingCredit from Sales_Mst where Sales_OrderID=@p0", sale)))
    End Sub

    <Fact>
    Public Sub CustomerWithNoPopUpNoteIsChosenWithoutAMessage()
        SignIn()
        Dim acc As String = "NONOTE" & (DateTime.Now.Ticks Mod 100000).ToString()
        ParamExecute("Insert into Customers(CUSTOMER_ACNO,CompanyName,Is_Deleted) values (@p0,'No Note Ltd','N')", acc)
        Assert.Empty(Answering(Sub() CheckPopUpNotesForCustomerAcNo("Customers", acc, "Customer_AcNo")))
    End Sub
End Class
