Imports System.IO

Partial Public Class frm_AccessReports
    Inherits System.Windows.Forms.Form

#Region "Product Labels"

    ''' <summary>
    ''' Fills grid columns 6-9 (OfferDesc1-4) with the Was/Now prices of a reduction promotion or the
    ''' multibuy prices of the product's price list, as the shelf-edge screen does.
    ''' </summary>
    Private Sub getPromotionPrices(ByVal rownum As Integer, ByVal productcode As String, ByVal ptype As String)
        If ptype = "Reduction" Then
            Dim rsProdCode As DataTable = ParamTable("sp_GetFreeProductsPromotion @p0,1", productcode)
            If rsProdCode.Rows.Count > 0 Then
                grd_Products_Labels.Item(rownum, 6) = "Was  "
                grd_Products_Labels.Item(rownum, 7) = currencySymbol & FormatNumber(getDecimalValue(rsProdCode.Rows(0)("ProductPrice")), 2)
                grd_Products_Labels.Item(rownum, 8) = "Now  "
                grd_Products_Labels.Item(rownum, 9) = currencySymbol & FormatNumber(getDecimalValue(rsProdCode.Rows(0)("ProductPrice")) * ((100 - getDecimalValue(rsProdCode.Rows(0)("Discount_Percentage"))) / 100), 2)
            End If
            rsProdCode.Dispose()
        End If
        If ptype = "Family" Then
            Dim rsGetPrices As DataTable = ParamTable("Select * from Product_qty_pricelist where IS_DELETED='N' and Centralproductcode=@p0 Order by Number_Of_Items", productcode)
            If rsGetPrices.Rows.Count > 0 Then
                grd_Products_Labels.Item(rownum, 6) = currencySymbol & FormatNumber(getDecimalValue(rsGetPrices.Rows(0)("Price")), 2)
                grd_Products_Labels.Item(rownum, 7) = "  Each"
                If rsGetPrices.Rows.Count > 1 Then
                    grd_Products_Labels.Item(rownum, 8) = getDecimalValue(rsGetPrices.Rows(1)("Number_Of_Items")) & " for "
                    grd_Products_Labels.Item(rownum, 9) = currencySymbol & FormatNumber(getDecimalValue(rsGetPrices.Rows(1)("Price")) * getDecimalValue(rsGetPrices.Rows(1)("Number_Of_Items")), 2)
                End If
            End If
            rsGetPrices.Dispose()
        End If
    End Sub

    ''' <summary>With "1 Label" ticked every product in the grid gets one label.</summary>
    Private Sub UpdateShelfedgeqty()
        For i As Integer = 1 To grd_Products_Labels.Rows.Count - 1
            If getStringValue(grd_Products_Labels.Item(i, 2), True) <> "" Then grd_Products_Labels.Item(i, 4) = 1
        Next
    End Sub

    Private Sub chk_Products_Labels_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Products_Labels.CheckedChanged
        If chk_Products_Labels.Checked Then UpdateShelfedgeqty()
        DisplayTotal()
    End Sub

    Private Sub grd_Products_Labels_AfterEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd_Products_Labels.AfterEdit, grd_Products_Labels.Click
        DisplayTotal()
    End Sub

    ''' <summary>Adds the scanned barcode or product code with its label count as a grid row.</summary>
    Private Sub CMD_pRODUCTS_lABELS_aDD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_pRODUCTS_lABELS_aDD.Click
        Dim dtBarCodes As DataTable = ParamTable("Select CentralProductCode from Product_Supplier_BarCodes where is_deleted='N' and Supplier_Product_Code=@p0", txt_Products_Barcode.Text)
        Dim centralcode As String = txt_Products_Barcode.Text
        If dtBarCodes.Rows.Count > 0 Then centralcode = dtBarCodes.Rows(0)(0)
        dtBarCodes.Dispose()
        ' The product goes into the grid's last (empty) row; a row is added after it.
        Dim row As Integer = grd_Products_Labels.Rows.Count - 1
        ParamFillGridAddFromRow("Select central_product_code,'' as srno,central_product_code,Product_Description,@p0,@p1 from Product_Master where Is_Deleted='N' and Central_Product_Code=@p2", row, grd_Products_Labels, getDecimalValue(txt_Products_Qty.Text), txt_Products_Barcode.Text, centralcode)
        If getStringValue(grd_Products_Labels.Item(row, 2), True) <> "" Then
            If cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 Was/Now" Then getPromotionPrices(row, grd_Products_Labels.Item(row, 0), "Reduction")
            If cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 MultiBuy" Or cmb_Products_Labels.Text = "Bar Codes 21 Per Sheet Multi Price" Then getPromotionPrices(row, grd_Products_Labels.Item(row, 0), "Family")
        End If
        Fill_GridIndex(grd_Products_Labels)
        txt_Products_Barcode.Text = ""
        txt_Products_Qty.Text = 1
        txt_Products_Barcode.Focus()
        DisplayTotal()
    End Sub

    Private Sub txt_Products_Barcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Products_Barcode.KeyPress
        If Asc(e.KeyChar) = Keys.Enter And getStringValue(txt_Products_Barcode.Text, True) <> "" Then txt_Products_Qty.Focus()
    End Sub

    Private Sub txt_Products_Barcode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Products_Barcode.LostFocus
        txt_Products_Barcode.Text = Trim(txt_Products_Barcode.Text)
    End Sub

    Private Sub txt_Products_Barcode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Products_Barcode.TextChanged, txt_Products_Qty.TextChanged
        CMD_pRODUCTS_lABELS_aDD.Enabled = txt_Products_Barcode.Text <> "" And Val(txt_Products_Qty.Text) > 0
    End Sub

    Private Sub txt_Products_Qty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Products_Qty.KeyPress
        onlyNumbers(txt_Products_Qty, e, False, False)
        If Asc(e.KeyChar) = Keys.Enter Then CMD_pRODUCTS_lABELS_aDD.PerformClick()
    End Sub

    Private Sub cmdProduct_setasdefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProduct_setasdefault.Click
        If LoadDataTable("Select * from General_ReasonList where TableLinkedTo='DefaultPrintType'").Rows.Count = 0 Then
            ParamExecute("Insert into General_ReasonList(Reason,TableLinkedTo) values (@p0,'DefaultPrintType')", cmb_Products_Labels.Text)
        Else
            ParamExecute("Update General_ReasonList set Reason=@p0 where TableLinkedTo='DefaultPrintType'", cmb_Products_Labels.Text)
        End If
    End Sub

    ''' <summary>Loads the products still waiting in the shelf-edge print queue.</summary>
    Private Sub cmdImportfromPrintqueue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportfromPrintqueue.Click
        ImportLabels("Select distinct ProductCode from ShelfEdge_ProductsList where isNull(printedref,0)=0")
    End Sub

    ''' <summary>Loads the products changed between the two dates.</summary>
    Private Sub cmdProductsShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProductsShow.Click
        ImportLabels("Select distinct PrimaryKeyValue from View_LogDetails where TableChanged='Product_Master' and ModifiedDateTime>=@p0 and ModifiedDateTime<@p1", dtpProductsFromDate.Value.Date, dtpProductsToDate.Value.Date.AddDays(1))
    End Sub

    Private Sub ImportLabels(ByVal CodesSql As String, ByVal ParamArray Values() As Object)
        ParamFillGridAddFromRow("SELECT distinct(Central_Product_Code),'' as SrNo,Central_Product_Code,Product_Description," & IIf(chk_Products_Labels.Checked = True, "1", "(Select Top 1 Physical_Qty from Product_Master where Product_Master.Central_Product_Code=ViewProductsLinktoPricing.Central_Product_Code)") & " as Qty,isNull((Select Top 1 Supplier_Product_Code from Product_Supplier_BarCodes where Product_Supplier_BarCodes.CentralProductCode=Central_Product_Code and  (isNull(NumberOfItems,1)=1 or NumberOfItems=0)and Is_Deleted='N' and len(Supplier_Product_Code)>5),ViewProductsLinktoPricing.Central_Product_Code)  as BarCode from ViewProductsLinktoPricing where Central_Product_Code in (" & CodesSql & ")", grd_Products_Labels.Rows.Count - 1, grd_Products_Labels, Values)
        For inc As Integer = 1 To grd_Products_Labels.Rows.Count - 1
            If getStringValue(grd_Products_Labels.Item(inc, 0), True) <> "" Then
                If cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 Was/Now" Then getPromotionPrices(inc, grd_Products_Labels.Item(inc, 0), "Reduction")
                If cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 MultiBuy" Or cmb_Products_Labels.Text = "Bar Codes 21 Per Sheet Multi Price" Then getPromotionPrices(inc, grd_Products_Labels.Item(inc, 0), "Family")
            End If
        Next
        If getStringValue(grd_Products_Labels.Item(grd_Products_Labels.Rows.Count - 1, 2), True) <> "" Then grd_Products_Labels.Rows.Add()
        Fill_GridIndex(grd_Products_Labels)
        DisplayTotal()
    End Sub

    Private Sub cmdClearPrintQueue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearPrintQueue.Click
        If MsgBox("Are you sure you want to clear print queue", vbQuestion + vbYesNo, AppTitle) = MsgBoxResult.No Then Exit Sub
        ParamExecute("Update ShelfEdge_ProductsList set printedref=@p0 where isNull(printedref,0)=0", GetMaxID("ServiceBarCode"))
        MsgBox("Cleared print queue", MsgBoxStyle.Information, AppTitle)
    End Sub

    ''' <summary>
    ''' Reads a handheld scanner's export, one "barcode,quantity" line per product, into the grid.
    ''' Barcodes that match no product are listed in the missing barcodes box.
    ''' </summary>
    Private Sub cmdImportfromHandheld_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportfromHandheld.Click
        Dim dlg As New OpenFileDialog
        If Not chkExternalPath.Checked Then dlg.InitialDirectory = Application.StartupPath
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        txtMissingBarcodes.Text = ""
        For Each line As String In File.ReadAllLines(dlg.FileName)
            Dim parts() As String = Split(line, ",")
            If Trim(parts(0)) <> "" Then
                txt_Products_Barcode.Text = Trim(parts(0))
                txt_Products_Qty.Text = IIf(parts.Length > 1, Val(parts(parts.Length - 1)), 1)
                Dim rowsBefore As Integer = grd_Products_Labels.Rows.Count
                CMD_pRODUCTS_lABELS_aDD_Click(sender, e)
                If grd_Products_Labels.Rows.Count = rowsBefore Then txtMissingBarcodes.Text = txtMissingBarcodes.Text & Trim(parts(0)) & vbCrLf
            End If
        Next
    End Sub

#End Region

#Region "Menus and defaults"

    Private Sub Me_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        ' The addresses reports were sent to before, offered again in each area's e-mail box.
        dtPreviousemaillog = LoadDataTable("Select distinct ReportName,ToEmailAddresss from EmailSentLog")
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 And grpProductLabels.Visible Then CMD_pRODUCTS_lABELS_aDD.PerformClick()
    End Sub

    Private Sub Me_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub lst_Employees_Menu_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_Employees_Menu.SelectedIndexChanged
        grp_Employees_Search.Visible = lst_Employees_Menu.SelectedItem <> "Employees List" And lst_Employees_Menu.SelectedItem <> "Employees Commission Definition"
        If cmb_Employees_EmployeeList.Items.Count = 0 Then FillCombo(cmb_Employees_EmployeeList, "Select Usr_Code from User_Logins where Is_Deleted='N' Order by Usr_Code")
        If cmb_Employees_Year.Items.Count = 0 Then
            For j As Integer = 2004 To Today.Year
                cmb_Employees_Year.Items.Add(j)
            Next
        End If
        dtp_Employees_FromDate.Value = DateAdd(DateInterval.Month, -1, Today.Date)
        dtp_Employees_ToDate.Value = Today.Date
    End Sub

    Private Sub lst_Employees_Menu_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_Employees_Menu.SelectedValueChanged
        FillEmailCombo(cmb_Employees_Email, lst_Employees_Menu)
    End Sub

    Private Sub lst_Summary_Menu_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_Summary_Menu.SelectedIndexChanged
        grp_Summary_Products.Visible = lst_Summary_Menu.SelectedItem = "Products Summary"
        grp_Summary_YearRange.Visible = lst_Summary_Menu.SelectedItem = "Yearly Sales Summary Comparision" Or lst_Summary_Menu.SelectedItem = "Monthly Sales Comparision in a Year"
        grp_Summary_DateRange.Visible = Not grp_Summary_YearRange.Visible
    End Sub

    Private Sub lst_Summary_Menu_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_Summary_Menu.SelectedValueChanged
        FillEmailCombo(cmb_Summary_Email, lst_Summary_Menu)
    End Sub

    Private Sub FillEmailCombo(ByVal cmb As ComboBox, ByVal lst As ListBox)
        If dtPreviousemaillog Is Nothing Then Exit Sub
        Dim dv As DataView = dtPreviousemaillog.DefaultView
        dv.Sort = "ToEmailAddresss"
        dv.RowFilter = "reportname='" & FixQuotes(lst.SelectedItem) & "'"
        FillCombo_datatable(cmb, dv.ToTable(True, "ToEmailAddresss"))
    End Sub

    Private Sub LoadSummaryDefaults()
        cmb_Summary_Category.Items.Clear()
        cmb_Summary_Brand.Items.Clear()
        FillCombo1(cmb_Summary_Category, "Select Category_Name1 from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N'  Order By Category_Name1")
        cmb_Summary_FromYear.Items.Clear()
        cmb_Summary_ToYear.Items.Clear()
        For j As Integer = 2004 To Today.Year
            cmb_Summary_FromYear.Items.Add(j)
            cmb_Summary_ToYear.Items.Add(j)
        Next
        cmb_Summary_FromYear.Text = Today.Year - 1
        cmb_Summary_ToYear.Text = Today.Year
        dtp_Summary_FromDate.Value = DateAdd(DateInterval.Month, -1, Today.Date)
        dtp_Summary_ToDate.Value = Today.Date
    End Sub

    Private Sub cmb_Summary_Category_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Summary_Category.SelectedValueChanged
        cmb_Summary_Subcategory.Items.Clear()
        cmb_Summary_Brand.Items.Clear()
        ParamFillCombo(cmb_Summary_Subcategory, "Select Distinct(Category_Name2) from SubCategories where Is_Deleted='N' and Category_ID1=(Select Top 1 Category_Id1 from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_Name1=@p0) Order by Category_Name2", cmb_Summary_Category.Text)
        ParamFillCombo(cmb_Summary_Brand, "Select Distinct(Category_Name2) from Product_Categories_Level2 where Is_Deleted='N' and Category_ID1=(Select Top 1 Category_Id1 from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_Name1=@p0) Order by Category_Name2", cmb_Summary_Category.Text)
    End Sub

    Private Sub cmd_Summary_ClearSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Summary_ClearSearch.Click
        For Each ctl As Control In grp_Summary_Products.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then ctl.Text = ""
        Next
        cmb_Summary_Email.Text = ""
        LoadSummaryDefaults()
    End Sub

    Private Sub cmb_Sales_Products_Category_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Sales_Products_Category.SelectedValueChanged, cmb_Sales_Products_Category.SelectedIndexChanged
        cmb_Sales_SubCategory.Items.Clear()
        ParamFillCombo(cmb_Sales_SubCategory, "Select Distinct(Category_Name2) from SubCategories where Is_Deleted='N' and Category_ID1=(Select Top 1 Category_Id1 from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_Name1=@p0) Order by Category_Name2", cmb_Sales_Products_Category.Text)
    End Sub

    Private Sub cmb_Sales_SubCategory_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Sales_SubCategory.SelectedValueChanged, cmb_Sales_SubCategory.SelectedIndexChanged
        cmb_Sales__SubSubCategory.Items.Clear()
        ParamFillCombo(cmb_Sales__SubSubCategory, "Select Distinct(Category_Name3) from ViewCategories123 where Category_Name1=@p0 and Category_Name2=@p1 Order by Category_Name3", cmb_Sales_Products_Category.Text, cmb_Sales_SubCategory.Text)
    End Sub

    Private Sub chk_Inventory_StockMovement_Today_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Inventory_StockMovement_Today.CheckedChanged
        If chk_Inventory_StockMovement_Today.Checked Then
            dtp_Inventory_StockMovement_FromDate.Value = Today.Date
            dtp_Inventory_StockMovement_ToDate.Value = Today.Date
        End If
        dtp_Inventory_StockMovement_FromDate.Enabled = Not chk_Inventory_StockMovement_Today.Checked
        dtp_Inventory_StockMovement_ToDate.Enabled = Not chk_Inventory_StockMovement_Today.Checked
    End Sub

    Private Sub txtOrderFor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOrderFor.KeyPress, txtSalesPeriod.KeyPress
        onlyNumbers(CType(sender, TextBox), e, False, False)
    End Sub

#End Region

#Region "Search buttons"

    ''' <summary>Opens the product search and returns the first product picked, or "".</summary>
    Private Function SelectProductCode() As String
        Dim f As New frmProductSearch
        f.ShowDialog()
        If f.SearchStr = "" Then Return ""
        Return Replace(Split(f.SearchStr, ",")(0), "'", "")
    End Function

    Private Sub cmd_Inventory_StockMovement_ProductCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Inventory_StockMovement_ProductCode.Click
        Dim code As String = SelectProductCode()
        If code <> "" Then txt_Inventory_StockMovement_ProductCode.Text = code
    End Sub

    Private Sub cmd_Sales_SelectProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Sales_SelectProduct.Click
        Dim code As String = SelectProductCode()
        If code <> "" Then txt_Sales_Products_CentralProductCode.Text = code
    End Sub

    Private Sub cmd_Summary_SelectProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Summary_SelectProduct.Click
        Dim code As String = SelectProductCode()
        If code <> "" Then txt_Summary_Code.Text = code
    End Sub

    Private Sub cmd_Sales_SelectService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Sales_SelectService.Click
        Dim srch As New frmSearchList
        srch.ComboQuery = "Select Service_Code as [Service Code],ServiceName as [Service Name],ServiceDescription as Description from View_Services_Pricing"
        srch.SearchQuery = "Select Service_Code,'' as [Sr.No],Service_Code as [Service Code],ServiceName as [Service Name],ServiceDescription as Description from View_Services_Pricing"
        srch.TableLink1 = "Services"
        srch.DisplayColumn = 2
        srch.NewButtonDisplay = False
        srch.ShowDialog()
        If Len(srch.SelectedID) > 0 Then
            txt_Sales_Services_ServiceCode.Text = srch.SelectedString
            txt_Sales_Services_ServiceCode.Tag = srch.SelectedID
        End If
        srch.Dispose()
    End Sub

    Private Sub cmd_Sales_SelectCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Sales_SelectCustomer.Click
        Dim srch As New frmSearchList
        srch.ComboQuery = "Select CompanyName as [Customer Name],Customer_Address as [Address Line 1],Customer_Town as [Town],Customer_PostCode as [Post Code],Customer_AcNo as [Account No.] from Customers where IS_Deleted='N'"
        srch.SearchQuery = "Select Customer_AcNo,'' AS [Sr.No],Customer_AcNo as [Acc No],CompanyName as [Customer Name],Customer_Address as [Address Line 1],Customer_Town as [Town],Customer_PostCode as [Post Code] from Customers where IS_Deleted='N'"
        srch.TableLink1 = "Customers"
        srch.DisplayColumn = 3
        srch.NewButtonDisplay = False
        srch.WhereExists = True
        srch.ShowDialog()
        If Len(srch.SelectedID) > 0 Then
            txt_Sales_CustomerName.Text = srch.SelectedString
            txt_Sales_CustomerName.Tag = srch.SelectedID
        End If
        srch.Dispose()
    End Sub

#End Region

End Class
