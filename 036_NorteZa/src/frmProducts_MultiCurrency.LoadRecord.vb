' Loads one product, chosen by SelectedProductCode, into the multi-currency product form and
' handles the form's close, activate and save events. FillRecord reads the Product_Master row
' through the shared rsProduct recordset on Conn and copies each column into a control. It turns
' category, subcategory and unit ids into names through OpenWithValue, and fills the child combo
' boxes from the top level down. It then reloads the supplier-code, quantity-pricing and
' mixed-product grids for the same code. The save button sends the form to add or update logic
' according to the Mode field.
Imports ADODB
Partial Public Class frmProducts_MultiCurrency
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The control values come from the product row, and the category lookups run in
    ''' parent-to-child order. Each child combo query filters on the parent combo's Text, so a
    ''' parent name must be set before the child list is filled. The three grids at the end are
    ''' reloaded whether or not a product row was found.
    ''' </summary>
    Private Sub FillRecord()
        Dim SQL As String
        ' A State of 1 means the shared recordset is still open from an earlier load, and it must
        ' be closed before it can be opened again.
        If rsProduct.State = 1 Then rsProduct.Close()
        SQL = "SELECT * from Product_Master "
        rsProduct.Open(SQL & " where Central_Product_Code='" & modTeldeNia.FixQuotes(SelectedProductCode) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' When no row matches, none of the controls in this block are changed and they keep
        ' whatever they held before.
        If rsProduct.EOF = False Then
            txtCentralProductCode.Text = rsProduct.Fields("Central_Product_Code").Value
            ' The loaded value is appended to the control's existing Tag, so if Tag already held
            ' text, both parts end up joined together. The same pattern repeats for each loaded
            ' control below.
            txtCentralProductCode.Tag = txtCentralProductCode.Tag & rsProduct.Fields("Central_Product_Code").Value

            txtProductName.Text = rsProduct.Fields("Product_Name").Value
            txtProductName.Tag = txtProductName.Tag & rsProduct.Fields("Product_Name").Value

            txtDescription.Text = rsProduct.Fields("Product_Description").Value
            txtDescription.Tag = txtDescription.Tag & rsProduct.Fields("Product_Description").Value

            ' One Recordset object is reused for every name lookup, so each lookup closes it
            ' before the next OpenWithValue opens it again.
            Dim rs As New Recordset
            SQL = "Select Category_Name1 from Product_Categories_Level1 where Is_Deleted='N' and Category_ID1=?"
            OpenWithValue(rs, SQL, rsProduct.Fields("Category_Id1"))
            If rs.EOF = False Then
                cmbCategoryLevel1.Text = rs.Fields("Category_Name1").Value
                cmbCategoryLevel1.Tag = cmbCategoryLevel1.Tag & rs.Fields("Category_Name1").Value
                ' Once level 1 is known, the level-2 combo and the subcategory combo are both
                ' filled with the names that belong under that level-1 name.
                modTeldeNia.FillCombo(cmbCategoryLevel2, "Select Category_Name2 from ViewCategories12 where Category_Name1='" & modTeldeNia.FixQuotes(cmbCategoryLevel1.Text) & "' and IsProduct=1 order by Category_Name2")
                modTeldeNia.FillCombo(cmbSubCategory, "Select Category_Name2 FROM Product_Categories_Level1 INNER JOIN SubCategories ON Product_Categories_Level1.Category_Id1 = SubCategories.Category_ID1 where Category_Name1='" & modTeldeNia.FixQuotes(cmbCategoryLevel1.Text) & "' and IsProduct=1  and SubCategories.Is_Deleted='N'  order by Category_Name2")
            End If
            rs.Close()

            ' A null id skips the lookup, so the combo keeps its current text and its child list
            ' is not filled from this branch.
            If IsDBNull(rsProduct.Fields("Category_ID2").Value) = False Then
                SQL = "Select Category_Name2 from Product_Categories_Level2 where Is_Deleted='N' and Category_ID2=?"
                OpenWithValue(rs, SQL, rsProduct.Fields("Category_Id2"))
                If rs.EOF = False Then
                    cmbCategoryLevel2.Text = rs.Fields("Category_Name2").Value
                    cmbCategoryLevel2.Tag = cmbCategoryLevel2.Tag & rs.Fields("Category_Name2").Value
                    modTeldeNia.FillCombo(cmbCategoryLevel3, "Select Category_Name3 from ViewCategories123 where Category_Name2='" & modTeldeNia.FixQuotes(cmbCategoryLevel2.Text) & "' and Category_Name1='" & modTeldeNia.FixQuotes(cmbCategoryLevel1.Text) & "' order by Category_Name3")
                End If
                rs.Close()
            End If

            If IsDBNull(rsProduct.Fields("SubCategoryID").Value) = False Then
                SQL = "Select Category_Name2 from SubCategories where Is_Deleted='N' and Category_ID2=?"
                ' The SubCategoryID value is matched against the Category_ID2 column of
                ' SubCategories. A match also refills the level-3 list, using the level-1 and
                ' level-2 names already set above.
                OpenWithValue(rs, SQL, rsProduct.Fields("SubCategoryID"))
                If rs.EOF = False Then
                    cmbSubCategory.Text = rs.Fields("Category_Name2").Value
                    cmbSubCategory.Tag = cmbSubCategory.Tag & rs.Fields("Category_Name2").Value
                    modTeldeNia.FillCombo(cmbCategoryLevel3, "Select Category_Name3 from ViewCategories123 where Category_Name2='" & modTeldeNia.FixQuotes(cmbCategoryLevel2.Text) & "' and Category_Name1='" & modTeldeNia.FixQuotes(cmbCategoryLevel1.Text) & "' order by Category_Name3")
                End If
                rs.Close()
            End If

            If IsDBNull(rsProduct.Fields("Category_id3").Value) = False Then
                SQL = "Select Category_Name3 from Product_Categories_Level3 where Is_Deleted='N' and Category_ID3=?"
                OpenWithValue(rs, SQL, rsProduct.Fields("Category_Id3"))
                If rs.EOF = False Then
                    cmbCategoryLevel3.Text = rs.Fields("Category_Name3").Value
                    cmbCategoryLevel3.Tag = cmbCategoryLevel3.Tag & rs.Fields("Category_Name3").Value
                    ' The level-4 list is filtered on all three ancestor names, so an identical
                    ' level-3 name under a different parent does not bring in the wrong children.
                    modTeldeNia.FillCombo(cmbCategoryLevel4, "Select Category_Name4 from ViewCategories1234 where Category_Name3='" & modTeldeNia.FixQuotes(cmbCategoryLevel3.Text) & "' and Category_Name2='" & modTeldeNia.FixQuotes(cmbCategoryLevel2.Text) & "' and Category_Name1='" & modTeldeNia.FixQuotes(cmbCategoryLevel1.Text) & "' order by Category_Name4")
                End If
                rs.Close()
            End If

            If IsDBNull(rsProduct.Fields("Category_Id4").Value) = False Then
                SQL = "Select Category_Name4 from Product_Categories_Level4 where Is_Deleted='N' and Category_ID4=?"
                OpenWithValue(rs, SQL, rsProduct.Fields("Category_Id4"))
                If rs.EOF = False Then
                    cmbCategoryLevel4.Text = rs.Fields("Category_Name4").Value
                    cmbCategoryLevel4.Tag = cmbCategoryLevel4.Tag & rs.Fields("Category_Name4").Value
                End If
                rs.Close()
            End If
            SQL = "Select Unit_Name from Unit_Of_Measure where Is_Deleted='N' and Unit_Id=?"
            ' Unlike the category ids, UnitOfSale is looked up without a null check first.
            OpenWithValue(rs, SQL, rsProduct.Fields("UnitOfSale"))
            If rs.EOF = False Then
                cmbUnitOfSale.Text = rs.Fields("Unit_Name").Value
                cmbUnitOfSale.Tag = cmbUnitOfSale.Tag & rs.Fields("Unit_Name").Value
            End If
            rs.Close()
            ' Only the exact value "Y" checks the box; "N" or any other value leaves it unchecked
            ' and appends "False" to the Tag.
            chkNonStockableItem.Checked = IIf(rsProduct.Fields("NonStockableItem").Value = "Y", True, False)
            chkNonStockableItem.Tag = chkNonStockableItem.Tag & IIf(rsProduct.Fields("NonStockableItem").Value = "Y", "True", "False")

            chkNottobeReordered.Checked = IIf(rsProduct.Fields("NotToReOrdered").Value = "Y", True, False)
            chkNottobeReordered.Tag = chkNottobeReordered.Tag & IIf(rsProduct.Fields("NotToReOrdered").Value = "Y", "True", "False")

            ' A null HotProduct unchecks the box. Any other value is assigned directly and
            ' converted to Boolean.
            If rsProduct.Fields("HotProduct").Value Is System.DBNull.Value Then
                chkHotProduct.Checked = False
            Else
                chkHotProduct.Checked = rsProduct.Fields("HotProduct").Value
            End If

            txtCataloguePageNo.Text = rsProduct.Fields("Catalogue_PageNumber").Value
            txtCataloguePageNo.Tag = txtCataloguePageNo.Tag & rsProduct.Fields("Catalogue_PageNumber").Value

            txtCatalogueDescription.Text = rsProduct.Fields("Catalogue_Description").Value
            txtCatalogueDescription.Tag = txtCatalogueDescription.Tag & rsProduct.Fields("Catalogue_Description").Value

            txtPopUpNotes.Text = rsProduct.Fields("PopUpNotes").Value
            txtPopUpNotes.Tag = txtPopUpNotes.Tag & rsProduct.Fields("PopUpNotes").Value

            ' Nulls are shown as defaults: VAT "0.00", weight "00.00" and dimension empty.
            ' Non-null values are shown as stored.
            cmbVatPercentage.Text = IIf(IsDBNull(rsProduct.Fields("Vat_Percentage").Value), "0.00", rsProduct.Fields("Vat_Percentage").Value)
            cmbVatPercentage.Tag = cmbVatPercentage.Tag & IIf(IsDBNull(rsProduct.Fields("Vat_Percentage").Value), "0.00", rsProduct.Fields("Vat_Percentage").Value)

            txtWeight.Text = IIf(IsDBNull(rsProduct.Fields("Weight").Value), "00.00", rsProduct.Fields("Weight").Value)
            txtWeight.Tag = txtWeight.Tag & IIf(IsDBNull(rsProduct.Fields("Weight").Value), "00.00", rsProduct.Fields("Weight").Value)

            txtDimension.Text = IIf(IsDBNull(rsProduct.Fields("Dimension").Value), "", rsProduct.Fields("Dimension").Value)
            txtDimension.Tag = txtDimension.Tag & IIf(IsDBNull(rsProduct.Fields("Dimension").Value), "", rsProduct.Fields("Dimension").Value)

            txtCostPrice.Text = IIf(IsDBNull(rsProduct.Fields("Cost_Price").Value), "0.00", Format(rsProduct.Fields("Cost_Price").Value, "0.000"))
            txtCostPrice.Tag = txtCostPrice.Tag & IIf(IsDBNull(rsProduct.Fields("Cost_Price").Value), "0.00", Format(rsProduct.Fields("Cost_Price").Value, "0.000"))

            txtMaxLevel.Text = rsProduct.Fields("Stock_Max_Level").Value
            txtMaxLevel.Tag = txtMaxLevel.Tag & rsProduct.Fields("Stock_Max_Level").Value

            txtReorderLevel.Text = rsProduct.Fields("ReOrder_Level").Value
            txtReorderLevel.Tag = txtReorderLevel.Tag & rsProduct.Fields("ReOrder_Level").Value

            lblCurrentStock.Text = rsProduct.Fields("Physical_Qty").Value
            ' A null back-order quantity is shown as "0"; the physical quantity above is assigned
            ' without a null check.
            lblBackOrder.Text = IIf(IsDBNull(rsProduct.Fields("BackOrder_Qty").Value), "0", rsProduct.Fields("BackOrder_Qty").Value)

            'display hasexpiry checkbox checked
            chkHasExpiry.Checked = IIf(rsProduct.Fields("HasExpiry").Value = "Y", True, False)

        End If
        ' The product recordset is closed here, so nothing after this point reads rsProduct.
        rsProduct.Close()

        IntialiseSupplierCodesGrid()
        ' Null supplier name and code become empty strings. An availability indicator of 'Y' maps
        ' to 0 and any other value maps to 1. The currency type and supplier cost price come from
        ' correlated subqueries, one row per supplier code.
        SQL = "SELECT Product_Supplier_Id, SrNo, Supplier_Product_Code, isNull(Supplier_Name,''), isNull(Supplier_Code,''), Supplier_Description, Purchase_Price,Vat_Percentage, LeadTime, isnull((Select Unit_Name from Unit_Of_Measure where Unit_ID=Unit_Of_Purchase and Is_Deleted='N'),'') as UOP, Unit_Of_Sale_Equivalent, case when Availabilty_Indicator='Y' then 0 else 1 End, Suppliers_Catalogue_PageNumber, Recommended_RetailPrice,'' as ComparisonValue,(Select CurrencyType from Supplier_Details where Supplier_Details.supplier_code=ViewProductSupplierCodes.Supplier_Code),(Select isnull(supplierCostPrice,0) from Product_Supplier_BarCodes where Product_Supplier_BarCodes.Product_Supplier_Id=ViewProductSupplierCodes.Product_Supplier_Id)  from ViewProductSupplierCodes where CentralProductCode='" & modTeldeNia.FixQuotes(SelectedProductCode) & "' ORDER BY Supplier_Product_Code"
        modTeldeNia.FillGrid(SQL, grdSupplierCodes, True, False)

        ' The block runs only when the grid has at least two rows and cell (1,0) is not empty. It
        ' appends one blank row and writes each non-fixed row's own index into column 1. For
        ' example, with one fixed row and three data rows, Count becomes 5 and rows 1 to 4 are
        ' numbered 1 to 4, the blank row included.
        If grdSupplierCodes.Rows.Count >= 2 And CStr(grdSupplierCodes.Item(1, 0)) <> "" Then
            grdSupplierCodes.Rows.Add()
            For Ctr As Integer = grdSupplierCodes.Rows.Fixed To grdSupplierCodes.Rows.Count - 1
                grdSupplierCodes.Item(Ctr, 1) = Ctr
            Next
        End If

        IntialisePriceGrid()
        ' SrNo is returned as an empty string so that the numbering loop below can fill it. Only
        ' quantity price rows not marked deleted are loaded.
        SQL = "SELECT  Product_Qty_Id, '' AS SrNo, Number_Of_Items, Price,'' as ComparisonValue FROM  Product_Qty_PriceList WHERE  Is_Deleted = 'N' and CentralProductCode='" & modTeldeNia.FixQuotes(SelectedProductCode) & "'"
        modTeldeNia.FillGrid(SQL, grdProductPricing, True, False)
        ' This runs after the pricing grid is filled, so Updatemargins1 gets the cost from the
        ' cost-price text box, converted with CDec, while the price rows are already in place.
        Updatemargins1(CDec(txtCostPrice.Text))

        If grdProductPricing.Rows.Count >= 2 And CStr(grdProductPricing.Item(1, 0)) <> "" Then
            grdProductPricing.Rows.Add()
            For Ctr As Integer = grdProductPricing.Rows.Fixed To grdProductPricing.Rows.Count - 1
                grdProductPricing.Item(Ctr, 1) = Ctr
            Next
        End If


        ' The mixed-products grid lists the component products whose MainCode is this product,
        ' with their topping flag, unit-of-sale percentage and unit name.
        SQL = "SELECT  Product_MixedID, '' AS SrNo,Sub_CentralProductCode,Product_Description,OptionalTopping,PercentageoFUOS,Unit_Name,'' as ComparisonValue FROM  View_MixedProductsList WHERE  MainCode='" & modTeldeNia.FixQuotes(SelectedProductCode) & "'"
        modTeldeNia.FillGrid(SQL, grdMultipleProducts, True, False)

        If grdMultipleProducts.Rows.Count >= 2 And CStr(grdMultipleProducts.Item(1, 0)) <> "" Then
            grdMultipleProducts.Rows.Add()
            For Ctr As Integer = grdMultipleProducts.Rows.Fixed To grdMultipleProducts.Rows.Count - 1
                grdMultipleProducts.Item(Ctr, 1) = Ctr
            Next
        End If

    End Sub


    ''' <summary>
    ''' Runs a one-parameter query whose single ? placeholder takes its type, size, precision, scale
    ''' and value from the given field. This way the lookup id is passed with the same type as the
    ''' product column. The Recordset is an object reference, so opening it here opens the caller's
    ''' recordset. It opens as a static, read-only cursor.
    ''' </summary>
    Private Sub OpenWithValue(ByVal rs As Recordset, ByVal SQL As String, ByVal Source As Field)
        Dim cmd As New Command
        Dim prm As Parameter
        cmd.ActiveConnection = Conn
        cmd.CommandText = SQL
        cmd.CommandType = CommandTypeEnum.adCmdText
        ' An empty parameter name is used because the parameter is matched to the ? by position.
        prm = cmd.CreateParameter("", Source.Type, ParameterDirectionEnum.adParamInput, Source.DefinedSize, Source.Value)
        prm.Precision = Source.Precision
        prm.NumericScale = Source.NumericScale
        cmd.Parameters.Append(prm)
        rs.Open(cmd, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub frmProducts_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each time the form is activated, focus returns to the central product code box.
        txtCentralProductCode.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Validation runs before either save path. A Mode other than "Add" or "Modify" makes the
        ' button do nothing.
        If Mode = "Add" Then
            If ValidateForm() = True Then AddNewRecord()
        ElseIf Mode = "Modify" Then
            If ValidateForm() = True Then UpdateRecord()
        End If
    End Sub

End Class
