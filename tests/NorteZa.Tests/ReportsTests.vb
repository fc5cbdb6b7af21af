Imports System.IO
Imports NorteZa
Imports Xunit

''' <summary>
''' Jobs through the back office's report screen (frm_AccessReports) and its report grid, against the
''' SQL Server stand-in (database NorteZaTest). Printed reports land in the Crystal stand-in's spool folder.
''' </summary>
Public Class ReportsTests
    Implements IClassFixture(Of SqlStandInFixture)

    Private ReadOnly Spool As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Spool")

    ''' <summary>Presses a Show/Email button; in the report grid that opens, reads its rows and presses Print.</summary>
    Private Function ShowAndPrint(ByVal button As Control, ByRef gridRows As Integer) As List(Of String)
        Dim rows As Integer
        Dim seen As List(Of String) = Answering(Sub() CType(button, Button).PerformClick(),
            Sub(dlg)
                Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(dlg, "grdReport")
                rows = Enumerable.Range(1, grid.Rows.Count - 1).Count(Function(r) CStr(grid(r, 0)) <> "")
                CType(Ctl(dlg, "cmdPrint"), Button).PerformClick()
                dlg.Close()
            End Sub)
        gridRows = rows
        Return seen
    End Function

    ''' <summary>Presses a button that opens the report viewer (modal) and returns the text it shows.</summary>
    Private Function Viewed(ByVal button As Control) As String
        Dim text As String = ""
        Assert.Empty(Answering(Sub() CType(button, Button).PerformClick(), Sub(dlg)
                                                                              text = CType(dlg, frmReportViewer).CrystalReportViewer1.Text
                                                                              dlg.Close()
                                                                          End Sub))
        Return text
    End Function

    ''' <summary>Chooses a report in an area's menu, then the month of 2020 it covers (choosing resets the dates).</summary>
    Private Sub Choose(ByVal menu As ListBox, ByVal report As String, ByVal fromDate As DateTimePicker, ByVal toDate As DateTimePicker, ByVal month As Integer)
        menu.SelectedItem = report
        fromDate.Value = New Date(2020, month, 1)
        toDate.Value = New Date(2020, month, Date.DaysInMonth(2020, month))
    End Sub

    Private Function NewestSpool(ByVal since As DateTime) As String
        Dim files = New DirectoryInfo(Spool).GetFiles("*.txt").Where(Function(f) f.LastWriteTime >= since).OrderBy(Function(f) f.Name)
        Return File.ReadAllText(files.Last().FullName)
    End Function

    <Fact>
    Public Sub ProductsListPrintsEveryProductToTheSpool()
        Dim frm As frm_AccessReports = OpenReports()
        frm.lstProductsMenu.SelectedItem = "Products List"
        Dim since As DateTime = DateTime.Now.AddSeconds(-1)
        Dim rows As Integer
        Assert.Empty(ShowAndPrint(frm.cmdPrintProductReports, rows))
        Dim products As Integer = LoadDataTable("Select count(*) from Product_Master where Is_Deleted='N'").Rows(0)(0)
        Assert.Equal(products, rows)
        Assert.Contains("crptProductsList", NewestSpool(since))
        frm.Close()
    End Sub

    <Fact>
    Public Sub SalesReportForARangeListsTheProductsSoldInIt()
        Dim frm As frm_AccessReports = OpenReports()
        ExcuteQry_SqlConn_Scalar("Delete from Sales_Dtl where Sales_OrderID=990001")
        ExcuteQry_SqlConn_Scalar("Delete from Sales_Mst where Sales_OrderID=990001")
        ExcuteQry_SqlConn_Scalar("Insert into Sales_Mst(Sales_OrderID,Sales_OrderDate,TillNo,TotalBillAmount) values (990001,'2020-06-15 10:00:00','Till01',1.60)")
        ExcuteQry_SqlConn_Scalar("Insert into Sales_Dtl(Sales_OrderID,CentralProductCode,ProductDescription,Qty,Selling_Price,Vat_Percentage,CostPrice) values (990001,'P1001','Sold in June',2,1.60,20,0.50)")
        frm.rdSales.Checked = True
        Choose(frm.lst_Sales_Menu, "Sold Items Summary List", frm.dtp_Sales_FromDate, frm.dtp_Sales_ToDate, 6)
        Dim since As DateTime = DateTime.Now.AddSeconds(-1)
        Dim rows As Integer
        Assert.Empty(ShowAndPrint(frm.cmd_Print_Sales, rows))
        Assert.Equal(1, rows)
        Dim printed As String = NewestSpool(since)
        ExcuteQry_SqlConn_Scalar("Delete from Sales_Dtl where Sales_OrderID=990001")
        ExcuteQry_SqlConn_Scalar("Delete from Sales_Mst where Sales_OrderID=990001")
        Assert.Contains("Sold in June", printed)
        frm.Close()
    End Sub

    <Fact>
    Public Sub StockHistoryForOneProductCodePrintsItsMovements()
        Dim frm As frm_AccessReports = OpenReports()
        ExcuteQry_SqlConn_Scalar("Delete from Stock_Transactions where Reference='Report test'")
        ExcuteQry_SqlConn_Scalar("Insert into Stock_Transactions(CentralProductCode,TransactionDate,TransactionType,Qty,Reference) values ('P1002','2020-06-15 09:00:00','Adjustment',5,'Report test')")
        ExcuteQry_SqlConn_Scalar("Insert into Stock_Transactions(CentralProductCode,TransactionDate,TransactionType,Qty,Reference) values ('P1001','2020-06-15 09:00:00','Adjustment',7,'Report test')")
        frm.rdStockMaintainance.Checked = True
        frm.lst_Inventory_Menu.SelectedItem = "Stock History"
        frm.txt_Inventory_StockMovement_ProductCode.Text = "P1002"
        frm.dtp_Inventory_StockMovement_FromDate.Value = New Date(2020, 6, 1)
        frm.dtp_Inventory_StockMovement_ToDate.Value = New Date(2020, 6, 30)
        Dim since As DateTime = DateTime.Now.AddSeconds(-1)
        Dim rows As Integer
        Assert.Empty(ShowAndPrint(frm.cmd_Print_Inventory, rows))
        Assert.Equal(1, rows)
        Dim printed As String = NewestSpool(since)
        ExcuteQry_SqlConn_Scalar("Delete from Stock_Transactions where Reference='Report test'")
        Assert.Contains("P1002", printed)
        Assert.DoesNotContain("P1001", printed)
        frm.Close()
    End Sub

    <Fact>
    Public Sub CustomersAndSuppliersListsPrintTheirRows()
        Dim frm As frm_AccessReports = OpenReports()
        ExcuteQry_SqlConn_Scalar("Delete from Supplier_Details where Supplier_Code='SRPT1'")
        ExcuteQry_SqlConn_Scalar("Insert into Supplier_Details(Supplier_Code,Supplier_Name,Town,Is_Deleted) values ('SRPT1','Report Test Supplies','Sampleton','N')")
        frm.rdCustomers.Checked = True
        frm.dtp_CustomersList_FromDate.Checked = False
        frm.dtp_CustomersList_ToDate.Checked = False
        Dim since As DateTime = DateTime.Now.AddSeconds(-1)
        Dim rows As Integer
        Assert.Empty(ShowAndPrint(frm.cmd_Print_Customers, rows))
        Assert.Equal(CInt(LoadDataTable("Select count(*) from Customers where Is_Deleted='N'").Rows(0)(0)), rows)
        Assert.Contains("crptCustomerList", NewestSpool(since))
        frm.rdSuppliers.Checked = True
        since = DateTime.Now.AddSeconds(-1)
        Assert.Empty(ShowAndPrint(frm.cmd_Print_Suppliers, rows))
        Assert.Equal(CInt(LoadDataTable("Select count(*) from Supplier_Details where Is_Deleted='N'").Rows(0)(0)), rows)
        Assert.Contains("Report Test Supplies", NewestSpool(since))
        frm.Close()
    End Sub

    <Fact>
    Public Sub SalesReportForARangeWithNoSalesIsEmptyNotAnError()
        Dim frm As frm_AccessReports = OpenReports()
        frm.rdSales.Checked = True
        frm.lst_Sales_Menu.SelectedItem = "Sold Items Summary List"
        frm.dtp_Sales_FromDate.Value = New Date(2001, 1, 1)
        frm.dtp_Sales_ToDate.Value = New Date(2001, 1, 31)
        Dim since As DateTime = DateTime.Now.AddSeconds(-1)
        Dim rows As Integer = -1
        Assert.Empty(ShowAndPrint(frm.cmd_Print_Sales, rows))
        Assert.Equal(0, rows)
        Assert.Contains("crptSoldItemsSummary", NewestSpool(since))
        frm.Close()
    End Sub

    <Fact>
    Public Sub ShelfEdgeLabelsComeFromThePrintQueue()
        Dim frm As frm_AccessReports = OpenReports()
        ExcuteQry_SqlConn_Scalar("Update ShelfEdge_ProductsList set printedref=1 where isNull(printedref,0)=0")
        ExcuteQry_SqlConn_Scalar("Insert into ShelfEdge_ProductsList(ProductCode) values ('P1001')")
        ExcuteQry_SqlConn_Scalar("Insert into ShelfEdge_ProductsList(ProductCode) values ('P1002')")
        frm.lstProductsMenu.SelectedItem = "Shelf Edge Tickets"
        frm.cmdImportfromPrintqueue.PerformClick()
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = frm.grd_Products_Labels
        Dim codes = Enumerable.Range(1, grid.Rows.Count - 1).Select(Function(r) CStr(grid(r, 2))).Where(Function(c) c <> "").ToArray()
        Assert.Equal(New String() {"P1001", "P1002"}, codes.OrderBy(Function(c) c).ToArray())
        Assert.Equal("2", frm.lblTotalLabels.Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ShelfEdgeLabelsFromThePrintQueuePrintToTheBarcodePrinter()
        Dim frm As frm_AccessReports = OpenReports()
        ExcuteQry_SqlConn_Scalar("Update TillSettings set BarCodePrinter='POSPrinter' where TillNo='Till01'")
        ExcuteQry_SqlConn_Scalar("Update Product_Master set ProductUnitMeasure='ml',ProductUnitSize=500 where Central_Product_Code='P1001'")
        ExcuteQry_SqlConn_Scalar("Update ShelfEdge_ProductsList set printedref=1 where isNull(printedref,0)=0")
        ExcuteQry_SqlConn_Scalar("Insert into ShelfEdge_ProductsList(ProductCode) values ('P1001')")
        ExcuteQry_SqlConn_Scalar("Insert into ShelfEdge_ProductsList(ProductCode) values ('P1002')")
        frm.lstProductsMenu.SelectedItem = "Shelf Edge Tickets"
        frm.chk_Products_Labels.Checked = True
        frm.cmdImportfromPrintqueue.PerformClick()
        frm.cmb_Products_Labels.Text = "Shelf Edge Tickets 70 * 30"
        Dim since As DateTime = DateTime.Now.AddSeconds(-1)
        Assert.Empty(Answering(Sub() frm.cmdPrintProductReports.PerformClick()))
        For Each viewer As frmReportViewer In Application.OpenForms.OfType(Of frmReportViewer)().ToArray()
            viewer.Close()
        Next
        Dim printed As String = NewestSpool(since)
        Assert.Contains("ShelfEdge7030", printed)
        Assert.Contains("P1002", printed)
        Assert.Contains("1.6  per litre", printed)
        frm.Close()
    End Sub

    <Fact>
    Public Sub SummaryEmailedReachesTheSmtpStandIn()
        Dim mail As String = Path.Combine(Path.GetTempPath(), "NorteZaMail" & DateTime.Now.Ticks)
        Using Serving(2525, "stubs/SmtpStandIn/bin/Debug/SmtpStandIn.exe", "2525 " & mail)
            Dim frm As frm_AccessReports = OpenReports()
            frm.rdSummary.Checked = True
            frm.lst_Summary_Menu.SelectedItem = "Products Summary"
            frm.cmb_Summary_Email.Text = "manager@example.com"
            Dim seen As List(Of String) = Answering(Sub() frm.cmd_Summary_Email.PerformClick(), Sub(dlg) dlg.Close())
            Assert.EndsWith(": Email sent Successfully", Assert.Single(seen))
            Dim eml As String = File.ReadAllText(Directory.GetFiles(mail, "*.eml").Single())
            Assert.Contains("manager@example.com", eml)
            Assert.Contains("Products Summary", eml)
            Assert.Contains(".pdf", eml)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SalesDiscountCommissionAndHitParadeReportsShowTheDiscountedLine()
        ExcuteQry_SqlConn_Scalar("Delete from Sales_Dtl where Sales_OrderID=990002")
        ExcuteQry_SqlConn_Scalar("Delete from Sales_Mst where Sales_OrderID=990002")
        ExcuteQry_SqlConn_Scalar("Insert into Sales_Mst(Sales_OrderID,Sales_OrderDate,TillNo,UserID,TotalBillAmount) values (990002,'2020-07-15 10:00:00','Till01','1001',1.20)")
        ExcuteQry_SqlConn_Scalar("Insert into Sales_Dtl(Sales_OrderID,CentralProductCode,ProductDescription,Qty,Selling_Price,LineDiscountText,LineDiscount,Vat_Percentage,VatAmount,UserID) values (990002,'P1001','Discounted cola',2,1.20,'Manager offer',0.20,20,0.20,'1001')")
        ExcuteQry_SqlConn_Scalar("Update Product_Categories_Level2 set CommPerc=10 where Category_Name2='Drinks'")
        BrandsConcession = True
        Try
            Dim frm As frm_AccessReports = OpenReports()
            frm.rdSales.Checked = True
            Choose(frm.lst_Sales_Menu, "Sales Discount Summary", frm.dtp_Sales_FromDate, frm.dtp_Sales_ToDate, 7)
            Dim shown As String = Viewed(frm.cmd_Print_Sales)
            Assert.Contains("Discounted cola", shown)
            Assert.Contains("Manager offer", shown)
            Choose(frm.lst_Sales_Menu, "Commission Reports by Brand", frm.dtp_Sales_FromDate, frm.dtp_Sales_ToDate, 7)
            Assert.Contains("0.12", Viewed(frm.cmd_Print_Sales))
            Choose(frm.lst_Sales_Menu, "Product Sales Hit Parades", frm.dtp_Sales_FromDate, frm.dtp_Sales_ToDate, 7)
            frm.cmb_Sales_PriceQuantity.Text = "Quantity"
            frm.cmb_Sales_TopBottom.Text = "Top"
            frm.txt_Sales_Number.Text = "5"
            Dim since As DateTime = DateTime.Now.AddSeconds(-1)
            Dim rows As Integer
            Assert.Empty(ShowAndPrint(frm.cmd_Print_Sales, rows))
            Assert.Equal(1, rows)
            Assert.Contains("Discounted cola", NewestSpool(since))
            frm.Close()
        Finally
            BrandsConcession = False
            ExcuteQry_SqlConn_Scalar("Update Product_Categories_Level2 set CommPerc=Null where Category_Name2='Drinks'")
            ExcuteQry_SqlConn_Scalar("Delete from Sales_Dtl where Sales_OrderID=990002")
            ExcuteQry_SqlConn_Scalar("Delete from Sales_Mst where Sales_OrderID=990002")
        End Try
    End Sub

    <Fact>
    Public Sub StockTakeSnapshotAndValuationReportsShowTheStockTaken()
        ExcuteQry_SqlConn_Scalar("Delete from Stock_Transactions where Reference='Report stock take'")
        ExcuteQry_SqlConn_Scalar("Insert into Stock_Transactions(CentralProductCode,TransactionDate,TransactionType,Qty,PickedLocation,Reference) values ('P1002','2020-08-14 09:00:00','Stock Take',-3,'SHOP','Report stock take')")
        HASSTOCKTAKEV2 = "Yes"
        ManageBatchNo = "Yes"
        Try
            Dim frm As frm_AccessReports = OpenReports()
            frm.rdStockMaintainance.Checked = True
            Choose(frm.lst_Inventory_Menu, "Stock Take Variance Details", frm.dt_Inventory_FromExpiry, frm.dt_Inventory_ToExpiry, 8)
            Dim shown As String = Viewed(frm.cmd_Print_Inventory)
            Assert.Contains("Orange Juice 1L", shown)
            Assert.Contains("-3", shown)
            Choose(frm.lst_Inventory_Menu, "Stock Summary Snapshot", frm.dt_Inventory_FromExpiry, frm.dt_Inventory_ToExpiry, 8)
            Dim since As DateTime = DateTime.Now.AddSeconds(-1)
            Dim rows As Integer
            Assert.Empty(ShowAndPrint(frm.cmd_Print_Inventory, rows))
            Assert.Contains("Orange Juice 1L", NewestSpool(since))
            frm.lst_Inventory_Menu.SelectedItem = "Stock Valuation"
            Assert.Empty(ShowAndPrint(frm.cmd_Print_Inventory, rows))
            frm.Close()
        Finally
            HASSTOCKTAKEV2 = ""
            ManageBatchNo = ""
            ExcuteQry_SqlConn_Scalar("Delete from Stock_Transactions where Reference='Report stock take'")
        End Try
    End Sub

    <Fact>
    Public Sub ProductsListsWithBarcodesShowBarcodesAndPromotions()
        ExcuteQry_SqlConn_Scalar("Delete from Promotions_Detail where Promotion_MasterID=990003")
        ExcuteQry_SqlConn_Scalar("Delete from Promotions_Master where Promotion_ID=990003")
        ExcuteQry_SqlConn_Scalar("Insert into Promotions_Master(Promotion_ID,Promotion_Name,Is_Deleted) values (990003,'Summer cola offer','N')")
        ExcuteQry_SqlConn_Scalar("Insert into Promotions_Detail(Promotion_MasterID,Buying_CentralProductCode,Buying_Qty,Discount_Percentage) values (990003,'P1001',2,10)")
        ProductsListwithBarcodes = "Yes"
        ProductsListwithBarcodesandPromotions = "Yes"
        Try
            Dim frm As frm_AccessReports = OpenReports()
            frm.lstProductsMenu.SelectedItem = "Products List with Barcodes"
            Assert.Contains("5000112548167", Viewed(frm.cmdPrintProductReports))
            frm.lstProductsMenu.SelectedItem = "Products List with Barcodes and Promotions"
            Dim since As DateTime = DateTime.Now.AddSeconds(-1)
            Dim rows As Integer
            Assert.Empty(ShowAndPrint(frm.cmdPrintProductReports, rows))
            Assert.Contains("Summer cola offer", NewestSpool(since))
            frm.Close()
        Finally
            ProductsListwithBarcodes = ""
            ProductsListwithBarcodesandPromotions = ""
            ExcuteQry_SqlConn_Scalar("Delete from Promotions_Detail where Promotion_MasterID=990003")
            ExcuteQry_SqlConn_Scalar("Delete from Promotions_Master where Promotion_ID=990003")
        End Try
    End Sub

    ''' <summary>Chooses each entry of an area's menu (in September 2020), prints it and checks the spool holds the text given.</summary>
    Private Sub PrintsEach(ByVal menu As ListBox, ByVal fromDate As DateTimePicker, ByVal toDate As DateTimePicker, ByVal print As Control, ByVal setUp As Action, ByVal expected As String(,))
        For i As Integer = 0 To expected.GetUpperBound(0)
            Choose(menu, expected(i, 0), fromDate, toDate, 9)
            setUp()
            Dim since As DateTime = DateTime.Now.AddSeconds(-1)
            Dim rows As Integer
            Assert.Empty(ShowAndPrint(print, rows))
            Assert.True(rows > 0, expected(i, 0))
            Assert.Contains(expected(i, 1), NewestSpool(since))
        Next
    End Sub

    <Fact>
    Public Sub CustomerStatementsOutstandingTypesAndDeliveriesPrintTheirRows()
        ExcuteQry_SqlConn_Scalar("Insert into Customers(Customer_AcNo,CompanyName,Is_Deleted) values ('CRPT1','Report Customer','N')")
        ExcuteQry_SqlConn_Scalar("Insert into Sales_Mst(Sales_OrderID,Sales_OrderDate,Cust_Id,TotalBillAmount,ActuallyPaidExcludingCredit) values (990020,'2020-09-10 10:00:00','CRPT1',50,30)")
        ExcuteQry_SqlConn_Scalar("Insert into Sales_Dtl(Sales_OrderID,CentralProductCode,ProductDescription,Qty,Selling_Price) values (990020,'P1001','Statement jam',1,50)")
        ExcuteQry_SqlConn_Scalar("Insert into Sales_Payment_Master(Payment_Id,PaymentType,Payment_Amount,Payment_Date,Customer_AccNo) values (990020,'Customer Payment',10,'2020-09-20 12:00:00','CRPT1')")
        ExcuteQry_SqlConn_Scalar("Insert into Sales_Payment_Details(Sales_Payment_MasterID,Payment_Amount,Sales_Ref) values (990020,10,990020)")
        ExcuteQry_SqlConn_Scalar("Insert into Customer_Types(Customer_Type,Is_Deleted) values ('Report Trade','N')")
        ExcuteQry_SqlConn_Scalar("Insert into CustomerType_Product_Qty_PriceList(CentralProductCode,CustomerType,Number_Of_Items,Discount_Percentage) Select 'P1001',Customer_TypeID,6,5 from Customer_Types where Customer_Type='Report Trade'")
        ExcuteQry_SqlConn_Scalar("Insert into CustomerMagazines_DeliveryMaster(DeliveryID,RoadLinkedTo,EmployeeLinkedTo,Shift,DeliveryDateTime) values (990020,'Report Road','1001','Morning','2020-09-12')")
        ExcuteQry_SqlConn_Scalar("Insert into CustomerMagazines_DeliveryDetail(DeliveryMstID,CustomerAccNo,CentralProductCode,MagazinePrice) values (990020,'CRPT1','P1002',1.5)")
        Try
            Dim frm As frm_AccessReports = OpenReports()
            frm.rdCustomers.Checked = True
            frm.txt_Customers_CustomerRef.Text = "Report Customer"
            frm.txt_Customers_CustomerRef.Tag = "CRPT1"
            PrintsEach(frm.lst_Customers_Menu, frm.dtp_Customers_FromDate, frm.dtp_Customers_ToDate, frm.cmd_Print_Customers,
                Sub() frm.cmb_Customers_TurnOver_Year.Text = "2020",
                New String(,) {{"Customer Statements", "Customer Payment"}, {"Customer Yearly Sales Summary", "Report Customer"},
                               {"Customer Outstanding Invoices", "990020"}, {"Customer Outstanding Invoices with Products", "Statement jam"},
                               {"Customer Type Products List", "Report Trade"}, {"Customer Delivery Summary", "Orange Juice 1L"},
                               {"Customer Weekly Magazine Summary", "Orange Juice 1L"}})
            frm.Close()
        Finally
            ExcuteQry_SqlConn_Scalar("Delete from Customers where Customer_AcNo='CRPT1'")
            ExcuteQry_SqlConn_Scalar("Delete from Sales_Dtl where Sales_OrderID=990020")
            ExcuteQry_SqlConn_Scalar("Delete from Sales_Mst where Sales_OrderID=990020")
            ExcuteQry_SqlConn_Scalar("Delete from Sales_Payment_Details where Sales_Payment_MasterID=990020")
            ExcuteQry_SqlConn_Scalar("Delete from Sales_Payment_Master where Payment_Id=990020")
            ExcuteQry_SqlConn_Scalar("Delete from CustomerType_Product_Qty_PriceList where CustomerType in (Select Customer_TypeID from Customer_Types where Customer_Type='Report Trade')")
            ExcuteQry_SqlConn_Scalar("Delete from Customer_Types where Customer_Type='Report Trade'")
            ExcuteQry_SqlConn_Scalar("Delete from CustomerMagazines_DeliveryDetail where DeliveryMstID=990020")
            ExcuteQry_SqlConn_Scalar("Delete from CustomerMagazines_DeliveryMaster where DeliveryID=990020")
        End Try
    End Sub

    <Fact>
    Public Sub SupplierPurchaseOrdersLedgerAndOutstandingInvoicesPrintTheirRows()
        ExcuteQry_SqlConn_Scalar("Insert into Supplier_Details(Supplier_Code,Supplier_Name,Is_Deleted) values ('SRPT2','Ledger Supplies','N')")
        ExcuteQry_SqlConn_Scalar("Insert into Purchase_Orders(PURCHASE_ID,PUR_ORDER_CODE,ORDER_DATE,SUPPLIER_CODE) values (990030,'PORPT1','2020-09-05','SRPT2')")
        ExcuteQry_SqlConn_Scalar("Insert into Purchase_Order_Details(PUR_ORDER_CODE,CentralProductCode,QTY_IN_UOP,COST_PER_UOP,TOTAL_COST) values ('PORPT1','P1001',12,0.5,6)")
        ExcuteQry_SqlConn_Scalar("Insert into Purchase_Inv_Entry_Master(PurchaseRefID,Supplier_Code,Supp_InvoiceRef,Internal_PurchaseRef,PurchaseType,InvoicedDate,Nett_Total,VAT_Total,Gross_Total,Paid_Amount) values (990030,'SRPT2','INV-RPT1','PORPT1','Invoice','2020-09-08',6,1.2,7.2,0)")
        ExcuteQry_SqlConn_Scalar("Insert into Purchase_Inv_Entry_Detail(Purchase_DetailID,Pur_Inv_MasterID,CentralProductCode,Product_Description,QTY_IN_UOP,COST_PER_UOP,TOTAL_COST,Vat_Percentage,Total_Cost_IncVAT) values (990030,990030,'P1001','Ledger cola',12,0.5,6,20,7.2)")
        ExcuteQry_SqlConn_Scalar("Insert into Purchase_Payment_Master(Payment_Id,Supplier_Code,Payment_Date,Payment_Amount,PaymentType,PaymentRef) values (990030,'SRPT2','2020-09-09',2,'Cheque','CHQ-RPT1')")
        ShowInstratCodeReport = "Yes"
        Try
            Dim frm As frm_AccessReports = OpenReports()
            frm.rdSuppliers.Checked = True
            PrintsEach(frm.lst_Suppliers_Menu, frm.dtp_Suppliers_FromDate, frm.dtp_Suppliers_ToDate, frm.cmd_Print_Suppliers,
                Sub() If frm.cmb_Suppliers_SupplierName.Enabled Then frm.cmb_Suppliers_SupplierName.Text = "Ledger Supplies",
                New String(,) {{"Inventory Based Purchase Orders", "PORPT1"}, {"Purchase Ledger Analysis", "INV-RPT1"},
                               {"Transaction Analysis", "CHQ-RPT1"}, {"VAT Summary", "1.2"},
                               {"Outstanding Invoices Journal", "INV-RPT1"}, {"Purchased Items List", "Ledger cola"}})
            frm.Close()
        Finally
            ShowInstratCodeReport = ""
            ExcuteQry_SqlConn_Scalar("Delete from Supplier_Details where Supplier_Code='SRPT2'")
            ExcuteQry_SqlConn_Scalar("Delete from Purchase_Order_Details where PUR_ORDER_CODE='PORPT1'")
            ExcuteQry_SqlConn_Scalar("Delete from Purchase_Orders where PUR_ORDER_CODE='PORPT1'")
            ExcuteQry_SqlConn_Scalar("Delete from Purchase_Inv_Entry_Detail where Pur_Inv_MasterID=990030")
            ExcuteQry_SqlConn_Scalar("Delete from Purchase_Inv_Entry_Master where PurchaseRefID=990030")
            ExcuteQry_SqlConn_Scalar("Delete from Purchase_Payment_Master where Payment_Id=990030")
        End Try
    End Sub

    <Fact>
    Public Sub EmployeeCommissionHoursPaySalesAndDeliveriesPrintTheirRows()
        ExcuteQry_SqlConn_Scalar("Insert into Services_Master(Service_Code,ServiceName,CommissionPercentage,Is_Deleted) values ('SVRPT1','Report massage',15,'N')")
        ExcuteQry_SqlConn_Scalar("Insert into Services_Users_Linking(Service_Code,User_Id,Linked) values ('SVRPT1','1001',1)")
        ExcuteQry_SqlConn_Scalar("Insert into User_ClockIn_ClockOut(UserCode,ClockedIn,ClockedInDateTime,ClockedOut,ClockedOutDateTime,Pay) values ('1001',1,'2020-09-03 09:00:00',1,'2020-09-03 17:30:00',10)")
        ExcuteQry_SqlConn_Scalar("Insert into Sales_Mst(Sales_OrderID,Sales_OrderDate,UserID,TotalBillAmount) values (990040,'2020-09-03 10:00:00','1001',2)")
        ExcuteQry_SqlConn_Scalar("Insert into Sales_Dtl(Sales_OrderID,CentralProductCode,ProductDescription,Qty,Selling_Price,UserID) values (990040,'P1001','Employee sold tea',1,2,'1001')")
        ExcuteQry_SqlConn_Scalar("Insert into CustomerMagazines_DeliveryMaster(DeliveryID,RoadLinkedTo,EmployeeLinkedTo,Shift,DeliveryDateTime) values (990040,'Report Road','1001','Morning','2020-09-12')")
        ExcuteQry_SqlConn_Scalar("Insert into CustomerMagazines_DeliveryDetail(DeliveryMstID,CustomerAccNo,CentralProductCode,MagazinePrice) values (990040,'CRPT1','P1002',1.5)")
        Try
            Dim frm As frm_AccessReports = OpenReports()
            frm.rdEmployees.Checked = True
            frm.cmb_Employees_EmployeeList.Text = "1001"
            PrintsEach(frm.lst_Employees_Menu, frm.dtp_Employees_FromDate, frm.dtp_Employees_ToDate, frm.cmd_Print_Employees,
                Sub() frm.cmb_Employees_Shift.Text = "Morning",
                New String(,) {{"Employees Commission Definition", "Report massage"}, {"Employees Working Hours", "8.5"},
                               {"Employees Payment Summary", "85"}, {"Employees Sales Details", "Employee sold tea"},
                               {"Employees Deliveries", "Report Road"}})
            frm.Close()
        Finally
            ExcuteQry_SqlConn_Scalar("Delete from Services_Users_Linking where Service_Code='SVRPT1'")
            ExcuteQry_SqlConn_Scalar("Delete from Services_Master where Service_Code='SVRPT1'")
            ExcuteQry_SqlConn_Scalar("Delete from User_ClockIn_ClockOut where ClockedInDateTime='2020-09-03 09:00:00'")
            ExcuteQry_SqlConn_Scalar("Delete from Sales_Dtl where Sales_OrderID=990040")
            ExcuteQry_SqlConn_Scalar("Delete from Sales_Mst where Sales_OrderID=990040")
            ExcuteQry_SqlConn_Scalar("Delete from CustomerMagazines_DeliveryDetail where DeliveryMstID=990040")
            ExcuteQry_SqlConn_Scalar("Delete from CustomerMagazines_DeliveryMaster where DeliveryID=990040")
        End Try
    End Sub

    <Fact>
    Public Sub CsvExportKeepsTheColumnsOfARowWhoseFirstValueIsEmpty()
        SignIn()
        Directory.CreateDirectory("C:/obsatiaCSV")
        Assert.Empty(Answering(Sub() ExporttoCSV("EmptyFirstValue.csv", "Select '' as Barcode,'Cola' as Product_Name", False, True)))
        Assert.Equal(",Cola", File.ReadAllLines("C:/obsatiaCSV/EmptyFirstValue.csv")(0))
    End Sub
End Class
