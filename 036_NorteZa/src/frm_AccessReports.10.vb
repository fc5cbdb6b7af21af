Partial Public Class frm_AccessReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the report grid for one report. The sender's name decides whether the report is
    ''' e-mailed to the addresses in the area's e-mail box.
    ''' </summary>
    Private Sub ShowReportGrid(ByVal sender As Object, ByVal EmailBox As ComboBox, ByVal GridSql As String, ByVal ReportSql As String, ByVal ReportPath As String, ByVal ReportName As String, ByVal Criteria As String)
        Dim frmReport As New frm_AccessDisplayReportGrid
        frmReport.ShowTree = False
        frmReport.SqlString = GridSql
        frmReport.ReportSql = ReportSql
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
    End Sub

    Private Function DateRange(ByVal Column As String, ByVal FromDate As DateTimePicker, ByVal ToDate As DateTimePicker, ByRef Criteria As String) As String
        If FromDate.Checked Then
            DateRange = " and " & Column & ">='" & FormatDate(FromDate.Value) & "'"
            Criteria = Criteria & " From " & FromDate.Value.ToShortDateString()
        End If
        If ToDate.Checked Then
            DateRange = DateRange & " and " & Column & "<'" & FormatDate(DateAdd(DateInterval.Day, 1, ToDate.Value)) & "'"
            Criteria = Criteria & " To " & ToDate.Value.ToShortDateString()
        End If
    End Function

    Private Sub cmd_Print_Customers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Print_Customers.Click, cmd_Customers_Email.Click
        Dim Criteria As String = "", Filter As String = ""
        Select Case lst_Customers_Menu.SelectedItem
            Case "Customers List", "Customers List By Types"
                Filter = DateRange("CreatedDateTime", dtp_CustomersList_FromDate, dtp_CustomersList_ToDate, Criteria)
                Dim GridSql As String = "Select Customer_AcNo,'' as [Sr.No],Customer_AcNo as [Account No],CompanyName as [Customer Name],Customer_Address as [Address],Customer_Town as [Town],Customer_PostCode as [Post Code],Customer_Tel as [Telephone],Customer_Email as [Email],isNull((Select Customer_Type from Customer_Types where Customer_TypeID=Customers.Customer_Type),'') as [Customer Type] from Customers where Is_Deleted='N'" & Filter & " Order by CompanyName"
                If chk_customers_ExporttoCSV.Checked And chk_customers_ExporttoCSV.Visible Then
                    ExporttoCSV("Customers.csv", GridSql, True, False, "Sr.No", "")
                    Exit Sub
                End If
                If lst_Customers_Menu.SelectedItem = "Customers List" Then
                    ShowReportGrid(sender, cmb_Customers_Email, GridSql, "Select * from Customers where Is_Deleted='N'" & Filter & " Order by CompanyName", "..\Reports\Customers\crptCustomerList.rpt", "Customers List", Criteria)
                Else
                    ShowReportGrid(sender, cmb_Customers_Email, GridSql, "Select * from Customers where Is_Deleted='N'" & Filter & " Order by Customer_Type,CompanyName", "..\Reports\Customers\crptCustomerList_Types.rpt", "Customers List By Types", Criteria)
                End If
            Case "Top/Bottom Customers"
                Filter = DateRange("Sales_OrderDate", dtp_Customers_FromDate, dtp_Customers_ToDate, Criteria)
                Dim TopN As String = IIf(Val(txt_Customers_NumberOfProducts.Text) > 0, " Top " & Val(txt_Customers_NumberOfProducts.Text), "")
                Dim Sql As String = "Select" & TopN & " Customer_AcNo,'' as [Sr.No],Customer_AcNo as [Account No],CompanyName as [Customer Name],Sum(TotalBillAmount) as [Total Sales] from View_rpt_CustomerSales where 1=1" & Filter & " Group by Customer_AcNo,CompanyName Order by Sum(TotalBillAmount)" & IIf(cmb_Customers_TopBottom.Text = "Bottom", "", " desc")
                ShowReportGrid(sender, cmb_Customers_Email, Sql, Sql, "..\Reports\Customers\crptCustomerHitParades.rpt", "Top/Bottom Customers", cmb_Customers_TopBottom.Text & Criteria)
            Case Else
                MsgBox(lst_Customers_Menu.SelectedItem & " is not available", MsgBoxStyle.Information, AppTitle)
        End Select
    End Sub

    Private Sub cmd_Print_Suppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Print_Suppliers.Click, cmd_Suppliers_Email.Click
        Select Case lst_Suppliers_Menu.SelectedItem
            Case "Suppliers List"
                ShowReportGrid(sender, cmb_Suppliers_Email, "Select Supplier_Code,'' as [Sr.No],Supplier_Code as [Code],Supplier_Name as [Name],AddressLine1 as [Address],Town,PostCode as [Post Code],PhoneNumber1 as [Telephone],ContactPerson as [Contact] from Supplier_Details where Is_Deleted='N' Order by Supplier_Name", _
                    "Select * from Supplier_Details where Is_Deleted='N' Order by Supplier_Name", "..\Reports\Suppliers\crptSuppliersList.rpt", "Suppliers List", "")
            Case "Suppliers Products List"
                ShowReportGrid(sender, cmb_Suppliers_Email, "Select Supplier_Code,'' as [Sr.No],Supplier_Name as [Supplier],CentralProductCode as [Product Code],Supplier_Product_Code as [Supplier Product Code],Product_Description as [Description] from View_rpt_SupplierProducts Order by Supplier_Name,Product_Description", _
                    "Select * from View_rpt_SupplierProducts Order by Supplier_Name,Product_Description", "..\Reports\Suppliers\crptSuppliersProductsList.rpt", "Suppliers Products List", "")
            Case Else
                MsgBox(lst_Suppliers_Menu.SelectedItem & " is not available", MsgBoxStyle.Information, AppTitle)
        End Select
    End Sub

    Private Sub cmd_Print_Employees_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Print_Employees.Click, cmd_Employees_Email.Click
        Select Case lst_Employees_Menu.SelectedItem
            Case "Employees List"
                ShowReportGrid(sender, cmb_Employees_Email, "Select Usr_Code,'' as [Sr.No],Usr_Code as [Code],Usr_Title as [Title],Usr_FName as [First Name],Usr_LName as [Last Name],Usr_PostCode as [Post Code],Usr_PhoneNo as [Telephone],AccessGroup as [Access Group] from User_Logins where Is_Deleted='N' Order by Usr_FName", _
                    "Select * from User_Logins where Is_Deleted='N' Order by Usr_FName", "..\Reports\Employees\crptEmployeesList.rpt", "Employees List", "")
            Case Else
                MsgBox(lst_Employees_Menu.SelectedItem & " is not available", MsgBoxStyle.Information, AppTitle)
        End Select
    End Sub

    Private Sub cmd_Print_Summary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Print_Summary.Click, cmd_Summary_Email.Click
        Dim Criteria As String = "", Filter As String
        Filter = DateRange("Sales_OrderDate", dtp_Summary_FromDate, dtp_Summary_ToDate, Criteria)
        Select Case lst_Summary_Menu.SelectedItem
            Case "Products Summary"
                If txt_Summary_Code.Text <> "" Then Filter = Filter & " and CentralProductCode='" & FixQuotes(txt_Summary_Code.Text) & "'"
                If txt_Summary_Name.Text <> "" Then Filter = Filter & " and Product_Name like '%" & FixQuotes(txt_Summary_Name.Text) & "%'"
                If txt_Summary_Description.Text <> "" Then Filter = Filter & " and ProductDescription like '%" & FixQuotes(txt_Summary_Description.Text) & "%'"
                If cmb_Summary_Category.Text <> "" Then Filter = Filter & " and Category_Name1='" & FixQuotes(cmb_Summary_Category.Text) & "'"
                If cmb_Summary_Brand.Text <> "" Then Filter = Filter & " and Category_Name2='" & FixQuotes(cmb_Summary_Brand.Text) & "'"
                ShowReportGrid(sender, cmb_Summary_Email, "Select CentralProductCode,'' as [Sr.No],CentralProductCode as [Code],ProductDescription as [Description],Sum(Qty) as Quantity,Sum(TotalLinePrice) as [Sales],Sum(CostPrice) as [Cost] from View_rpt_ProductServicesSales where IsProduct=1" & Filter & " Group by CentralProductCode,ProductDescription Order by ProductDescription", _
                    "Select CentralProductCode,ProductDescription,Category_Name1,Sum(Qty) as Qty,Sum(TotalLinePrice) as TotalLinePrice,Sum(CostPrice) as CostPrice from View_rpt_ProductServicesSales where IsProduct=1" & Filter & " Group by CentralProductCode,ProductDescription,Category_Name1 Order by Category_Name1,ProductDescription", _
                    "..\Reports\Summary\crptProductsSummary.rpt", "Products Summary", Criteria)
            Case "Yearly Sales Summary Comparision", "Monthly Sales Comparision in a Year"
                Dim Period As String = IIf(lst_Summary_Menu.SelectedItem = "Monthly Sales Comparision in a Year", "month(Sales_OrderDate)", "year(Sales_OrderDate)")
                Dim Sql As String = "Select " & Period & " as SalesPeriod,'' as [Sr.No]," & Period & " as [Period],Sum(TotalLinePrice) as [Sales],Sum(CostPrice) as [Cost] from View_rpt_ProductServicesSales where year(Sales_OrderDate)>=" & Val(cmb_Summary_FromYear.Text) & " and year(Sales_OrderDate)<=" & Val(cmb_Summary_ToYear.Text) & " Group by " & Period & " Order by " & Period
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
        ExcuteQry_SqlConn_Scalar("Delete from Temp_SalesTurnOver")
        ExcuteQry_SqlConn_Scalar("Insert into Temp_SalesTurnOver(SalesWeekDay,SalesHour,Transactions,SalesAmount) Select datepart(weekday,Sales_OrderDate),datepart(hour,Sales_OrderDate),count(distinct Sales_OrderID),sum(TotalLinePrice/(1+(VatPercentage/100))) from View_rpt_ProductServicesSales where 1=1" & DateRange("Sales_OrderDate", dtp_Sales_FromDate, dtp_Sales_ToDate, Criteria) & " Group by datepart(weekday,Sales_OrderDate),datepart(hour,Sales_OrderDate)")
    End Sub

End Class
