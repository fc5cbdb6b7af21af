' Builds and shows the inventory reports for one form. A single click handler serves both the
' print button and the email button, and it branches on the text of the item selected in
' lst_Inventory_Menu. Most branches build two SQL strings from the filter controls and pass them
' to a frm_AccessDisplayReportGrid dialog along with a report file path. The first string,
' SqlString, has display aliases and a blank [Sr.No] column; the second, ReportSql, holds raw
' report columns. Some branches first fill work tables through stored procedures or inserts, and
' only then show the report that reads them, so those steps must keep their order. When the email
' button was the sender, the branch either hands the recipient text to the dialog or exports a PDF
' or CSV file itself and attaches it through sendemail.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CommediaServer.FTPUtil

Imports System.IO
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports ADODB
Partial Public Class frm_AccessReports
    Inherits System.Windows.Forms.Form

#Region "Inventory Reports"

    ''' <summary>
    ''' Both buttons run this handler. The Name of the clicked button decides between printing and
    ''' emailing. Each Case matches the exact text of lst_Inventory_Menu.SelectedItem, so renaming a
    ''' list entry without renaming its Case makes the click do nothing except create and dispose
    ''' the dialog.
    ''' </summary>
    Private Sub cmd_Print_Inventory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Print_Inventory.Click, cmd_Inventory_Email.Click
        Dim SqlString As String
        ' sWhereCondition collects " and ..." fragments that are appended after a base query
        ' ending in "where 1=1". sSearchCriteria collects a readable summary of the same filters,
        ' one filter per line joined with vbLf. Both start as Nothing, which VB's & operator
        ' treats as an empty string, so the first fragment can simply be appended.
        Dim sWhereCondition, sSearchCriteria As String
        Dim sReportSql As String
        Dim dt As DataTable
        ' Used only by the re-order branch, where it ties the rows produced by a stored procedure
        ' to the report that reads them back.
        Dim iID As Integer
        ' The cast assumes the sender is a Button, which holds for both controls in the Handles
        ' clause. Its Name is compared later to pick the email path.
        Dim sButtonClick As Button = CType(sender, Button)
        ' Using disposes the dialog at End Using on every exit, including the many Exit Sub
        ' returns inside the Try blocks and the branches that never show it.
        Using frmReport As New frm_AccessDisplayReportGrid
        ' Defaults to hidden; the history, supplier-wise and adjustment branches switch it back on
        ' before showing the dialog.
        frmReport.ShowTree = False
        Select Case lst_Inventory_Menu.SelectedItem
            Case "Locations List"
                ' Fixed queries with no filters. Only locations whose Is_Deleted is 'N' are
                ' listed, grouped by ExternalBranch and then by name.
                Try
                    frmReport.ReportLabel = "Locations List"
                    ' Location_code appears twice, once as the leading key column and once under
                    ' the display alias. An empty [Sr.No] column comes second. The other SqlString
                    ' queries in this handler repeat that leading shape.
                    frmReport.SqlString = "Select Location_code,'' as [Sr.No],Location_code as [Location Code],Description,ExternalBranch as [External Branch] from Locations_Master Where Is_Deleted='N'  Order by ExternalBranch,Location_Name"
                    frmReport.ReportSql = "Select * from Locations_Master Where Is_Deleted='N'  Order by ExternalBranch,Location_Name"
                    frmReport.ReportPath = "..\Reports\Inventory\crptLocations.rpt"
                    frmReport.ReportDisplay = "Locations List"
                    frmReport.ZoomPercentage = 55
                    frmReport.Paramater1 = ""
                    frmReport.ReportType = "DisplayReport"
                    ' The address check comes after all report properties are set. An empty combo
                    ' text therefore exits with the dialog configured but never shown.
                    If sButtonClick.Name = "cmd_Inventory_Email" Then
                        If cmb_Inventory_Email.Text = "" Then
                            MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                            Exit Sub
                        End If
                        ' Email settings are handed to the dialog before ShowDialog, so the dialog
                        ' has them while it is open. The addresses are passed exactly as typed in
                        ' the combo.
                        frmReport.EmailReport = lst_Inventory_Menu.SelectedItem
                        frmReport.EmailAddresses = cmb_Inventory_Email.Text
                    End If
                    ' ShowDialog blocks until the report window closes. An exception raised during
                    ' setup or inside the dialog ends up in the Catch below.
                    frmReport.ShowDialog()
                Catch ex As Exception
                    MsgBox("Error in Displaying Locations List " & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try
            ' Lists products whose Physical_Qty is strictly above Stock_Max_Level. For example, a
            ' quantity of 12 with a max of 10 is listed, but 10 with a max of 10 is not.
            Case "Stock Above Max Level"
                Try

                    frmReport.ReportLabel = "Stock Above Max. Level"
                    ' The column aliased "Stock Above Max Level" shows Stock_Max_Level itself, not
                    ' the excess. In the example of 12 against 10, it shows 10.
                    frmReport.SqlString = "Select Central_Product_Code as [Product Code],'' as [Sr.No],Central_Product_Code as [Product Code],Product_Description as [Description],Physical_Qty as [Physical Qty],BackOrder_Qty as [BackOrder Qty],Stock_Max_Level  as [Stock Above Max Level] from View_ProductListForStockAdjustment where  Physical_Qty>Stock_Max_Level  Order by Product_Description"
                    frmReport.ReportSql = "Select Central_Product_Code,Product_Description,Physical_Qty,BackOrder_Qty,Stock_Max_Level from View_ProductListForStockAdjustment where  Physical_Qty>Stock_Max_Level Order by Product_Description"
                    frmReport.ReportPath = "..\Reports\Inventory\crptStockListAboveMaxLevel.rpt"
                    frmReport.ReportDisplay = "Stock Above Max. Level"
                    frmReport.ZoomPercentage = 55
                    frmReport.Paramater1 = ""
                    frmReport.ReportType = "DisplayReport"
                    If sButtonClick.Name = "cmd_Inventory_Email" Then
                        If cmb_Inventory_Email.Text = "" Then
                            MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                            Exit Sub
                        End If
                        frmReport.EmailReport = lst_Inventory_Menu.SelectedItem
                        frmReport.EmailAddresses = cmb_Inventory_Email.Text
                    End If
                    frmReport.ShowDialog()
                Catch ex As Exception
                    MsgBox("Error in Displaying Stock Above Max Level " & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try
            ' Generates a suggested order for one supplier. The branch validates the inputs, maps
            ' the supplier name to its code, reserves a request id, and runs a procedure that
            ' writes rows under that id. It then renders the view filtered by the same id through
            ' DisplayReportwithSubReport instead of the dialog.
            Case "Re-order Products List"
                Try
                    ' A supplier, a non-zero order period and a non-zero sales period are all
                    ' required. Each failed check focuses the offending control and returns before
                    ' anything touches the database.
                    If getStringValue(cmb_Inventory_SuggestedOrder_Suppliers.Text, True) = "" Then
                        MsgBox("Please select the supplier", MsgBoxStyle.Information, AppTitle)
                        cmb_Inventory_SuggestedOrder_Suppliers.Focus()
                        Exit Sub
                    End If

                    If getDecimalValue(txtOrderFor.Text) = 0 Then
                        MsgBox("Please select the Order Days", MsgBoxStyle.Information, AppTitle)
                        txtOrderFor.Focus()
                        Exit Sub
                    End If
                    If getDecimalValue(txtSalesPeriod.Text) = 0 Then
                        MsgBox("Please select the Sales Days/weeks", MsgBoxStyle.Information, AppTitle)
                        txtSalesPeriod.Focus()
                        Exit Sub
                    End If


                    ' Looks up the supplier by name among rows that are not deleted. If no row
                    ' matches, the procedure is skipped and no report or message appears, because
                    ' everything below is inside the Rows.Count test.
                    dt = LoadDataTable("Select supplier_code from supplier_details where is_deleted='N' and supplier_name='" & FixQuotes(cmb_Inventory_SuggestedOrder_Suppliers.Text) & "'")
                    ' The id is fetched before the procedure runs. The same value is passed to the
                    ' procedure and used in the report filter, so both must use this one iID.
                    iID = GetMaxID("ReorderingRequestID")
                    If dt.Rows.Count > 0 Then


                        ' The call is built as plain text with arguments in this order: quoted
                        ' supplier code, order days, sales period, quoted user id, request id.
                        ' With code S01, 14 order days, 4 sales periods and id 37, the text
                        ' becomes GetOrderingStocks_Reporting 'S01',14,4,'<user>',37.
                        ExcuteQry_SqlConn_Scalar("GetOrderingStocks_Reporting '" & FixQuotes(getStringValue(dt.Rows(0)(0), True)) & "'," & getDecimalValue(txtOrderFor.Text) & "," & getDecimalValue(txtSalesPeriod.Text) & ",'" & gUserID & "'," & iID)
                        ' strPath stays Nothing on a print click. On an email click it becomes the
                        ' menu text with "/" removed (a slash cannot appear in a Windows file
                        ' name) followed by the text returned by
                        ' MODEMAIL.getstringvaluefordatetime.
                        Dim strPath As String
                        If sButtonClick.Name = "cmd_Inventory_Email" Then
                            If cmb_Inventory_Email.Text = "" Then
                                MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                                Exit Sub
                            End If
                            strPath = lst_Inventory_Menu.SelectedItem.ToString.Replace("/", "") & MODEMAIL.getstringvaluefordatetime
                        End If

                        ' The report reads the view rows for this request id only. PriceType is
                        ' selected twice as CreatedBy around the * columns. The BranchDetails
                        ' subreport is fed from Branch_Information. strPath is passed as the final
                        ' argument.
                        DisplayReportwithSubReport("Select '" & PriceType & "' as CreatedBy,*,'" & PriceType & "' as CreatedBy from View_reordering_Suggested where ReorderingRequestID=" & iID, "..\Reports\Inventory\crptReorder_suggested.rpt", "BranchDetails", "Select * from Branch_Information", "", "", "", 60, False, "", "", strPath)

                        ' An unassigned strPath is Nothing, which VB's <> operator treats as equal
                        ' to "", so a print click skips this block. The attachment path is rebuilt
                        ' here as StartupPath\Export\<strPath>.pdf, so it must stay in step with
                        ' the name passed to DisplayReportwithSubReport.
                        If strPath <> "" Then
                            Dim strAttachments As New ArrayList
                            strAttachments.Add(Application.StartupPath & "\Export\" & strPath & ".pdf")
                            Dim strval As String
                            ' The menu text is passed as both the second and the last argument.
                            ' Only an empty return string produces the success message; any other
                            ' return value shows nothing here.
                            strval = sendemail(cmb_Inventory_Email.Text, CStr(lst_Inventory_Menu.SelectedItem), "", strAttachments, "", "", CStr(lst_Inventory_Menu.SelectedItem))
                            If strval = "" Then
                                MsgBox("Email sent Successfully", MsgBoxStyle.Information, AppTitle)
                            End If
                        End If
                    End If

                    dt.Dispose()
                Catch ex As Exception
                    ' Unlike the other branches, this message leaves out ex.Message, so the user
                    ' sees only which report failed.
                    MsgBox("Error in Displaying Re-order Products List ", MsgBoxStyle.Information, AppTitle)
                End Try
            Case "Reorder Products List"
                Try
                    ' "where 1=1" lets every optional filter below start with " and " whether or
                    ' not an earlier filter was added.
                    SqlString = "Select distinct Central_Product_Code as [Product Code],'' as [Sr.No],Central_Product_Code as [Product Code],Product_Description as [Description],Physical_Qty as [Physical Qty],BackOrder_Qty as [BackOrder Qty],ReOrder_Level as [Min Level],Stock_Max_Level  as [Stock Above Max Level] from View_rpt_ReorderItems where  1=1 "
                    frmReport.ReportPath = "..\Reports\Inventory\crptReorderProductsList.rpt"

                    ' From here the branch applies the product filters shared with the back-order
                    ' and location branches. Each filled control adds one SQL fragment and one
                    ' summary line. With code A1 and category Food, sWhereCondition becomes " and
                    ' Central_Product_Code='A1' and Category_Name1 ='Food'". sSearchCriteria
                    ' becomes "Product Code=A1", a vbLf, then "Category=Food".
                    sSearchCriteria = ""

                    If txt_Inventory_ProductCode.Text <> "" Then
                        ' Product code is the first filter checked, so its summary line assigns
                        ' rather than appends.
                        sWhereCondition = sWhereCondition & " and Central_Product_Code='" & FixQuotes(txt_Inventory_ProductCode.Text) & "'"
                        sSearchCriteria = "Product Code=" & txt_Inventory_ProductCode.Text
                    End If
                    If txt_Inventory_ProductName.Text <> "" Then
                        ' The entered text is passed through FixQuotes and wrapped in % on both
                        ' sides, so it matches anywhere in the name. Any % or _ typed by the user
                        ' still acts as a LIKE wildcard.
                        sWhereCondition = sWhereCondition & " and Product_Name like '%" & FixQuotes(txt_Inventory_ProductName.Text) & "%'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Product Name like " & txt_Inventory_ProductName.Text
                        Else
                            sSearchCriteria = "Product Name like " & txt_Inventory_ProductName.Text
                        End If
                    End If
                    If txt_Inventory_ProductDecsription.Text <> "" Then
                        sWhereCondition = sWhereCondition & " and Product_Description like '%" & FixQuotes(txt_Inventory_ProductDecsription.Text) & "%'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Description like " & txt_Inventory_ProductDecsription.Text
                        Else
                            sSearchCriteria = "Description like " & txt_Inventory_ProductDecsription.Text
                        End If
                    End If

                    If cmb_Inventory_Category.Text() <> "" Then
                        sWhereCondition = sWhereCondition & " and Category_Name1 ='" & FixQuotes(cmb_Inventory_Category.Text) & "'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Category=" & cmb_Inventory_Category.Text
                        Else
                            sSearchCriteria = "Category=" & cmb_Inventory_Category.Text
                        End If
                    End If

                    If cmb_Inventory_Brand.Text() <> "" Then
                        sWhereCondition = sWhereCondition & " and Category_Name2='" & FixQuotes(cmb_Inventory_Brand.Text) & "'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Brand=" & cmb_Inventory_Brand.Text
                        Else
                            sSearchCriteria = "Brand=" & cmb_Inventory_Brand.Text
                        End If
                    End If

                    If cmb_Inventory_SupplierName.Text() <> "" Then
                        sWhereCondition = sWhereCondition & " and Supplier_Name='" & FixQuotes(cmb_Inventory_SupplierName.Text) & "'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Supplier=" & cmb_Inventory_SupplierName.Text
                        Else
                            sSearchCriteria = "Supplier=" & cmb_Inventory_SupplierName.Text
                        End If
                    End If
                    ' The "SearchCriteria:" prefix is added even when no filter was set, in which
                    ' case the text is just that prefix.
                    sSearchCriteria = "SearchCriteria:" & sSearchCriteria
                    ' The criteria text rides along as a constant column named AddressLine2, so
                    ' the report file can print it. Null quantities become 0, and BackOrder_Qty is
                    ' converted to int.
                    sReportSql = "Select distinct Central_Product_Code,Product_Description,isnull(Physical_Qty,0) as Physical_Qty,convert(int,isnull(BackOrder_Qty,0)) as BackOrder_Qty,isnull(ReOrder_Level,0) as ReOrder_Level,isnull(Stock_Max_Level,0) as Stock_Max_Level,'" & FixQuotes(sSearchCriteria) & "' as AddressLine2  from View_rpt_ReorderItems where  1=1 "

                    ' The same sWhereCondition is appended to both queries before ORDER BY, so the
                    ' grid and the report apply the same filters.
                    frmReport.SqlString = SqlString & sWhereCondition & " Order By  Product_Description"
                    sReportSql = sReportSql & sWhereCondition & " Order By  Product_Description"
                    frmReport.ReportSql = sReportSql
                    ' Line breaks become commas for the one-line label. In the example above the
                    ' label reads "Reorder Price List for SearchCriteria:Product
                    ' Code=A1,Category=Food".
                    frmReport.ReportLabel = "Reorder Price List for " & Replace(sSearchCriteria, vbLf, ",")
                    frmReport.ReportDisplay = "Reorder Products List"
                    frmReport.ZoomPercentage = 55
                    If sButtonClick.Name = "cmd_Inventory_Email" Then
                        If cmb_Inventory_Email.Text = "" Then
                            MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                            Exit Sub
                        End If
                        frmReport.EmailReport = lst_Inventory_Menu.SelectedItem
                        frmReport.EmailAddresses = cmb_Inventory_Email.Text
                    End If
                    frmReport.ReportType = "DisplayReport"
                    frmReport.ShowDialog()
                Catch ex As Exception
                    MsgBox("Error in Displaying Reorder Products List " & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try
            Case "BackOrder Products List"
                Try


                    ' Same filter controls as the reorder branch, applied to View_BackOrderList.
                    ' The grid query has no back-order condition of its own, while the report
                    ' query below adds isnull(Backorder_qty,0)>0.
                    SqlString = "Select distinct Central_Product_Code as [Product Code],'' as [Sr.No],Central_Product_Code as [Product Code],Product_Description as [Description],Physical_Qty as [Physical Qty],BackOrder_Qty as [BackOrder Qty],ReOrder_Level as [Min Level],Stock_Max_Level  as [Stock Above Max Level] from View_BackOrderList where  1=1 "
                    frmReport.ReportPath = "..\Reports\Inventory\crptBackOrder_ProductsList.rpt"

                    sSearchCriteria = ""

                    If txt_Inventory_ProductCode.Text <> "" Then
                        sWhereCondition = sWhereCondition & " and Central_Product_Code='" & FixQuotes(txt_Inventory_ProductCode.Text) & "'"
                        sSearchCriteria = "Product Code=" & txt_Inventory_ProductCode.Text
                    End If
                    If txt_Inventory_ProductName.Text <> "" Then
                        sWhereCondition = sWhereCondition & " and Product_Name like '%" & FixQuotes(txt_Inventory_ProductName.Text) & "%'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Product Name like " & txt_Inventory_ProductName.Text
                        Else
                            sSearchCriteria = "Product Name like " & txt_Inventory_ProductName.Text
                        End If
                    End If
                    If txt_Inventory_ProductDecsription.Text <> "" Then
                        sWhereCondition = sWhereCondition & " and Product_Description like '%" & FixQuotes(txt_Inventory_ProductDecsription.Text) & "%'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Description like " & txt_Inventory_ProductDecsription.Text
                        Else
                            sSearchCriteria = "Description like " & txt_Inventory_ProductDecsription.Text
                        End If
                    End If

                    If cmb_Inventory_Category.Text() <> "" Then
                        sWhereCondition = sWhereCondition & " and Category_Name1 ='" & FixQuotes(cmb_Inventory_Category.Text) & "'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Category=" & cmb_Inventory_Category.Text
                        Else
                            sSearchCriteria = "Category=" & cmb_Inventory_Category.Text
                        End If
                    End If

                    If cmb_Inventory_Brand.Text() <> "" Then
                        sWhereCondition = sWhereCondition & " and Category_Name2='" & FixQuotes(cmb_Inventory_Brand.Text) & "'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Brand=" & cmb_Inventory_Brand.Text
                        Else
                            sSearchCriteria = "Brand=" & cmb_Inventory_Brand.Text
                        End If
                    End If

                    If cmb_Inventory_SupplierName.Text() <> "" Then
                        sWhereCondition = sWhereCondition & " and Supplier_Name='" & FixQuotes(cmb_Inventory_SupplierName.Text) & "'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Supplier=" & cmb_Inventory_SupplierName.Text
                        Else
                            sSearchCriteria = "Supplier=" & cmb_Inventory_SupplierName.Text
                        End If
                    End If


                    frmReport.SqlString = SqlString & sWhereCondition & " Order By  Product_Description"
                    ' The string literal spans two source lines. The line break and the leading
                    ' spaces become part of the SQL text, which SQL Server treats as whitespace.
                    ' The criteria summary is carried in the column aliased Supplier_Code.
                    sReportSql = "Select  Central_Product_Code,Product_Description,MaxPrice,AvgPrice,MinPrice,Cost_Price,Physical_Qty,Vat_Percentage,Category_ID1,Category_ID2,Supplier_Name,Category_Name2 ,Category_Name1,Product_Name,
                                Unit_Name, Stock_Max_Level, ReOrder_Level, BackOrder_Qty, '" & FixQuotes(sSearchCriteria) & "' as  Supplier_Code  from View_BackOrderList where  isnull(Backorder_qty, 0)>0 "
                    ' The report is ordered by supplier first and then by description, unlike the
                    ' grid, which is ordered only by description.
                    frmReport.ReportSql = sReportSql & sWhereCondition & " Order By Supplier_Name, Product_Description"

                    ' Here the criteria text has no "SearchCriteria:" prefix, so with no filters
                    ' the label ends after "for ".
                    frmReport.ReportLabel = "Back Order Products List for " & Replace(sSearchCriteria, vbLf, ",")


                    frmReport.ReportDisplay = "BackOrder Products List"
                    frmReport.ZoomPercentage = 55
                    If sButtonClick.Name = "cmd_Inventory_Email" Then
                        If cmb_Inventory_Email.Text = "" Then
                            MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                            Exit Sub
                        End If
                        frmReport.EmailReport = lst_Inventory_Menu.SelectedItem
                        frmReport.EmailAddresses = cmb_Inventory_Email.Text
                    End If
                    frmReport.ReportType = "DisplayReport"
                    frmReport.ShowDialog()
                Catch ex As Exception
                    MsgBox("Error in Displaying BackOrder Products List " & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try


            ' Works in three steps. First it collects the products that have stock transactions
            ' matching the filters. Then it runs GetProductStockHistory once per product. Finally
            ' it shows View_Rpt_ProductStockValutionWithDetail with the same filters, so the
            ' procedure calls come before the dialog.
            Case "Product Stock Levels by date"
                Try
                    SqlString = ""
                    Dim dttable As System.Data.DataTable
                    Dim sSearchDates As String
                    Dim strsql As String
                    strsql = ""

                    ' Inner joins mean a product is collected only if it has rows in
                    ' Product_Categories_Level1, Unit_Of_Measure, Product_Supplier_BarCodes,
                    ' Product_Qty_PriceList and Supplier_Details. The level 2–4 categories and
                    ' subcategories are left joins and may be missing. Transactions with a
                    ' non-zero ExStock are excluded.
                    strsql = strsql & " Select Distinct B.Central_Product_Code From "
                    strsql = strsql & " stock_Transactions A Join Product_Master B On A.CentralProductCode=B.Central_Product_Code"
                    strsql = strsql & " Join Product_Categories_Level1 C on B.Category_ID1=c.Category_ID1 Left Join Product_Categories_Level2 D on B.Category_ID2=D.Category_Id2"
                    strsql = strsql & " Left Join Product_Categories_Level3 E on B.Category_ID3=E.Category_Id3 Left Join Product_Categories_Level4 F On B.Category_ID4=F.Category_Id4"
                    strsql = strsql & " Left Join SubCategories G on B.SubCategoryID=g.Category_ID1 join Unit_Of_Measure H on B.UnitOfSale=H.Unit_Id"
                    strsql = strsql & " Join Product_Supplier_BarCodes I On B.Central_Product_Code=I.CentralProductCode Join Product_Qty_PriceList J On B.Central_Product_Code=J.CentralProductCode"
                    strsql = strsql & " Join Supplier_Details K on I.Supplier_Code=K.Supplier_Code Where ISNULL(A.ExStock,0)=0 "

                    SqlString = "SELECT DISTINCT PLU,Product_Name,Product_Description,Physical_Qty,Opening,StockUpload,Sales,Refund,StockAdjQty,GrnQty,StockMovQty,ExtStockMovQty,Category_ID1,Category_ID2,Category_ID3,Category_ID4,SubCategoryID,Category_Name1,Category_Name2,Category_Name3,Category_Name4,SubCategoryName,Supplier_Product_Code,Cost_Price,Unit_Name,TransactionDate FROM View_Rpt_ProductStockValutionWithDetail where 1=1"
                    sReportSql = "Select * from View_Rpt_ProductStockValutionWithDetail where 1=1 "

                    ' With the Today box ticked, the only date filter is a zero-day datediff from
                    ' today's date. Otherwise each ticked picker adds its own bound, and
                    ' sSearchDates records the range as text for the label.
                    If chk_Inventory_StockMovement_Today.Checked = True Then
                        sWhereCondition = " and datediff(d,'" & FormatDate(Today.Date) & "',TransactionDate)=0"
                    End If
                    If chk_Inventory_StockMovement_Today.Checked = False Then
                        If dtp_Inventory_StockMovement_FromDate.Checked = True Then
                            sWhereCondition = sWhereCondition & " and TransactionDate>='" & FormatDate(dtp_Inventory_StockMovement_FromDate.Value) & "'"
                            sSearchDates = "Sales Adjustment From " & dtp_Inventory_StockMovement_FromDate.Value
                        End If

                        If dtp_Inventory_StockMovement_ToDate.Checked = True Then
                            ' The To bound is moved forward by one day so that transactions later
                            ' on the chosen day still pass. For example, a To date of the 10th
                            ' produces TransactionDate<= the 11th, as formatted by FormatDate.
                            sWhereCondition = sWhereCondition & " and TransactionDate<='" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Inventory_StockMovement_ToDate.Value)) & "'"
                            If Len(sSearchDates) > 0 Then
                                sSearchDates = sSearchDates & " to " & dtp_Inventory_StockMovement_ToDate.Value
                            Else
                                sSearchDates = "Sales Adjustment to " & dtp_Inventory_StockMovement_ToDate.Value
                            End If

                        End If
                    End If

                    If txt_Inventory_StockMovement_ProductCode.Text <> "" Then
                        ' The condition is written against the view's PLU column. Below, the same
                        ' fragment is reused against strsql, where the column is
                        ' Central_Product_Code.
                        sWhereCondition = sWhereCondition & " and PLU='" & FixQuotes(txt_Inventory_StockMovement_ProductCode.Text) & "' "
                    End If

                    ' Replace renames PLU inside the shared where text so one fragment serves both
                    ' queries. VB's Replace compares case-sensitively by default, so only the
                    ' upper-case "PLU" is swapped.
                    dttable = LoadDataTable(strsql & Replace(sWhereCondition, "PLU", "Central_Product_Code"))
                    If dttable.Rows.Count >= 0 Then
                        For i As Integer = 0 To dttable.Rows.Count - 1
                            ' Each product gets its own procedure call with the user id, the
                            ' product code, the From value and To plus one day. Both picker values
                            ' are passed whatever their Checked state or the Today box, since an
                            ' unchecked DateTimePicker still holds a Value.
                            ExcuteQry_SqlConn_Scalar("Exec GetProductStockHistory '" & gUserID & "', '" & FixQuotes(getStringValue(dttable.Rows(i)("Central_Product_Code"), True)) & "','" & FormatDate(dtp_Inventory_StockMovement_FromDate.Value) & "','" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Inventory_StockMovement_ToDate.Value)) & "'")
                        Next
                    End If

                    frmReport.ReportSql = sReportSql & sWhereCondition & " Order by TransactionDate desc"
                    frmReport.SqlString = SqlString & sWhereCondition & " Order by TransactionDate desc"
                    frmReport.ReportPath = "..\Reports\Inventory\Crpt_StockHistoryProduct.rpt"
                    frmReport.ReportLabel = "Product Transactions for " & sSearchDates
                    frmReport.ReportDisplay = "Product Transactions History"
                    frmReport.ZoomPercentage = 55
                    frmReport.Paramater1 = sSearchDates
                    ' A Nothing or empty date text, as when Today is ticked, is replaced by a
                    ' single space, so Paramater1 is never empty.
                    If sSearchDates = "" Then
                        frmReport.Paramater1 = " "
                    End If
                    frmReport.ShowTree = True
                    If sButtonClick.Name = "cmd_Inventory_Email" Then
                        If cmb_Inventory_Email.Text = "" Then
                            MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                            Exit Sub
                        End If
                        frmReport.EmailReport = lst_Inventory_Menu.SelectedItem
                        frmReport.EmailAddresses = cmb_Inventory_Email.Text
                    End If
                    frmReport.ReportType = "DisplayReport"
                    frmReport.ShowDialog()
                Catch ex As Exception
                    MsgBox("Error in Displaying Stock History" & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try
            ' No filters: every row of View_rpt_ReorderItems is shown, grouped by supplier.
            Case "Reorder Products List Supplier Wise"
                Try
                    frmReport.ReportLabel = "Reorder Products List Supplier Wise"
                    frmReport.SqlString = "Select Central_Product_Code as [Product Code],'' as [Sr.No],Central_Product_Code as [Product Code],Product_Description as [Description],Physical_Qty as [Physical Qty],BackOrder_Qty as [BackOrder Qty],Stock_Max_Level  as [Stock Above Max Level],Supplier_Name from View_rpt_ReorderItems Order by Supplier_Name,Product_Description"
                    frmReport.ReportSql = "Select * from View_rpt_ReorderItems Order by Supplier_Name,Product_Description "
                    frmReport.ReportPath = "..\Reports\Inventory\crptReorderProductsList_SupplierWise.rpt"
                    frmReport.ReportDisplay = "Reorder Products List Supplier Wise"
                    frmReport.ZoomPercentage = 55
                    frmReport.ShowTree = True
                    frmReport.Paramater1 = ""
                    frmReport.ReportType = "DisplayReport"
                    If sButtonClick.Name = "cmd_Inventory_Email" Then
                        If cmb_Inventory_Email.Text = "" Then
                            MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                            Exit Sub
                        End If
                        frmReport.EmailReport = lst_Inventory_Menu.SelectedItem
                        frmReport.EmailAddresses = cmb_Inventory_Email.Text
                    End If
                    frmReport.ShowDialog()
                Catch ex As Exception
                    MsgBox("Error in Displaying Reorder Products List Supplier Wise " & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try
            Case "Stock Adjustment Summary By Reasons"
                Try
                    ' Stops only when both pickers are unchecked. With just one ticked, both
                    ' Values are still used in the range below.
                    If dtp_Inventory_StockMovement_FromDate.Checked = False And dtp_Inventory_StockMovement_ToDate.Checked = False Then
                        MsgBox("Please select the Adjusted Dates", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.ReportLabel = "Stock Adjustment Summary By Reasons"
                    frmReport.SqlString = "Select CentralProductCode as [Product Code],'' as [Sr.No],CentralProductCode as [Product Code],Product_Description as [Description],Quantity as [Qty],CostPrice as [Cost price],PickedLocation  as Location from View_StockAdjustmentByReasons where TransactionDate>='" & FormatDate(dtp_Inventory_StockMovement_FromDate.Value) & "' and TransactionDate<='" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Inventory_StockMovement_ToDate.Value)) & "'" & sWhereCondition & " Order by TransactionDate,Product_Description"

                    If txt_Inventory_StockMovement_ProductCode.Text <> "" Then
                        sWhereCondition = sWhereCondition & " and (CentralProductCode='" & FixQuotes(txt_Inventory_StockMovement_ProductCode.Text) & "')"
                    End If
                    sSearchCriteria = ""
                    ' The date range text is built from the pickers' DateTime values, so its
                    ' format follows the current culture. It reaches the report as the constant
                    ' TransactionBy column.
                    sSearchCriteria = "Stock Adjsuted From  " & dtp_Inventory_StockMovement_FromDate.Value & " to " & dtp_Inventory_StockMovement_ToDate.Value
                    ' The range runs from the From value to To plus one day, so adjustments made
                    ' during the To day are included.
                    frmReport.ReportSql = "Select ConversionID,TransactionType,UserName,'" & FixQuotes(sSearchCriteria) & "' as TransactionBy,CostPrice,Quantity,PickedLocation,TransactionDate,Product_Description,CentralProductCode,ReasonforAdjustment  from View_StockAdjustmentByReasons where TransactionDate>='" & FormatDate(dtp_Inventory_StockMovement_FromDate.Value) & "' and TransactionDate<='" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Inventory_StockMovement_ToDate.Value)) & "'" & sWhereCondition & " Order by TransactionDate,Product_Description "
                    frmReport.ReportPath = "..\Reports\Inventory\crptStockAdjsutmentSummary.rpt"
                    frmReport.ZoomPercentage = 55
                    frmReport.ShowTree = True
                    If sButtonClick.Name = "cmd_Inventory_Email" Then
                        If cmb_Inventory_Email.Text = "" Then
                            MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                            Exit Sub
                        End If
                        frmReport.EmailReport = lst_Inventory_Menu.SelectedItem
                        frmReport.EmailAddresses = cmb_Inventory_Email.Text
                    End If
                    frmReport.ReportType = "DisplayReport"
                    frmReport.ShowDialog()
                Catch ex As Exception
                    MsgBox("Error in Displaying Stock Adjustment Summary By Reasons " & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try
            ' Needs Today or at least one date. The product code matches movements where the code
            ' is either the source CentralProductCode or the target ToCentralProductCode. The
            ' refund checkbox narrows the rows to Reference 'REFUND ITEM FAULTY'.
            Case "Stock History"
                Try
                    SqlString = "Select CentralProductCode,'' as [Sr.No],TransactionDate AS [Transaction Date],TransactionType as [Transaction Type],CentralProductCode as [Product Code],Product_Description as [Description] from View_rpt_StockTransactions where 1=1 "
                    sReportSql = "Select * from View_rpt_StockTransactions where 1=1 "

                    If chk_Inventory_StockMovement_Today.Checked = False And dtp_Inventory_StockMovement_FromDate.Checked = False And dtp_Inventory_StockMovement_ToDate.Checked = False Then
                        MsgBox("Please select your search criteria", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If

                    If chk_Inventory_StockMovement_Today.Checked = True Then
                        sWhereCondition = " and datediff(d,'" & FormatDate(Today.Date) & "',TransactionDate)=0"
                    End If
                    If chk_Inventory_StockMovement_Today.Checked = False Then
                        If dtp_Inventory_StockMovement_FromDate.Checked = True Then
                            sWhereCondition = sWhereCondition & " and TransactionDate>='" & FormatDate(dtp_Inventory_StockMovement_FromDate.Value) & "'"
                            sSearchCriteria = "Sales Adjustment From " & dtp_Inventory_StockMovement_FromDate.Value
                        End If

                        If dtp_Inventory_StockMovement_ToDate.Checked = True Then
                            sWhereCondition = sWhereCondition & " and TransactionDate<='" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Inventory_StockMovement_ToDate.Value)) & "'"
                            If Len(sSearchCriteria) > 0 Then
                                sSearchCriteria = sSearchCriteria & " to " & dtp_Inventory_StockMovement_ToDate.Value
                            Else
                                sSearchCriteria = "Sales Adjustment to " & dtp_Inventory_StockMovement_ToDate.Value
                            End If

                        End If
                    End If
                    If txt_Inventory_StockMovement_ProductCode.Text <> "" Then
                        sWhereCondition = sWhereCondition & " and (CentralProductCode='" & FixQuotes(txt_Inventory_StockMovement_ProductCode.Text) & "' or ToCentralProductCode='" & FixQuotes(txt_Inventory_StockMovement_ProductCode.Text) & "')"
                    End If
                    If cmb_Inventory_StockMovement_TransactionType.Text <> "" Then
                        sWhereCondition = sWhereCondition & " and TransactionType='" & FixQuotes(cmb_Inventory_StockMovement_TransactionType.Text) & "'"
                    End If
                    If chkRefundFaultyList.Checked = True Then
                        sWhereCondition = sWhereCondition & " and Reference='REFUND ITEM FAULTY'"
                    End If


                    ' Replace swaps every "*" in the text, and at this point the base query holds
                    ' exactly one. Doing this before sWhereCondition is appended keeps any "*"
                    ' typed into a filter untouched. The criteria appears twice as TransactionBy,
                    ' around the view's own columns.
                    sReportSql = Replace(sReportSql, "*", "'" & FixQuotes(sSearchCriteria) & "' as TransactionBy,*,'" & FixQuotes(sSearchCriteria) & "' as TransactionBy")

                    frmReport.ReportSql = sReportSql & sWhereCondition & " Order by TransactionDate desc"
                    frmReport.SqlString = SqlString & sWhereCondition & " Order by TransactionDate desc"
                    frmReport.ReportPath = "..\Reports\Inventory\crptStockHistory.rpt"
                    ' In Today mode sSearchCriteria is never assigned, so the label ends after
                    ' "for ".
                    frmReport.ReportLabel = "Stock History for " & sSearchCriteria
                    frmReport.ReportDisplay = "Stock History"
                    frmReport.ZoomPercentage = 55
                    frmReport.ShowTree = True
                    frmReport.ReportType = "DisplayReport"
                    If sButtonClick.Name = "cmd_Inventory_Email" Then
                        If cmb_Inventory_Email.Text = "" Then
                            MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                            Exit Sub
                        End If
                        frmReport.EmailReport = lst_Inventory_Menu.SelectedItem
                        frmReport.EmailAddresses = cmb_Inventory_Email.Text
                    End If
                    frmReport.ShowDialog()
                Catch ex As Exception
                    MsgBox("Error in Displaying Stock History" & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try
            Case "Product Stock History"
                ' Same date and product logic as the stock-level branch, but with no check that a
                ' date or Today was chosen. With none of them set, there is no date filter at all.
                Try
                    Dim sSearchDates As String
                    SqlString = "Select Central_Product_Code,'' as [Sr.No],TransactionDate AS [Transaction Date],TransactionType as [Transaction Type],Central_Product_Code as [Product Code],Product_Description as [Description] from View_rpt_ProductTransactions where 1=1 "
                    If chk_Inventory_StockMovement_Today.Checked = True Then
                        sWhereCondition = " and datediff(d,'" & FormatDate(Today.Date) & "',TransactionDate)=0"
                    End If
                    If chk_Inventory_StockMovement_Today.Checked = False Then
                        If dtp_Inventory_StockMovement_FromDate.Checked = True Then
                            sWhereCondition = sWhereCondition & " and TransactionDate>='" & FormatDate(dtp_Inventory_StockMovement_FromDate.Value) & "'"
                            sSearchDates = "Sales Adjustment From " & dtp_Inventory_StockMovement_FromDate.Value
                        End If

                        If dtp_Inventory_StockMovement_ToDate.Checked = True Then
                            sWhereCondition = sWhereCondition & " and TransactionDate<='" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Inventory_StockMovement_ToDate.Value)) & "'"
                            If Len(sSearchDates) > 0 Then
                                sSearchDates = sSearchDates & " to " & dtp_Inventory_StockMovement_ToDate.Value
                            Else
                                sSearchDates = "Sales Adjustment to " & dtp_Inventory_StockMovement_ToDate.Value
                            End If

                        End If
                    End If

                    If txt_Inventory_StockMovement_ProductCode.Text <> "" Then
                        sWhereCondition = sWhereCondition & " and Central_Product_Code='" & FixQuotes(txt_Inventory_StockMovement_ProductCode.Text) & "' "
                    End If
                    If cmb_Inventory_StockMovement_TransactionType.Text <> "" Then
                        sWhereCondition = sWhereCondition & " and TransactionType='" & FixQuotes(cmb_Inventory_StockMovement_TransactionType.Text) & "'"
                    End If
                    ' The date text travels as the TransactionBy column. Location, Physical_Qty
                    ' and ExternalBranch are selected for the location-based layout.
                    sReportSql = "Select Central_Product_Code,Product_Description,TransactionType,'" & FixQuotes(sSearchDates) & "' as TransactionBy,TransactionDate,Quantity,UserName,Location,Physical_Qty,ExternalBranch from View_rpt_ProductTransactions where 1=1 "
                    frmReport.ReportSql = sReportSql & sWhereCondition & " Order by TransactionDate desc"
                    frmReport.SqlString = SqlString & sWhereCondition & " Order by TransactionDate desc"
                    frmReport.ReportPath = "..\Reports\Inventory\crptProductTransactions_Location.rpt"
                    frmReport.ReportLabel = "Product Transactions for " & sSearchDates
                    frmReport.ReportDisplay = "Product Transactions History"
                    frmReport.ZoomPercentage = 55
                    frmReport.ShowTree = True
                    frmReport.ReportType = "DisplayReport"
                    If sButtonClick.Name = "cmd_Inventory_Email" Then
                        If cmb_Inventory_Email.Text = "" Then
                            MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                            Exit Sub
                        End If
                        frmReport.EmailReport = lst_Inventory_Menu.SelectedItem
                        frmReport.EmailAddresses = cmb_Inventory_Email.Text
                    End If
                    frmReport.ShowDialog()
                Catch ex As Exception
                    MsgBox("Error in Displaying Stock History" & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try
            ' The three valuation items share one step: rebuilding this branch's rows in the
            ' StockValuation table. After that they split into CSV export, expiry-date report, or
            ' plain valuation report. sProductID is declared outside the Try so the Catch can show
            ' the last product reached.
            Case "Stock Valuation", "Export Stock Valuation CSV", "Stock Valuation by Expiry Date"
                Dim sProductID As String
                Try
                    frmReport.ReportLabel = "Stock Valuation "

                    Dim rstStockValutaion As New ADODB.Recordset
                    Dim rstStockValutaionData As New ADODB.Recordset
                    Dim dtStockValuation As DataTable
                    Dim sTempList As String

                    ' sTempList and sStocklist must remain character-for-character identical.
                    ' Later, Replace(sTempList, sStocklist, "") strips the shared base and leaves
                    ' only the filter fragments appended below. MinPrice is the lowest non-deleted
                    ' price in Product_Qty_PriceList, or 0 if there is none, and Br_Code is the
                    ' current gBranchCode.
                    sTempList = "SELECT DISTINCT Central_Product_Code,Product_Name, Product_Description,isNull((SELECT MIN(Price) FROM Product_Qty_PriceList WHERE   centralproductcode = central_Product_Code AND is_deleted = 'N'),0) AS MinPrice, isNull(Cost_Price,0) as Cost_Price, isNull(Vat_Percentage,0) as Vat_Percentage, isNull(Physical_Qty,0) as Physical_Qty, '" & gBranchCode & "' Br_Code FROM View_StockValuation where 1=1 "

                    Dim sStocklist As String
                    sStocklist = "SELECT DISTINCT Central_Product_Code,Product_Name, Product_Description,isNull((SELECT MIN(Price) FROM Product_Qty_PriceList WHERE   centralproductcode = central_Product_Code AND is_deleted = 'N'),0) AS MinPrice, isNull(Cost_Price,0) as Cost_Price, isNull(Vat_Percentage,0) as Vat_Percentage, isNull(Physical_Qty,0) as Physical_Qty, '" & gBranchCode & "' Br_Code FROM View_StockValuation where 1=1 "

                    If txt_Inventory_ProductCode.Text <> "" Then
                        sTempList = sTempList & " and Central_Product_Code='" & FixQuotes(txt_Inventory_ProductCode.Text) & "'"
                        ' Filters here are appended to sTempList instead of sWhereCondition,
                        ' because the CSV step needs only the filter fragments recovered from it.
                        sSearchCriteria = "Product Code=" & txt_Inventory_ProductCode.Text
                    End If
                    If txt_Inventory_ProductName.Text <> "" Then
                        sTempList = sTempList & " and Product_Name like '%" & FixQuotes(txt_Inventory_ProductName.Text) & "%'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Product Name like " & txt_Inventory_ProductName.Text
                        Else
                            sSearchCriteria = "Product Name like " & txt_Inventory_ProductName.Text
                        End If
                    End If
                    If txt_Inventory_ProductDecsription.Text <> "" Then
                        sTempList = sTempList & " and Product_Description like '%" & FixQuotes(txt_Inventory_ProductDecsription.Text) & "%'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Description like " & txt_Inventory_ProductDecsription.Text
                        Else
                            sSearchCriteria = "Description like " & txt_Inventory_ProductDecsription.Text
                        End If
                    End If

                    If cmb_Inventory_Category.Text() <> "" Then
                        sTempList = sTempList & " and Category_Name1 ='" & FixQuotes(cmb_Inventory_Category.Text) & "'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Category=" & cmb_Inventory_Category.Text
                        Else
                            sSearchCriteria = "Category=" & cmb_Inventory_Category.Text
                        End If
                    End If
                    If cmb_Inventory_SubCategory.Text <> "" Then
                        ' A subcategory is resolved within the chosen category: both names must
                        ' match, together with IsProduct=1 and a subcategory Is_Deleted of 'N'.
                        ' Products are then matched through product_master.subcategoryid. With no
                        ' category chosen, Category_Name1 is compared with the empty text.
                        sTempList = sTempList & " and " & _
                        "central_product_code in (select central_product_code from product_master where subcategoryid in " & _
                                    "(SELECT  Category_Id2 FROM Product_Categories_Level1 INNER JOIN SubCategories ON " & _
                                    "Product_Categories_Level1.Category_Id1 = SubCategories.Category_ID1 where " & _
                                      " Category_Name2='" & FixQuotes(cmb_Inventory_SubCategory.Text) & _
                                      "' and Category_Name1='" & FixQuotes(cmb_Inventory_Category.Text) & _
                                      "' and IsProduct=1  and SubCategories.Is_Deleted='N')) "
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Subcategory=" & cmb_Inventory_SubCategory.Text
                        Else
                            sSearchCriteria = "Subcategory=" & cmb_Inventory_SubCategory.Text
                        End If
                    End If



                    If cmb_Inventory_Brand.Text() <> "" Then
                        sTempList = sTempList & " and Category_Name2='" & FixQuotes(cmb_Inventory_Brand.Text) & "'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Brand=" & cmb_Inventory_Brand.Text
                        Else
                            sSearchCriteria = "Brand=" & cmb_Inventory_Brand.Text
                        End If
                    End If


                    If cmb_Inventory_SupplierName.Text() <> "" Then

                        ' A supplier filter keeps any product with a non-deleted barcode row
                        ' linked to a supplier of that name, rather than comparing a supplier
                        ' column on the view.
                        sTempList = sTempList & " and " & _
                                    "central_product_code in (select centralproductcode from product_supplier_barcodes where is_deleted='N' and supplier_code in " & _
                                    "(Select Supplier_Code from supplier_details where " & _
                                    " Supplier_Name='" & (FixQuotes(cmb_Inventory_SupplierName.Text)) & _
                                    "'))"

                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Supplier=" & cmb_Inventory_SupplierName.Text
                        Else
                            sSearchCriteria = "Supplier=" & cmb_Inventory_SupplierName.Text
                        End If
                    End If

                    ' Restricts the list to products with stock on hand. For example, " and
                    ' Physical_Qty>0 " is the whole remainder that the CSV step recovers when only
                    ' this box is ticked.
                    If chk_Inventory_AvailableProducts.Checked = True Then
                        sTempList = sTempList & " and Physical_Qty>0 "
                    End If

                    ' Without any criteria, the label keeps the "Stock Valuation " text set at the
                    ' start of the branch.
                    If Trim(sSearchCriteria) <> "" Then
                        frmReport.ReportLabel = "Stock Valuation for  " & sSearchCriteria
                    End If
                    dtStockValuation = LoadDataTable((sTempList & " Order By Product_Description"))


                    ' Only this branch's rows are removed, so other branch codes in StockValuation
                    ' are untouched. This must run before the insert loop, or each run would add a
                    ' second copy of every product.
                    ExcuteQry_SqlConn_Scalar("Delete from StockValuation where br_code='" & gBranchCode & "'")
                    Open_SqlConnection1()
                    Dim cst As Decimal
                    Dim avgCst As Decimal
                    For i As Integer = 0 To dtStockValuation.Rows.Count - 1
                        sProductID = dtStockValuation.Rows(i)("Central_Product_Code")
                        ' For products in stock, the average cost from GetAvgCostPrice is used
                        ' unless it returns 0, in which case Cost_Price is used. For example, an
                        ' average of 0 with a cost of 2.50 gives 2.50, while an average of 2.20
                        ' gives 2.20. For zero or negative stock, the average is used as returned,
                        ' even when it is 0.
                        If getDecimalValue(dtStockValuation.Rows(i)("Physical_Qty")) > 0 Then
                            avgCst = GetAvgCostPrice(dtStockValuation.Rows(i)("Central_Product_Code"), dtStockValuation.Rows(i)("Physical_Qty"), dtStockValuation.Rows(i)("Cost_Price"))
                            If avgCst = 0 Then
                                cst = getDecimalValue(dtStockValuation.Rows(i)("Cost_Price"))
                            Else
                                cst = avgCst
                            End If
                        Else
                            cst = GetAvgCostPrice(dtStockValuation.Rows(i)("Central_Product_Code"), dtStockValuation.Rows(i)("Physical_Qty"), dtStockValuation.Rows(i)("Cost_Price"))
                        End If

                        ' One row per loaded product is written for this branch. Text values go
                        ' through FixQuotes and numbers are concatenated as text.
                        ExcuteQry_SqlConn_Scalar("Insert into StockValuation (Central_Product_Code,ProductDescription,MinPrice,Cost_Price,Vat_Percentage,Br_Code,Physical_Qty) values ('" & FixQuotes(getStringValue(dtStockValuation.Rows(i)("Central_product_Code"), True)) & "','" & FixQuotes(getStringValue(dtStockValuation.Rows(i)("Product_Description"), True)) & "'," & getDecimalValue(dtStockValuation.Rows(i)("MinPrice")) & "," & getDecimalValue(cst) & "," & getDecimalValue(dtStockValuation.Rows(i)("Vat_Percentage")) & ",'" & FixQuotes(getStringValue(dtStockValuation.Rows(i)("Br_Code"), True)) & "'," & getDecimalValue(dtStockValuation.Rows(i)("Physical_Qty")) & ")")
                    Next

                    If lst_Inventory_Menu.SelectedItem = "Export Stock Valuation CSV" Then
                        Dim sql As String
                        sql = ""
                        ' The CSV query reuses only the filter remainder from sTempList and adds
                        ' the branch code. The bracketed aliases become the column headers in the
                        ' file.
                        sql = "Select Isnull(Central_Product_Code,'') As [Proudct Code],Isnull(barcode,'') As [Barcode],Isnull(Product_Description,'') As [Product Description],Isnull(Category_Name1,'') As [Department],Isnull(Category_Name2,'') As [Brand],Isnull(Supplier_Name,'')  As [Supplier Name],Isnull(Vat_Percentage,0)  As [VAT Indicator],Isnull(MinPrice,0)  As [RRP],Isnull(Cost_Price,0)  As [Cost],Isnull(Physical_Qty,0)  As [Sotck Level],SubCATEGORY as [Sub Category],SUBSUBCATEGORY AS [Sub Sub Category],Stock_Max_Level as [Max Level],ReOrder_Level as [Min Level] from View_StockValuation where 1=1 " & Replace(sTempList, sStocklist, "") & " and br_code='" & gBranchCode & "'  Order by Product_Description"
                        ExporttoCSV("StockValuation.csv", sql, True, False, "", "")
                        ' The email check runs after the CSV is already written. The attached path
                        ' is a fixed literal, so it has to match where ExporttoCSV places
                        ' StockValuation.csv.
                        If sButtonClick.Name = "cmd_Inventory_Email" Then
                            If cmb_Inventory_Email.Text = "" Then
                                MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                                Exit Sub
                            End If
                            Dim file As New ArrayList
                            file.Add("C:\obsatiaCSV\StockValuation.csv")
                            Dim strval As String
                            strval = sendemail(cmb_Inventory_Email.Text, CStr(lst_Inventory_Menu.SelectedItem), "", file, "", "", CStr(lst_Inventory_Menu.SelectedItem))
                            If strval = "" Then
                                MsgBox("Email sent Successfully", MsgBoxStyle.Information, AppTitle)
                            End If
                        End If
                    ElseIf lst_Inventory_Menu.SelectedItem = "Stock Valuation by Expiry Date" Then
                        Dim strWhere As String
                        strWhere = ""
                        ' With the available-products box ticked, only positive quantities are
                        ' kept. Otherwise any non-zero quantity passes, so negative stock also
                        ' appears.
                        If chk_Inventory_AvailableProducts.Checked = True Then
                            strWhere = " and Quantity>0"
                        Else
                            strWhere = " and Quantity<>0"
                        End If
                        Dim strPath As String
                        If sButtonClick.Name = "cmd_Inventory_Email" Then
                            If cmb_Inventory_Email.Text = "" Then
                                MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                                Exit Sub
                            End If
                            strPath = lst_Inventory_Menu.SelectedItem.ToString.Replace("/", "") & MODEMAIL.getstringvaluefordatetime
                        End If

                        ' The criteria is the same text built from the product filters, exposed as
                        ' SearchCriteria. Rows are limited to the current branch and sorted by
                        ' category and then description. strPath drives the PDF export exactly as
                        ' in the re-order branch.
                        DisplayReportwithSubReport("SELECT '" & FixQuotes(sSearchCriteria) & "' as SearchCriteria,* FROM VIEWSTOCKBYEXPIRYDATE where  br_code='" & gBranchCode & "'" & strWhere & " order bY Category_Name1,ProductDESCRIPTION", "..\Reports\Inventory\crptStockbyExpiryDate.rpt", "BranchDetails", "Select * from Branch_Information", "", "", "", 60, False, "", "", strPath)

                        If strPath <> "" Then
                            Dim strAttachments As New ArrayList
                            strAttachments.Add(Application.StartupPath & "\Export\" & strPath & ".pdf")
                            Dim strval As String
                            strval = sendemail(cmb_Inventory_Email.Text, CStr(lst_Inventory_Menu.SelectedItem), "", strAttachments, "", "", CStr(lst_Inventory_Menu.SelectedItem))
                            If strval = "" Then
                                MsgBox("Email sent Successfully", MsgBoxStyle.Information, AppTitle)
                            End If
                        End If

                    Else
                        ' The plain valuation report sets no grid query and reads the pricing view
                        ' for the current branch. That view is not narrowed by the filters, which
                        ' only shaped which rows were written to StockValuation above.
                        frmReport.SqlString = ""
                        frmReport.ReportSql = "Select Central_Product_Code,Product_Description,MinPrice,Vat_Percentage,Br_Code,Cost_Price,Physical_Qty   from View_rptPricing_StockValuation where br_code='" & gBranchCode & "' Order by Product_Description "
                        frmReport.ReportPath = "..\Reports\Inventory\crptStockValuation.rpt"
                        frmReport.ReportDisplay = "Stock Valuation"
                        frmReport.ZoomPercentage = 55
                        frmReport.ShowTree = False
                        frmReport.ReportType = "DisplayReport"
                        If sButtonClick.Name = "cmd_Inventory_Email" Then
                            If cmb_Inventory_Email.Text = "" Then
                                MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                                Exit Sub
                            End If
                            frmReport.EmailReport = lst_Inventory_Menu.SelectedItem
                            frmReport.EmailAddresses = cmb_Inventory_Email.Text
                        End If
                        frmReport.ShowDialog()

                    End If

                Catch ex As Exception
                    ' sProductID holds the last product code read in the insert loop, or Nothing
                    ' if the failure happened before the loop began.
                    MsgBox("Error in Displaying Reorder Products List Supplier Wise " & ex.Message & " " & sProductID, MsgBoxStyle.Information, AppTitle)
                End Try
            Case "Locations Wise Stock List"
                Try
                    frmReport.ReportLabel = "Locations Wise Stock List"

                    Dim rstSTLstLocationsWise As New ADODB.Recordset
                    Dim rstSTLstLocationsWiseData As New ADODB.Recordset


                    ' Adds a location filter and the available-quantity filter on top of the usual
                    ' product filters. The resulting fragments are shared by the grid and report
                    ' queries.
                    SqlString = "SELECT DISTINCT Central_Product_Code as [Code],'' as [Sr.No],Product_Description as [Description],[Category_Name1]  as Category,Location_Code as [Location],Quantity FROM View_StockList_LocationsWise where 1=1 "
                    If txt_Inventory_ProductCode.Text <> "" Then
                        sWhereCondition = sWhereCondition & " and Central_Product_Code='" & FixQuotes(txt_Inventory_ProductCode.Text) & "'"
                        sSearchCriteria = "Product Code=" & txt_Inventory_ProductCode.Text
                    End If
                    If txt_Inventory_ProductName.Text <> "" Then
                        sWhereCondition = sWhereCondition & " and Product_Name like '%" & FixQuotes(txt_Inventory_ProductName.Text) & "%'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Product Name like " & txt_Inventory_ProductName.Text
                        Else
                            sSearchCriteria = "Product Name like " & txt_Inventory_ProductName.Text
                        End If
                    End If
                    If txt_Inventory_ProductDecsription.Text <> "" Then
                        sWhereCondition = sWhereCondition & " and Product_Description like '%" & FixQuotes(txt_Inventory_ProductDecsription.Text) & "%'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Description like " & txt_Inventory_ProductDecsription.Text
                        Else
                            sSearchCriteria = "Description like " & txt_Inventory_ProductDecsription.Text
                        End If
                    End If

                    If cmb_Inventory_Category.Text() <> "" Then
                        sWhereCondition = sWhereCondition & " and Category_Name1 ='" & FixQuotes(cmb_Inventory_Category.Text) & "'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Category=" & cmb_Inventory_Category.Text
                        Else
                            sSearchCriteria = "Category=" & cmb_Inventory_Category.Text
                        End If
                    End If

                    If cmb_Inventory_Brand.Text() <> "" Then
                        sWhereCondition = sWhereCondition & " and Category_Name2='" & FixQuotes(cmb_Inventory_Brand.Text) & "'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Brand=" & cmb_Inventory_Brand.Text
                        Else
                            sSearchCriteria = "Brand=" & cmb_Inventory_Brand.Text
                        End If
                    End If

                    If cmb_Inventory_SupplierName.Text() <> "" Then
                        sWhereCondition = sWhereCondition & " and Supplier_Name='" & FixQuotes(cmb_Inventory_SupplierName.Text) & "'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Supplier=" & cmb_Inventory_SupplierName.Text
                        Else
                            sSearchCriteria = "Supplier=" & cmb_Inventory_SupplierName.Text
                        End If
                    End If

                    If cmb_Inventory_LocationCode.Text() <> "" Then
                        sWhereCondition = sWhereCondition & " and Location_Code='" & FixQuotes(cmb_Inventory_LocationCode.Text) & "'"
                        If sSearchCriteria <> "" Then
                            sSearchCriteria = sSearchCriteria & vbLf & "Location=" & cmb_Inventory_LocationCode.Text
                        Else
                            sSearchCriteria = "Location=" & cmb_Inventory_LocationCode.Text
                        End If
                    End If

                    If chk_Inventory_AvailableProducts.Checked = True Then
                        sWhereCondition = sWhereCondition & " and Quantity>0 "
                    End If
                    ' With no criteria, both the label and the criteria text become a single
                    ' space, so the report column and the label are never empty.
                    If Trim(sSearchCriteria) <> "" Then
                        frmReport.ReportLabel = "Location Wise Stock List for  " & sSearchCriteria
                    Else
                        sSearchCriteria = " "
                        frmReport.ReportLabel = " "
                    End If


                    SqlString = SqlString & " " & sWhereCondition & " Order By Product_Description"
                    ' The criteria travels in the column aliased Supplier_Name. The report query
                    ' starts from Quantity<>0, so zero-quantity rows are dropped from the report
                    ' even when the grid query keeps them.
                    sReportSql = "SELECT Location_Code,Quantity,ExternalBranch,ServiceLocation,Central_Product_Code,Product_Description,Category_Name1,Product_Name, '" & FixQuotes(sSearchCriteria) & "' as Supplier_Name,Category_Name2  FROM View_StockList_LocationsWise where Quantity<>0 "
                    sReportSql = sReportSql & " " & sWhereCondition & " Order By Product_Description"
                    frmReport.ReportSql = sReportSql
                    frmReport.SqlString = SqlString
                    ' Both layouts receive the same ReportSql. The HASSTOCKTAKEV2 setting only
                    ' picks which report file renders it.
                    If HASSTOCKTAKEV2 = "Yes" Then

                        frmReport.ReportPath = "..\Reports\Inventory\crptLocationWise_StockList_withexpirydate.rpt"

                    Else
                        frmReport.ReportPath = "..\Reports\Inventory\crptLocationWise_StockList.rpt"
                    End If


                    frmReport.ReportDisplay = "Location Wise Stock List"
                    frmReport.ZoomPercentage = 55
                    frmReport.ShowTree = False
                    frmReport.ReportType = "DisplayReport"
                    If sButtonClick.Name = "cmd_Inventory_Email" Then
                        If cmb_Inventory_Email.Text = "" Then
                            MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                            Exit Sub
                        End If
                        frmReport.EmailReport = lst_Inventory_Menu.SelectedItem
                        frmReport.EmailAddresses = cmb_Inventory_Email.Text
                    End If
                    frmReport.ShowDialog()
                Catch ex As Exception
                    MsgBox("Error in Displaying Location Wise Stock List " & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try

            Case "Location Wise Stock Valuation"

                frmReport.ReportLabel = "Locations Wise Stock Valuation"


                ExcuteQry_SqlConn_Scalar("Sp_StockValuation")
                SqlString = ""
                sReportSql = "Select * from TEMPSTOCKVALUE"
                frmReport.ReportSql = sReportSql

                frmReport.SqlString = SqlString
                frmReport.ReportPath = "..\Reports\Inventory\crptLocationWise_StockValuation.rpt"
                frmReport.ReportDisplay = "Location Wise Stock Valuation"
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                frmReport.Paramater1 = sSearchCriteria
                frmReport.ReportType = "DisplayReport"
                If sButtonClick.Name = "cmd_Inventory_Email" Then
                    If cmb_Inventory_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Inventory_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Inventory_Email.Text
                End If
                frmReport.ShowDialog()
            Case "Expiry Products by Date"
                ' The dialog receives its own query below, which adds the criteria as
                ' Category_NAME2. Expiry dates run from the From picker to To plus one day.
                sReportSql = "Select distinct * from View_ExpiringProducts where Expiry_Date>='" & FormatDate(dt_Inventory_FromExpiry.Value) & "' and Expiry_Date<='" & FormatDate(DateAdd(DateInterval.Day, 1, dt_Inventory_ToExpiry.Value)) & "' order by Expiry_Date"
                Dim sCriteria As String
                ' In a .NET custom format, "/" stands for the culture's date separator, so a
                ' culture using "." prints the range with dots rather than slashes.
                sCriteria = "Expiring between " & dt_Inventory_FromExpiry.Value.ToString("dd/MM/yyyy") & " To " & dt_Inventory_ToExpiry.Value.ToString("dd/MM/yyyy")
                frmReport.Paramater1 = ""
                frmReport.ReportSql = "Select distinct '" & FixQuotes(sCriteria) & "' as Category_NAME2,* from View_ExpiringProducts where Expiry_Date>='" & FormatDate(dt_Inventory_FromExpiry.Value) & "' and Expiry_Date<='" & FormatDate(DateAdd(DateInterval.Day, 1, dt_Inventory_ToExpiry.Value)) & "' order by Expiry_Date"
                frmReport.ReportPath = "..\Reports\Inventory\crptExpiringProductsNew.rpt"
                frmReport.ReportType = "DisplayReport"
                If sButtonClick.Name = "cmd_Inventory_Email" Then
                    If cmb_Inventory_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Inventory_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Inventory_Email.Text
                End If
                frmReport.ShowDialog()
            Case "Individual Stock List"
                ' Reads View_ExpiringProducts_New over the same expiry range. This branch sets no
                ' email properties, so the email button shows the dialog just as print does.
                sReportSql = "Select distinct * from View_ExpiringProducts where Expiry_Date>='" & FormatDate(dt_Inventory_FromExpiry.Value) & "' and Expiry_Date<='" & FormatDate(DateAdd(DateInterval.Day, 1, dt_Inventory_ToExpiry.Value)) & "' order by Expiry_Date"
                Dim sCriteria As String
                sCriteria = "Expiring between " & dt_Inventory_FromExpiry.Value.ToString("dd/MM/yyyy") & " To " & dt_Inventory_ToExpiry.Value.ToString("dd/MM/yyyy")
                frmReport.Paramater1 = ""
                frmReport.ReportSql = "Select distinct '" & FixQuotes(sCriteria) & "' as Category_NAME2,* from View_ExpiringProducts_New where Expiry_Date>='" & FormatDate(dt_Inventory_FromExpiry.Value) & "' and Expiry_Date<='" & FormatDate(DateAdd(DateInterval.Day, 1, dt_Inventory_ToExpiry.Value)) & "' order by Expiry_Date"
                frmReport.ReportPath = "..\Reports\Inventory\crptIndividualStockList.rpt"
                frmReport.ReportType = "DisplayReport"
                frmReport.ShowDialog()
            Case "Stock Summary Snapshot"

                ' The work table is emptied here. The procedure call is only stored as ReportSql
                ' text and is not executed in this method.
                ExcuteQry_SqlConn_Scalar("Delete from TempRunningStockbyDay")
                ' Procedure arguments are the From date, To plus one day, and the category text,
                ' which may be empty.
                sReportSql = "Sp_RunningStockbyDay_Report '" & FormatDate(dt_Inventory_FromExpiry.Value) & "','" & FormatDate(DateAdd(DateInterval.Day, 1, dt_Inventory_ToExpiry.Value)) & "','" & FixQuotes(cmb_Inventory_Category.Text) & "'"
                Dim sCriteria As String
                sCriteria = "Stock Summary Snapshot between " & dt_Inventory_FromExpiry.Value.ToString("dd/MM/yyyy") & " To " & dt_Inventory_ToExpiry.Value.ToString("dd/MM/yyyy")
                If cmb_Inventory_Category.Text <> "" Then
                    If sCriteria <> "" Then
                        ' The category is added on a new line of the criteria text, which is
                        ' passed to the dialog as Paramater1.
                        sCriteria = sCriteria & vbLf & "Category=" & cmb_Inventory_Category.Text
                    Else
                        sCriteria = "Category=" & cmb_Inventory_Category.Text
                    End If
                End If

                frmReport.Paramater1 = sCriteria
                frmReport.ReportSql = sReportSql
                frmReport.ReportPath = "..\Reports\Inventory\crptStockSummarySnapshot.rpt"
                frmReport.ReportType = "DisplayReport"
                frmReport.ShowDialog()
            Case "Stock Take Variance Summary"

                Dim scriteria As String
                scriteria = "Stock Take summary between " & dt_Inventory_FromExpiry.Value.ToString("dd/MM/yyyy") & " To " & dt_Inventory_ToExpiry.Value.ToString("dd/MM/yyyy")
                ' Only rows with UpdatedLine=1 and a StockTakeClosedAt inside the range are kept.
                ' The range text is selected twice as desc1 and sorted by category and
                ' description.
                sReportSql = "Select '" & FixQuotes(scriteria) & "' as desc1,*,'" & FixQuotes(scriteria) & "' as desc1 from View_StockTake_VarianceReport where UpdatedLine=1 and StockTakeClosedAt>='" & FormatDate(dt_Inventory_FromExpiry.Value) & "' and StockTakeClosedAt<='" & FormatDate(DateAdd(DateInterval.Day, 1, dt_Inventory_ToExpiry.Value)) & "' Order by Category_Name1,Product_Description"

                Dim strPath As String
                If sButtonClick.Name = "cmd_Inventory_Email" Then
                    If cmb_Inventory_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    strPath = lst_Inventory_Menu.SelectedItem.ToString.Replace("/", "") & MODEMAIL.getstringvaluefordatetime
                End If

                ' An unassigned strPath is Nothing, which VB compares equal to "", so a print
                ' click takes the Else path and renders with no export name. An email click
                ' renders with the export name and then attaches the PDF built from the same
                ' strPath.
                If strPath <> "" Then
                    DisplayReportwithSubReport(sReportSql, "..\Reports\Inventory\crptStockTakeSummary.rpt", "BranchDetails", "Select * from Branch_Information", "", "", "", 60, False, "", "", strPath)
                    Dim strAttachments As New ArrayList
                    strAttachments.Add(Application.StartupPath & "\Export\" & strPath & ".pdf")
                    Dim strval As String
                    strval = sendemail(cmb_Inventory_Email.Text, CStr(lst_Inventory_Menu.SelectedItem), "", strAttachments, "", "", CStr(lst_Inventory_Menu.SelectedItem))
                    If strval = "" Then
                        MsgBox("Email sent Successfully", MsgBoxStyle.Information, AppTitle)
                    End If
                Else
                    DisplayReportwithSubReport(sReportSql, "..\Reports\Inventory\crptStockTakeSummary.rpt", "BranchDetails", "Select * from Branch_Information", "", "", "", 60, False, "", "", "")
                End If

            ' Uses the same query and range text as the summary, but a different report file and
            ' 50 instead of 60 in the same argument position.
            Case "Stock Take Variance Details"

                Dim scriteria As String
                scriteria = "Stock Take summary between " & dt_Inventory_FromExpiry.Value.ToString("dd/MM/yyyy") & " To " & dt_Inventory_ToExpiry.Value.ToString("dd/MM/yyyy")
                sReportSql = "Select '" & FixQuotes(scriteria) & "' as desc1,*,'" & FixQuotes(scriteria) & "' as desc1 from View_StockTake_VarianceReport where UpdatedLine=1 and StockTakeClosedAt>='" & FormatDate(dt_Inventory_FromExpiry.Value) & "' and StockTakeClosedAt<='" & FormatDate(DateAdd(DateInterval.Day, 1, dt_Inventory_ToExpiry.Value)) & "' Order by Category_Name1,Product_Description"

                Dim strPath As String
                If sButtonClick.Name = "cmd_Inventory_Email" Then
                    If cmb_Inventory_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    strPath = lst_Inventory_Menu.SelectedItem.ToString.Replace("/", "") & MODEMAIL.getstringvaluefordatetime
                End If
                ' Called on both print and email clicks. strPath is Nothing on a print click, so
                ' the block below is skipped and nothing is sent.
                DisplayReportwithSubReport(sReportSql, "..\Reports\Inventory\crptStockTakeVarianceDtls.rpt", "BranchDetails", "Select * from Branch_Information", "", "", "", 50, False, "", "", strPath)

                If strPath <> "" Then
                    Dim strAttachments As New ArrayList
                    strAttachments.Add(Application.StartupPath & "\Export\" & strPath & ".pdf")
                    Dim strval As String
                    strval = sendemail(cmb_Inventory_Email.Text, CStr(lst_Inventory_Menu.SelectedItem), "", strAttachments, "", "", CStr(lst_Inventory_Menu.SelectedItem))
                    If strval = "" Then
                        MsgBox("Email sent Successfully", MsgBoxStyle.Information, AppTitle)
                    End If
                End If

        End Select
        End Using
    End Sub
#End Region

End Class
