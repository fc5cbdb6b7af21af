Imports System.Linq
Imports Hospitality.Reports
Imports TableManagement
Imports Xunit

''' <summary>
''' The table screen, the messages and reasons lists, corporate payments, the orders list and the kitchen
''' messages of 029, with 025's printing, against the SQL Server stand-in (database TableManagementTest).
''' </summary>
Public Class TableManagementTests
    Implements IClassFixture(Of SqlStandInFixture)

    Public Sub New()
        Sql("Delete from TempOrders where OrderID>=9000")
        Sql("Delete from TempOrderDetails where OrderID>=9000")
    End Sub

    Private Shared Function Buttons(ByVal mt As ManageTables) As Button()
        Return Ctl(mt, "Panel1").Controls.Cast(Of Button).ToArray()
    End Function

    Private Shared Sub OpenOrder(ByVal id As Integer, ByVal tab As Integer, ByVal tables As String, ByVal total As Decimal, Optional ByVal status As String = "OrderOpen", Optional ByVal custId As Integer = 0)
        Sql(String.Format("Insert into TempOrders (OrderID,OrderNumber,TabOrder,TableNumbers,OrderStatus,OrderDate,CustId,CustName,OrderRef,TotalOrderValue,AmountPaid) values ({0},{1},{2},'{3}','{4}',getdate(),{5},'Acme','R{0}',{6},{7})",
            id, tab, If(tab > 0, 1, 0), tables, status, custId, total, If(status = "OrderClosed", total, 0)))
    End Sub

    <Fact>
    Public Sub ManageTablesShowsTablesAndTabsWithTheOpenOnesInRed()
        Sql("Update TempOrders set OrderStatus='OrderClosed'")
        OpenOrder(9001, 0, "3", 20)
        OpenOrder(9002, 7, "", 15)
        Dim tables As New ManageTables With {.Connstr = ConnStr, .BookingString = "Select TableNumbers as TableNumber from TempOrders where TabOrder=0 and OrderStatus='OrderOpen'"}
        tables.LoadColors()
        tables.LoadAllTables()
        Dim bt As Button() = Buttons(tables)
        Assert.Equal(4, bt.Length)
        Assert.Equal("Main" & vbCrLf & "No:3" & vbCrLf & "Seats:4", bt.Single(Function(b) b.BackColor = Color.Red).Text)

        Dim tabs As New ManageTables With {.Connstr = ConnStr}
        tabs.LoadColors()
        tabs.LoadTabNumbers()
        bt = Buttons(tabs)
        Assert.Equal(20, bt.Length)
        Assert.Equal({"Tab 7"}, bt.Where(Function(b) b.BackColor = Color.Red).Select(Function(b) b.Text).ToArray())
    End Sub

    <Fact>
    Public Sub ATabOpenedSinceTheScreenWasDrawnIsRefused()
        Dim tabs As New ManageTables With {.Connstr = ConnStr}
        tabs.LoadColors()
        tabs.LoadTabNumbers()
        OpenOrder(9003, 12, "", 10)
        tabs.SelectedTab = 12
        Dim seen As List(Of String) = Answering(Sub() tabs.BClose_Click(Nothing, EventArgs.Empty))
        Assert.Equal({"Hospitality: Sorry this Tab is already Selected"}, seen.ToArray())
        Assert.Equal(0, tabs.SelectedTab)
        Assert.Equal(Color.Red, Buttons(tabs).Single(Function(b) b.Text = "Tab 12").BackColor)
    End Sub

    <Fact>
    Public Sub FiveTabsAreAllShownAndAPickedTabIsChosen()
        Sql("Update TempOrders set OrderStatus='OrderClosed'")
        OpenOrder(9004, 2, "", 10)
        Sql("Update CodeList set CodeValue='5' where CodeType='CompanyDetail' and CodeSubType='NoOfTabs'")
        Try
            Using host As New Form
                Dim panel As New Panel With {.AutoSize = True}
                Dim tabs As New ManageTables With {.Connstr = ConnStr}
                panel.Controls.Add(tabs)
                host.Controls.Add(panel)
                tabs.LoadColors()
                tabs.LoadTabNumbers()
                host.Show()
                Dim bt As Button() = Buttons(tabs)
                Assert.Equal({"Tab 1", "Tab 2", "Tab 3", "Tab 4", "Tab 5"}, bt.Select(Function(b) b.Text).ToArray())
                Assert.Equal({"Tab 2"}, bt.Where(Function(b) b.BackColor = Color.Red).Select(Function(b) b.Text).ToArray())
                bt(3).PerformClick()
                Assert.Equal(4, tabs.SelectedTab)
            End Using
        Finally
            Sql("Update CodeList set CodeValue='20' where CodeType='CompanyDetail' and CodeSubType='NoOfTabs'")
        End Try
    End Sub

    <Fact>
    Public Sub AComplimentReasonIsSavedAndListed()
        Sql("Delete from ComplimentaryReasons where Reason='Wedding'")
        Using frm As New frmComplimentReasons With {.ConnectionStr = ConnStr}
            frm.Show()
            Ctl(frm, "txtReason").Text = "Wedding"
            CType(Ctl(frm, "cmdAdd"), Button).PerformClick()
            Assert.Contains("Wedding", CType(Ctl(frm, "lstComplimentReasons"), ListBox).Items.Cast(Of Object).Select(Function(o) CStr(o)))
        End Using
        Assert.Equal(1, CInt(Sql("Select count(*) from ComplimentaryReasons where Reason='Wedding'")))
    End Sub

    <Fact>
    Public Sub AnApplicationMessageIsSavedWithItsPrinterAndListed()
        Sql("Delete from ApplicationMessages where Message='Window seat'")
        Using frm As New frmApplicationMessages With {.ConnectionStr = ConnStr}
            frm.Show()
            Ctl(frm, "txtReason").Text = "Window seat"
            CType(Ctl(frm, "cmbPrinterName"), ComboBox).SelectedItem = "POSPrinter"
            CType(Ctl(frm, "cmdAdd"), Button).PerformClick()
            Assert.Contains("Window seat", CType(Ctl(frm, "lstApplicationMessages"), ListBox).Items.Cast(Of Object).Select(Function(o) CStr(o)))
        End Using
        Assert.Equal("POSPrinter", Sql("Select Printer from ApplicationMessages where Message='Window seat'"))
    End Sub

    Private Shared Function PaymentForm() As frmCustomerPayment
        Sql("Delete from Customers where CustId=501")
        Sql("Delete from CustomerOrderWisePayments where OrderID in (9011,9012)")
        Sql("Insert into Customers (CustId,CompanyName,Address,City,ZipCode,CreditLimit,OutStandingBalance) values (501,'Acme','1 Road','Leeds','LS1 1AA',1000,150)")
        OpenOrder(9011, 0, "1", 100, , 501)
        OpenOrder(9012, 0, "2", 50, , 501)
        Dim frm As New frmCustomerPayment With {.ConnectionStr = ConnStr, .gSelectedCustomerID = 501, .gTillNumber = 1, .gEmpID = 1}
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub APaymentIsAllocatedAcrossTwoOrdersAndTheBalancesChange()
        Using frm As frmCustomerPayment = PaymentForm()
            Dim grd As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(frm, "grdCustomers")
            Assert.Equal(3, grd.Rows.Count)
            CType(Ctl(frm, "chkAllOrders"), CheckBox).Checked = True
            Assert.Equal("150.00", Ctl(frm, "txtTotal").Text)
            CType(Ctl(frm, "cmdSelect"), Button).PerformClick()
            Assert.Equal(2, grd.Rows.Count)
            Assert.Equal("1000.00", Ctl(frm, "lblCredirAvailable").Text)
        End Using
        Assert.Equal(0D, CDec(Sql("Select OutStandingBalance from Customers where CustId=501")))
        Assert.Equal(100D, CDec(Sql("Select AmountPaidExclidingCredit from TempOrders where OrderID=9011")))
        Assert.Equal(50D, CDec(Sql("Select AmountPaidExclidingCredit from TempOrders where OrderID=9012")))
        Assert.Equal(150D, CDec(Sql("Select sum(PaymentAmt) from CustomerOrderWisePayments where OrderID in (9011,9012)")))
    End Sub

    <Fact>
    Public Sub APaymentLargerThanAnOrdersBalanceClosesItAndAllComesOffTheAccount()
        Using frm As frmCustomerPayment = PaymentForm()
            Dim grd As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(frm, "grdCustomers")
            grd.StartEditing(2, 9)
            grd.Controls.OfType(Of TextBox).Single().Text = "80"
            grd.FinishEditing(False)
            Assert.Equal("80.00", Ctl(frm, "txtTotal").Text)
            CType(Ctl(frm, "cmdSelect"), Button).PerformClick()
            Assert.Equal("9011", CStr(grd(1, 3)))
            Assert.Equal("930.00", Ctl(frm, "lblCredirAvailable").Text)
        End Using
        Assert.Equal(70D, CDec(Sql("Select OutStandingBalance from Customers where CustId=501")))
        Assert.Equal(80D, CDec(Sql("Select AmountPaidExclidingCredit from TempOrders where OrderID=9012")))
    End Sub

    <Fact>
    Public Sub ACustomerWithNoAddressOpensForPayment()
        Sql("Delete from Customers where CustId=503")
        Sql("Insert into Customers (CustId,CompanyName,CreditLimit,OutStandingBalance) values (503,'Bistro',100,10)")
        OpenOrder(9013, 0, "1", 10, , 503)
        Using frm As New frmCustomerPayment With {.ConnectionStr = ConnStr, .gSelectedCustomerID = 503, .gTillNumber = 1, .gEmpID = 1}
            frm.Show()
            Assert.Equal("", Ctl(frm, "lblAddress").Text)
            Assert.Equal("90.00", Ctl(frm, "lblCredirAvailable").Text)
            Assert.Equal(2, CType(Ctl(frm, "grdCustomers"), C1.Win.C1FlexGrid.C1FlexGrid).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub NothingToPayIsRefused()
        Using frm As frmCustomerPayment = PaymentForm()
            Dim seen As List(Of String) = Answering(Sub() CType(Ctl(frm, "cmdSelect"), Button).PerformClick())
            Assert.Equal({"Hospitality: Amount to be paid is 0,please recheck"}, seen.ToArray())
        End Using
        Assert.Equal(150D, CDec(Sql("Select OutStandingBalance from Customers where CustId=501")))
    End Sub

    <Fact>
    Public Sub OrdersStatusListsOpenOrdersAndTheReceiptPrintsToTheSpool()
        OpenOrder(9021, 0, "4", 30)
        OpenOrder(9022, 0, "1", 12, "OrderClosed")
        Sql("Insert into TempOrderDetails (OrderID,ProductName,Quantity,Price,Printer) values (9021,'Soup',2,15,'POSPrinter')")
        Using frm As New frmOrdersStatus With {.ConnectionStr = ConnStr}
            frm.Show()
            Dim grd As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(frm, "grdOrdersList")
            Dim ids As String() = Enumerable.Range(1, grd.Rows.Count - 1).Select(Function(r) CStr(grd(r, 3))).ToArray()
            Assert.Contains("9021", ids)
            Assert.DoesNotContain("9022", ids)
            grd.Select(Array.IndexOf(ids, "9021") + 1, 3)
            CType(Ctl(frm, "cmdPrintOrderReceipt"), Button).PerformClick()
            Dim viewer As Form = Application.OpenForms.Cast(Of Form).Last()
            Assert.Equal("DISPLAY REPORT", viewer.Text)
            Assert.Contains("Soup", viewer.Controls(0).Text)
            viewer.Close()
        End Using
        Dim before As String() = SpoolFiles()
        Dim reports As New HospReports
        reports.ReportOrderReceipt(ConnStr, 9021, "POSPrinter")
        Dim receipt As String = Printed(before).Single()
        Assert.StartsWith("Printer: POSPrinter", receipt)
        Assert.Contains("Soup", receipt)
    End Sub

    <Fact>
    Public Sub KitchenMessagesPrintOncePerPrinter()
        Sql("Delete from ApplicationMessages where Message='Drinks first'")
        Sql("Insert into ApplicationMessages (Message,Printer) values ('Drinks first','BarPrinter')")
        OpenOrder(9031, 0, "2", 40)
        Dim before As String() = SpoolFiles()
        Using frm As New frmApplicationMsgs_Printing With {.ConnectionStr = ConnStr, .OrderID = 9031}
            Dim mt As ManageTables = Ctl(frm, "ManageTables1")
            mt.Connstr = ConnStr
            mt.LoadColors()
            mt.LoadMessages()
            frm.Show()
            For Each b As Button In Buttons(mt).Where(Function(x) x.Text = "No salt" OrElse x.Text = "Extra sauce" OrElse x.Text = "Drinks first")
                b.PerformClick()
            Next
            CType(Ctl(frm, "cmdSendMsgs"), Button).PerformClick()
        End Using
        Dim slips As String() = Printed(before)
        Assert.Equal(2, slips.Length)
        Dim bar As String = slips.Single(Function(p) p.StartsWith("Printer: BarPrinter"))
        Dim kitchen As String = slips.Single(Function(p) p.StartsWith("Printer: POSPrinter"))
        Assert.Contains("Drinks first", bar)
        Assert.DoesNotContain("No salt", bar)
        Assert.Contains("No salt", kitchen)
        Assert.Contains("Extra sauce", kitchen)
        Assert.Contains("9031", kitchen)
    End Sub
End Class
