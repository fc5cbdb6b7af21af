Imports System.IO
Imports System.Reflection
Imports NorteZa
Imports Xunit

''' <summary>
''' The stock, magazine and appointment jobs through the back office's menus, signed in as the
''' seeded user 1001, against the SQL Server stand-in (database NorteZaTest). Codes and names are the run's own.
''' </summary>
Public Class StockAndAppointmentTests
    Implements IClassFixture(Of SqlStandInFixture), IDisposable

    Private ReadOnly Tag As String = (DateTime.Now.Ticks \ 1000 Mod 100000000).ToString()

    Public Sub New()
        ' Set by the back office's Main before any screen opens (modTeldeNia.vb).
        gCustomer_DetailsQuery = "Select CompanyName,Customers.Customer_Title,Customer_FirstName,Customer_LastName,Customer_Address,Customer_AddressLine2,Customer_Town,Customer_PostCode,Credit_Limit,(Select isNull(Sum(TotalBillAmount-ActuallyPaidExcludingCredit),0) from Sales_Mst where  Cust_Id=Customer_AcNo) as SalesDueAmount,(Select isNull(Sum(TotalAmount-ActuallyPaidExcludingCredit),0) from Appointments_Master where  CustomerAccNo=Customer_AcNo  and (SalesID is Null or SalesID=0)) as ServicesDueAmount,(Select isNull(Sum(RefundAmount-RefundActuallyPaidExcludingCredit),0) from Refund_Mst where  CustomerID=Customer_AcNo) as RefundAmt,DoNotDisplayOnReceipt,(Select Flat_Discount from Customer_Types where Customer_TypeId=Customers.Customer_Type) as FlatDiscountPercentage from Customers "
        SignIn()
    End Sub

    ''' <summary>Each test ends with the back office closed and nobody signed in, as the next one expects.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        SignOut()
    End Sub

    ''' <summary>Raises a control's Click as a mouse click on it does (also on a control laid out hidden).</summary>
    Private Sub Clicked(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    Private Sub Pick(ByVal box As ComboBox, ByVal text As String)
        box.SelectedIndex = Enumerable.Range(0, box.Items.Count).First(Function(i) CStr(box.Items(i)).StartsWith(text))
    End Sub

    Private Function Product(ByVal code As String) As String
        ParamExecute("Insert into Product_Master (Central_Product_Code,Product_Name,Product_Description,Vat_Percentage,Cost_Price,Physical_Qty,PopUpNotes,Is_Deleted) values (@p0,@p0,@p0,20,1,0,'','N')", code)
        ParamExecute("Insert into Product_Qty_PriceList (CentralProductCode,Number_Of_Items,Price,Is_Deleted) values (@p0,1,2.5,'N')", code)
        Return code
    End Function

    <Fact>
    Public Sub NewSizesOpeningStockIsAtTheShopAndInItsHistory()
        ParamExecute("Insert into Supplier_Details (Supplier_Code,Supplier_Name,Is_Deleted) values (@p0,@p0,'N')", "Z" & Tag)
        NewMainScreen.mnuClotingProducts.PerformClick()
        Dim seen As List(Of String) = Answering(Sub() Click(NewClothingProductsList, "btnAdd"), Sub(dlg)
                Ctl(dlg, "txtCentralProductCode").Text = "C" & Tag
                Ctl(dlg, "txtProductName").Text = "Shirt"
                Ctl(dlg, "txtDescription").Text = "Shirt"
                Pick(Ctl(dlg, "cmbCategoryLevel1"), "Groceries")
                Ctl(dlg, "cmbUnitOfSale").Text = "Each"
                Pick(Ctl(dlg, "cmbSupplier"), "Z" & Tag & "-")
                Ctl(dlg, "txtSellingPrice").Text = "12"
                Dim sizes As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(dlg, "grdProductSizesList")
                sizes(1, 2) = "M"
                sizes(1, 7) = 5
                Click(dlg, "Button2")
            End Sub)
        Assert.Equal(New String() {AppTitle & ": " & RecordAdded}, seen.ToArray())
        Dim code As String = "C" & Tag & "-1"
        Assert.Equal(5D, getDecimalValue(Scalar("Select Physical_Qty from Product_Master where Central_Product_Code=@p0", code)))
        Assert.Equal(5D, getDecimalValue(Scalar("Select Quantity from Product_StockList where CentralProductCode=@p0 and Location_Code='SHOP'", code)))
        Assert.Equal(5D, getDecimalValue(Scalar("Select sum(Qty) from Stock_Transactions where CentralProductCode=@p0 and PickedLocation='SHOP'", code)))
    End Sub

    <Fact>
    Public Sub LocationsProductsListOpensTheSelectedLocationsStock()
        AddOrDeductStock(Product("L" & Tag), 4, "SHOP", "Stock In", "test")
        NewMainScreen.mnuLocations.PerformClick()
        Dim list As frmLocationsList = Child(Of frmLocationsList)()
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(list, "grdCardTypesList")
        grid.Select(Enumerable.Range(1, grid.Rows.Count - 1).First(Function(r) CStr(grid(r, 0)) = "SHOP"), 2)
        Dim shown As New List(Of String)
        Answering(Sub() Click(list, "btnProductList"), Sub(dlg)
                                                            Dim lines As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(dlg, "grdLocations")
                                                            shown.Add(Ctl(dlg, "lblLocationCode").Text)
                                                            For r As Integer = 1 To lines.Rows.Count - 1
                                                                shown.Add(lines(r, 2) & " " & Format(getDecimalValue(lines(r, 4)), "0"))
                                                            Next
                                                            dlg.Close()
                                                        End Sub)
        Assert.Equal("SHOP", shown(0))
        Assert.Contains("L" & Tag & " 4", shown)
    End Sub

    ''' <summary>
    ''' Runs action with the ImportStock data source (the form asks the user to set it up) naming a workbook of one sheet
    ''' of these rows.
    ''' </summary>
    Private Sub OnWorkbook(ByVal rows As Object()(), ByVal action As Action)
        Dim book As String = Path.Combine(Path.GetTempPath(), "StockFile" & Tag & ".xlsx"), ini As String = Path.GetTempFileName()
        Workbook.Save(book, New List(Of KeyValuePair(Of String, Object()())) From {New KeyValuePair(Of String, Object()())("Sheet1", rows)})
        File.WriteAllText(ini, "[ImportStock]" & vbLf & "Driver=Microsoft Excel Driver (*.xls)" & vbLf & "DBQ=" & book & vbLf)
        Environment.SetEnvironmentVariable("ODBCINI", ini)
        Try
            action()
        Finally
            Environment.SetEnvironmentVariable("ODBCINI", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub ImportOldDataSetsTheStockOfTwoProductsFromTheWorkbook()
        Dim a As String = Product("IA" & Tag), b As String = Product("IB" & Tag)
        AddOrDeductStock(a, 3, "SHOP", "Stock In", "test")
        OnWorkbook(New Object()() {New Object() {"Prod Code", "Description", "Stock"}, New Object() {a, "A", 12}, New Object() {b, "B", 7}, New Object() {Nothing, "no code", 9}},
                   Sub()
                       NewMainScreen.MenuItem1.PerformClick()
                       Dim frm As frmImportOldData = Child(Of frmImportOldData)()
                       ' The shop's own branch code, so the import's branch change leaves it as it is.
                       Ctl(frm, "txtBrCode").Text = gBranchCode
                       Dim seen As List(Of String) = Answering(Sub() Clicked(Ctl(frm, "Button1")))
                       Assert.Equal(New String() {AppTitle & ": Stock Imported Successfully"}, seen.ToArray())
                   End Sub)
        ' One stock row each, at the shop location, and the stock the product screen shows.
        For Each p As Object() In {New Object() {a, 12D}, New Object() {b, 7D}}
            Assert.Equal(CDec(p(1)), getDecimalValue(Scalar("Select sum(Quantity) from Product_StockList where CentralProductCode=@p0 and Location_Code='SHOP'", p(0))))
            Assert.Equal(1, CInt(Scalar("Select count(*) from Product_StockList where CentralProductCode=@p0", p(0))))
            Dim shown As String = ""
            ModifyProduct(p(0), Sub(dlg)
                                    shown = Ctl(dlg, "lblCurrentStock").Text
                                    dlg.Close()
                                End Sub)
            Assert.Equal(CDec(p(1)), getDecimalValue(shown))
        Next
    End Sub

    <Fact>
    Public Sub RoundSavedTwiceKeepsOneRoundAndOneDeliveryACustomer()
        Dim road As String = "Road " & Tag, shift As String = "Morning", magazine As String = Product("MG" & Tag)
        For Each acc As String In {"K1" & Tag, "K2" & Tag}
            ParamExecute("Insert into CustomerMagazinesLink_Master (LinkID,CustomerAccNo,CentralProductCode,MagazineType,Qty,DeliveryGroup,Shift,DeliveryOrder,Active,StartDate) values (1,@p0,@p1,'Weekly',1,@p2,@p3,1,1,@p4)", acc, magazine, road, shift, Today.AddDays(-7))
        Next
        NewMainScreen.mnuCustomerMagazineRounding.PerformClick()
        Dim frm As frmCustomer_MagazinesDelivery = Child(Of frmCustomer_MagazinesDelivery)()
        Pick(Ctl(frm, "cmbShift"), shift)
        Pick(Ctl(frm, "cmbEmployeeLinkedTo"), "1001-")
        Pick(Ctl(frm, "cmbAddressLine2"), road)
        For i As Integer = 1 To 2
            Dim seen As List(Of String) = Answering(Sub() Click(frm, "cmdSave"), Sub(dlg) dlg.Close())
            Assert.Contains(AppTitle & ": Records successfully Updated", seen)
        Next
        Assert.Equal(1, CInt(Scalar("Select count(*) from CustomerMagazines_DeliveryMaster where RoadLinkedTo=@p0", road)))
        For Each acc As String In {"K1" & Tag, "K2" & Tag}
            Assert.Equal(1, CInt(Scalar("Select count(*) from CustomerMagazines_DeliveryDetail where CustomerAccNo=@p0", acc)))
        Next
    End Sub

    ''' <summary>
    ''' Opens a new appointment from Appointments > New for a customer of this run (as picked) with service S26 (25.00) booked in a
    ''' room, runs action on it; other dialogs go to onOther. Returns the messages shown.
    ''' </summary>
    Private Function OnNewAppointment(ByVal action As Action(Of Form), ByVal onOther As Action(Of Form)) As List(Of String)
        If LoadDataTable("Select Service_Code from Services_Master where Service_Code='S26'").Rows.Count = 0 Then
            ParamExecute("Insert into Services_Master(Service_Code,ServiceName,Vat_Percentage,ServiceTime,Service_BarCode,CommissionPercentage,Is_Deleted) values ('S26','Manicure',20,30,'S26BC',5,'N')")
            ParamExecute("Insert into Services_Pricing(Service_Code,NumberOfServices,Price,Is_Deleted) values ('S26',1,25,'N')")
        End If
        NewMainScreen.mnuAppointments.PerformClick()
        Dim failed As Exception = Nothing
        Dim seen As List(Of String) = Answering(Sub() Click(NewBookingScreen, "cmdNewAppointment"), Sub(dlg)
                                                                                                       If Not TypeOf dlg Is frmNewAppointment Then
                                                                                                           onOther(dlg)
                                                                                                           Exit Sub
                                                                                                       End If
                                                                                                       Ctl(dlg, "txtCustomerRef").Text = "Ann Lee"
                                                                                                       Ctl(dlg, "txtCustomerRef").Tag = "AP" & Tag
                                                                                                       Enter(Ctl(dlg, "txtServiceBarCode"), "S26BC")
                                                                                                       CType(Ctl(dlg, "grdSubService"), C1.Win.C1FlexGrid.C1FlexGrid)(1, 7) = "Room 1"
                                                                                                       Try
                                                                                                           action(dlg)
                                                                                                       Catch ex As Exception
                                                                                                           failed = ex
                                                                                                       End Try
                                                                                                       If dlg.Visible Then dlg.Close()
                                                                                                   End Sub)
        If failed IsNot Nothing Then Throw failed
        Return seen
    End Function

    <Fact>
    Public Sub AppointmentWithALineDiscountSavesOnceItsReasonIsPicked()
        Dim seen As List(Of String) = OnNewAppointment(Sub(frm)
                                                           Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(frm, "grdMainService")
                                                           grid.Select(1, 9)
                                                           Clicked(grid)
                                                           Click(frm, "cmdSave")
                                                           ' The reason column opens the list of discount reasons.
                                                           grid.Select(1, 10)
                                                           Clicked(grid)
                                                           Dim reasons As ComboBox = Ctl(frm, "cmbDiscountReason")
                                                           Assert.True(reasons.Visible)
                                                           Pick(reasons, "Manager offer")
                                                           GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(reasons, New Object() {EventArgs.Empty})
                                                           Click(frm, "cmdSave")
                                                       End Sub, Sub(dlg) Pad(dlg, "10"))
        Assert.Equal(New String() {AppTitle & ": Please provide the discount reason", AppTitle & ": " & RecordAdded}, seen.ToArray())
        Dim line As DataRow = ParamTable("Select d.LineDiscountPercentage,d.LineDiscountReason,d.TotalLinePrice from Appointments_Detail d join Appointments_Master m on m.AppointmentID=d.Appointment_MasterID where m.CustomerAccNo=@p0", "AP" & Tag).Rows(0)
        Assert.Equal(10D, getDecimalValue(line(0)))
        Assert.Equal("Manager offer", line(1))
        Assert.Equal(22.5D, getDecimalValue(line(2)))
    End Sub

    <Fact>
    Public Sub DepositOfPartOfTheTotalIsRecordedAsSuch()
        Dim balance As String = ""
        Dim seen As List(Of String) = OnNewAppointment(Sub(frm)
                                                           Click(frm, "cmdDeposit")
                                                           balance = Ctl(frm, "lblBalance").Text
                                                       End Sub, Sub(dlg)
                                                                    ' The deposit keyed, then paid in cash.
                                                                    If dlg.Name = "frmPaymentForm" Then
                                                                        Click(dlg, "cmdCash")
                                                                        Click(dlg, "cmdDone")
                                                                        If dlg.Visible Then dlg.Close()
                                                                    Else
                                                                        Pad(dlg, "10")
                                                                    End If
                                                                End Sub)
        Assert.Contains(AppTitle & ": Deposit of 10.00 taken", seen)
        Assert.Equal("15.00", balance)
        Dim id As Object = Scalar("Select AppointmentID from Appointments_Master where CustomerAccNo=@p0", "AP" & Tag)
        Assert.Equal(10D, getDecimalValue(Scalar("Select Deposit from Appointments_Master where AppointmentID=@p0", id)))
        Assert.Equal(10D, getDecimalValue(Scalar("Select sum(Payment_Amount-Change) from Payment_Details where PaymentFor='Appointment Deposit' and AppointmentID=@p0", id)))
    End Sub
End Class
