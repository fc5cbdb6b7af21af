Partial Public Class frm_AccessReports
    Inherits System.Windows.Forms.Form

    ''' <summary>The values of the report being built, bound in order as @p0, @p1, ... (Param gives each its marker).</summary>
    Private ReportValues As New List(Of Object)

    Private Function Param(ByVal Value As Object) As String
        ReportValues.Add(Value)
        Return "@p" & (ReportValues.Count - 1)
    End Function

    ''' <summary>
    ''' Opens the report grid for one report. The sender's name decides whether the report is
    ''' e-mailed to the addresses in the area's e-mail box.
    ''' </summary>
    Private Sub ShowReportGrid(ByVal sender As Object, ByVal EmailBox As ComboBox, ByVal GridSql As String, ByVal ReportSql As String, ByVal ReportPath As String, ByVal ReportName As String, ByVal Criteria As String)
        Dim frmReport As New frm_AccessDisplayReportGrid
        frmReport.ShowTree = False
        frmReport.SqlString = GridSql
        frmReport.ReportSql = ReportSql
        frmReport.Values = ReportValues.ToArray()
        frmReport.ReportPath = ReportPath
        frmReport.ReportDisplay = ReportName
        frmReport.ReportLabel = ReportName & " " & Criteria
        frmReport.Paramater1 = IIf(Criteria = "", " ", Criteria)
        frmReport.ZoomPercentage = 60
        If CType(sender, Button).Name.EndsWith("_Email") Then
            If EmailBox.Text = "" Then
                MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            frmReport.EmailReport = ReportName
            frmReport.EmailAddresses = EmailBox.Text
        End If
        frmReport.ReportType = "DisplayReport"
        frmReport.ShowDialog()
        frmReport.Dispose()
    End Sub

    Private Function DateRange(ByVal Column As String, ByVal FromDate As DateTimePicker, ByVal ToDate As DateTimePicker, ByRef Criteria As String) As String
        If FromDate.Checked Then
            DateRange = " and " & Column & ">=" & Param(FromDate.Value.Date)
            Criteria = Criteria & " From " & FromDate.Value.ToShortDateString()
        End If
        If ToDate.Checked Then
            DateRange = DateRange & " and " & Column & "<" & Param(ToDate.Value.Date.AddDays(1))
            Criteria = Criteria & " To " & ToDate.Value.ToShortDateString()
        End If
    End Function

    ''' <summary>The customer chosen with the search button (its account number is in the Tag), if any.</summary>
    Private Function CustomerFilter(ByVal Column As String, ByRef Criteria As String) As String
        If txt_Customers_CustomerRef.Text = "" Then Return ""
        Criteria = Criteria & " " & txt_Customers_CustomerRef.Text
        Return " and " & Column & "=" & Param(txt_Customers_CustomerRef.Tag & "")
    End Function

    ''' <summary>
    ''' Magazines delivered on the rounds (frmCustomer_MagazinesDelivery), d the delivered line and m its round, grouped
    ''' and ordered by GroupBy.
    ''' </summary>
    Private Function MagazineDeliveries(ByVal Columns As String, ByVal Filter As String, ByVal GroupBy As String) As String
        Return "Select " & Columns & " from CustomerMagazines_DeliveryDetail d inner join CustomerMagazines_DeliveryMaster m on m.DeliveryID=d.DeliveryMstID left join Customers c on c.Customer_AcNo=d.CustomerAccNo left join Product_Master p on p.Central_Product_Code=d.CentralProductCode where 1=1" & Filter & " Group by " & GroupBy & " Order by " & GroupBy
    End Function

    Private Sub cmd_Print_Customers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Print_Customers.Click, cmd_Customers_Email.Click
        Dim Criteria As String = "", Filter As String = "", Sql As String = "", Rpt As String = ""
        ReportValues.Clear()
        Select Case lst_Customers_Menu.SelectedItem
            Case "Customers List", "Customers List By Types"
                Filter = DateRange("CreatedDateTime", dtp_CustomersList_FromDate, dtp_CustomersList_ToDate, Criteria)
                Dim GridSql As String = "Select Customer_AcNo,'' as [Sr.No],Customer_AcNo as [Account No],CompanyName as [Customer Name],Customer_Address as [Address],Customer_Town as [Town],Customer_PostCode as [Post Code],Customer_Tel as [Telephone],Customer_Email as [Email],isNull((Select Customer_Type from Customer_Types where Customer_TypeID=Customers.Customer_Type),'') as [Customer Type] from Customers where Is_Deleted='N'" & Filter & " Order by CompanyName"
                If chk_customers_ExporttoCSV.Checked And chk_customers_ExporttoCSV.Visible Then
                    ExporttoCSV("Customers.csv", GridSql, True, False, "Sr.No", "", ReportValues.ToArray())
                    Exit Sub
                End If
                If lst_Customers_Menu.SelectedItem = "Customers List" Then
                    ShowReportGrid(sender, cmb_Customers_Email, GridSql, "Select * from Customers where Is_Deleted='N'" & Filter & " Order by CompanyName", "..\Reports\Customers\crptCustomerList.rpt", "Customers List", Criteria)
                Else
                    ShowReportGrid(sender, cmb_Customers_Email, GridSql, "Select * from Customers where Is_Deleted='N'" & Filter & " Order by Customer_Type,CompanyName", "..\Reports\Customers\crptCustomerList_Types.rpt", "Customers List By Types", Criteria)
                End If
            Case "Top/Bottom Customers"
                Filter = DateRange("Sales_OrderDate", dtp_Customers_FromDate, dtp_Customers_ToDate, Criteria)
                Dim TopN As String = ""
                If Val(txt_Customers_NumberOfProducts.Text) > 0 Then TopN = " Top (" & Param(CInt(Val(txt_Customers_NumberOfProducts.Text))) & ")"
                Sql = "Select" & TopN & " Customer_AcNo,'' as [Sr.No],Customer_AcNo as [Account No],CompanyName as [Customer Name],Sum(TotalBillAmount) as [Total Sales] from View_rpt_CustomerSales where 1=1" & Filter & " Group by Customer_AcNo,CompanyName Order by Sum(TotalBillAmount)" & IIf(cmb_Customers_TopBottom.Text = "Bottom", "", " desc")
                ShowReportGrid(sender, cmb_Customers_Email, Sql, Sql, "..\Reports\Customers\crptCustomerHitParades.rpt", "Top/Bottom Customers", cmb_Customers_TopBottom.Text & Criteria)
            Case "Customer Statements"
                ' Each sale to the customer (debit: the bill; credit: what was paid at the till, the later account
                ' payments on it left out) and each account payment (credit).
                Filter = CustomerFilter("Customer_AcNo", Criteria) & DateRange("TransDate", dtp_Customers_FromDate, dtp_Customers_ToDate, Criteria)
                Sql = "Select Customer_AcNo,'' as [Sr.No],Customer_AcNo as [Account No],CompanyName as [Customer Name],TransDate as [Date],TransType as [Type],Reference,Debit,Credit from (" & _
                    "Select m.Cust_Id as Customer_AcNo,c.CompanyName,m.Sales_OrderDate as TransDate,isNull(m.Sales_Type,'Sales') as TransType,m.Sales_OrderID as Reference,m.TotalBillAmount as Debit,isNull(m.ActuallyPaidExcludingCredit,0)-isNull((Select Sum(Payment_Amount) from Sales_Payment_Details where Sales_Ref=m.Sales_OrderID),0) as Credit from Sales_Mst m inner join Customers c on c.Customer_AcNo=m.Cust_Id" & _
                    " union all Select p.Customer_AccNo,c.CompanyName,p.Payment_Date,p.PaymentType,p.Payment_Id,0,p.Payment_Amount from Sales_Payment_Master p inner join Customers c on c.Customer_AcNo=p.Customer_AccNo) s where 1=1" & Filter & " Order by CompanyName,TransDate"
                Rpt = "crptCustomerStatement"
            Case "Customer Yearly Sales Summary"
                Criteria = cmb_Customers_TurnOver_Year.Text
                Sql = "Select Customer_AcNo,'' as [Sr.No],Customer_AcNo as [Account No],CompanyName as [Customer Name],month(Sales_OrderDate) as [Month],Count(*) as [Invoices],Sum(TotalBillAmount) as [Total Sales] from View_rpt_CustomerSales where year(Sales_OrderDate)=" & Param(CInt(Val(cmb_Customers_TurnOver_Year.Text))) & CustomerFilter("Customer_AcNo", Criteria) & " Group by Customer_AcNo,CompanyName,month(Sales_OrderDate) Order by CompanyName,month(Sales_OrderDate)"
                Rpt = "CrptCustomerYearlySummary"
            Case "Customer Outstanding Invoices", "Customer Outstanding Invoices with Products"
                ' The invoices the customer payments screen offers for payment; the dates only where the setting
                ' enables them.
                Filter = CustomerFilter("h.Cust_ID", Criteria)
                If dtp_Customers_FromDate.Enabled Then Filter = Filter & DateRange("h.Sales_OrderDate", dtp_Customers_FromDate, dtp_Customers_ToDate, Criteria)
                If CmbTranType.Visible And CmbTranType.Text <> "" Then Filter = Filter & " and h.Type=" & Param(CmbTranType.Text)
                Dim Products As Boolean = lst_Customers_Menu.SelectedItem = "Customer Outstanding Invoices with Products"
                Sql = "Select h.Sales_OrderID,'' as [Sr.No],h.Cust_ID as [Account No],c.CompanyName as [Customer Name],h.Sales_OrderID as [Invoice No],h.Sales_OrderDate as [Date],h.TotalBillAmount as [Amount],h.ActuallyPaidExcludingCredit as [Paid],h.TotalBillAmount-h.ActuallyPaidExcludingCredit as [Balance]" & _
                    IIf(Products, ",d.ProductDescription as [Product],d.Qty as [Quantity],d.Selling_Price as [Line Total]", "") & " from View_Customer_Sales_History h inner join Customers c on c.Customer_AcNo=h.Cust_ID" & _
                    IIf(Products, " inner join Sales_Dtl d on d.Sales_OrderID=h.Sales_OrderID", "") & " where h.TotalBillAmount-h.ActuallyPaidExcludingCredit<>0" & Filter & " Order by c.CompanyName,h.Sales_OrderDate"
                Rpt = IIf(Products, "crpt_OutstandingInvoices_withDetails", "crpt_OutstandingInvoices")
            Case "Customer Type Products List"
                Sql = "Select t.Customer_TypeID,'' as [Sr.No],t.Customer_Type as [Customer Type],l.CentralProductCode as [Product Code],p.Product_Description as [Description],l.Number_Of_Items as [Number Of Items],l.Discount_Percentage as [Discount %] from CustomerType_Product_Qty_PriceList l inner join Customer_Types t on t.Customer_TypeID=l.CustomerType left join Product_Master p on p.Central_Product_Code=l.CentralProductCode where isNull(t.Is_Deleted,'N')='N' Order by t.Customer_Type,p.Product_Description"
                Rpt = "crptCustomerTypeProductsList"
            Case "Customer Delivery Summary", "Customer Weekly Magazine Summary"
                Filter = CustomerFilter("d.CustomerAccNo", Criteria) & DateRange("m.DeliveryDateTime", dtp_Customers_FromDate, dtp_Customers_ToDate, Criteria)
                If lst_Customers_Menu.SelectedItem = "Customer Delivery Summary" Then
                    Sql = MagazineDeliveries("d.CustomerAccNo,'' as [Sr.No],d.CustomerAccNo as [Account No],c.CompanyName as [Customer Name],p.Product_Description as [Magazine],Count(*) as [Deliveries],Sum(d.MagazinePrice) as [Amount]", Filter, "c.CompanyName,d.CustomerAccNo,p.Product_Description")
                    Rpt = "crptCustomerDeliverySummary"
                Else
                    Sql = MagazineDeliveries("d.CustomerAccNo,'' as [Sr.No],d.CustomerAccNo as [Account No],c.CompanyName as [Customer Name],year(m.DeliveryDateTime) as [Year],datepart(week,m.DeliveryDateTime) as [Week],p.Product_Description as [Magazine],Count(*) as [Deliveries],Sum(d.MagazinePrice) as [Amount]", Filter, "c.CompanyName,d.CustomerAccNo,year(m.DeliveryDateTime),datepart(week,m.DeliveryDateTime),p.Product_Description")
                    Rpt = "crptCustomerWeeklySummary"
                End If
        End Select
        If Rpt <> "" Then ShowReportGrid(sender, cmb_Customers_Email, Sql, Sql, "..\Reports\Customers\" & Rpt & ".rpt", lst_Customers_Menu.SelectedItem, Criteria)
    End Sub

    ''' <summary>
    ''' The purchase order filters (grp_Suppliers_PurchaseOrders) on the column names the supplier queries give their
    ''' rows: Supplier_Name, CentralProductCode, Supp_Prod_Code, Product_Description, PurchaseRef (the purchase order
    ''' code) and TransDate. A locked filter is empty.
    ''' </summary>
    Private Function SupplierFilter(ByRef Criteria As String) As String
        Dim Filter As String = ""
        If cmb_Suppliers_SupplierName.Text <> "" Then
            Filter = " and Supplier_Name=" & Param(cmb_Suppliers_SupplierName.Text)
            Criteria = Criteria & " " & cmb_Suppliers_SupplierName.Text
        End If
        If txt_Suppliers_ProductCode.Text <> "" Then Filter = Filter & " and CentralProductCode=" & Param(txt_Suppliers_ProductCode.Text)
        If txt_Suppliers_SupplierProductCode.Text <> "" Then Filter = Filter & " and Supp_Prod_Code=" & Param(txt_Suppliers_SupplierProductCode.Text)
        If txt_Suppliers_Description.Text <> "" Then Filter = Filter & " and Product_Description like " & Param("%" & txt_Suppliers_Description.Text & "%")
        If txt_Suppliers_PurchaseOrderRef.Text <> "" Then Filter = Filter & " and PurchaseRef=" & Param(txt_Suppliers_PurchaseOrderRef.Text)
        If txt_Suppliers_GoodsReceiptRef.Text <> "" Then Filter = Filter & " and PurchaseRef in (Select Pur_order_Code from Grn_Mst where Grn_No=" & Param(txt_Suppliers_GoodsReceiptRef.Text) & ")"
        Return Filter & DateRange("TransDate", dtp_Suppliers_FromDate, dtp_Suppliers_ToDate, Criteria)
    End Function

    ''' <summary>The lines of the purchase invoices and credits (frmPurchase_InvEntry), a credit's amounts negative.</summary>
    Private Const PurchaseInvoiceLines As String = "(Select s.Supplier_Name,i.Internal_PurchaseRef as PurchaseRef,i.InvoicedDate as TransDate,i.Supp_InvoiceRef,i.PurchaseType,d.CentralProductCode,d.SUPP_PROD_CODE as Supp_Prod_Code,d.Product_Description,d.Vat_Percentage," & _
        "case when i.PurchaseType='Credit' then -1 else 1 end*d.QTY_IN_UOP as Qty,case when i.PurchaseType='Credit' then -1 else 1 end*d.TOTAL_COST as Nett,case when i.PurchaseType='Credit' then -1 else 1 end*d.Total_Cost_IncVAT as Gross " & _
        "from Purchase_Inv_Entry_Master i inner join Purchase_Inv_Entry_Detail d on d.Pur_Inv_MasterID=i.PurchaseRefID left join Supplier_Details s on s.Supplier_Code=i.Supplier_Code) l"

    Private Sub cmd_Print_Suppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Print_Suppliers.Click, cmd_Suppliers_Email.Click
        Dim Criteria As String = "", Sql As String = "", Rpt As String = ""
        ReportValues.Clear()
        Select Case lst_Suppliers_Menu.SelectedItem
            Case "Suppliers List"
                ShowReportGrid(sender, cmb_Suppliers_Email, "Select Supplier_Code,'' as [Sr.No],Supplier_Code as [Code],Supplier_Name as [Name],AddressLine1 as [Address],Town,PostCode as [Post Code],PhoneNumber1 as [Telephone],ContactPerson as [Contact] from Supplier_Details where Is_Deleted='N' Order by Supplier_Name", _
                    "Select * from Supplier_Details where Is_Deleted='N' Order by Supplier_Name", "..\Reports\Suppliers\crptSuppliersList.rpt", "Suppliers List", "")
            Case "Suppliers Products List"
                ShowReportGrid(sender, cmb_Suppliers_Email, "Select Supplier_Code,'' as [Sr.No],Supplier_Name as [Supplier],CentralProductCode as [Product Code],Supplier_Product_Code as [Supplier Product Code],Product_Description as [Description] from View_rpt_SupplierProducts Order by Supplier_Name,Product_Description", _
                    "Select * from View_rpt_SupplierProducts Order by Supplier_Name,Product_Description", "..\Reports\Suppliers\crptSuppliersProductsList.rpt", "Suppliers Products List", "")
            Case "Inventory Based Purchase Orders"
                Sql = "Select Pur_Order_Code,'' as [Sr.No],Pur_Order_Code as [Order Ref],TransDate as [Order Date],Supplier_Name as [Supplier],CentralProductCode as [Product Code],Supp_Prod_Code as [Supplier Product Code],Product_Description as [Description],QTY_IN_UOP as [Quantity],COST_PER_UOP as [Cost],TOTAL_COST as [Total] from (Select *,Pur_Order_Code as PurchaseRef,ORDER_DATE as TransDate from View_rptPurchaseOrders) o where 1=1" & SupplierFilter(Criteria) & " Order by TransDate,Pur_Order_Code"
                Rpt = "crptInventoryBasedPurchaseOrders"
            Case "Purchase Ledger Analysis"
                Sql = "Select Supp_InvoiceRef,'' as [Sr.No],Supplier_Name as [Supplier],Supp_InvoiceRef as [Invoice Ref],TransDate as [Date],PurchaseType as [Type],Sum(Nett) as [Nett],Sum(Gross-Nett) as [" & IIf(PriceType = "Wholesale", "Tax", "VAT") & "],Sum(Gross) as [Gross] from " & PurchaseInvoiceLines & " where 1=1" & SupplierFilter(Criteria) & " Group by Supplier_Name,Supp_InvoiceRef,TransDate,PurchaseType Order by Supplier_Name,TransDate"
                Rpt = "crptPurchaseLedgerAnalysis"
            Case "Purchased Items List"
                Sql = "Select CentralProductCode,'' as [Sr.No],CentralProductCode as [Product Code],Product_Description as [Description],Sum(Qty) as [Quantity],Sum(Nett) as [Nett],Sum(Gross) as [Gross] from " & PurchaseInvoiceLines & " where 1=1" & SupplierFilter(Criteria) & " Group by CentralProductCode,Product_Description Order by Product_Description"
                Rpt = "crptPurchasedItemsList"
            Case "VAT Summary", "Tax Summary"
                Sql = "Select Vat_Percentage,'' as [Sr.No],Vat_Percentage as [Rate],Sum(Nett) as [Nett],Sum(Gross-Nett) as [" & IIf(PriceType = "Wholesale", "Tax", "VAT") & "],Sum(Gross) as [Gross] from " & PurchaseInvoiceLines & " where 1=1" & SupplierFilter(Criteria) & " Group by Vat_Percentage Order by Vat_Percentage"
                Rpt = "crptPurchaseVATSummary"
            Case "Transaction Analysis"
                ' Invoices and credits (the supplier's gross) and payments to the supplier, by supplier and date.
                Sql = "Select Supplier_Name,'' as [Sr.No],Supplier_Name as [Supplier],TransDate as [Date],TransType as [Type],Reference,Amount from (" & _
                    "Select s.Supplier_Name,i.InvoicedDate as TransDate,i.PurchaseType as TransType,i.Supp_InvoiceRef as Reference,case when i.PurchaseType='Credit' then -i.Gross_Total else i.Gross_Total end as Amount from Purchase_Inv_Entry_Master i left join Supplier_Details s on s.Supplier_Code=i.Supplier_Code" & _
                    " union all Select s.Supplier_Name,p.Payment_Date,'Payment',p.PaymentRef,-p.Payment_Amount from Purchase_Payment_Master p left join Supplier_Details s on s.Supplier_Code=p.Supplier_Code) t where 1=1" & SupplierFilter(Criteria) & " Order by Supplier_Name,TransDate"
                Rpt = "crptTransactionAnalysis"
            Case "Outstanding Invoices Journal"
                ' What the supplier payments screen (frmPurchaseRemmitsorAdjustments) still offers for payment.
                Sql = "Select i.PurchaseRefID,'' as [Sr.No],s.Supplier_Name as [Supplier],i.Supp_InvoiceRef as [Invoice Ref],i.InvoicedDate as [Date],i.PurchaseType as [Type],case when i.PurchaseType='Credit' then -i.Gross_Total else i.Gross_Total end as [Gross],i.Paid_Amount as [Paid],case when i.PurchaseType='Credit' then -i.Gross_Total else i.Gross_Total end-i.Paid_Amount as [Balance] from Purchase_Inv_Entry_Master i left join Supplier_Details s on s.Supplier_Code=i.Supplier_Code where i.Gross_Total-case when i.PurchaseType='Credit' then -i.Paid_Amount else i.Paid_Amount end>0 Order by s.Supplier_Name,i.InvoicedDate"
                Rpt = "crptOutstandingInvoicesJournal"
        End Select
        If Rpt <> "" Then ShowReportGrid(sender, cmb_Suppliers_Email, Sql, Sql, "..\Reports\Suppliers\" & Rpt & ".rpt", lst_Suppliers_Menu.SelectedItem, Criteria)
    End Sub

    ''' <summary>The employee chosen, and the month / year chosen or else the dates.</summary>
    Private Function EmployeeFilter(ByVal Column As String, ByVal DateColumn As String, ByRef Criteria As String) As String
        Dim Filter As String = ""
        If cmb_Employees_EmployeeList.Text <> "" Then
            Filter = " and " & Column & "=" & Param(cmb_Employees_EmployeeList.Text)
            Criteria = Criteria & " " & cmb_Employees_EmployeeList.Text
        End If
        If cmb_Employees_Year.Text = "" Then Return Filter & DateRange(DateColumn, dtp_Employees_FromDate, dtp_Employees_ToDate, Criteria)
        Criteria = Criteria & " " & cmb_Employees_Month.Text & " " & cmb_Employees_Year.Text
        Filter = Filter & " and year(" & DateColumn & ")=" & Param(CInt(Val(cmb_Employees_Year.Text)))
        If cmb_Employees_Month.Items.IndexOf(cmb_Employees_Month.Text) >= 0 Then Filter = Filter & " and month(" & DateColumn & ")=" & Param(cmb_Employees_Month.Items.IndexOf(cmb_Employees_Month.Text) + 1)
        Return Filter
    End Function

    Private Sub cmd_Print_Employees_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Print_Employees.Click, cmd_Employees_Email.Click
        Dim Criteria As String = "", Sql As String = "", Rpt As String = ""
        ReportValues.Clear()
        ' Hours of a clock-in (till's Sign In / Sign Out); Pay is the rate the employee had when signing in.
        Const Hours As String = "datediff(minute,ClockedInDateTime,ClockedOutDateTime)/60.0"
        Select Case lst_Employees_Menu.SelectedItem
            Case "Employees List"
                ShowReportGrid(sender, cmb_Employees_Email, "Select Usr_Code,'' as [Sr.No],Usr_Code as [Code],Usr_Title as [Title],Usr_FName as [First Name],Usr_LName as [Last Name],Usr_PostCode as [Post Code],Usr_PhoneNo as [Telephone],AccessGroup as [Access Group] from User_Logins where Is_Deleted='N' Order by Usr_FName", _
                    "Select * from User_Logins where Is_Deleted='N' Order by Usr_FName", "..\Reports\Employees\crptEmployeesList.rpt", "Employees List", "")
            Case "Employees Commission Definition"
                ' The services each employee performs (frmServices_Employees_Linking) with each service's commission.
                Sql = "Select l.User_Id,'' as [Sr.No],l.User_Id as [Code],u.Usr_FName as [First Name],u.Usr_LName as [Last Name],l.Service_Code as [Service Code],s.ServiceName as [Service],s.CommissionPercentage as [Commission %] from Services_Users_Linking l inner join User_Logins u on u.Usr_Code=l.User_Id inner join Services_Master s on s.Service_Code=l.Service_Code where l.Linked=1 and u.Is_Deleted='N' Order by l.User_Id,s.ServiceName"
                Rpt = "crptEmployeesCommission"
            Case "Employees Working Hours"
                Sql = "Select ClockID,'' as [Sr.No],UserCode as [Code],ClockedInDateTime as [Signed In],ClockedOutDateTime as [Signed Out],round(" & Hours & ",2) as [Hours] from User_ClockIn_ClockOut where 1=1" & EmployeeFilter("UserCode", "ClockedInDateTime", Criteria) & " Order by UserCode,ClockedInDateTime"
                Rpt = "crptEmployeesWorkingHours"
            Case "Employees Payment Summary"
                Sql = "Select UserCode,'' as [Sr.No],UserCode as [Code],Count(*) as [Shifts],round(Sum(" & Hours & "),2) as [Hours],round(Sum(" & Hours & "*isNull(Pay,0)),2) as [Pay] from User_ClockIn_ClockOut where ClockedOut=1" & EmployeeFilter("UserCode", "ClockedInDateTime", Criteria) & " Group by UserCode Order by UserCode"
                Rpt = "crptEmployeesPaymentSummary"
            Case "Employees Sales Details"
                Sql = "Select Sales_OrderID,'' as [Sr.No],UserID as [Code],Sales_OrderDate as [Date],Sales_OrderID as [Sales No],ProductDescription as [Description],Qty as [Quantity],TotalLinePrice as [Sales] from View_rpt_ProductServicesSales where 1=1" & EmployeeFilter("UserID", "Sales_OrderDate", Criteria) & " Order by UserID,Sales_OrderDate"
                Rpt = "crptEmployeesSalesDetails"
            Case "Employees Deliveries"
                Dim Filter As String = EmployeeFilter("m.EmployeeLinkedTo", "m.DeliveryDateTime", Criteria)
                If cmb_Employees_Shift.Text <> "" And cmb_Employees_Shift.Text <> "All" Then Filter = Filter & " and m.Shift=" & Param(cmb_Employees_Shift.Text)
                Sql = MagazineDeliveries("m.EmployeeLinkedTo,'' as [Sr.No],m.EmployeeLinkedTo as [Code],m.DeliveryDateTime as [Date],m.Shift,m.RoadLinkedTo as [Round],Count(*) as [Deliveries],Sum(d.MagazinePrice) as [Amount]", Filter, "m.EmployeeLinkedTo,m.DeliveryDateTime,m.Shift,m.RoadLinkedTo")
                Rpt = "crptEmployeesDeliveries"
        End Select
        If Rpt <> "" Then ShowReportGrid(sender, cmb_Employees_Email, Sql, Sql, "..\Reports\Employees\" & Rpt & ".rpt", lst_Employees_Menu.SelectedItem, Criteria)
    End Sub

    Private Sub cmd_Print_Summary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Print_Summary.Click, cmd_Summary_Email.Click
        Dim Criteria As String = "", Filter As String
        ReportValues.Clear()
        Filter = DateRange("Sales_OrderDate", dtp_Summary_FromDate, dtp_Summary_ToDate, Criteria)
        Select Case lst_Summary_Menu.SelectedItem
            Case "Products Summary"
                If txt_Summary_Code.Text <> "" Then Filter = Filter & " and CentralProductCode=" & Param(txt_Summary_Code.Text)
                If txt_Summary_Name.Text <> "" Then Filter = Filter & " and Product_Name like " & Param("%" & txt_Summary_Name.Text & "%")
                If txt_Summary_Description.Text <> "" Then Filter = Filter & " and ProductDescription like " & Param("%" & txt_Summary_Description.Text & "%")
                If cmb_Summary_Category.Text <> "" Then Filter = Filter & " and Category_Name1=" & Param(cmb_Summary_Category.Text)
                If cmb_Summary_Brand.Text <> "" Then Filter = Filter & " and Category_Name2=" & Param(cmb_Summary_Brand.Text)
                ShowReportGrid(sender, cmb_Summary_Email, "Select CentralProductCode,'' as [Sr.No],CentralProductCode as [Code],ProductDescription as [Description],Sum(Qty) as Quantity,Sum(TotalLinePrice) as [Sales],Sum(CostPrice) as [Cost] from View_rpt_ProductServicesSales where IsProduct=1" & Filter & " Group by CentralProductCode,ProductDescription Order by ProductDescription", _
                    "Select CentralProductCode,ProductDescription,Category_Name1,Sum(Qty) as Qty,Sum(TotalLinePrice) as TotalLinePrice,Sum(CostPrice) as CostPrice from View_rpt_ProductServicesSales where IsProduct=1" & Filter & " Group by CentralProductCode,ProductDescription,Category_Name1 Order by Category_Name1,ProductDescription", _
                    "..\Reports\Summary\crptProductsSummary.rpt", "Products Summary", Criteria)
            Case "Yearly Sales Summary Comparision", "Monthly Sales Comparision in a Year"
                Dim Period As String = IIf(lst_Summary_Menu.SelectedItem = "Monthly Sales Comparision in a Year", "month(Sales_OrderDate)", "year(Sales_OrderDate)")
                Dim Sql As String = "Select " & Period & " as SalesPeriod,'' as [Sr.No]," & Period & " as [Period],Sum(TotalLinePrice) as [Sales],Sum(CostPrice) as [Cost] from View_rpt_ProductServicesSales where year(Sales_OrderDate)>=" & Param(CInt(Val(cmb_Summary_FromYear.Text))) & " and year(Sales_OrderDate)<=" & Param(CInt(Val(cmb_Summary_ToYear.Text))) & " Group by " & Period & " Order by " & Period
                ShowReportGrid(sender, cmb_Summary_Email, Sql, Sql, "..\Reports\Summary\crptSalesComparision.rpt", lst_Summary_Menu.SelectedItem, cmb_Summary_FromYear.Text & " - " & cmb_Summary_ToYear.Text)
            Case "VAT Summary", "Tax Summary", "Profit/Loss Summary"
                Dim Sql As String = "Select VatPercentage,'' as [Sr.No],VatPercentage as [Rate],Sum(TotalLinePrice) as [Sales],Sum(TotalLinePrice-TotalLinePrice/(1+(VatPercentage/100))) as [" & IIf(PriceType = "Wholesale", "Tax", "VAT") & "],Sum(CostPrice) as [Cost],Sum(TotalLinePrice/(1+(VatPercentage/100))-CostPrice) as [Profit] from View_rpt_ProductServicesSales where 1=1" & Filter & " Group by VatPercentage Order by VatPercentage"
                ShowReportGrid(sender, cmb_Summary_Email, Sql, Sql, "..\Reports\Summary\crptVATSummary.rpt", lst_Summary_Menu.SelectedItem, Criteria)
        End Select
    End Sub

    ''' <summary>
    ''' Fills Temp_SalesTurnOver with the sales of the chosen dates by day of the week (1 = Sunday)
    ''' and hour, for the Sales Turn Over By Day and Hour Of Week report.
    ''' </summary>
    Private Sub SalesTurnOverbyHourandWeek()
        Dim Criteria As String = ""
        ReportValues.Clear()
        ExcuteQry_SqlConn_Scalar("Delete from Temp_SalesTurnOver")
        Dim Sql As String = "Insert into Temp_SalesTurnOver(SalesWeekDay,SalesHour,Transactions,SalesAmount) Select datepart(weekday,Sales_OrderDate),datepart(hour,Sales_OrderDate),count(distinct Sales_OrderID),sum(TotalLinePrice/(1+(VatPercentage/100))) from View_rpt_ProductServicesSales where 1=1" & DateRange("Sales_OrderDate", dtp_Sales_FromDate, dtp_Sales_ToDate, Criteria) & " Group by datepart(weekday,Sales_OrderDate),datepart(hour,Sales_OrderDate)"
        ParamExecute(Sql, ReportValues.ToArray())
    End Sub

End Class
