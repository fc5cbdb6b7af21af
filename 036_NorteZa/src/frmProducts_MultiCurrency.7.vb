Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

''' <summary>
''' Saving the multi-currency product (Product_Master with its bar codes, whose supplier costs may be
''' in the supplier's currency, and its quantity prices), and the handlers of its buttons, lists and
''' grids.
''' </summary>
Partial Public Class frmProducts_MultiCurrency
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' First cell of sql, whose values are @V0, @V1... in the order given; Nothing when no row.
    ''' </summary>
    Private Function LookupValue(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Dim cmd As New SqlCommand(sql)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@V" & i, values(i))
        Next
        Dim dt As DataTable = LoadDataTableParameterised(cmd)
        If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return Nothing
        Return dt.Rows(0)(0)
    End Function

    Private Function ValidateForm() As Boolean
        If Vldn_CheckNotNull(txtCentralProductCode, "Product Code") = False Then Return False
        If Vldn_CheckNotNull(txtProductName, "Product Name") = False Then Return False
        If Vldn_CheckNotNull(txtDescription, "Product Description") = False Then Return False
        If Vldn_CheckNotNull(cmbCategoryLevel1, "Category") = False Then Return False
        If Vldn_CheckNotNull(cmbUnitOfSale, "Unit Of Sale") = False Then Return False
        If Vldn_CheckNotNull(cmbVatPercentage, "VAT Percentage") = False Then Return False
        If LookupValue("Select Category_Id1 from Product_Categories_Level1 where Is_Deleted='N' and IsProduct=1 and Category_Name1=@V0", cmbCategoryLevel1.Text) Is Nothing Then
            MsgBox("Please select a Category from the list", MsgBoxStyle.Information, AppTitle)
            cmbCategoryLevel1.Focus()
            Return False
        End If
        If Mode = "Add" And LookupValue("Select Central_Product_Code from Product_Master where Central_Product_Code=@V0", Trim(txtCentralProductCode.Text)) IsNot Nothing Then
            MsgBox("Product Code already exists, please enter a different Product Code", MsgBoxStyle.Information, AppTitle)
            txtCentralProductCode.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>Inserts (Add) or updates (Modify) the product's Product_Master row.</summary>
    Private Sub SaveProductRow(ByVal Insert As Boolean)
        Dim v As New Dictionary(Of String, Object)
        v("Central_Product_Code") = Trim(txtCentralProductCode.Text)
        v("Product_Name") = txtProductName.Text
        v("Product_Description") = txtDescription.Text
        v("Category_Id1") = LookupValue("Select Category_Id1 from Product_Categories_Level1 where Is_Deleted='N' and IsProduct=1 and Category_Name1=@V0", cmbCategoryLevel1.Text)
        v("Category_Id2") = LookupValue("Select Category_Id2 from ViewCategories12 where Category_Name2=@V0 and Category_Name1=@V1", cmbCategoryLevel2.Text, cmbCategoryLevel1.Text)
        v("SubCategoryID") = LookupValue("Select Category_ID2 from ViewCategoriessubcategories where Category_Name2=@V0 and Category_Name1=@V1", cmbSubCategory.Text, cmbCategoryLevel1.Text)
        v("Category_Id3") = LookupValue("Select Category_Id3 from ViewCategories123 where Category_Name3=@V0 and Category_Name1=@V1", cmbCategoryLevel3.Text, cmbCategoryLevel1.Text)
        v("Category_Id4") = LookupValue("Select Category_Id4 from ViewCategories1234 where Category_Name4=@V0 and Category_Name3=@V1", cmbCategoryLevel4.Text, cmbCategoryLevel3.Text)
        v("UnitOfSale") = LookupValue("Select Unit_Id from Unit_Of_Measure where Is_Deleted='N' and Unit_Name=@V0", cmbUnitOfSale.Text)
        v("Vat_Percentage") = getDecimalValue(cmbVatPercentage.Text)
        v("Cost_Price") = getDecimalValue(txtCostPrice.Text)
        v("Weight") = getDecimalValue(txtWeight.Text)
        v("Dimension") = txtDimension.Text
        v("ReOrder_Level") = getDecimalValue(txtReorderLevel.Text)
        v("Stock_Max_Level") = getDecimalValue(txtMaxLevel.Text)
        v("NonStockableItem") = IIf(chkNonStockableItem.Checked, "Y", "N")
        v("NotToReOrdered") = IIf(chkNottobeReordered.Checked, "Y", "N")
        v("HasExpiry") = IIf(chkHasExpiry.Checked, "Y", "N")
        v("HotProduct") = chkHotProduct.Checked
        v("Catalogue_PageNumber") = txtCataloguePageNo.Text
        v("Catalogue_Description") = txtCatalogueDescription.Text
        v("PopUpNotes") = txtPopUpNotes.Text
        v("ModifiedBy") = CStr(gUserID)
        v("ModifiedDateTime") = Now
        v("Br_Code") = CStr(gBranchCode)
        If Insert Then
            v("CreatedBy") = CStr(gUserID)
            v("CreatedDateTime") = Now
            v("Is_Deleted") = "N"
            v("Physical_Qty") = 0
            v("BackOrder_Qty") = 0
        End If
        Dim cols As String = "", vals As String = "", sets As String = ""
        Dim cmd As New SqlCommand
        For Each k As String In v.Keys
            cols &= IIf(cols = "", "", ",") & k
            vals &= IIf(vals = "", "", ",") & "@" & k
            sets &= IIf(sets = "", "", ",") & k & "=@" & k
            cmd.Parameters.AddWithValue("@" & k, IIf(v(k) Is Nothing, DBNull.Value, v(k)))
        Next
        If Insert Then
            cmd.CommandText = "Insert into Product_Master (" & cols & ") values (" & vals & ")"
        Else
            cmd.CommandText = "Update Product_Master set " & sets & " where Central_Product_Code=@Central_Product_Code"
        End If
        ExecuteParameterised(cmd)
    End Sub

    Private Sub AddNewRecord()
        SaveProductRow(True)
        GridsSaved(True)
    End Sub

    Private Sub UpdateRecord()
        CheckandUpdateLogFile()
        SaveProductRow(False)
        GridsSaved(False)
    End Sub

    ''' <summary>
    ''' Saves the grids after the product row. A bar code refused there leaves the product saved and
    ''' the screen in Modify, reloaded, so the bar code can be corrected and saved again.
    ''' </summary>
    Private Sub GridsSaved(ByVal Added As Boolean)
        Dim codesSaved As Boolean = SaveProductCodes()
        SaveQtyPrices()
        If codesSaved = False Then
            Mode = "Modify"
            SelectedProductCode = Trim(txtCentralProductCode.Text)
            FillRecord()
            Exit Sub
        End If
        MsgBox(IIf(Added, RecordAdded, RecordUpdated), MsgBoxStyle.Information, AppTitle)
        Me.Close()
    End Sub

    Private Sub UpdateLogMaster(ByVal TaskDone As String, ByVal TableName As String, ByVal ColumnName As String, ByVal ColumnValue As String)
        ' Every call writes a new Log_Master row and moves lMaxLogId to it.
        Dim LogMasterId As Decimal = GetMaxLogID()
        Dim rs As New ADODB.Recordset
        rs.Open("Select Top 1 * from Log_Master", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        rs.Fields("LogMaster_Id").Value = LogMasterId
        rs.Fields("TableChanged").Value = TableName
        rs.Fields("PrimaryKeyCoulumnName").Value = ColumnName
        rs.Fields("PrimaryKeyValue").Value = ColumnValue
        rs.Fields("ModifiedDateTime").Value = Date.Now()
        rs.Fields("ModifiedBranch").Value = GetBranchCode()
        rs.Fields("ModifiedBy").Value = gUserID
        rs.Fields("TaskDone").Value = TaskDone
        rs.Update()
        rs.Close()
    End Sub

#Region "Buttons and lists"

    Private Sub FillCategoryLists()
        FillCombo(cmbCategoryLevel2, "Select Category_Name2 from ViewCategories12 where Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' and IsProduct=1 order by Category_Name2")
        FillCombo(cmbSubCategory, "Select Category_Name2 FROM Product_Categories_Level1 INNER JOIN SubCategories ON Product_Categories_Level1.Category_Id1 = SubCategories.Category_ID1 where Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' and IsProduct=1  and SubCategories.Is_Deleted='N'  order by Category_Name2")
    End Sub

    Private Sub cmbCategoryLevel1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategoryLevel1.SelectedIndexChanged
        FillCategoryLists()
        cmbCategoryLevel3.Items.Clear()
        cmbCategoryLevel4.Items.Clear()
    End Sub

    Private Sub cmbCategoryLevel2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategoryLevel2.SelectedIndexChanged
        FillCombo(cmbCategoryLevel3, "Select Category_Name3 from ViewCategories123 where Category_Name2='" & FixQuotes(cmbCategoryLevel2.Text) & "' and Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' order by Category_Name3")
    End Sub

    Private Sub cmbVatPercentage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVatPercentage.SelectedIndexChanged
        If IsNumeric(txtCostPrice.Text) And IsNumeric(cmbVatPercentage.Text) Then Updatemargins1(getDecimalValue(txtCostPrice.Text))
    End Sub

    Private Sub cmdCategory1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCategory1.Click
        Dim frm As New frmProductCategories1
        frm.Mode = "Add"
        frm.ShowDialog()
        FillCombo1(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N' and IsProduct=1")
        If frm.LastAdded <> "" Then cmbCategoryLevel1.Text = frm.LastAdded
    End Sub

    Private Sub cmdSubCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubCategory.Click
        Dim frm As New frmSubCategoriesList
        frm.ShowDialog()
        FillCategoryLists()
    End Sub

    Private Sub cmdCategory2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCategory2.Click
        Dim frm As New frmProductCategories2
        frm.Mode = "Add"
        frm.ShowDialog()
        FillCategoryLists()
        If frm.LastAdded <> "" Then cmbCategoryLevel2.Text = frm.LastAdded
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim frm As New frmUnitOfMeasure
        frm.Mode = "Add"
        frm.ShowDialog()
        FillCombo1(cmbUnitOfSale, "Select Distinct(Unit_Name) from Unit_Of_Measure where Is_Deleted='N'")
        If frm.LastAdded <> "" Then cmbUnitOfSale.Text = frm.LastAdded
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim frm As New frmSuppliers
        frm.Mode = "Add"
        frm.ShowDialog()
        grdSupplierCodes.Cols(3).ComboList = FetchColumnValue("Select distinct(Supplier_Name) FROM Supplier_Details where Is_Deleted='N' ORDER BY Supplier_Name", False)
    End Sub

    Private Sub cmdSelectImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectImage.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Images|*.jpg;*.jpeg;*.bmp;*.gif;*.png"
        If dlg.ShowDialog() = DialogResult.OK Then
            lblImagePath.Text = dlg.FileName
            PicProduct.Image = Image.FromFile(dlg.FileName)
        End If
    End Sub

    Private Sub cmdGenerateBarCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerateBarCode.Click
        ' The product code becomes the bar code of the first row that has none.
        If Trim(txtCentralProductCode.Text) = "" Then
            MsgBox("Product Code cannot be Empty ", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        For i As Integer = 1 To grdSupplierCodes.Rows.Count - 1
            If Len(grdSupplierCodes(i, 2)) = 0 Then
                grdSupplierCodes(i, 2) = Trim(txtCentralProductCode.Text)
                If Len(grdSupplierCodes(i, 10)) = 0 Then grdSupplierCodes(i, 10) = 1
                If i = grdSupplierCodes.Rows.Count - 1 Then grdSupplierCodes.Rows.Add()
                Fill_GridIndex(grdSupplierCodes)
                Exit Sub
            End If
        Next
    End Sub

    Private Sub cmdUpdateStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateStock.Click
        Dim frm As New frmStockAdjustment
        frm.ShowDialog()
        lblCurrentStock.Text = getDecimalValue(LookupValue("Select Physical_Qty from Product_Master where Central_Product_Code=@V0", Trim(txtCentralProductCode.Text)))
    End Sub

    Private Sub cmdBackOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackOrders.Click
        DisplayReport("Select * from Purchase_Order_Details where CentralProductCode='" & FixQuotes(Trim(txtCentralProductCode.Text)) & "'", "..\Reports\Products\ProductBackOrders.rpt", False, 100, "Back Orders")
    End Sub

    Private Sub cmdProductHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProductHistory.Click
        DisplayReport("Select * from Stock_Transactions where CentralProductCode='" & FixQuotes(Trim(txtCentralProductCode.Text)) & "'", "..\Reports\Products\ProductHistory.rpt", False, 100, "Product History")
    End Sub

    Private Sub txtCostPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCostPrice.KeyPress, txtWeight.KeyPress
        onlyNumbers(sender, e, False, True)
    End Sub

    Private Sub txtMaxLevel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaxLevel.KeyPress, txtReorderLevel.KeyPress
        onlyNumbers(sender, e, False, False)
    End Sub

    Private Sub txtCostPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCostPrice.KeyUp
        If IsNumeric(txtCostPrice.Text) And IsNumeric(cmbVatPercentage.Text) Then Updatemargins1(getDecimalValue(txtCostPrice.Text))
    End Sub

    Private Sub txtCostPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCostPrice.TextChanged
        If IsNumeric(txtCostPrice.Text) And IsNumeric(cmbVatPercentage.Text) Then Updatemargins1(getDecimalValue(txtCostPrice.Text))
    End Sub

    Private Sub txtCostPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCostPrice.LostFocus
        If IsNumeric(txtCostPrice.Text) Then txtCostPrice.Text = Format(getDecimalValue(txtCostPrice.Text), "0.000")
    End Sub

#End Region

#Region "Grids"

    Private Sub grdSupplierCodes_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdSupplierCodes.AfterEdit
        If e.Col = 2 And Len(grdSupplierCodes(e.Row, 2)) > 0 Then
            If Len(grdSupplierCodes(e.Row, 10)) = 0 Then grdSupplierCodes(e.Row, 10) = 1
            If Len(grdSupplierCodes(e.Row, 7)) = 0 Then grdSupplierCodes(e.Row, 7) = getDecimalValue(cmbVatPercentage.Text)
        End If
        ' The supplier's currency comes with the supplier.
        If e.Col = 3 Then
            grdSupplierCodes(e.Row, 4) = LookupValue("Select Supplier_Code from Supplier_Details where Is_Deleted='N' and Supplier_Name=@V0", CStr(grdSupplierCodes(e.Row, 3)))
            grdSupplierCodes(e.Row, 15) = LookupValue("Select CurrencyType from Supplier_Details where Is_Deleted='N' and Supplier_Name=@V0", CStr(grdSupplierCodes(e.Row, 3)))
        End If
        If Len(grdSupplierCodes(e.Row, 0)) > 0 Then grdSupplierCodes(e.Row, 14) = "M"
        If e.Row = grdSupplierCodes.Rows.Count - 1 And Len(grdSupplierCodes(e.Row, 2)) > 0 Then
            grdSupplierCodes.Rows.Add()
            Fill_GridIndex(grdSupplierCodes)
        End If
    End Sub

    Private Sub grdSupplierCodes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdSupplierCodes.KeyPress
        If grdSupplierCodes.Col = 6 Or grdSupplierCodes.Col = 7 Or grdSupplierCodes.Col = 10 Or grdSupplierCodes.Col = 13 Or grdSupplierCodes.Col = 16 Then
            If Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "." Or Char.IsControl(e.KeyChar)) Then e.Handled = True
        End If
    End Sub

    Private Sub grdSupplierCodes_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdSupplierCodes.KeyUp
        If e.KeyCode <> Keys.Delete Or grdSupplierCodes.Row < 1 Then Exit Sub
        If Len(grdSupplierCodes(grdSupplierCodes.Row, 2)) = 0 Then Exit Sub
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) <> MsgBoxResult.Yes Then Exit Sub
        If Len(grdSupplierCodes(grdSupplierCodes.Row, 0)) > 0 Then
            Dim cmd As New SqlCommand("Update Product_Supplier_BarCodes set Is_Deleted='Y',ModifiedBy=@User,ModifiedDateTime=getdate() where Product_Supplier_Id=@ID")
            cmd.Parameters.AddWithValue("@User", CStr(gUserID))
            cmd.Parameters.AddWithValue("@ID", CLng(grdSupplierCodes(grdSupplierCodes.Row, 0)))
            ExecuteParameterised(cmd)
        End If
        grdSupplierCodes.RemoveItem(grdSupplierCodes.Row)
        If grdSupplierCodes.Rows.Count < 2 Then grdSupplierCodes.Rows.Add()
        Fill_GridIndex(grdSupplierCodes)
    End Sub

    Private Sub grdProductPricing_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdProductPricing.AfterEdit
        If e.Col = 5 And IsNumeric(txtCostPrice.Text) And IsNumeric(cmbVatPercentage.Text) Then Updatemargins(getDecimalValue(txtCostPrice.Text))
        If IsNumeric(txtCostPrice.Text) And IsNumeric(cmbVatPercentage.Text) Then Updatemargins1(getDecimalValue(txtCostPrice.Text))
        If e.Row = grdProductPricing.Rows.Count - 1 And Len(grdProductPricing(e.Row, 2)) > 0 Then
            grdProductPricing.Rows.Add()
            Fill_GridIndex(grdProductPricing)
        End If
    End Sub

    Private Sub grdProductPricing_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdProductPricing.KeyUp
        If e.KeyCode <> Keys.Delete Or grdProductPricing.Row < 1 Then Exit Sub
        If Len(grdProductPricing(grdProductPricing.Row, 2)) = 0 Then Exit Sub
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) <> MsgBoxResult.Yes Then Exit Sub
        If Len(grdProductPricing(grdProductPricing.Row, 0)) > 0 Then
            Dim cmd As New SqlCommand("Update Product_Qty_PriceList set Is_Deleted='Y',ModifiedBy=@User,ModifiedDateTime=getdate() where Product_Qty_Id=@ID")
            cmd.Parameters.AddWithValue("@User", CStr(gUserID))
            cmd.Parameters.AddWithValue("@ID", CLng(grdProductPricing(grdProductPricing.Row, 0)))
            ExecuteParameterised(cmd)
        End If
        grdProductPricing.RemoveItem(grdProductPricing.Row)
        If grdProductPricing.Rows.Count < 2 Then grdProductPricing.Rows.Add()
        Fill_GridIndex(grdProductPricing)
    End Sub

    Private Sub grdMultipleProducts_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdMultipleProducts.AfterEdit
        If e.Col = 2 And Len(grdMultipleProducts(e.Row, 2)) > 0 Then
            Dim cmd As New SqlCommand("Select Product_Description,(Select Unit_Name from Unit_Of_Measure where Unit_Id=UnitOfSale) from Product_Master where Is_Deleted='N' and Central_Product_Code=@Code")
            cmd.Parameters.AddWithValue("@Code", CStr(grdMultipleProducts(e.Row, 2)))
            Dim dt As DataTable = LoadDataTableParameterised(cmd)
            If dt.Rows.Count = 0 Then
                MsgBox("Product not found", MsgBoxStyle.Information, AppTitle)
                grdMultipleProducts(e.Row, 2) = ""
                Exit Sub
            End If
            grdMultipleProducts(e.Row, 3) = dt.Rows(0)(0)
            grdMultipleProducts(e.Row, 6) = dt.Rows(0)(1)
            If e.Row = grdMultipleProducts.Rows.Count - 1 Then grdMultipleProducts.Rows.Add()
            Fill_GridIndex(grdMultipleProducts)
        End If
    End Sub

    Private Sub grdMultipleProducts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMultipleProducts.DoubleClick
        Dim frm As New frmProductSearch
        frm.SelectSingleValue = True
        frm.ShowDialog()
        If Len(frm.SearchStr) > 0 And grdMultipleProducts.Row > 0 Then
            grdMultipleProducts(grdMultipleProducts.Row, 2) = Split(Replace(frm.SearchStr, "'", ""), ",")(0)
            grdMultipleProducts_AfterEdit(sender, New C1.Win.C1FlexGrid.RowColEventArgs(grdMultipleProducts.Row, 2))
        End If
    End Sub

    Private Sub grdMultipleProducts_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMultipleProducts.KeyUp
        If e.KeyCode <> Keys.Delete Or grdMultipleProducts.Row < 1 Then Exit Sub
        If Len(grdMultipleProducts(grdMultipleProducts.Row, 0)) > 0 Then
            Dim cmd As New SqlCommand("Delete from Product_MixedProducts where Product_MixedID=@ID")
            cmd.Parameters.AddWithValue("@ID", CLng(grdMultipleProducts(grdMultipleProducts.Row, 0)))
            ExecuteParameterised(cmd)
        End If
        grdMultipleProducts.RemoveItem(grdMultipleProducts.Row)
        If grdMultipleProducts.Rows.Count < 2 Then grdMultipleProducts.Rows.Add()
        Fill_GridIndex(grdMultipleProducts)
    End Sub

#End Region

End Class
