Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Partial Public Class frm_AccessReports
    Inherits System.Windows.Forms.Form


    Private Sub cmd_Print_Sales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Print_Sales.Click, cmd_Sales_Email.Click
        Dim btn As Button
        btn = CType(sender, Button)
        Dim rstr As String
        rstr = lst_Sales_Menu.SelectedItem
        Using frmReport As New frm_AccessDisplayReportGrid
        frmReport.ShowTree = False
        Dim xstr, frmstr, frmstr1, xstr3, sstr3, CriteriaStr As String
        ''''' Handel Products Fields
        If rstr = "Sold Items Summary List" Or rstr = "Sold Items Individual List" Then
            If txt_Sales_Products_CentralProductCode.Text <> "" Then
                sstr3 = sstr3 & " and CentralProductCode='" & FixQuotes(txt_Sales_Products_CentralProductCode.Text) & "'"
                CriteriaStr = " Product Code=" & txt_Sales_Products_CentralProductCode.Text
            End If
            If txt_Sales_Products_Name.Text <> "" Then
                sstr3 = sstr3 & " and Product_Name like '%" & FixQuotes(txt_Sales_Products_Name.Text) & "%'"
                CriteriaStr = CriteriaStr & ", Product Name like " & txt_Sales_Products_Name.Text
            End If
            If txt_Sales_Products_Description.Text <> "" Then
                sstr3 = sstr3 & " and ProductDescription like '%" & FixQuotes(txt_Sales_Products_Description.Text) & "%'"
                CriteriaStr = CriteriaStr & ", Product Description like " & txt_Sales_Products_Description.Text
            End If
            If cmb_Sales_Products_Category.Text <> "" Then
                sstr3 = sstr3 & " and Category_Name1='" & FixQuotes(cmb_Sales_Products_Category.Text) & "' and IsProduct=1 "
                CriteriaStr = CriteriaStr & ", Product Category = " & cmb_Sales_Products_Category.Text
            End If
            If cmb_Sales_Brand.Text <> "" Then
                sstr3 = sstr3 & " and Category_Name2='" & FixQuotes(cmb_Sales_Brand.Text) & "'"
                CriteriaStr = CriteriaStr & ", Product Brand = " & cmb_Sales_Brand.Text
            End If
            If cmb_Sales_TillNo.Text <> "" Then
                sstr3 = sstr3 & " and TillNo='" & FixQuotes(cmb_Sales_TillNo.Text) & "'"
                CriteriaStr = CriteriaStr & ", TillNo = " & cmb_Sales_TillNo.Text
            End If
            If cmb_Sales_SubCategory.Text <> "" Then
                sstr3 = sstr3 & " and centralproductcode in (select central_product_code from product_master where subcategoryid in (SELECT  Category_Id2 FROM Product_Categories_Level1 INNER JOIN SubCategories ON Product_Categories_Level1.Category_Id1 = SubCategories.Category_ID1 where  Category_Name2='" & FixQuotes(cmb_Sales_SubCategory.Text) & "' and Category_Name1='" & FixQuotes(cmb_Sales_Products_Category.Text) & "' and IsProduct=1  and SubCategories.Is_Deleted='N')) "
                If CriteriaStr <> "" Then
                    CriteriaStr = CriteriaStr & vbLf & "Subcategory=" & cmb_Sales_SubCategory.Text
                Else
                    CriteriaStr = "Subcategory=" & cmb_Sales_SubCategory.Text
                End If
            End If
            If cmb_Sales__SubSubCategory.Text <> "" Then
                sstr3 = sstr3 & " and centralproductcode in (select central_product_code from product_master where category_ID3 in (SELECT  Category_Id3 FROM ViewCategories123  where Category_Name3='" & FixQuotes(cmb_Sales__SubSubCategory.Text) & "' and Category_Name2='" & FixQuotes(cmb_Sales_SubCategory.Text) & "' and Category_Name1='" & FixQuotes(cmb_Sales_Products_Category.Text) & "'))"
                If CriteriaStr <> "" Then
                    CriteriaStr = CriteriaStr & vbLf & "Sub Sub category=" & cmb_Sales__SubSubCategory.Text
                Else
                    CriteriaStr = "Sub Sub category=" & cmb_Sales__SubSubCategory.Text
                End If
            End If
            ''''' Handel Services Fields
            If txt_Sales_Services_ServiceCode.Text <> "" Then
                sstr3 = sstr3 & " and CentralProductCode='" & FixQuotes(txt_Sales_Services_ServiceCode.Tag) & "'"
                CriteriaStr = CriteriaStr & ", Service Code= " & txt_Sales_Services_ServiceCode.Text
            End If
            If txt_Sales_Services_ServiceName.Text <> "" Then
                sstr3 = sstr3 & " and Product_Name like '%" & FixQuotes(txt_Sales_Services_ServiceName.Text) & "%'"
                CriteriaStr = CriteriaStr & ", Service Name Like " & txt_Sales_Services_ServiceName.Text
            End If
            If txt_Sales_Services_Description.Text <> "" Then
                sstr3 = sstr3 & " and ProductDescription like '%" & FixQuotes(txt_Sales_Services_Description.Text) & "%'"
                CriteriaStr = CriteriaStr & ", Service Description like " & txt_Sales_Services_Description.Text
            End If
            If Cmb_Sales_Services_Category.Text <> "" Then
                sstr3 = sstr3 & " and Category_Name1='" & FixQuotes(Cmb_Sales_Services_Category.Text) & "' and IsProduct=0 "
                CriteriaStr = CriteriaStr & ", Service category=" & Cmb_Sales_Services_Category.Text
            End If
            If txt_Sales_CustomerName.Text <> "" Then
                sstr3 = sstr3 & " and Customer_AcNo='" & FixQuotes(txt_Sales_CustomerName.Tag) & "'"
                CriteriaStr = CriteriaStr & ", Customer=" & txt_Sales_CustomerName.Tag + "-" + txt_Sales_CustomerName.Text
            End If
            If txt_Sales_Customer_PostCode.Text <> "" Then
                sstr3 = sstr3 & " and Customer_PostCode='" & FixQuotes(txt_Sales_Customer_PostCode.Text) & "'"
                CriteriaStr = CriteriaStr & ", Customers PostCode=" & txt_Sales_Customer_PostCode.Text
            End If
            If cmb_Sales_Customer_Gender.Text <> "" Then
                sstr3 = sstr3 & " and Gender='" & FixQuotes(cmb_Sales_Customer_Gender.Text) & "'"
                CriteriaStr = CriteriaStr & ", Customers Gender=" & cmb_Sales_Customer_Gender.Text
            End If
            If txt_Sales_Customer_FromAge.Text <> "" Then
                sstr3 = sstr3 & " and Age>=" & Val(txt_Sales_Customer_FromAge.Text)
                CriteriaStr = CriteriaStr & ", Customers Age From " & txt_Sales_Customer_FromAge.Text
            End If
            If txt_Sales_Customer_ToAge.Text <> "" Then
                sstr3 = sstr3 & " and Age<=" & Val(txt_Sales_Customer_ToAge.Text)
                CriteriaStr = CriteriaStr & ", Customers Age To " & txt_Sales_Customer_ToAge.Text
            End If
            If dtp_Sales_FromDate.Checked = True Then
                sstr3 = sstr3 & " and Sales_OrderDate>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                CriteriaStr = CriteriaStr & ", Order Dates From " & dtp_Sales_FromDate.Value
            End If
            If dtp_Sales_ToDate.Checked = True Then
                sstr3 = sstr3 & " and Sales_OrderDate<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                CriteriaStr = CriteriaStr & ", Order Dates To " & dtp_Sales_ToDate.Value
            End If
        End If
        Dim rptSearchstring As String
        If rstr = "Sales Report with CSV" Then
            Try
                xstr3 = "Select tillno,Payment_Date, UserName ,PaymentFor ,Sales_OrderID,Description,UnitPrice,CostPrice,TotalAmt,PaymentType,Cash,[Card],DiscVal,DiscType from" & vbTab & "view_rptsalesmaster_1 where 1=1 and PaymentType in ('Cash','Card') "
                frmstr = "Select tillno,Payment_Date, UserName ,PaymentFor ,Sales_OrderID,Description,UnitPrice,CostPrice,TotalAmt,PaymentType,Cash,[Card],DiscVal,DiscType from view_rptsalesmaster_1 where 1=1 and PaymentType in ('Cash','Card')"
                rptSearchstring = "Select tillno 'Till Ref',Convert(varchar(20),Payment_Date,103) 'Date' ,CONVERT(VARCHAR(8),Payment_Date,108) 'Time',DATEPART(HOUR,Payment_Date)'Hour' , UserName 'Taken By',PaymentFor ,'' as 'Reason(If Refund)',sales_orderid 'Ref Code',Description 'Treatment Taken',CostPrice 'Unit Cost',UnitPrice 'Unit Price',TotalAmt 'PaidAmount',PaymentType,Cash,[Card],DiscVal 'Discount Applied',DiscType 'Discount Type Code' from view_rptsalesmaster_1 where 1=1 and PaymentType in ('Cash','Card') "
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = sstr3 & " and Payment_Date>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                    CriteriaStr = "Report 1- Sales Master From " & dtp_Sales_FromDate.Value
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and Payment_Date<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                    CriteriaStr = CriteriaStr & " to " & dtp_Sales_ToDate.Value
                End If
                ExporttoCSV("SalesMaster1 " & getstringvaluefordate(dtp_Sales_FromDate.Value.Date) & " " & getstringvaluefordate(dtp_Sales_ToDate.Value.Date) & ".csv", rptSearchstring & sstr3 & " Order By Payment_Date desc", True, False, "", CriteriaStr)
                frmReport.ReportPath = "..\Reports\Sales\crptSalesMasterRep-1.rpt"
                frmReport.SqlString = xstr3 & sstr3
                frmReport.ReportSql = xstr3 & sstr3 & " Order By Payment_Date desc"
                frmReport.ReportDisplay = "Sales Master Report Type 1"
                frmReport.ReportLabel = "Sales Master Report Type 1"
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                frmReport.Paramater1 = "Sales Master Report Type 1" & CriteriaStr
                frmReport.ReportType = "DisplayReport"
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting No Sale Log", MsgBoxStyle.Information, AppTitle)
            End Try
        End If
        If rstr = "Sold Items Summary List" Then
            Try
                xstr3 = "Select CentralProductCode as [Code],'' as [Sr.No],CentralProductCode as [Code],ProductDescription,sum(Qty) as Quantity,sum(TotalLinePrice/(1+(VatPercentage/100))) as [Line Price],Sum(CostPrice) as [Total Cost Price],case when sum(TotalLinePrice)>0 then (sum(TotalLinePrice/(1+(VatPercentage/100)))-Sum(CostPrice))/sum(TotalLinePrice/(1+(VatPercentage/100))) * 100 else 0 end as Margin  from  View_rpt_ProductServicesSales where 1=1 "
                frmstr = "Select * from  View_rpt_ProductServicesSales where 1=1 "
                xstr3 = xstr3 & sstr3 & " Group by Category_Name1,CentralProductCode,ProductDescription Order By Category_Name1,ProductDescription "
                frmstr = frmstr & sstr3 & " Order By ProductDescription"
                ''''''''''''' Group1 field
                xstr = "Select Sales_OrderDate as [Date],'' as [Sr.No],Type,CentralProductCode as [Code],ProductDescription as [Description],TotalLinePrice/(1+(VatPercentage/100)) as [Price Exc.VAT],CostPrice,IsProduct from View_rpt_ProductServicesSales where CentralProductCode='"
                frmstr1 = frmstr & " Where CentralProductCode='"
                frmReport.SqlString1 = xstr
                ''''''''''''' Group1 field
                frmReport.DetailGridVisibilty = False
                frmReport.RefColumn = 0
                frmReport.SqlString = xstr3
                frmReport.ReportSql = Replace(frmstr, "*", "'" & FixQuotes(CriteriaStr) & "' as CompanyName,*,'" & FixQuotes(CriteriaStr) & "' as CompanyName", 1, 1)
                frmReport.Report_Ref = "Individual Products List"
                frmReport.ReportPath = "..\Reports\Sales\crptSoldItemsSummary.rpt"
                frmReport.ReportDisplay = "Sold Items Summary List"
                frmReport.ReportLabel = "Sold Items Summary List"
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ReportType = "DisplayReport"
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in Getting Sold Items Summary List " & ex.Message, MsgBoxStyle.Information, AppTitle)
            End Try
        End If
        If rstr = "No Sale Log" Then
            Try
                xstr3 = "Select * from [View_CashDrawerLog]  where Openedscreen='No Sale' "
                frmstr = "Select * from [View_CashDrawerLog] where Openedscreen='No Sale' "
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = sstr3 & " and CashDrawerDateTime>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                    CriteriaStr = " From " & dtp_Sales_FromDate.Value
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and CashDrawerDateTime<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                    CriteriaStr = CriteriaStr & " to " & dtp_Sales_ToDate.Value
                End If
                frmReport.ReportPath = "..\Reports\Sales\crptCashDrawerLog.rpt"
                frmReport.SqlString = xstr3 & sstr3
                frmstr = frmstr & sstr3 & " Order By CashDrawerDateTime desc"
                frmReport.ReportSql = Replace(frmstr, "*", "'" & FixQuotes(CriteriaStr) & "' as Usr_LName,*,'" & FixQuotes(CriteriaStr) & "' as Usr_LName")

                frmReport.ReportDisplay = "No Sale Log"
                frmReport.ReportLabel = "No Sale Log "
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ReportType = "DisplayReport"
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting No Sale Log", MsgBoxStyle.Information, AppTitle)
            End Try
        End If

        If rstr = "Sold Items Individual List" Then
            xstr3 = "Select Sales_OrderDate as [Date],'' as [Sr.No],Type,CentralProductCode as [Code],ProductDescription as [Description],TotalLinePrice/(1+(VatPercentage/100)) as [Price Exc.VAT],CostPrice,IsProduct from View_rpt_ProductServicesSales where 1=1 "
            frmstr = "Select * from  View_rpt_ProductServicesSales where 1=1 "
            If chk_Sales_OnlyRefunds.Checked = True Then
                sstr3 = sstr3 & " and Qty<0 "
            End If
            xstr3 = xstr3 & sstr3 & " Order By ProductDescription"
            sstr3 = sstr3 & " Order By ProductDescription"
            frmReport.SqlString = xstr3
            frmReport.ReportSql = Replace(frmstr, "*", "'" & FixQuotes(CriteriaStr) & "' as Customer_FirstName,*,'" & FixQuotes(CriteriaStr) & "' as Customer_FirstName") & sstr3
            frmReport.ReportPath = "..\Reports\Sales\crpt_Individual_SoldItemsSummary1.rpt"
            frmReport.ReportDisplay = "Sold Items Individual List"
            frmReport.ReportLabel = "Sold Items Individual List " & IIf(CriteriaStr <> "", " by " & CriteriaStr, "")
            frmReport.ZoomPercentage = 55
            frmReport.ShowTree = False
            frmReport.Paramater1 = "Sold Items Individual List " & IIf(CriteriaStr <> "", " by " & CriteriaStr, "")
            frmReport.ReportType = "DisplayReport"
            If btn.Name = "cmd_Sales_Email" Then
                If cmb_Sales_Email.Text = "" Then
                    MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
                frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                frmReport.EmailAddresses = cmb_Sales_Email.Text
            End If
            frmReport.ShowDialog()
        End If
        If rstr = "Miscellaneous sales commission" Then
            Dim rptSql, frpath, criteria1 As String
            criteria1 = dtp_Sales_FromDate.Value & "     " & dtp_Sales_ToDate.Value
            rptSql = "Select '" & FixQuotes(criteria1) & "' as Barcode,*,'" & FixQuotes(criteria1) & "' as Barcode from View_rpt_ProductServicesSales_MiscCommission where Sales_OrderDate>'" & FormatDate(dtp_Sales_FromDate.Value) & "' and Sales_OrderDate<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
            frpath = "..\Reports\Sales\crptMiscSalesSummary.rpt"
            Dim attchementname, emailsubject, emailmsg, attachfilepath As String
            If btn.Name = "cmd_Sales_Email" Then
                If cmb_Sales_Email.Text = "" Then
                    MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
                attchementname = lst_Sales_Menu.SelectedItem.ToString.Replace("/", "") & getstringvaluefordatetime()
            End If
            ModReports.DisplayReportwithSubReport(rptSql, frpath, "BranchDetails", "Select * from Branch_Information", "", "", "", 60, True, "", "", attchementname)
            If attchementname <> "" Then
                Dim attachments1 As New ArrayList
                attachments1.Add(Application.StartupPath & "\Export\" & attchementname & ".pdf")
                If sendemail(cmb_Sales_Email.Text, lst_Sales_Menu.SelectedItem, "", attachments1, "", "", lst_Sales_Menu.SelectedItem) = "" Then
                    MsgBox("Email sent Successfully", MsgBoxStyle.Information, AppTitle)
                End If
            End If
        End If
        If rstr = "Commission Reports by Brand" Then
            Dim weekno As Integer
            weekno = Globalization.CultureInfo.CurrentCulture.Calendar.GetWeekOfYear(dtp_Sales_FromDate.Value, Globalization.CalendarWeekRule.FirstFourDayWeek, DayOfWeek.Monday)
            Dim rptSql, frpath, criteria1 As String
            criteria1 = dtp_Sales_FromDate.Value & "-" & dtp_Sales_ToDate.Value
            rptSql = "Select  " & weekno & " as WeekNo,'" & FixQuotes(criteria1) & "' as Barcode,*,'" & FixQuotes(criteria1) & "' as Barcode," & weekno & " as WeekNo from CommissionByBrands1 where isNull(CommPerc,0)>0 and Sales_OrderDate>'" & FormatDate(dtp_Sales_FromDate.Value) & "' and Sales_OrderDate<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
            frpath = "..\Reports\Sales\crptCommissionByBrands.rpt"
            Dim attchementname, emailsubject, emailmsg, attachfilepath As String
            If btn.Name = "cmd_Sales_Email" Then
                If cmb_Sales_Email.Text = "" Then
                    MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
                attchementname = lst_Sales_Menu.SelectedItem.ToString.Replace("/", "") & getstringvaluefordatetime()
            End If
            ModReports.DisplayReportwithSubReport(rptSql, frpath, "BranchDetails", "Select * from Branch_Information", "", "", "", 60, True, "", "", attchementname)
            If attchementname <> "" Then
                Dim attachments1 As New ArrayList
                attachments1.Add(Application.StartupPath & "\Export\" & attchementname & ".pdf")
                If sendemail(cmb_Sales_Email.Text, lst_Sales_Menu.SelectedItem, "", attachments1, "", "", lst_Sales_Menu.SelectedItem) = "" Then
                    MsgBox("Email sent Successfully", MsgBoxStyle.Information, AppTitle)
                End If
            End If
        End If
        If rstr = "Product Sales Hit Parades" Then
            Try
                If cmb_Sales_PriceQuantity.Text = "" Or cmb_Sales_TopBottom.Text = "" Or txt_Sales_Number.Text = "" Then
                    MsgBox("Please enter or select all the Values in Hit Parades Group", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
                xstr3 = "Select CentralProductCode as [Code],'' as [Sr.No],CentralProductCode as [Code],ProductDescription,sum(Qty) as Quantity,sum(TotalLinePrice/(1+(VatPercentage/100))) as [Line Price],Sum(CostPrice) as [Total Cost Price],case when sum(TotalLinePrice)=0 then 0 else (sum(TotalLinePrice/(1+(VatPercentage/100)))-Sum(CostPrice))/sum(TotalLinePrice/(1+(VatPercentage/100))) * 100 end as Margin  from  View_rpt_ProductServicesSales where 1=1 "
                frmstr1 = "Select CentralProductCode ,ProductDescription,sum(Qty) as Qty,Sum(LineDiscountTotal) as LineDiscountTotal,sum(TotalLinePrice/(1+(VatPercentage/100))) as TotalLinePrice,Sum(CostPrice) as CostPrice,VatPercentage,Customer_FirstName from  View_rpt_ProductServicesSales where 1=1 "
                If txt_Sales_Number.Text <> "" Then
                    xstr3 = Replace(xstr3, "Select", "Select Top " & CInt(Val(txt_Sales_Number.Text)))
                    frmstr = Replace(frmstr, "Select", "Select Top " & CInt(Val(txt_Sales_Number.Text)))
                End If
                If cmb_Sales_ServiceorProduct.Text <> "" Then
                    If cmb_Sales_ServiceorProduct.Text = "Services" Then
                        xstr3 = xstr3 & " and IsProduct=0 "
                        frmstr = frmstr & " and IsProduct=0 "
                    End If
                    If cmb_Sales_ServiceorProduct.Text = "Products" Then
                        xstr3 = xstr3 & " and IsProduct=1 "
                        frmstr = frmstr & " and IsProduct=1 "
                    End If
                End If
                CriteriaStr = cmb_Sales_TopBottom.Text & " " & txt_Sales_Number.Text & " " & cmb_Sales_ServiceorProduct.Text & " by " & cmb_Sales_PriceQuantity.Text
                If dtp_Sales_FromDate.Checked = True Then
                    xstr3 = xstr3 & " and Sales_OrderDate>'" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                    frmstr = frmstr & "  and Sales_OrderDate>'" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                    CriteriaStr = CriteriaStr & " From " & dtp_Sales_FromDate.Value
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    xstr3 = xstr3 & "  and Sales_OrderDate<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                    frmstr = frmstr & "  and Sales_OrderDate<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                    CriteriaStr = CriteriaStr & " To" & dtp_Sales_ToDate.Value
                End If
                ' '''''''''''''''''''''''''''''''' Handling Products fields
                If txt_Sales_Products_CentralProductCode.Text <> "" Then
                    xstr3 = xstr3 & " and CentralProductCode='" & FixQuotes(txt_Sales_Products_CentralProductCode.Tag) & "'"
                    frmstr = frmstr & " and CentralProductCode='" & FixQuotes(txt_Sales_Products_CentralProductCode.Tag) & "'"
                    CriteriaStr = CriteriaStr & " Product Code=" & txt_Sales_Products_CentralProductCode.Text
                End If
                If txt_Sales_Products_Name.Text <> "" Then
                    xstr3 = xstr3 & " and Product_Name like '%" & FixQuotes(txt_Sales_Products_Name.Text) & "%'"
                    frmstr = frmstr & " and Product_Name like '%" & FixQuotes(txt_Sales_Products_Name.Text) & "%'"
                    CriteriaStr = CriteriaStr & ", Product Name like " & txt_Sales_Products_Name.Text
                End If
                If txt_Sales_Products_Description.Text <> "" Then
                    xstr3 = xstr3 & " and ProductDescription='" & FixQuotes(txt_Sales_Products_Description.Text) & "'"
                    frmstr = frmstr & " and ProductDescription='" & FixQuotes(txt_Sales_Products_Description.Text) & "'"
                    CriteriaStr = CriteriaStr & ", Product Description like " & txt_Sales_Products_Description.Text
                End If
                If cmb_Sales_Products_Category.Text <> "" Then
                    xstr3 = xstr3 & " and Category_Name1='" & FixQuotes(cmb_Sales_Products_Category.Text) & "' and IsProduct=1 "
                    frmstr = frmstr & " and Category_Name1='" & FixQuotes(cmb_Sales_Products_Category.Text) & "' and IsProduct=1 "
                    CriteriaStr = CriteriaStr & ", Product Category = " & cmb_Sales_Products_Category.Text
                End If
                If cmb_Sales_Brand.Text <> "" Then
                    xstr3 = xstr3 & " and Category_Name2='" & FixQuotes(cmb_Sales_Brand.Text) & "'"
                    frmstr = frmstr & " and Category_Name2='" & FixQuotes(cmb_Sales_Brand.Text) & "'"
                    CriteriaStr = CriteriaStr & ", Product Brand = " & cmb_Sales_Brand.Text
                End If
                If cmb_Sales_SubCategory.Text <> "" Then
                    xstr3 = xstr3 & " and centralproductcode in (select central_product_code from product_master where subcategoryid in (SELECT  Category_Id2 FROM Product_Categories_Level1 INNER JOIN SubCategories ON Product_Categories_Level1.Category_Id1 = SubCategories.Category_ID1 where  Category_Name2='" & FixQuotes(cmb_Sales_SubCategory.Text) & "' and Category_Name1='" & FixQuotes(cmb_Sales_Products_Category.Text) & "' and IsProduct=1  and SubCategories.Is_Deleted='N')) "
                    frmstr = frmstr & " and centralproductcode in (select central_product_code from product_master where subcategoryid in (SELECT  Category_Id2 FROM Product_Categories_Level1 INNER JOIN SubCategories ON Product_Categories_Level1.Category_Id1 = SubCategories.Category_ID1 where  Category_Name2='" & FixQuotes(cmb_Sales_SubCategory.Text) & "' and Category_Name1='" & FixQuotes(cmb_Sales_Products_Category.Text) & "' and IsProduct=1  and SubCategories.Is_Deleted='N')) "
                    If CriteriaStr <> "" Then
                        CriteriaStr = CriteriaStr & vbLf & "Subcategory=" & cmb_Sales_SubCategory.Text
                    Else
                        CriteriaStr = "Subcategory=" & cmb_Sales_SubCategory.Text
                    End If
                End If
                If cmb_Sales__SubSubCategory.Text <> "" Then
                    xstr3 = xstr3 & " and centralproductcode in (select central_product_code from product_master where category_ID3 in (SELECT  Category_Id3 FROM ViewCategories123  where Category_Name3='" & FixQuotes(cmb_Sales__SubSubCategory.Text) & "' and Category_Name2='" & FixQuotes(cmb_Sales_SubCategory.Text) & "' and Category_Name1='" & FixQuotes(cmb_Sales_Products_Category.Text) & "'))"
                    frmstr = frmstr & " and centralproductcode in (select central_product_code from product_master where category_ID3 in (SELECT  Category_Id3 FROM ViewCategories123  where Category_Name3='" & FixQuotes(cmb_Sales__SubSubCategory.Text) & "' and Category_Name2='" & FixQuotes(cmb_Sales_SubCategory.Text) & "' and Category_Name1='" & FixQuotes(cmb_Sales_Products_Category.Text) & "'))"

                    If CriteriaStr <> "" Then
                        CriteriaStr = CriteriaStr & vbLf & "Sub Sub category=" & cmb_Sales__SubSubCategory.Text
                    Else
                        CriteriaStr = "Sub Sub category=" & cmb_Sales__SubSubCategory.Text
                    End If
                End If
                ' '''''''''''''''''''''''''' Handling Services Fields
                If txt_Sales_Services_ServiceCode.Text <> "" Then
                    xstr3 = xstr3 & " and CentralProductCode='" & FixQuotes(txt_Sales_Services_ServiceCode.Tag) & "'"
                    frmstr = frmstr & " and CentralProductCode='" & FixQuotes(txt_Sales_Services_ServiceCode.Tag) & "'"
                    CriteriaStr = CriteriaStr & ", Service Code= " & txt_Sales_Services_ServiceCode.Text
                End If
                If txt_Sales_Services_ServiceName.Text <> "" Then
                    xstr3 = xstr3 & " and Product_Name like '%" & FixQuotes(txt_Sales_Services_ServiceName.Text) & "%'"
                    frmstr = frmstr & " and Product_Name like '%" & FixQuotes(txt_Sales_Services_ServiceName.Text) & "%'"
                    CriteriaStr = CriteriaStr & ", Service Name Like " & txt_Sales_Services_ServiceName.Text
                End If
                If txt_Sales_Services_Description.Text <> "" Then
                    xstr3 = xstr3 & " and ProductDescription like '%" & FixQuotes(txt_Sales_Services_Description.Text) & "%'"
                    frmstr = frmstr & " and ProductDescription like '%" & FixQuotes(txt_Sales_Services_Description.Text) & "%'"
                    CriteriaStr = CriteriaStr & ", Service Description like " & txt_Sales_Services_Description.Text
                End If
                If Cmb_Sales_Services_Category.Text <> "" Then
                    xstr3 = xstr3 & " and Category_Name1='" & FixQuotes(Cmb_Sales_Services_Category.Text) & "' and IsProduct=0 "
                    frmstr = frmstr & " and Category_Name1='" & FixQuotes(Cmb_Sales_Services_Category.Text) & "' and IsProduct=0 "
                    CriteriaStr = CriteriaStr & ", Service category=" & Cmb_Sales_Services_Category.Text
                End If
                If txt_Sales_CustomerName.Text <> "" Then
                    xstr3 = xstr3 & " and Customer_AcNo='" & FixQuotes(txt_Sales_CustomerName.Tag) & "'"
                    frmstr = frmstr & " and Customer_AcNo='" & FixQuotes(txt_Sales_CustomerName.Tag) & "'"
                    CriteriaStr = CriteriaStr & ", Customer=" & txt_Sales_CustomerName.Tag + "-" + txt_Sales_CustomerName.Text
                End If
                If txt_Sales_Customer_PostCode.Text <> "" Then
                    xstr3 = xstr3 & " and Customer_PostCode='" & FixQuotes(txt_Sales_Customer_PostCode.Text) & "'"
                    frmstr = frmstr & " and Customer_PostCode='" & FixQuotes(txt_Sales_Customer_PostCode.Text) & "'"
                    CriteriaStr = CriteriaStr & ", Customers PostCode=" & txt_Sales_Customer_PostCode.Text
                End If
                If cmb_Sales_Customer_Gender.Text <> "" Then
                    xstr3 = xstr3 & " and Gender='" & FixQuotes(cmb_Sales_Customer_Gender.Text) & "'"
                    frmstr = frmstr & " and Gender='" & FixQuotes(cmb_Sales_Customer_Gender.Text) & "'"
                    CriteriaStr = CriteriaStr & ", Customers Gender=" & cmb_Sales_Customer_Gender.Text
                End If
                If txt_Sales_Customer_FromAge.Text <> "" Then
                    xstr3 = xstr3 & " and Age>=" & Val(txt_Sales_Customer_FromAge.Text)
                    frmstr = frmstr & " and Age>=" & Val(txt_Sales_Customer_FromAge.Text)

                    CriteriaStr = CriteriaStr & ", Customers Age From " & txt_Sales_Customer_FromAge.Text
                End If
                If txt_Sales_Customer_ToAge.Text <> "" Then
                    xstr3 = xstr3 & " and Age<=" & Val(txt_Sales_Customer_ToAge.Text)
                    frmstr = frmstr & " and Age<=" & Val(txt_Sales_Customer_ToAge.Text)
                    CriteriaStr = CriteriaStr & ", Customers Age To " & txt_Sales_Customer_ToAge.Text
                End If
                xstr3 = xstr3 & " Group by CentralProductCode,ProductDescription "

                CriteriaStr = "SearchCriteria :" & CriteriaStr
                rptSearchstring = "Select CentralProductCode ,ProductDescription,sum(Qty) as Qty,Sum(LineDiscountTotal) as LineDiscountTotal,sum(TotalLinePrice) as TotalLinePrice,sum(Vatamt) as VATAmt,Sum(CostPrice) as CostPrice,VatPercentage,'" & FixQuotes(CriteriaStr) & "' as Customer_FirstName,PricingType from  View_rpt_ProductServicesSales where 1=1 "
                frmstr = rptSearchstring & frmstr & " Group by CentralProductCode,ProductDescription,VatPercentage,Customer_FirstName,PricingType "
                Dim sstrorderby As String
                If cmb_Sales_PriceQuantity.Text <> "" Then
                    If cmb_Sales_PriceQuantity.Text = "Price" Then
                        sstrorderby = " Order By sum(TotalLinePrice) "
                    ElseIf cmb_Sales_PriceQuantity.Text = "Margin" Then
                        sstrorderby = " Order by case when sum(TotalLinePrice)=0 then 0 else ((sum(TotalLinePrice-VATAMT)-Sum(CostPrice))/sum(TotalLinePrice-vatamt)) * 100 end "
                    Else
                        sstrorderby = " Order By sum(Qty) "
                    End If

                End If
                If cmb_Sales_TopBottom.Text <> "" Then
                    If cmb_Sales_TopBottom.Text = "Top" Then
                        sstrorderby = sstrorderby & " Desc"
                    Else
                        sstrorderby = sstrorderby & " Asc"
                    End If
                End If
                frmReport.SqlString = xstr3 & sstrorderby

                frmReport.ReportSql = Replace(frmstr, "Select", "Select Top " & CInt(Val(txt_Sales_Number.Text)), 1, 1) & sstrorderby


                frmReport.ReportPath = "..\Reports\Sales\crptSoldItems_HitParade.rpt"
                frmReport.ReportDisplay = "Products Hit Parade"
                frmReport.ReportLabel = CriteriaStr
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ReportType = "DisplayReport"
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting Products Hit Parades", MsgBoxStyle.Information, AppTitle)
            End Try
        End If
        '' Multiple Report in csv
        If rstr = "Accounts Sales Report in CSV" Then
            Try
                If dtp_Sales_FromDate.Checked = False Or dtp_Sales_ToDate.Checked = False Then
                    MsgBox("Please select the Date range", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
                Dim ExcludeColumns As String
                Dim dtable1 As DataTable
                Dim xi As Integer
                dtable1 = LoadDataTable("Select Reason from General_ReasonList where TableLinkedTo='N_ExcludeColumns'")
                For xi = 0 To dtable1.Rows.Count - 1
                    If ExcludeColumns = "" Then
                        ExcludeColumns = dtable1.Rows(xi).Item("Reason")
                    Else
                        ExcludeColumns = ExcludeColumns & "," & dtable1.Rows(xi).Item("Reason")
                    End If
                Next

                ExporttoCSV("AccountsSalesCSV " & getstringvaluefordate(dtp_Sales_FromDate.Value.Date) & " " & getstringvaluefordate(dtp_Sales_ToDate.Value.Date) & ".csv", "Post_Transactions_Category '" & FormatDate(dtp_Sales_FromDate.Value) & "','" & FormatDate(dtp_Sales_ToDate.Value) & "'", True, False, ExcludeColumns, dtp_Sales_FromDate.Value.Date.ToShortDateString & "---" & dtp_Sales_ToDate.Value.Date.ToShortDateString)
            Catch ex As Exception
                MsgBox("Error in getting Accounts Sales Report in CSV " & ex.Message, MsgBoxStyle.Information, AppTitle)
            End Try
        End If

        If rstr = "Non Selling Items" Then
            Try
                If dtp_Sales_FromDate.Checked = False Or dtp_Sales_ToDate.Checked = False Then
                    MsgBox("Please select the Date range", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
                xstr3 = "Select Central_product_code as [Product Code],Product_Description as [Description],Category_Name1 as [Category],Physical_Qty as Instock,Stock_Max_Level as [Max. Level],Reorder_Level as [Min. Level] from view_rpt_ProductsList  where Central_product_code not in ("
                sstr3 = "Select distinct isnull(CentralProductcode,'') from View_rpt_ProductServicesSales where 1=1 "
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = sstr3 & " and Sales_OrderDate>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                    CriteriaStr = " From " & dtp_Sales_FromDate.Value
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and Sales_OrderDate<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                    CriteriaStr = CriteriaStr & " to " & dtp_Sales_ToDate.Value
                End If
                Dim stckstring As String = IIf(chk_Sales_OnlyInStock.Checked = True, " and Physical_qty>0", "")
                frmReport.ReportPath = "..\Reports\Sales\crptNonSellingItems.rpt"
                If NonSellingwithLastSold = "Yes" Then
                    frmstr = "Select dbo.GetLastSoldDate(central_product_code) as ModifiedBy,'" & FixQuotes(CriteriaStr) & "' as Catalogue_PageNumber,*,'" & FixQuotes(CriteriaStr) & "' as Catalogue_PageNumber from view_rpt_ProductsList where Central_product_code not in ("
                    frmReport.SqlString = xstr3 & sstr3 & " )" & stckstring & " Order by Category_NAME1,Product_Description"
                Else
                    frmstr = "Select '" & FixQuotes(CriteriaStr) & "' as Catalogue_PageNumber,*,'" & FixQuotes(CriteriaStr) & "' as Catalogue_PageNumber from view_rpt_ProductsList where Central_product_code not in ("
                    frmReport.SqlString = xstr3 & sstr3 & " )" & stckstring & " Order by Category_NAME1,Product_Description"
                End If
                frmReport.ReportSql = frmstr & sstr3 & " )" & stckstring & " Order by Category_NAME1,Product_Description"
                frmReport.ReportDisplay = "Non selling Items"
                frmReport.ReportLabel = "Non selling Items"
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                frmReport.ReportType = "DisplayReport"
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting Non Selling Items", MsgBoxStyle.Information, AppTitle)
            End Try
        End If
        If rstr = "Sales Turn Over By Category" Then
            Try
                xstr3 = "Select Category_Name1 + Case when IsProduct=1 then '-Product' else '-Service' end, '' as [Sr.No],Category_Name1 + Case when IsProduct=1 then '-Product' else '-Service' end as [Category Name],sum(TotalLineprice/(1+(Vatpercentage/100))) as [Catgeory sales] from view_rpt_ProductServicesSales  where 1=1 "
                frmstr = "Select * from View_rpt_ProductServicesSales where 1=1 "
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = sstr3 & " and Sales_OrderDate>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                    CriteriaStr = " From " & dtp_Sales_FromDate.Value
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and Sales_OrderDate<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                    CriteriaStr = CriteriaStr & " to " & dtp_Sales_ToDate.Value
                End If
                If ExcludePayPointPayZonePayOut_SalesCategoriesSummary = "Yes" Then  '' paypoint and zone
                    sstr3 = sstr3 & " and CentralProductCode not in ('1111','22222222','33333333') "
                ElseIf ExcludePayOut_SalesSummary = "Yes" Then  '' paypoint 
                    sstr3 = sstr3 & " and CentralProductCode not in ('1111') "
                End If
                frmReport.ReportPath = "..\Reports\Sales\crptCategories_SalesSummary.rpt"
                frmReport.SqlString = xstr3 & sstr3 & " group By Category_Name1  + Case when IsProduct=1 then '-Product' else '-Service' end "
                frmstr = frmstr & sstr3 & " Order By IsProduct Desc"
                frmReport.ReportSql = Replace(frmstr, "*", "'" & FixQuotes(CriteriaStr) & "' as Customer_FirstName,*,'" & FixQuotes(CriteriaStr) & "' as Customer_FirstName")
                frmReport.ReportDisplay = "Sales Turn Over By Category"
                frmReport.ReportLabel = "Sales Turn Over By Category "
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                frmReport.Paramater1 = "Sales Turn Over By Category " & CriteriaStr
                frmReport.ReportType = "DisplayReport"
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting Sales Turn Over By Category Details", MsgBoxStyle.Information, AppTitle)
            End Try
        End If
        If rstr = "Sales Invoice Summary" Then
            xstr3 = "Select Sales_OrderDate as [Date],'' as [Sr.No],Type,CentralProductCode as [Code],ProductDescription as [Description],TotalLinePrice/(1+(VatPercentage/100)) as [Price Exc.VAT],CostPrice,IsProduct from View_rpt_ProductServicesSales where 1=1 "
            frmstr = "Select (Select Top  1 Usr_FName  From User_Logins where Usr_code  = UserID) As SupplierName,* from  View_rpt_ProductServicesSales where 1=1 "
            If dtp_Sales_FromDate.Checked = True Then
                sstr3 = sstr3 & " and Sales_OrderDate>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                CriteriaStr = " From " & dtp_Sales_FromDate.Value
            End If
            If dtp_Sales_ToDate.Checked = True Then
                sstr3 = sstr3 & " and Sales_OrderDate<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                CriteriaStr = CriteriaStr & " to " & dtp_Sales_ToDate.Value
            End If
            xstr3 = xstr3 & sstr3 & " Order By SupplierName,Type desc,sales_orderdate"
            frmstr = frmstr & sstr3 & " Order By SupplierName,Type desc,sales_orderdate"
            Dim attchementname, emailsubject, emailmsg, attachfilepath As String
            If btn.Name = "cmd_Sales_Email" Then
                If cmb_Sales_Email.Text = "" Then
                    MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
                attchementname = lst_Sales_Menu.SelectedItem.ToString.Replace("/", "") & getstringvaluefordatetime()
            End If
            ModReports.DisplayReportwithSubReport(frmstr, "..\Reports\Sales\RptSalesInvoiceSummaryNew.rpt", "BranchDetails", "Select * from Branch_Information", "PaymentDetails", "SElect  case when paymentfor='Sales Payment' then 'Sales' when paymentfor ='Sales Refunds' or paymentfor='Refund Payment' then  'Refunds' end as PaymentFor,*,case when paymentfor='Sales Payment' then 'Sales' else 'Refunds' end as PaymentFor From View_SalesPayments where   case when paymentfor='Sales Payment' then 'Sales'+convert(nvarchar(20), Sales_OrderID) +TillNo         when  paymentfor ='Sales Refunds' or paymentfor='Refund Payment' then  'Refunds'+convert(nvarchar(20), RefundID)+TillNo end in (Select distinct [Type] +convert(nvarchar(20), Sales_OrderID)+TillNo From View_rpt_ProductServicesSales where 1=1 " & sstr3 & ")  ", "", 60, False, "", "", attchementname)
            If attchementname <> "" Then
                Dim attachments1 As New ArrayList
                attachments1.Add(Application.StartupPath & "\Export\" & attchementname & ".pdf")
                If sendemail(cmb_Sales_Email.Text, lst_Sales_Menu.SelectedItem, "", attachments1, "", "", lst_Sales_Menu.SelectedItem) = "" Then
                    MsgBox("Email sent Successfully", MsgBoxStyle.Information, AppTitle)
                End If
            End If
        End If
        If rstr = "Sales VAT Breakdown" Or rstr = "Sales Tax Breakdown" Then
            If ExcludePayPointPayZonePayOut_SalesCategoriesSummary = "Yes" Then  ' paypoint and zone
                frmstr = "Select * from  View_rpt_ProductServicesSales where 1=1 and CentralProductCode not in ('1111','22222222','33333333') "
            ElseIf ExcludePayOut_SalesSummary = "Yes" Then  '' paypoint 
                frmstr = "Select * from  View_rpt_ProductServicesSales where 1=1 and CentralProductCode not in ('1111') "
            Else
                frmstr = "Select * from  View_rpt_ProductServicesSales where 1=1 "
            End If
            If dtp_Sales_FromDate.Checked = True Then
                sstr3 = sstr3 & " and Sales_OrderDate>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                CriteriaStr = " From " & dtp_Sales_FromDate.Value
            End If
            If dtp_Sales_ToDate.Checked = True Then
                sstr3 = sstr3 & " and Sales_OrderDate<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                CriteriaStr = CriteriaStr & " to " & dtp_Sales_ToDate.Value
            End If

            frmstr = frmstr & sstr3

            Dim attchementname, emailsubject, emailmsg, attachfilepath As String
            If btn.Name = "cmd_Sales_Email" Then
                If cmb_Sales_Email.Text = "" Then
                    MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
                attchementname = lst_Sales_Menu.SelectedItem.ToString.Replace("/", "") & getstringvaluefordatetime()
            End If
            ModReports.DisplayReportwithSubReport(frmstr, "..\Reports\Sales\crptSalesVATSummary_onreceipt.rpt", "BranchDetails", "Select * from Branch_Information", "", "", "", 60, False, "", "", attchementname)
            If attchementname <> "" Then
                Dim attachments1 As New ArrayList
                attachments1.Add(Application.StartupPath & "\Export\" & attchementname & ".pdf")
                If sendemail(cmb_Sales_Email.Text, lst_Sales_Menu.SelectedItem, "", attachments1, "", "", lst_Sales_Menu.SelectedItem) = "" Then
                    MsgBox("Email sent Successfully", MsgBoxStyle.Information, AppTitle)
                End If
            End If
        End If
        If rstr = "Average Spent Analysis" Then
            If ExcludePayPointPayZonePayOut_SalesCategoriesSummary = "Yes" Then  ' paypoint and zone
                frmstr = "Select  DATEADD(dd, 0, DATEDIFF(dd, 0, Sales_OrderDate)) as Date1,count(distinct(sales_orderid)) as TotalCustomers,sum(case when PricingType='Wholesale' then TotalLinePrice+Vatamt ELSE TotalLinePrice END ) as TotalSalesValue,sum(VATAMT) as VATAMT ,TillNo,case when PricingType='Wholesale' then '99999' ELSE '' END as Val1 from  View_rpt_ProductServicesSales where 1=1 and CentralProductCode not in ('1111','22222222','33333333') "
            ElseIf ExcludePayOut_SalesSummary = "Yes" Then  '' paypoint 
                frmstr = "Select DATEADD(dd, 0, DATEDIFF(dd, 0, Sales_OrderDate)) as Date1,count(distinct(sales_orderid))  as TotalCustomers,sum(case when PricingType='Wholesale' then TotalLinePrice+Vatamt ELSE TotalLinePrice END) as TotalSalesValue,sum(VATAMT) as VATAMT ,TillNo,case when PricingType='Wholesale' then '99999' ELSE '' END as Val1 from  View_rpt_ProductServicesSales where 1=1 and CentralProductCode not in ('1111') "
            Else
                frmstr = "Select DATEADD(dd, 0, DATEDIFF(dd, 0, Sales_OrderDate)) as Date1,count(distinct(sales_orderid))  as TotalCustomers,sum(case when PricingType='Wholesale' then TotalLinePrice+Vatamt ELSE TotalLinePrice END) as TotalSalesValue,sum(VATAMT) as VATAMT ,TillNo,case when PricingType='Wholesale' then '99999' ELSE '' END as Val1 from  View_rpt_ProductServicesSales where 1=1 "
            End If

            If dtp_Sales_FromDate.Checked = True Then
                sstr3 = sstr3 & " and Sales_OrderDate>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                CriteriaStr = "From " & dtp_Sales_FromDate.Value
            End If
            If dtp_Sales_ToDate.Checked = True Then
                sstr3 = sstr3 & " and Sales_OrderDate<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                CriteriaStr = CriteriaStr & " to " & dtp_Sales_ToDate.Value
            End If
            If cmb_Sales_TillNo.Text <> "" Then
                sstr3 = sstr3 & " and TillNo='" & FixQuotes(cmb_Sales_TillNo.Text) & "'"
                CriteriaStr = CriteriaStr & " Till No " & cmb_Sales_TillNo.Text
            End If
            frmstr = Replace(frmstr, "Select ", "Select '" & FixQuotes(CriteriaStr) & "' as SearchCriteria, ") & sstr3 & " Group by TillNo,DATEADD(dd, 0, DATEDIFF(dd, 0, Sales_OrderDate)),PricingType  Order by DATEADD(dd, 0, DATEDIFF(dd, 0, Sales_OrderDate)),TillNo,SearchCriteria"
            Dim attchementname, emailsubject, emailmsg, attachfilepath As String
            If btn.Name = "cmd_Sales_Email" Then
                If cmb_Sales_Email.Text = "" Then
                    MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
                attchementname = lst_Sales_Menu.SelectedItem.ToString.Replace("/", "") & getstringvaluefordatetime()
            End If
            ModReports.DisplayReportwithSubReport(frmstr, "..\Reports\Sales\crptAverageSalesbyDay.rpt", "BranchDetails", "Select * from Branch_Information", "", "", "", 60, False, "", "", attchementname)
            If attchementname <> "" Then
                Dim attachments1 As New ArrayList
                attachments1.Add(Application.StartupPath & "\Export\" & attchementname & ".pdf")
                If sendemail(cmb_Sales_Email.Text, lst_Sales_Menu.SelectedItem, "", attachments1, "", "", lst_Sales_Menu.SelectedItem) = "" Then
                    MsgBox("Email sent Successfully", MsgBoxStyle.Information, AppTitle)
                End If
            End If

        End If
        If rstr = "Sales Summary" Then
            Try
                If ExcludePayPointPayZonePayOut_SalesCategoriesSummary = "Yes" Then  ' paypoint and zone
                    xstr3 = "Select * from View_Sales_GroupingSummary  where CentralProductCode not in ('1111','22222222','33333333')  "
                    frmstr = "Select * from View_Sales_GroupingSummary where CentralProductCode not in ('1111','22222222','33333333')  "
                ElseIf ExcludePayOut_SalesSummary = "Yes" Then  '' paypoint 
                    xstr3 = "Select * from View_Sales_GroupingSummary  where CentralProductCode not in ('1111')  "
                    frmstr = "Select * from View_Sales_GroupingSummary where CentralProductCode not in ('1111')  "
                Else
                    xstr3 = "Select * from View_Sales_GroupingSummary  where 1=1 "
                    frmstr = "Select * from View_Sales_GroupingSummary where 1=1 "
                End If

                ''''''' delete prev dates
                Dim dtfrom, dtto As Date
                dtfrom = dtp_Sales_FromDate.Value
                dtto = (DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value))
                CriteriaStr = " From " & dtp_Sales_FromDate.Value
                CriteriaStr = CriteriaStr & " to " & dtp_Sales_ToDate.Value
                Conn.Execute("Delete from dateListing")
                Conn.Execute("insert into dateListing values ('" & FormatDateAlongTime(dtfrom) & "','" & FormatDateAlongTime(dtto) & "')")

                Dim attchementname, emailsubject, emailmsg, attachfilepath As String
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    attchementname = lst_Sales_Menu.SelectedItem.ToString.Replace("/", "") & getstringvaluefordatetime()
                End If

                If ExcludePayPointPayZonePayOut_SalesCategoriesSummary = "Yes" Then  ' paypoint and zone
                    ModReports.DisplayReportwithSubReport("Select '" & FixQuotes(CriteriaStr) & "' as Criteria, *,'" & FixQuotes(CriteriaStr) & "' as Criteria from View_Sales_GroupingSummary where CentralProductCode not in ('1111','22222222','33333333') ", "..\Reports\Sales\crptWeeklySalesSheet.rpt", "BranchDetails", "Select * from Branch_Information", "CategoryRpt", "Select * from View_Sales_GroupingSummary where  CentralProductCode not in ('1111','22222222','33333333') ", "", 60, False, "TransactionsDtls", "Select * from View_rpt_Transactions_Summary_1 where (paymentfor in ('Sales Payment','Refund Payment','Sales Refund') and Payment_Date>='" & FormatDate(dtfrom) & "' and Payment_Date<'" & FormatDate(dtto) & "')", attchementname)
                Else
                    ModReports.DisplayReportwithSubReport(Replace(frmstr, "*", "'" & FixQuotes(CriteriaStr) & "' as Criteria, *,'" & FixQuotes(CriteriaStr) & "' as Criteria"), "..\Reports\Sales\crptWeeklySalesSheet.rpt", "BranchDetails", "Select * from Branch_Information", "CategoryRpt", frmstr, "", 60, False, "TransactionsDtls", "Select * from View_rpt_Transactions_Summary_1 where (paymentfor in ('Sales Payment','Refund Payment','Sales Refund') and Payment_Date>='" & FormatDate(dtfrom) & "' and Payment_Date<'" & FormatDate(dtto) & "')", attchementname)

                End If
                If attchementname <> "" Then
                    Dim attachments1 As New ArrayList
                    attachments1.Add(Application.StartupPath & "\Export\" & attchementname & ".pdf")
                    If sendemail(cmb_Sales_Email.Text, lst_Sales_Menu.SelectedItem, "", attachments1, "", "", lst_Sales_Menu.SelectedItem) = "" Then
                        MsgBox("Email sent Successfully", MsgBoxStyle.Information, AppTitle)
                    End If
                End If
            Catch ex As Exception
                MsgBox("Error in getting Sales Summary", MsgBoxStyle.Information, AppTitle)
            End Try

        End If
        If rstr = "Sales Turnover by Source" Then
            Try
                xstr3 = "Select * from View_rpt_salesbywebsite  where 1=1 "
                frmstr = "Select * from View_rpt_salesbywebsite where 1=1 "
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = sstr3 & " and Sales_OrderDate>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                    CriteriaStr = " From " & dtp_Sales_FromDate.Value
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and Sales_OrderDate<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                    CriteriaStr = CriteriaStr & " to " & dtp_Sales_ToDate.Value
                End If
                frmReport.ReportPath = "..\Reports\Sales\crptSalesbyWebsite.rpt"
                frmReport.SqlString = xstr3 & sstr3
                frmReport.ReportSql = frmstr & sstr3
                frmReport.ReportSql = Replace(frmReport.ReportSql, "*", "'" & FixQuotes(CriteriaStr) & "'  as TransportedCarrier,*,'" & FixQuotes(CriteriaStr) & "' as TransportedCarrier")
                frmReport.ReportDisplay = "Sales Turn Over By Category"
                frmReport.ReportLabel = "Sales Turn Over By Category "
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                frmReport.Paramater1 = ""
                frmReport.ReportType = "DisplayReport"
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting Sales Turn Over By Category Details", MsgBoxStyle.Information, AppTitle)
            End Try
        End If
        If rstr = "Sales Turn Over By Brand" Then
            Try
                xstr3 = "Select Category_Name2,'' as [Sr.No],Category_Name2  [Brand Name],sum(TotalLineprice/(1+(Vatpercentage/100))) as [Brand sales] from view_rpt_ProductServicesSales  where 1=1 "
                frmstr = "Select * from View_rpt_ProductServicesSales where 1=1 "
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = sstr3 & " and Sales_OrderDate>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                    CriteriaStr = " From " & dtp_Sales_FromDate.Value
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and Sales_OrderDate<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                    CriteriaStr = CriteriaStr & " to " & dtp_Sales_ToDate.Value
                End If
                frmReport.ReportPath = "..\Reports\Sales\crptSalesTurnOverByBrand.rpt"
                frmReport.ReportSql = Replace(frmstr, "*", "'" & FixQuotes(CriteriaStr) & "' as Customer_FirstName,*,'" & FixQuotes(CriteriaStr) & "' as Customer_FirstName") & sstr3
                frmReport.SqlString = xstr3 & sstr3 & " group By Category_Name2 "
                frmReport.ReportDisplay = "Sales Turn Over By Brand"
                frmReport.ReportLabel = "Sales Turn Over By Brand "
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                frmReport.Paramater1 = ""
                frmReport.ReportType = "DisplayReport"
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting Sales Turn Over By Category Details", MsgBoxStyle.Information, AppTitle)
            End Try
        End If
        If rstr = "Miscellaneous sales commission" Then

        End If
        If rstr = "Void Lines Summary" Then
            Try
                xstr3 = "Select '','' as str,DeletedOn as [Deleted On],Usr_Lname as [Deleted By],TillNo,ProductCode as [Code],Description,Qty,UnitPrice as [Price],Qty * UnitPrice as Total from View_DeletedLinesSummary  where 1=1 "
                frmstr = "Select * from View_DeletedLinesSummary where 1=1 "
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = sstr3 & " and DeletedOn>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                    CriteriaStr = " From " & dtp_Sales_FromDate.Value
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and DeletedOn<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                    CriteriaStr = CriteriaStr & " to " & dtp_Sales_ToDate.Value
                End If
                CriteriaStr = "Void Lines Summary " & CriteriaStr
                frmReport.ReportPath = "..\Reports\Sales\crptDeletedLinesSummary.rpt"
                frmReport.SqlString = xstr3 & sstr3 & " Order By DeletedOn Desc "
                sstr3 = sstr3 & " Order By DeletedOn Desc"
                frmReport.ReportSql = Replace(frmstr, "*", "'" & FixQuotes(CriteriaStr) & "' as DeletedReason,*,'" & FixQuotes(CriteriaStr) & "' as DeletedReason") & sstr3
                frmReport.ReportDisplay = "Void Lines Summary"
                frmReport.ReportLabel = "Void Lines Summary "
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ReportType = "DisplayReport"
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting Void Lines Summary", MsgBoxStyle.Information, AppTitle)
            End Try
        End If
        If rstr = "Age Restriction Log" Then
            Try
                xstr3 = "Select * from View_AgeRestrictionsLog  where 1=1 "
                frmstr = "Select * from View_AgeRestrictionsLog where 1=1 "
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = sstr3 & " and CreatedDateTime>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                    CriteriaStr = " From " & dtp_Sales_FromDate.Value
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and CreatedDateTime<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                    CriteriaStr = CriteriaStr & " to " & dtp_Sales_ToDate.Value
                End If
                frmReport.ReportPath = "..\Reports\Sales\crptAgeRestrictionLog.rpt"
                frmReport.SqlString = xstr3 & sstr3 & " Order By CreatedDateTime Desc "
                frmReport.ReportSql = frmstr & sstr3 & " Order By CreatedDateTime Desc"
                frmReport.ReportDisplay = "Age Restrictions Log"
                frmReport.ReportLabel = "Age Restrictions Log "
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                frmReport.Paramater1 = "Age Restrictions Log " & CriteriaStr
                frmReport.ReportType = "DisplayReport"
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting Age Restrictions Log", MsgBoxStyle.Information, AppTitle)
            End Try
        End If

        If rstr = "Sales Turn Over By Sub Category" Then
            Try
                xstr3 = "Select Category_Name1 + Case when IsProduct=1 then '-Product' else '-Service' end,                '' as [Sr.No],Category_Name1 + Case when IsProduct=1 then '-Product' else '-Service' end as [Category Name],subCategoryName,sum(TotalLineprice/(1+(Vatpercentage/100))) as [Catgeory sales] from View_rpt_ProductSales_SubCategories  where 1=1 "
                frmstr = "Select * from View_rpt_ProductSales_SubCategories where 1=1 "
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = sstr3 & " and Sales_OrderDate>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                    CriteriaStr = " From " & dtp_Sales_FromDate.Value
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and Sales_OrderDate<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                    CriteriaStr = CriteriaStr & " to " & dtp_Sales_ToDate.Value
                End If
                frmReport.ReportPath = "..\Reports\Sales\crptSubCategories_SalesSummary.rpt"
                frmReport.SqlString = xstr3 & sstr3 & " group By Category_Name1  + Case when IsProduct=1 then '-Product' else '-Service' end,SubCategoryName "
                frmstr = frmstr & sstr3 & " Order By IsProduct,Category_Name1,SubCategoryID "
                sstr3 = sstr3 & " Order By IsProduct,Category_Name1,SubCategoryID "
                frmReport.ReportSql = Replace(frmstr, "*", "'" & FixQuotes(CriteriaStr) & "' as CompanyName,*,'" & FixQuotes(CriteriaStr) & "' as CompanyName")
                frmReport.ReportDisplay = "Sales Turn Over By Sub Category"
                frmReport.ReportLabel = "Sales Turn Over By Sub Category "
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                frmReport.Paramater1 = "Sales Turn Over By Category " & CriteriaStr
                frmReport.ReportType = "DisplayReport"
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting Sales Turn Over By Category Details", MsgBoxStyle.Information, AppTitle)
            End Try
        End If
        If rstr = "Sales Turn Over By Day and Hour Of Week" Then
            Try
                SalesTurnOverbyHourandWeek()
                xstr3 = ""
                frmstr = "Select * from  Temp_SalesTurnOver Order By  SalesWeekDay,SalesHour"
                frmReport.SqlString = xstr3
                If PriceType = "Wholesale" Then
                    CriteriaStr = "Sales Turn Over By Day and Hour Of Week " & IIf(dtp_Sales_FromDate.Checked = True, " From " & dtp_Sales_FromDate.Value, "") & IIf(dtp_Sales_ToDate.Checked = True, " To " & dtp_Sales_ToDate.Value, "") & " Excluding Tax "
                Else
                    CriteriaStr = "Sales Turn Over By Day and Hour Of Week " & IIf(dtp_Sales_FromDate.Checked = True, " From " & dtp_Sales_FromDate.Value, "") & IIf(dtp_Sales_ToDate.Checked = True, " To " & dtp_Sales_ToDate.Value, "") & " Excluding VAT "
                End If
                frmReport.ReportSql = Replace(frmstr, "*", "'" & FixQuotes(CriteriaStr) & "' as TotalLineValue,*,'" & FixQuotes(CriteriaStr) & "' as TotalLineValue") & sstr3
                frmReport.ReportPath = "..\Reports\Sales\crpt_Sales_TurnOverbyHourandWeekDay.rpt"
                frmReport.ReportDisplay = "Sales Turn Over By Day and Hour Of Week "
                frmReport.ReportLabel = "Sales Turn Over By Day and Hour Of Week " & IIf(dtp_Sales_FromDate.Checked = True, " From " & dtp_Sales_FromDate.Value, "") & IIf(dtp_Sales_ToDate.Checked = True, " To " & dtp_Sales_ToDate.Value, "")
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                frmReport.ReportType = "DisplayReport"
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting Sales Turn Over By Day and Hour Of Week", MsgBoxStyle.Information, AppTitle)
            End Try
        End If

        If rstr = "Sales Discount Summary" Then
            Try
                Me.Cursor = Cursors.WaitCursor
                If dtp_Sales_FromDate.Checked = False And dtp_Sales_ToDate.Checked = False Then
                    MsgBox("Please select the Dates ", MsgBoxStyle.Information, AppTitle)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = " and Sales_OrderDate>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and Sales_OrderDate<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                End If
                CriteriaStr = "Sales between " & dtp_Sales_FromDate.Value & " and " & dtp_Sales_ToDate.Value
                sstr3 = sstr3 & " order by Sales_OrderDate"
                frmstr = "Select DISTINCT '" & FixQuotes(CriteriaStr) & "' as Customer_FirstName,*,'" & FixQuotes(CriteriaStr) & "' as Customer_FirstName from  View_Sales_DiscountsWise where linediscounttotal>0 "
                frmstr = frmstr & sstr3
                Dim attchementname, emailsubject, emailmsg, attachfilepath As String
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                    attchementname = lst_Sales_Menu.SelectedItem.ToString.Replace("/", "") & getstringvaluefordatetime()
                End If
                ModReports.DisplayReportwithSubReport(frmstr, "..\Reports\Sales\crpt_Sales_DiscountSummary.rpt", "SummaryDiscounts", "Select * from View_SummaryDiscounts where 1=1  " & sstr3, "BranchDetails", "Select * From Branch_Information", "", 55, False, "", "", attchementname)
                If attchementname <> "" Then
                    Dim attachments1 As New ArrayList
                    attachments1.Add(Application.StartupPath & "\Export\" & attchementname & ".pdf")
                    If sendemail(cmb_Sales_Email.Text, lst_Sales_Menu.SelectedItem, "", attachments1, "", "", lst_Sales_Menu.SelectedItem) = "" Then
                        MsgBox("Email sent Successfully", MsgBoxStyle.Information, AppTitle)
                    End If
                End If
                Me.Cursor = Cursors.Default
            Catch
                Me.Cursor = Cursors.Default
                MsgBox("Error In Printing the Sales Discount Report " & Err.Description, MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End Try
        End If
        If rstr = "Cash Drawer Transactions" Then
            Try
                frmReport.SqlString = ""
                frmstr = "Select * from  View_CashDrawer where 1=1 "

                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = " And TransactionDateTime>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and TransactionDateTime<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                End If
                frmstr = frmstr & sstr3 & " order by TransactionDateTime"
                CriteriaStr = "Cash Drawer Transactions " & IIf(dtp_Sales_FromDate.Checked = True, " From " & dtp_Sales_FromDate.Value, "") & IIf(dtp_Sales_ToDate.Checked = True, " To " & dtp_Sales_ToDate.Value, "")
                frmReport.ReportSql = Replace(frmstr, "*", "'" & FixQuotes(CriteriaStr) & "' as CashDrawer_BankedAmtID,*,'" & FixQuotes(CriteriaStr) & "' as CashDrawer_BankedAmtID")
                frmReport.ReportPath = "..\Reports\Sales\crptCashDrwaerBanking.rpt"
                frmReport.ReportDisplay = "Cash Drawer Transactions "
                frmReport.ReportLabel = "Cash Drawer Transactions " & IIf(dtp_Sales_FromDate.Checked = True, " From " & dtp_Sales_FromDate.Value, "") & IIf(dtp_Sales_ToDate.Checked = True, " To " & dtp_Sales_ToDate.Value, "")
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ReportType = "DisplayReport"
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting Cash Drawer Transactions", MsgBoxStyle.Information, AppTitle)
            End Try
        End If
        If rstr = "End Of Day Balancing" Then
            Try
                Me.Cursor = Cursors.WaitCursor
                frmstr = "Select * from  View_EndOfDayBalancingReport where 1=1 "
                If dtp_Sales_FromDate.Checked = False And dtp_Sales_ToDate.Checked = False Then
                    MsgBox("Please select the Dates ", MsgBoxStyle.Information, AppTitle)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = " and DailyBalancingDateTime>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and DailyBalancingDateTime<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                End If
                Dim attchementname, emailsubject, emailmsg, attachfilepath As String
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                    attchementname = lst_Sales_Menu.SelectedItem.ToString.Replace("/", "") & getstringvaluefordatetime()
                End If
                ModReports.DisplayReportwithSubReport(frmstr & sstr3, "..\Reports\Sales\crptEndOfDayBalancingDenominations.rpt", "BranchDetails", "Select * From Branch_Information", "", "", "", 55, False, "", "", attchementname)
                If attchementname <> "" Then
                    Dim attachments1 As New ArrayList
                    attachments1.Add(Application.StartupPath & "\Export\" & attchementname & ".pdf")
                    If sendemail(cmb_Sales_Email.Text, lst_Sales_Menu.SelectedItem, "", attachments1, "", "", lst_Sales_Menu.SelectedItem) = "" Then
                        MsgBox("Email sent Successfully", MsgBoxStyle.Information, AppTitle)
                    End If
                End If
                Me.Cursor = Cursors.Default
            Catch
                Me.Cursor = Cursors.Default
                MsgBox("Error in Printing the End Of Day Balancing Report " & Err.Description, MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End Try
        End If
        If rstr = "Sales/VAT Summary" Or rstr = "Sales/Tax Summary" Then
            Try
                xstr3 = "Select Sales_OrderDate as [Date],Sales_OrderID as [Ref.],TotalBillAmount-VATTotal as [Nett. Amount],VATTotal as [VAT],TotalBillAmount as [Gross Total],ActuallyPaidExcludingCredit AS [Paid Amount] from View_rpt_VATSummary where 1=1 "
                frmstr = "Select * from  View_rpt_VATSummary where 1=1 "
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = " and Sales_OrderDate>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and Sales_OrderDate<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                End If
                xstr3 = xstr3 & sstr3 & " order by Sales_OrderDate"
                sstr3 = sstr3 & " order by Sales_OrderDate"
                frmReport.SqlString = xstr3
                CriteriaStr = "Summary Details " & IIf(dtp_Sales_FromDate.Checked = True, " From " & dtp_Sales_FromDate.Value, "") & IIf(dtp_Sales_ToDate.Checked = True, " To " & dtp_Sales_ToDate.Value, "")
                frmReport.ReportSql = Replace(frmstr, "*", "'" & FixQuotes(CriteriaStr) & "' as Customer_FirstName,*,'" & FixQuotes(CriteriaStr) & "' as Customer_FirstName") & sstr3
                frmReport.ReportPath = "..\Reports\Sales\cprt_SalesVATSummary.rpt"
                frmReport.ReportDisplay = "Sales/VAT Summary "
                frmReport.ReportLabel = "Summary Details " & IIf(dtp_Sales_FromDate.Checked = True, " From " & dtp_Sales_FromDate.Value, "") & IIf(dtp_Sales_ToDate.Checked = True, " To " & dtp_Sales_ToDate.Value, "")
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ReportType = "DisplayReport"
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting VAT Summary Details", MsgBoxStyle.Information, AppTitle)
            End Try
        End If
        If rstr = "Modified Services Log" Then
            Try
                xstr3 = "Select ModifiedDateTime as [Date Time],Usr_Title + Usr_Fname + ' ' + Usr_Lname as [User Name],ColumnName as [Changed Value],PreviousValue as [From],NewValue as [To],PrimaryKeyValue as [Ref.] from View_CancelledAppointment_rpt_Details where 1=1 "
                frmstr = "Select * from  View_CancelledAppointment_rpt_Details where 1=1 "
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = " and ModifiedDateTime>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and ModifiedDateTime<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                End If
                sstr3 = sstr3 & " order by ModifiedDateTime"
                frmReport.SqlString = xstr3 & sstr3
                frmReport.ReportSql = frmstr & sstr3
                frmReport.ReportPath = "..\Reports\Sales\crptAppointmentsLog.rpt"
                frmReport.ReportDisplay = "Modified Services Log"
                frmReport.ReportLabel = "Modified Services Log  " & IIf(dtp_Sales_FromDate.Checked = True, " From " & dtp_Sales_FromDate.Value, "") & IIf(dtp_Sales_ToDate.Checked = True, " To " & dtp_Sales_ToDate.Value, "")
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                frmReport.Paramater1 = "Modified Services Log" & IIf(dtp_Sales_FromDate.Checked = True, " From " & dtp_Sales_FromDate.Value, "") & IIf(dtp_Sales_ToDate.Checked = True, " To " & dtp_Sales_ToDate.Value, "")
                frmReport.ReportType = "DisplayReport"
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting Modified Services Log", MsgBoxStyle.Information, AppTitle)
            End Try
        End If
        If rstr = "Petty Cash Summary by Reason" Then
            Dim strPayTp, rptCriteria, strpaymentfor, tp As String
            Try
                xstr3 = ""
                If HasResilience = True Then
                    frmstr = "Select * from  View_rpt_Transactions_Summary_1 where PaymentFor='Petty Cash' "
                Else
                    frmstr = "Select * from  View_rpt_Transactions_Summary_1 where PaymentFor='Petty Cash' "
                End If
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = " and Payment_Date>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and Payment_Date<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                End If
                Dim anyChecked As Boolean = False
                Dim xcnt As Integer
                For xcnt = 0 To ChkLst_Sales_TransactionType.Items.Count - 1
                    If ChkLst_Sales_TransactionType.GetItemCheckState(xcnt) = CheckState.Checked Then
                        anyChecked = True
                        Exit For
                    End If
                Next
                If anyChecked = True Then
                    For xcnt = 0 To ChkLst_Sales_TransactionType.Items.Count - 1
                        If ChkLst_Sales_TransactionType.GetItemCheckState(xcnt) = CheckState.Checked Then
                            tp = ChkLst_Sales_TransactionType.Items.Item(xcnt)
                            strpaymentfor = IIf(strpaymentfor <> "", strpaymentfor & ",", "") & "'" & FixQuotes(tp) & "'"
                        End If
                    Next
                    If strpaymentfor <> "" Then
                        strPayTp = strPayTp & " and PAYMENTDETAILS in (" & strpaymentfor & ") "
                    End If
                    strPayTp = strPayTp & rptCriteria
                End If
                sstr3 = sstr3 & strPayTp
                sstr3 = sstr3 & " order by PAYMENTDETAILS,Payment_Date"
                frmReport.SqlString = xstr3
                CriteriaStr = "Petty Cash Summary " & IIf(dtp_Sales_FromDate.Checked = True, " From " & dtp_Sales_FromDate.Value, "") & IIf(dtp_Sales_ToDate.Checked = True, " To " & dtp_Sales_ToDate.Value, "")
                frmReport.ReportSql = Replace(frmstr, "*", "'" & FixQuotes(CriteriaStr) & "' as PaymentType,*,'" & FixQuotes(CriteriaStr) & "' as PaymentType") & sstr3
                frmReport.ReportPath = "..\Reports\Sales\crpt_PettycashSummary.rpt"
                frmReport.ReportDisplay = "Petty Cash Summary "
                frmReport.ReportLabel = "Petty Cash Summary " & IIf(dtp_Sales_FromDate.Checked = True, " From " & dtp_Sales_FromDate.Value, "") & IIf(dtp_Sales_ToDate.Checked = True, " To " & dtp_Sales_ToDate.Value, "")
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ReportType = "DisplayReport"
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting Transactions Summary", MsgBoxStyle.Information, AppTitle)
            End Try
        End If
        If rstr = "Transactions Summary" Then
            Dim strPayTp, rptCriteria, strpaymentfor, tp As String
            Try
                xstr3 = ""
                If HasResilience = True Then
                    frmstr = "Select * from  View_rpt_Transactions_Summary_Resilience where 1=1 "
                Else
                    frmstr = "Select * from  View_rpt_Transactions_Summary_1 where 1=1 "
                End If
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = " and Payment_Date>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and Payment_Date<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                End If
                Dim anyChecked As Boolean = False
                Dim xcnt As Integer
                For xcnt = 0 To ChkLst_Sales_TransactionType.Items.Count - 1
                    If ChkLst_Sales_TransactionType.GetItemCheckState(xcnt) = CheckState.Checked Then
                        anyChecked = True
                        Exit For
                    End If
                Next
                If anyChecked = True Then
                    For xcnt = 0 To ChkLst_Sales_TransactionType.Items.Count - 1
                        If ChkLst_Sales_TransactionType.GetItemCheckState(xcnt) = CheckState.Checked Then
                            tp = ChkLst_Sales_TransactionType.Items.Item(xcnt)
                            If tp = "Refund Payment" Then
                                strpaymentfor = IIf(strpaymentfor <> "", strpaymentfor & ",", "") & "'Refund Payment','Credit Note Refund Payment'"
                            ElseIf tp = "CashBack" Then
                                rptCriteria = "  and PaymentDetails='CashBack'"
                            Else
                                strpaymentfor = IIf(strpaymentfor <> "", strpaymentfor & ",", "") & "'" & FixQuotes(tp) & "'"
                            End If
                        End If
                    Next
                    If strpaymentfor <> "" Then
                        strPayTp = strPayTp & " and PaymentFor in (" & strpaymentfor & ") "
                    End If
                    strPayTp = strPayTp & rptCriteria
                End If
                sstr3 = sstr3 & strPayTp
                frmstr = frmstr & sstr3 & " order by Payment_Date"
                frmReport.SqlString = xstr3
                frmReport.ReportSql = frmstr
                frmReport.ReportPath = "..\Reports\Sales\crpt_TransactionsSummary.rpt"
                frmReport.ReportDisplay = "Transactions Summary "
                frmReport.ReportLabel = "Transactions Summary " & IIf(dtp_Sales_FromDate.Checked = True, " From " & dtp_Sales_FromDate.Value, "") & IIf(dtp_Sales_ToDate.Checked = True, " To " & dtp_Sales_ToDate.Value, "")
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                frmReport.Paramater1 = "Transactions Summary " & IIf(dtp_Sales_FromDate.Checked = True, " From " & dtp_Sales_FromDate.Value, "") & IIf(dtp_Sales_ToDate.Checked = True, " To " & dtp_Sales_ToDate.Value, "")
                frmReport.ReportType = "DisplayReport"
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting Transactions Summary", MsgBoxStyle.Information, AppTitle)
            End Try
        End If
        If rstr = "Transactions Summary by Till" Then
            Dim strPayTp, rptCriteria, strpaymentfor, tp As String
            Try
                xstr3 = ""
                If HasResilience = True Then
                    frmstr = "Select * from  View_rpt_Transactions_Summary_Resilience where 1=1 "
                Else
                    frmstr = "Select * from  View_rpt_Transactions_Summary_1 where 1=1 "
                End If
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = " and Payment_Date>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and Payment_Date<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                End If
                Dim anyChecked As Boolean = False
                Dim xcnt As Integer
                For xcnt = 0 To ChkLst_Sales_TransactionType.Items.Count - 1
                    If ChkLst_Sales_TransactionType.GetItemCheckState(xcnt) = CheckState.Checked Then
                        anyChecked = True
                        Exit For
                    End If
                Next
                If anyChecked = True Then
                    For xcnt = 0 To ChkLst_Sales_TransactionType.Items.Count - 1
                        If ChkLst_Sales_TransactionType.GetItemCheckState(xcnt) = CheckState.Checked Then
                            tp = ChkLst_Sales_TransactionType.Items.Item(xcnt)
                            If tp = "Refund Payment" Then
                                strpaymentfor = IIf(strpaymentfor <> "", strpaymentfor & ",", "") & "'Refund Payment','Credit Note Refund Payment'"
                            ElseIf tp = "CashBack" Then
                                rptCriteria = "  and PaymentDetails='CashBack'"
                            Else
                                strpaymentfor = IIf(strpaymentfor <> "", strpaymentfor & ",", "") & "'" & FixQuotes(tp) & "'"
                            End If
                        End If
                    Next
                    If strpaymentfor <> "" Then
                        strPayTp = strPayTp & " and PaymentFor in (" & strpaymentfor & ") "
                    End If
                    strPayTp = strPayTp & rptCriteria
                End If
                sstr3 = sstr3 & strPayTp
                sstr3 = sstr3 & " order by Payment_Date,case when len(TillNo)=5 then 'Till0' + substring(tillno,5,1) else TillNo end"
                CriteriaStr = "Transactions Summary " & IIf(dtp_Sales_FromDate.Checked = True, " From " & dtp_Sales_FromDate.Value, "") & IIf(dtp_Sales_ToDate.Checked = True, " To " & dtp_Sales_ToDate.Value, "")
                frmReport.ReportSql = Replace(frmstr, "*", "'" & FixQuotes(CriteriaStr) & "' as UserName,*,'" & FixQuotes(CriteriaStr) & "' as UserName") & sstr3
                frmReport.SqlString = xstr3
                frmReport.ReportPath = "..\Reports\Sales\crpt_TransactionsSummary_NEW.rpt"
                frmReport.ReportDisplay = "Transactions Summary "
                frmReport.ReportLabel = "Transactions Summary " & IIf(dtp_Sales_FromDate.Checked = True, " From " & dtp_Sales_FromDate.Value, "") & IIf(dtp_Sales_ToDate.Checked = True, " To " & dtp_Sales_ToDate.Value, "")
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                frmReport.ReportType = "DisplayReport"
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting Transactions Summary", MsgBoxStyle.Information, AppTitle)
            End Try
        End If
        If rstr = "Sales Summary By Suppliers" Then
            Try
                If dtp_Sales_FromDate.Checked = True Then
                    sstr3 = sstr3 & " and Sales_OrderDate>='" & FormatDate(dtp_Sales_FromDate.Value) & "'"
                    CriteriaStr = CriteriaStr & ", Order Dates From " & dtp_Sales_FromDate.Value
                End If
                If dtp_Sales_ToDate.Checked = True Then
                    sstr3 = sstr3 & " and Sales_OrderDate<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Sales_ToDate.Value)) & "'"
                    CriteriaStr = CriteriaStr & ", Order Dates To " & dtp_Sales_ToDate.Value
                End If
                Dim str1, strCriteria, strCriteria1, strBracket As String
                Dim arr(2) As String
                Dim xall As Boolean = False
                strBracket += " and Supplier_Code in ("

                For i As Integer = 0 To ChkList_Suppliers.Items.Count - 1
                    If ChkList_Suppliers.GetItemCheckState(i) = CheckState.Checked Then
                        str1 = ChkList_Suppliers.Items(i)
                        If str1 = "All" Then
                            xall = True : Exit For
                        End If
                        arr = str1.Split("-"c)
                        strCriteria = IIf(strCriteria <> "", strCriteria & ",", "") & "'" & FixQuotes(arr(0)) & "'"
                        strCriteria1 = IIf(strCriteria1 <> "", strCriteria1 & ",", "") & "" & arr(1) & ""
                    End If
                Next
                If Not xall And strCriteria <> "" Then
                    sstr3 = sstr3 & strBracket & strCriteria & ")"
                    CriteriaStr = CriteriaStr & ", Supplier :- " & strCriteria1
                End If
                xstr3 = "Select CentralProductCode as [Code],'' as [Sr.No],CentralProductCode as [Code],ProductDescription,sum(Qty) as Quantity,sum(TotalLinePrice/(1+(VatPercentage/100))) as [Line Price],Sum(CostPrice) as [Total Cost Price],case when sum(TotalLinePrice)>0 then (sum(TotalLinePrice/(1+(VatPercentage/100)))-Sum(CostPrice))/sum(TotalLinePrice/(1+(VatPercentage/100))) * 100 else 0 end as Margin  from  View_Rpt_SoldItemSummaryBySuppliers where 1=1 "
                frmstr = "Select * from  View_Rpt_SoldItemSummaryBySuppliers where 1=1 "
                xstr3 = xstr3 & sstr3 & " Group by Category_Name1,CentralProductCode,ProductDescription Order By Category_Name1,ProductDescription "
                sstr3 = sstr3 & " Order By Category_Name1,IsProduct,ProductDescription"
                ''''''''''''' Group1 field
                xstr = "Select Sales_OrderDate as [Date],'' as [Sr.No],Type,CentralProductCode as [Code],ProductDescription as [Description],TotalLinePrice/(1+(VatPercentage/100)) as [Price Exc.VAT],CostPrice,IsProduct from View_Rpt_SoldItemSummaryBySuppliers where CentralProductCode='"
                frmstr1 = frmstr & " Where CentralProductCode='"
                frmReport.SqlString1 = xstr
                ''''''''''''' Group1 field
                frmReport.DetailGridVisibilty = False
                frmReport.RefColumn = 0
                frmReport.SqlString = xstr3
                CriteriaStr = "Sales Summary By Supplier  " & IIf(CriteriaStr <> "", " by " & CriteriaStr, "")
                frmReport.ReportSql = Replace(frmstr, "*", "'" & FixQuotes(CriteriaStr) & "' as CompanyName,*,'" & FixQuotes(CriteriaStr) & "' as CompanyName") & sstr3
                frmReport.Report_Ref = "Sales Summary By Suppliers "
                frmReport.ReportPath = "..\Reports\Sales\crpt_SoldItemsSummaryBySuppliers.rpt"
                frmReport.ReportDisplay = "Sales Summary By Suppliers "
                frmReport.ReportLabel = "Sales Summary By Suppliers "
                frmReport.ZoomPercentage = 55
                frmReport.ShowTree = False
                If btn.Name = "cmd_Sales_Email" Then
                    If cmb_Sales_Email.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    frmReport.EmailReport = lst_Sales_Menu.SelectedItem
                    frmReport.EmailAddresses = cmb_Sales_Email.Text
                End If
                frmReport.ReportType = "DisplayReport"
                frmReport.ShowDialog()
            Catch ex As Exception
                MsgBox("Error in getting Transactions Summary", MsgBoxStyle.Information, AppTitle)
            End Try
        End If
        End Using
    End Sub

End Class
