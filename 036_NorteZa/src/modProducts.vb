''' <summary>
''' What the product screens (frmProducts, frmProducts_MultiCurrency and frmProducts_sizes) do alike:
''' look-ups, writing a Product_Master row, the change log, their category, unit and picture buttons and
''' the rows of their grids. A routine takes the screen's controls.
''' </summary>
Module modProducts

    ''' <summary>
    ''' First cell of sql (ParamScalar: values bound as @p0, @p1...); Nothing when no row or a null.
    ''' </summary>
    Public Function LookupValue(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Dim value As Object = ParamScalar(sql, values)
        If IsDBNull(value) Then Return Nothing
        Return value
    End Function

    ''' <summary>The checks every product screen makes first: the names filled in and, where asked, a listed category.</summary>
    Public Function ProductNamesEntered(ByVal txtCentralProductCode As Control, ByVal txtProductName As Control, ByVal txtDescription As Control, ByVal cmbCategoryLevel1 As Control, ByVal cmbUnitOfSale As Control, ByVal cmbVatPercentage As Control, ByVal ListedCategory As Boolean) As Boolean
        If Vldn_CheckNotNull(txtCentralProductCode, "Product Code") = False Then Return False
        If Vldn_CheckNotNull(txtProductName, "Product Name") = False Then Return False
        If Vldn_CheckNotNull(txtDescription, "Product Description") = False Then Return False
        If Vldn_CheckNotNull(cmbCategoryLevel1, "Category") = False Then Return False
        If Vldn_CheckNotNull(cmbUnitOfSale, "Unit Of Sale") = False Then Return False
        If Vldn_CheckNotNull(cmbVatPercentage, "VAT Percentage") = False Then Return False
        If ListedCategory AndAlso LookupValue("Select Category_Id1 from Product_Categories_Level1 where Is_Deleted='N' and IsProduct=1 and Category_Name1=@p0", cmbCategoryLevel1.Text) Is Nothing Then
            MsgBox("Please select a Category from the list", MsgBoxStyle.Information, AppTitle)
            cmbCategoryLevel1.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>The product screen's control of that name.</summary>
    Private Function ProductControl(ByVal frm As Form, ByVal Name As String) As Object
        Return frm.Controls.Find(Name, True)(0)
    End Function

    ''' <summary>
    ''' The ids of the category, brand, sub category, group (and, Level4, sub group) and unit of sale whose
    ''' names the product screen frm shows, as Product_Master columns into v.
    ''' </summary>
    Public Sub AddProductCategoryIds(ByVal frm As Form, ByVal v As Dictionary(Of String, Object), ByVal Level4 As Boolean)
        Dim Category As String = ProductControl(frm, "cmbCategoryLevel1").Text
        v("Category_Id1") = LookupValue("Select Category_Id1 from Product_Categories_Level1 where Is_Deleted='N' and IsProduct=1 and Category_Name1=@p0", Category)
        v("Category_Id2") = LookupValue("Select Category_Id2 from ViewCategories12 where Category_Name2=@p0 and Category_Name1=@p1", ProductControl(frm, "cmbCategoryLevel2").Text, Category)
        v("SubCategoryID") = LookupValue("Select Category_ID2 from ViewCategoriessubcategories where Category_Name2=@p0 and Category_Name1=@p1", ProductControl(frm, "cmbSubCategory").Text, Category)
        v("Category_Id3") = LookupValue("Select Category_Id3 from ViewCategories123 where Category_Name3=@p0 and Category_Name1=@p1", ProductControl(frm, "cmbCategoryLevel3").Text, Category)
        If Level4 Then v("Category_Id4") = LookupValue("Select Category_Id4 from ViewCategories1234 where Category_Name4=@p0 and Category_Name3=@p1", ProductControl(frm, "cmbCategoryLevel4").Text, ProductControl(frm, "cmbCategoryLevel3").Text)
        v("UnitOfSale") = LookupValue("Select Unit_Id from Unit_Of_Measure where Is_Deleted='N' and Unit_Name=@p0", ProductControl(frm, "cmbUnitOfSale").Text)
    End Sub

    ''' <summary>The Product_Master columns the product screens (frmProducts, frmProducts_MultiCurrency) both set, with their values.</summary>
    Public Function ProductMasterValues(ByVal frm As Form) As Dictionary(Of String, Object)
        Dim v As New Dictionary(Of String, Object)
        v("Central_Product_Code") = Trim(ProductControl(frm, "txtCentralProductCode").Text)
        v("Product_Name") = ProductControl(frm, "txtProductName").Text
        v("Product_Description") = ProductControl(frm, "txtDescription").Text
        AddProductCategoryIds(frm, v, True)
        v("Vat_Percentage") = getDecimalValue(ProductControl(frm, "cmbVatPercentage").Text)
        v("Cost_Price") = getDecimalValue(ProductControl(frm, "txtCostPrice").Text)
        v("Weight") = getDecimalValue(ProductControl(frm, "txtWeight").Text)
        v("Dimension") = ProductControl(frm, "txtDimension").Text
        v("ReOrder_Level") = getDecimalValue(ProductControl(frm, "txtReorderLevel").Text)
        v("Stock_Max_Level") = getDecimalValue(ProductControl(frm, "txtMaxLevel").Text)
        v("NonStockableItem") = IIf(ProductControl(frm, "chkNonStockableItem").Checked, "Y", "N")
        v("NotToReOrdered") = IIf(ProductControl(frm, "chkNottobeReordered").Checked, "Y", "N")
        v("HasExpiry") = IIf(ProductControl(frm, "chkHasExpiry").Checked, "Y", "N")
        v("HotProduct") = ProductControl(frm, "chkHotProduct").Checked
        v("Catalogue_Description") = ProductControl(frm, "txtCatalogueDescription").Text
        v("PopUpNotes") = ProductControl(frm, "txtPopUpNotes").Text
        Return v
    End Function

    ''' <summary>
    ''' Inserts (Insert) or updates, by Central_Product_Code, the Product_Master row of the columns and values
    ''' in v, stamped with the user, time and branch (and, inserted, as created and not deleted).
    ''' </summary>
    Public Sub SaveProductMaster(ByVal v As Dictionary(Of String, Object), ByVal Insert As Boolean)
        v("ModifiedBy") = CStr(gUserID)
        v("ModifiedDateTime") = Now
        v("Br_Code") = gBranchCode
        If Insert Then
            v("CreatedBy") = CStr(gUserID)
            v("CreatedDateTime") = Now
            v("Is_Deleted") = "N"
        End If
        Dim cols As String = "", vals As String = "", sets As String = ""
        Dim cmd As New SqlClient.SqlCommand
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

    ''' <summary>A new Log_Master row, LogMasterId, of a change made at the branch BranchCode.</summary>
    Public Sub WriteLogMaster(ByVal LogMasterId As Decimal, ByVal BranchCode As String, ByVal TaskDone As String, ByVal TableName As String, ByVal ColumnName As String, ByVal ColumnValue As String)
        Dim rs As New ADODB.Recordset
        rs.Open("Select Top 1 * from Log_Master", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        rs.Fields("LogMaster_Id").Value = LogMasterId
        rs.Fields("TableChanged").Value = TableName
        rs.Fields("PrimaryKeyCoulumnName").Value = ColumnName
        rs.Fields("PrimaryKeyValue").Value = ColumnValue
        rs.Fields("ModifiedDateTime").Value = Date.Now()
        rs.Fields("ModifiedBranch").Value = BranchCode
        rs.Fields("ModifiedBy").Value = gUserID
        rs.Fields("TaskDone").Value = TaskDone
        rs.Update()
        rs.Close()
    End Sub

#Region "Buttons and lists"

    ''' <summary>Refills the brand and sub category lists for the chosen category.</summary>
    Public Sub FillProductCategoryLists(ByVal cmbCategoryLevel1 As ComboBox, ByVal cmbCategoryLevel2 As ComboBox, ByVal cmbSubCategory As ComboBox)
        FillCombo(cmbCategoryLevel2, "Select Category_Name2 from ViewCategories12 where Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' and IsProduct=1 order by Category_Name2")
        FillCombo(cmbSubCategory, "SELECT Category_Name2 FROM Product_Categories_Level1 INNER JOIN SubCategories ON Product_Categories_Level1.Category_Id1 = SubCategories.Category_ID1 where Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' and IsProduct=1 and SubCategories.Is_Deleted='N' order by Category_Name2")
    End Sub

    Public Sub FillCategoryLevel3(ByVal cmbCategoryLevel1 As ComboBox, ByVal cmbCategoryLevel2 As ComboBox, ByVal cmbCategoryLevel3 As ComboBox)
        FillCombo(cmbCategoryLevel3, "Select Category_Name3 from ViewCategories123 where Category_Name2='" & FixQuotes(cmbCategoryLevel2.Text) & "' and Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' order by Category_Name3")
    End Sub

    ''' <summary>A new category, chosen once added.</summary>
    Public Sub NewProductCategory1(ByVal cmbCategoryLevel1 As ComboBox)
        Dim frm As New frmProductCategories1
        frm.Mode = "Add"
        frm.ShowDialog()
        FillCombo1(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N' and IsProduct=1")
        If frm.LastAdded <> "" Then cmbCategoryLevel1.Text = frm.LastAdded
    End Sub

    ''' <summary>A new brand: the lists refilled (FillLists), it is chosen once added.</summary>
    Public Sub NewProductCategory2(ByVal cmbCategoryLevel2 As ComboBox, ByVal FillLists As Action)
        Dim frm As New frmProductCategories2
        frm.Mode = "Add"
        frm.ShowDialog()
        FillLists()
        If frm.LastAdded <> "" Then cmbCategoryLevel2.Text = frm.LastAdded
    End Sub

    Public Sub NewProductSubCategory(ByVal FillLists As Action)
        Dim frm As New frmSubCategoriesList
        frm.ShowDialog()
        FillLists()
    End Sub

    ''' <summary>A new unit of measure, chosen once added as the unit of sale.</summary>
    Public Sub NewUnitOfSale(ByVal cmbUnitOfSale As ComboBox)
        Dim frm As New frmUnitOfMeasure
        frm.Mode = "Add"
        frm.ShowDialog()
        FillCombo1(cmbUnitOfSale, "Select Distinct(Unit_Name) from Unit_Of_Measure where Is_Deleted='N'")
        If frm.LastAdded <> "" Then cmbUnitOfSale.Text = frm.LastAdded
    End Sub

    Public Sub SelectProductImage(ByVal lblImagePath As Label, ByVal PicProduct As PictureBox)
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Images|*.jpg;*.jpeg;*.bmp;*.gif;*.png"
        If dlg.ShowDialog() = DialogResult.OK Then
            lblImagePath.Text = dlg.FileName
            PicProduct.Image = Image.FromFile(dlg.FileName)
        End If
    End Sub

#End Region

#Region "Grids"

    ''' <summary>
    ''' The product code becomes the bar code of the first row that has none (where Once, not when a row
    ''' holds it already).
    ''' </summary>
    Public Sub GenerateBarCode(ByVal grdSupplierCodes As C1.Win.C1FlexGrid.C1FlexGrid, ByVal Code As String, ByVal Once As Boolean)
        If Code = "" Then
            MsgBox("Product Code cannot be Empty ", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        For i As Integer = 1 To grdSupplierCodes.Rows.Count - 1
            If Once And CStr(grdSupplierCodes(i, 2)) = Code Then Exit Sub
        Next
        For i As Integer = 1 To grdSupplierCodes.Rows.Count - 1
            If Len(grdSupplierCodes(i, 2)) = 0 Then
                grdSupplierCodes(i, 2) = Code
                If Len(grdSupplierCodes(i, 10)) = 0 Then grdSupplierCodes(i, 10) = 1
                If i = grdSupplierCodes.Rows.Count - 1 Then grdSupplierCodes.Rows.Add()
                Fill_GridIndex(grdSupplierCodes)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Delete takes the current row off the grid; a saved one (column 0 its id) goes by DeleteSql (@ID, and
    ''' @User where it names it). Where Confirm, an empty row stays and the user is asked first.
    ''' </summary>
    Public Sub DeleteProductGridRow(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid, ByVal e As KeyEventArgs, ByVal DeleteSql As String, ByVal Confirm As Boolean)
        If e.KeyCode <> Keys.Delete Or grd.Row < 1 Then Exit Sub
        If Confirm Then
            If Len(grd(grd.Row, 2)) = 0 Then Exit Sub
            If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) <> MsgBoxResult.Yes Then Exit Sub
        End If
        If Len(grd(grd.Row, 0)) > 0 Then
            Dim cmd As New SqlClient.SqlCommand(DeleteSql)
            If DeleteSql.Contains("@User") Then cmd.Parameters.AddWithValue("@User", CStr(gUserID))
            cmd.Parameters.AddWithValue("@ID", CLng(grd(grd.Row, 0)))
            ExecuteParameterised(cmd)
        End If
        grd.RemoveItem(grd.Row)
        If grd.Rows.Count < 2 Then grd.Rows.Add()
        Fill_GridIndex(grd)
    End Sub

    ''' <summary>A part is entered by its code; its description and unit come from the product.</summary>
    Public Sub MixedProductEdited(ByVal grdMultipleProducts As C1.Win.C1FlexGrid.C1FlexGrid, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs)
        If e.Col = 2 And Len(grdMultipleProducts(e.Row, 2)) > 0 Then
            Dim cmd As New SqlClient.SqlCommand("Select Product_Description,(Select Unit_Name from Unit_Of_Measure where Unit_Id=UnitOfSale) from Product_Master where Is_Deleted='N' and Central_Product_Code=@Code")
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

    ''' <summary>The part picked in the product search goes into the current row.</summary>
    Public Sub PickMixedProduct(ByVal grdMultipleProducts As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim frm As New frmProductSearch
        frm.SelectSingleValue = True
        frm.ShowDialog()
        If Len(frm.SearchStr) > 0 And grdMultipleProducts.Row > 0 Then
            grdMultipleProducts(grdMultipleProducts.Row, 2) = Split(Replace(frm.SearchStr, "'", ""), ",")(0)
            MixedProductEdited(grdMultipleProducts, New C1.Win.C1FlexGrid.RowColEventArgs(grdMultipleProducts.Row, 2))
        End If
    End Sub

#End Region

End Module
