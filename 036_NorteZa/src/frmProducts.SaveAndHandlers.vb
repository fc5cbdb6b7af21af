Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

''' <summary>
''' Saving and loading the product (Product_Master with its bar codes, quantity prices and parts),
''' and the handlers of the product screen's buttons, lists and grids.
''' </summary>
Partial Public Class frmProducts
    Inherits System.Windows.Forms.Form

    ''' <summary>The cell value before an edit of the supplier codes grid began.</summary>
    Private PrevSupplierCellValue As Object

#Region "Load and Save"

    Private Sub FillRecord()
        Dim cmd As New SqlCommand("Select * from Product_Master where Central_Product_Code=@Code")
        cmd.Parameters.AddWithValue("@Code", SelectedProductCode)
        Dim dt As DataTable = LoadDataTableParameterised(cmd)
        If dt.Rows.Count = 0 Then Exit Sub
        Dim r As DataRow = dt.Rows(0)

        ' Each Tag holds "caption¬~¬!" from the designer; the loaded value is appended so the log
        ' on update can tell what changed.
        txtCentralProductCode.Text = r("Central_Product_Code")
        txtCentralProductCode.Tag = txtCentralProductCode.Tag & txtCentralProductCode.Text
        txtProductName.Text = getStringValue(r("Product_Name"), False)
        txtProductName.Tag = txtProductName.Tag & txtProductName.Text
        txtDescription.Text = getStringValue(r("Product_Description"), False)
        txtDescription.Tag = txtDescription.Tag & txtDescription.Text

        Dim name As Object = LookupValue("Select Category_Name1 from Product_Categories_Level1 where Is_Deleted='N' and Category_Id1=@p0", r("Category_Id1"))
        If name IsNot Nothing Then
            cmbCategoryLevel1.Text = name
            cmbCategoryLevel1.Tag = cmbCategoryLevel1.Tag & name
            FillCategoryLists()
        End If
        name = LookupValue("Select Category_Name2 from Product_Categories_Level2 where Is_Deleted='N' and Category_Id2=@p0", r("Category_Id2"))
        If name IsNot Nothing Then
            cmbCategoryLevel2.Text = name
            cmbCategoryLevel2.Tag = cmbCategoryLevel2.Tag & name
        End If
        name = LookupValue("Select Category_Name2 from SubCategories where Is_Deleted='N' and Category_ID2=@p0", r("SubCategoryID"))
        If name IsNot Nothing Then
            cmbSubCategory.Text = name
            FillCategoryLevel3(cmbCategoryLevel1, cmbSubCategory, cmbCategoryLevel3)
        End If
        name = LookupValue("Select Category_Name3 from Product_Categories_Level3 where Is_Deleted='N' and Category_Id3=@p0", r("Category_Id3"))
        If name IsNot Nothing Then
            cmbCategoryLevel3.Text = name
            cmbCategoryLevel3.Tag = cmbCategoryLevel3.Tag & name
            ParamFillCombo(cmbCategoryLevel4, "Select Category_Name4 from ViewCategories1234 where Category_Name3=@p0 and Category_Name1=@p1 order by Category_Name4", cmbCategoryLevel3.Text, cmbCategoryLevel1.Text)
            cmbCategoryLevel4.Items.Insert(0, "")
        End If
        name = LookupValue("Select Category_Name4 from Product_Categories_Level4 where Is_Deleted='N' and Category_Id4=@p0", r("Category_Id4"))
        If name IsNot Nothing Then cmbCategoryLevel4.Text = name
        name = LookupValue("Select Unit_Name from Unit_Of_Measure where Is_Deleted='N' and Unit_Id=@p0", r("UnitOfSale"))
        If name IsNot Nothing Then
            cmbUnitOfSale.Text = name
            cmbUnitOfSale.Tag = cmbUnitOfSale.Tag & name
        End If
        name = LookupValue("Select Supplier_Name from Supplier_Details where Supplier_Code=@p0", r("Supplier_Code"))
        If name IsNot Nothing Then cmbSupplier.Text = name

        chkNonStockableItem.Checked = getStringValue(r("NonStockableItem"), True) = "Y"
        chkNonStockableItem.Tag = chkNonStockableItem.Tag & chkNonStockableItem.Checked.ToString
        chkNottobeReordered.Checked = getStringValue(r("NotToReOrdered"), True) = "Y"
        chkNottobeReordered.Tag = chkNottobeReordered.Tag & chkNottobeReordered.Checked.ToString
        chkHasExpiry.Checked = getStringValue(r("HasExpiry"), True) = "Y"
        chkHotProduct.Checked = getBooleanValue(r("HotProduct"))
        chkWeightProduct.Checked = getBooleanValue(r("WeighProduct"))
        chkPriceLast4Digits.Checked = getBooleanValue(r("PriceLast4Digits"))
        chkDoNotApplyOverallDiscount.Checked = getBooleanValue(r("HasNoDiscount"))
        chkUploadtoweb.Checked = getBooleanValue(r("UploadtoWeb"))
        chkexporttoweighingscale.Checked = getBooleanValue(r("ExporttoWeighingScale"))
        Chknotaweighingproduct.Checked = getBooleanValue(r("NotaweightProduct"))
        chkQtyEmbeededProduct.Checked = getBooleanValue(r("QtyEmbeddedProduct"))
        chkWeighTEmbeddedProduct.Checked = getBooleanValue(r("WeightEmbeddedProduct"))
        cmbWeighingScaleDepartments.Text = getStringValue(r("WeighingScaleDepartment"), True)
        cmbSubVATLevels.Text = getStringValue(r("SubTaxLevel"), True)
        cmbSize.Text = getStringValue(r("ProductSize"), True)
        cmbColor.Text = getStringValue(r("ProductColor"), True)
        txtproductUnit.Text = getStringValue(r("ProductUnitSize"), True)
        cmbProductUnitMeasure.Text = getStringValue(r("ProductUnitMeasure"), True)

        txtCataloguePageNo.Text = getStringValue(r("Catalogue_PageNumber"), False)
        txtCataloguePageNo.Tag = txtCataloguePageNo.Tag & txtCataloguePageNo.Text
        cmbAisleLocation.Text = txtCataloguePageNo.Text
        txtCatalogueDescription.Text = getStringValue(r("Catalogue_Description"), False)
        txtCatalogueDescription.Tag = txtCatalogueDescription.Tag & txtCatalogueDescription.Text
        txtPopUpNotes.Text = getStringValue(r("PopUpNotes"), False)
        txtPopUpNotes.Tag = txtPopUpNotes.Tag & txtPopUpNotes.Text
        cmbVatPercentage.Text = IIf(IsDBNull(r("Vat_Percentage")), "0.00", r("Vat_Percentage"))
        cmbVatPercentage.Tag = cmbVatPercentage.Tag & cmbVatPercentage.Text
        txtWeight.Text = IIf(IsDBNull(r("Weight")), "00.00", r("Weight"))
        txtWeight.Tag = txtWeight.Tag & txtWeight.Text
        txtDimension.Text = getStringValue(r("Dimension"), False)
        txtDimension.Tag = txtDimension.Tag & txtDimension.Text
        txtCostPrice.Text = Format(getDecimalValue(r("Cost_Price")), "0.000")
        txtCostPrice.Tag = txtCostPrice.Tag & txtCostPrice.Text
        txtMaxLevel.Text = getDecimalValue(r("Stock_Max_Level"))
        txtMaxLevel.Tag = txtMaxLevel.Tag & txtMaxLevel.Text
        txtReorderLevel.Text = getDecimalValue(r("ReOrder_Level"))
        txtReorderLevel.Tag = txtReorderLevel.Tag & txtReorderLevel.Text
        lblCurrentStock.Text = getDecimalValue(r("Physical_Qty"))
        lblBackOrder.Text = getDecimalValue(r("BackOrder_Qty"))
        If TypeOf r("Prod_Image") Is Byte() Then PicProduct.Image = Image.FromStream(New System.IO.MemoryStream(CType(r("Prod_Image"), Byte())))
        lblCreatedDateTime.Text = getStringValue(r("CreatedDateTime"), True)
        lblModifiedDateTime.Text = getStringValue(r("ModifiedDateTime"), True)

        IntialiseSupplierCodesGrid()
        ParamFillGrid("SELECT Product_Supplier_Id, SrNo, Supplier_Product_Code, isNull(Supplier_Name,''), isNull(Supplier_Code,''), Supplier_Description, Purchase_Price,Vat_Percentage, LeadTime, isnull((Select Unit_Name from Unit_Of_Measure where Unit_ID=Unit_Of_Purchase and Is_Deleted='N'),'') as UOP, Unit_Of_Sale_Equivalent, case when Availabilty_Indicator='Y' then 0 else 1 End, isNull(SupplierCostPrice,0), Recommended_RetailPrice,'' as RowSummary,NumberOfItems from ViewProductSupplierCodes where CentralProductCode=@p0 ORDER BY Supplier_Product_Code", grdSupplierCodes, SelectedProductCode)
        If CStr(grdSupplierCodes(grdSupplierCodes.Rows.Count - 1, 0)) <> "" Then grdSupplierCodes.Rows.Add()
        Fill_GridIndex(grdSupplierCodes)

        IntialisePriceGrid()
        ParamFillGrid("SELECT Product_Qty_Id, '' AS SrNo, Number_Of_Items, Price,'' as RowSummary FROM Product_Qty_PriceList WHERE Is_Deleted = 'N' and CentralProductCode=@p0 order by Number_Of_Items", grdProductPricing, SelectedProductCode)
        If CStr(grdProductPricing(grdProductPricing.Rows.Count - 1, 0)) <> "" Then grdProductPricing.Rows.Add()
        Fill_GridIndex(grdProductPricing)
        Updatemargins1(getDecimalValue(txtCostPrice.Text))

        grdMultipleProducts.Rows.Count = 1
        grdMultipleProducts.Rows.Count = 2
        ParamFillGrid("SELECT Product_MixedID, '' AS SrNo,Sub_CentralProductCode,Product_Description,OptionalTopping,PercentageoFUOS,Unit_Name FROM View_MixedProductsList WHERE MainCode=@p0", grdMultipleProducts, SelectedProductCode)
        If CStr(grdMultipleProducts(grdMultipleProducts.Rows.Count - 1, 0)) <> "" Then grdMultipleProducts.Rows.Add()
        Fill_GridIndex(grdMultipleProducts)

        IntialiseGrid(grdCustomerTypes)
        FillGrid("Select Customer_TypeID,'' as srno,Customer_Type,0,0 from Customer_Types where Is_Deleted='N'", grdCustomerTypes, True, False)
    End Sub

    Private Function ValidateForm() As Boolean
        If ProductNamesEntered(txtCentralProductCode, txtProductName, txtDescription, cmbCategoryLevel1, cmbUnitOfSale, cmbVatPercentage, True) = False Then Return False
        If Mode = "Add" Then
            If LookupValue("Select Central_Product_Code from Product_Master where Central_Product_Code=@p0", Trim(txtCentralProductCode.Text)) IsNot Nothing Then
                MsgBox("Product Code already exists, please enter a different Product Code", MsgBoxStyle.Information, AppTitle)
                txtCentralProductCode.Focus()
                Return False
            End If
            Dim owner As Object = LookupValue("Select CentralProductCode from Product_Supplier_BarCodes where Is_Deleted='N' and Supplier_Product_Code=@p0", Trim(txtCentralProductCode.Text))
            If owner IsNot Nothing Then
                MsgBox("Please enter a different Product Code as it exists as a Bar Code for " & owner, MsgBoxStyle.Information, AppTitle)
                txtCentralProductCode.Focus()
                Return False
            End If
        End If
        If gCheckForDuplicateDescription Then
            If LookupValue("Select Central_Product_Code from Product_Master where Is_Deleted='N' and Product_Description=@p0 and Central_Product_Code<>@p1", txtDescription.Text, Trim(txtCentralProductCode.Text)) IsNot Nothing Then
                MsgBox("A product with this Description exists already", MsgBoxStyle.Information, AppTitle)
                txtDescription.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>The Product_Master columns this screen sets, with their values.</summary>
    Private Function ProductValues() As Dictionary(Of String, Object)
        Dim v As Dictionary(Of String, Object) = ProductMasterValues(Me)
        v("Supplier_Code") = LookupValue("Select Supplier_Code from Supplier_Details where Is_Deleted='N' and Supplier_Name=@p0", cmbSupplier.Text)
        v("WeighProduct") = chkWeightProduct.Checked
        v("PriceLast4Digits") = chkPriceLast4Digits.Checked
        v("HasNoDiscount") = chkDoNotApplyOverallDiscount.Checked
        v("UploadtoWeb") = chkUploadtoweb.Checked
        v("ExporttoWeighingScale") = chkexporttoweighingscale.Checked
        v("WeighingScaleDepartment") = cmbWeighingScaleDepartments.Text
        v("NotaweightProduct") = Chknotaweighingproduct.Checked
        v("QtyEmbeddedProduct") = chkQtyEmbeededProduct.Checked
        v("WeightEmbeddedProduct") = chkWeighTEmbeddedProduct.Checked
        v("SubTaxLevel") = cmbSubVATLevels.Text
        v("ProductSize") = cmbSize.Text
        v("ProductColor") = cmbColor.Text
        v("ProductUnitSize") = getDecimalValue(txtproductUnit.Text)
        v("ProductUnitMeasure") = cmbProductUnitMeasure.Text
        v("Catalogue_PageNumber") = IIf(CataloguePageNo_Aisle = "Yes", cmbAisleLocation.Text, txtCataloguePageNo.Text)
        ' The picture is kept in the product row itself (the till's buttons show it).
        If PicProduct.Image Is Nothing Then
            v("Prod_Image") = DBNull.Value
        ElseIf lblImagePath.Text <> "" AndAlso System.IO.File.Exists(lblImagePath.Text) Then
            v("Prod_Image") = System.IO.File.ReadAllBytes(lblImagePath.Text)
        End If
        Return v
    End Function

    ''' <summary>Inserts (Add) or updates (Modify) the product's Product_Master row.</summary>
    Private Sub SaveProductRow(ByVal Insert As Boolean)
        Dim v As Dictionary(Of String, Object) = ProductValues()
        If Insert Then
            v("Physical_Qty") = 0
            v("BackOrder_Qty") = 0
        End If
        SaveProductMaster(v, Insert)
    End Sub

    ''' <summary>Writes the rows of the parts grid (a product made of other products).</summary>
    Private Sub SaveMixedProducts()
        For i As Integer = 1 To grdMultipleProducts.Rows.Count - 1
            If Len(grdMultipleProducts(i, 2)) > 0 Then
                Dim cmd As SqlCommand
                If Len(grdMultipleProducts(i, 0)) = 0 Then
                    cmd = New SqlCommand("Insert into Product_MixedProducts (MainCode,Sub_CentralProductCode,OptionalTopping,PercentageoFUOS,CreatedBy,CreatedDateTime) values (@Main,@Sub,@Optional,@Percentage,@User,getdate())")
                    cmd.Parameters.AddWithValue("@User", CStr(gUserID))
                Else
                    cmd = New SqlCommand("Update Product_MixedProducts set MainCode=@Main,Sub_CentralProductCode=@Sub,OptionalTopping=@Optional,PercentageoFUOS=@Percentage where Product_MixedID=@ID")
                    cmd.Parameters.AddWithValue("@ID", CLng(grdMultipleProducts(i, 0)))
                End If
                cmd.Parameters.AddWithValue("@Main", Trim(txtCentralProductCode.Text))
                cmd.Parameters.AddWithValue("@Sub", CStr(grdMultipleProducts(i, 2)))
                cmd.Parameters.AddWithValue("@Optional", CStr(grdMultipleProducts(i, 4)) = "True")
                cmd.Parameters.AddWithValue("@Percentage", getDecimalValue(grdMultipleProducts(i, 5)))
                ExecuteParameterised(cmd)
            End If
        Next
    End Sub

    Private Sub UpdateLogMaster(ByVal TaskDone As String, ByVal TableName As String, ByVal ColumnName As String, ByVal ColumnValue As String)
        ' Every call writes a new Log_Master row and moves lMaxLogId to it.
        WriteLogMaster(GetMaxLogID(), GetBranchCode(), TaskDone, TableName, ColumnName, ColumnValue)
    End Sub

    Private Sub AddNewRecord()
        SaveProductRow(True)
        LastProductSaved(True)
    End Sub

    Private Sub UpdateRecord()
        CheckandUpdateLogFile()
        SaveProductRow(False)
        LastProductSaved(False)
    End Sub

    ''' <summary>
    ''' Saves the grids after the product row. A bar code refused there leaves the product saved and
    ''' the screen in Modify, reloaded, so the bar code can be corrected and saved again.
    ''' </summary>
    Private Sub LastProductSaved(ByVal Added As Boolean)
        Dim codesSaved As Boolean = SaveProductCodes()
        SaveQtyPrices()
        SaveMixedProducts()
        If codesSaved = False Then
            Mode = "Modify"
            SelectedProductCode = Trim(txtCentralProductCode.Text)
            FillRecord()
            Exit Sub
        End If
        MsgBox(IIf(Added, RecordAdded, RecordUpdated), MsgBoxStyle.Information, AppTitle)
        Me.Close()
    End Sub

#End Region

#Region "Form, buttons and lists"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Mode = "Add" Then
            If ValidateForm() = True Then AddNewRecord()
        ElseIf Mode = "Modify" Then
            If ValidateForm() = True Then UpdateRecord()
        End If
    End Sub

    Private Sub frmProducts_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Mode = "Add" And txtCentralProductCode.Text = "" Then txtCentralProductCode.Focus()
    End Sub

    Private Sub frmProducts_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If rsProduct.State = 1 Then rsProduct.Close()
    End Sub

    Private Sub frmProducts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F2 Then Button2_Click(sender, e)
    End Sub

    Private Sub GroupBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox4.Enter
    End Sub

    Private Sub Label47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label47.Click
    End Sub

    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage3.Click
    End Sub

    Private Sub TabProducts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabProducts.SelectedIndexChanged
        ' The branch prices page shows the prices saved for each branch.
        If TabProducts.SelectedTab Is TabPage3 And Mode = "Modify" Then
            grdBranchwisePricing.Rows.Count = 1
            grdBranchwisePricing.Rows.Count = 2
            ParamFillGrid("Select Product_Qty_Id,'' as SrNo,Br_Code,Number_Of_Items,Price from Product_Qty_PriceList_Branch where Is_Deleted='N' and CentralProductCode=@p0", grdBranchwisePricing, txtCentralProductCode.Text)
            Updatemargins1(getDecimalValue(txtCostPrice.Text))
        End If
    End Sub

    ''' <summary>Refills the brand and sub category lists for the chosen category.</summary>
    Private Sub FillCategoryLists()
        FillProductCategoryLists(cmbCategoryLevel1, cmbCategoryLevel2, cmbSubCategory)
    End Sub

    Private Sub cmbCategoryLevel1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategoryLevel1.SelectedIndexChanged
        FillCategoryLists()
        cmbCategoryLevel3.Items.Clear()
        cmbCategoryLevel4.Items.Clear()
    End Sub

    Private Sub cmbCategoryLevel2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategoryLevel2.SelectedIndexChanged
        FillCategoryLevel3(cmbCategoryLevel1, cmbCategoryLevel2, cmbCategoryLevel3)
    End Sub

    Private Sub cmbSubCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSubCategory.SelectedIndexChanged
        FillCategoryLevel3(cmbCategoryLevel1, cmbSubCategory, cmbCategoryLevel3)
        cmbCategoryLevel4.Items.Clear()
    End Sub

    Private Sub cmbColor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbColor.SelectedIndexChanged
        cmbColor.Tag = cmbColor.Text
    End Sub

    Private Sub cmbVatPercentage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVatPercentage.SelectedIndexChanged
        Updatemargins1(getDecimalValue(txtCostPrice.Text))
    End Sub

    Private Sub cmbSupplier_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSupplier.Enter, cmbUnitOfSale.Enter
        CType(sender, ComboBox).SelectAll()
    End Sub

    Private Sub cmbSupplier_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbSupplier.KeyPress, cmbUnitOfSale.KeyPress
        If e.KeyChar = Chr(13) Then Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End Sub

    Private Sub cmbSupplier_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSupplier.Leave
        ' The chosen supplier fills the first bar code row that has none yet.
        Dim code As Object = LookupValue("Select Supplier_Code from Supplier_Details where Is_Deleted='N' and Supplier_Name=@p0", cmbSupplier.Text)
        If code Is Nothing Then Exit Sub
        For i As Integer = 1 To grdSupplierCodes.Rows.Count - 1
            If Len(grdSupplierCodes(i, 4)) = 0 Then
                grdSupplierCodes(i, 3) = cmbSupplier.Text
                grdSupplierCodes(i, 4) = code
                If Len(grdSupplierCodes(i, 0)) > 0 Then grdSupplierCodes(i, 14) = "M"
                Exit For
            End If
        Next
    End Sub

    Private Sub cmbUnitOfSale_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUnitOfSale.Leave
        If cmbUnitOfSale.Text <> "" And cmbUnitOfSale.FindStringExact(cmbUnitOfSale.Text) < 0 Then
            MsgBox("Please select a Unit Of Sale from the list", MsgBoxStyle.Information, AppTitle)
            cmbUnitOfSale.Text = ""
        End If
    End Sub

    Private Sub cmdCategory1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCategory1.Click
        NewProductCategory1(cmbCategoryLevel1)
    End Sub

    Private Sub cmdSubCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubCategory.Click
        NewProductSubCategory(AddressOf FillCategoryLists)
    End Sub

    Private Sub cmdNewSubSubCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewSubSubCategory.Click
        Dim frm As New frmProductCategories3
        frm.Mode = "Add"
        frm.ShowDialog()
        cmbSubCategory_SelectedIndexChanged(sender, e)
        If frm.LastAdded <> "" Then cmbCategoryLevel3.Text = frm.LastAdded
    End Sub

    Private Sub cmdCategory2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCategory2.Click
        NewProductCategory2(cmbCategoryLevel2, AddressOf FillCategoryLists)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        NewUnitOfSale(cmbUnitOfSale)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim frm As New frmSuppliers
        frm.Mode = "Add"
        frm.ShowDialog()
        FillCombo1(cmbSupplier, "Select distinct(supplier_name) from Supplier_Details where Is_Deleted='N'")
        grdSupplierCodes.Cols(3).ComboList = FetchColumnValue("Select distinct(Supplier_Name) FROM Supplier_Details where Is_Deleted='N' ORDER BY Supplier_Name", False)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        PicProduct.Image = Nothing
        lblImagePath.Text = ""
    End Sub

    Private Sub cmdSelectImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectImage.Click
        SelectProductImage(lblImagePath, PicProduct)
    End Sub

    Private Sub cmdCreateCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateCode.Click
        ' The next number of the Product_Master counter that no product or bar code uses yet.
        Dim code As String
        Do
            code = CStr(GetMaxID("Product_Master"))
        Loop While code <> "0" AndAlso (LookupValue("Select Central_Product_Code from Product_Master where Central_Product_Code=@p0", code) IsNot Nothing Or _
            LookupValue("Select CentralProductCode from Product_Supplier_BarCodes where Supplier_Product_Code=@p0", code) IsNot Nothing)
        txtCentralProductCode.Text = code
    End Sub

    Private Sub cmdGenerateBarCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerateBarCode.Click
        GenerateBarCode(grdSupplierCodes, Trim(txtCentralProductCode.Text), True)
    End Sub

    Private Sub cmdAddtoQueue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddtoQueue.Click
        If Trim(txtCentralProductCode.Text) <> "" Then
            AddtoPrintQueue(Trim(txtCentralProductCode.Text))
            MsgBox("Added to the Print Queue", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        ' Takes name, description and cost of the same code from the cash and carry's database.
        Try
            Dim dt As DataTable = LoadDataTableFromDifferentDb("Select Product_Name,Product_Description,Cost_Price from Product_Master where Central_Product_Code='" & FixQuotes(Trim(txtCentralProductCode.Text)) & "'", _
                "server=" & CashnCarryIpAddress & ";database=" & CashnCarryDbName & ";Uid=" & CashnCarryusercode & ";Pwd=" & CashnCarrypassword)
            If dt.Rows.Count = 0 Then
                MsgBox("Product not found", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            txtProductName.Text = getStringValue(dt.Rows(0)(0), True)
            txtDescription.Text = getStringValue(dt.Rows(0)(1), True)
            txtCostPrice.Text = Format(getDecimalValue(dt.Rows(0)(2)), "0.000")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmdUpdateStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateStock.Click
        Dim frm As New frmStockAdjustment
        frm.ShowDialog()
        lblCurrentStock.Text = getDecimalValue(LookupValue("Select Physical_Qty from Product_Master where Central_Product_Code=@p0", Trim(txtCentralProductCode.Text)))
    End Sub

    Private Sub cmdBackOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackOrders.Click
        DisplayReport("Select * from Purchase_Order_Details where CentralProductCode=@p0", "..\Reports\Products\ProductBackOrders.rpt", False, 100, "Back Orders", New Object() {Trim(txtCentralProductCode.Text)})
    End Sub

    Private Sub cmdProductHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProductHistory.Click
        DisplayReport("Select * from Stock_Transactions where CentralProductCode=@p0", "..\Reports\Products\ProductHistory.rpt", False, 100, "Product History", New Object() {Trim(txtCentralProductCode.Text)})
    End Sub

    Private Sub txtProductName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProductName.LostFocus
        If Trim(txtDescription.Text) = "" Then txtDescription.Text = txtProductName.Text
    End Sub

    Private Sub txtCostPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCostPrice.KeyPress, txtWeight.KeyPress
        onlyNumbers(sender, e, False, True)
    End Sub

    Private Sub txtMaxLevel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaxLevel.KeyPress, txtReorderLevel.KeyPress
        onlyNumbers(sender, e, False, False)
    End Sub

    Private Sub txtCostPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCostPrice.KeyUp
        Updatemargins1(getDecimalValue(txtCostPrice.Text))
    End Sub

    Private Sub txtCostPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCostPrice.TextChanged
        If IsNumeric(txtCostPrice.Text) Then Updatemargins1(getDecimalValue(txtCostPrice.Text))
    End Sub

    Private Sub txtCostPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCostPrice.LostFocus
        If IsNumeric(txtCostPrice.Text) Then txtCostPrice.Text = Format(getDecimalValue(txtCostPrice.Text), "0.000")
    End Sub

#End Region

#Region "Grids"

    Private Sub grdSupplierCodes_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdSupplierCodes.BeforeEdit
        PrevSupplierCellValue = grdSupplierCodes(e.Row, e.Col)
    End Sub

    Private Sub grdSupplierCodes_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdSupplierCodes.AfterEdit
        If e.Col = 2 And Len(grdSupplierCodes(e.Row, 2)) > 0 Then
            For i As Integer = 1 To grdSupplierCodes.Rows.Count - 1
                If i <> e.Row And CStr(grdSupplierCodes(i, 2)) = CStr(grdSupplierCodes(e.Row, 2)) Then
                    MsgBox("This Bar Code is entered already", MsgBoxStyle.Information, AppTitle)
                    grdSupplierCodes(e.Row, 2) = PrevSupplierCellValue
                    Exit Sub
                End If
            Next
            If Len(grdSupplierCodes(e.Row, 10)) = 0 Then grdSupplierCodes(e.Row, 10) = 1
            If Len(grdSupplierCodes(e.Row, 7)) = 0 Then grdSupplierCodes(e.Row, 7) = getDecimalValue(cmbVatPercentage.Text)
        End If
        If e.Col = 3 Then grdSupplierCodes(e.Row, 4) = LookupValue("Select Supplier_Code from Supplier_Details where Is_Deleted='N' and Supplier_Name=@p0", CStr(grdSupplierCodes(e.Row, 3)))
        ' Cost per unit of sale: the purchase price over the units of sale it buys.
        If (e.Col = 6 Or e.Col = 10) And SHOWRECOMMENDEDRETAILPRICE <> "Yes" And getDecimalValue(grdSupplierCodes(e.Row, 10)) > 0 Then
            grdSupplierCodes(e.Row, 13) = getDecimalValue(grdSupplierCodes(e.Row, 6)) / getDecimalValue(grdSupplierCodes(e.Row, 10))
        End If
        ' Saved rows are marked modified so SaveProductCodes writes them back.
        If Len(grdSupplierCodes(e.Row, 0)) > 0 Then grdSupplierCodes(e.Row, 14) = "M"
        If e.Row = grdSupplierCodes.Rows.Count - 1 And Len(grdSupplierCodes(e.Row, 2)) > 0 Then
            grdSupplierCodes.Rows.Add()
            Fill_GridIndex(grdSupplierCodes)
        End If
    End Sub

    Private Sub grdSupplierCodes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSupplierCodes.Click
    End Sub

    Private Sub grdSupplierCodes_EnterCell(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSupplierCodes.EnterCell
    End Sub

    Private Sub grdSupplierCodes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdSupplierCodes.KeyPress
        ' Purchase price, VAT, equivalent units, costs and bar code quantity take numbers only.
        If grdSupplierCodes.Col >= 6 And grdSupplierCodes.Col <> 8 And grdSupplierCodes.Col <> 9 And grdSupplierCodes.Col <> 11 And grdSupplierCodes.Col <> 14 Then
            If Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "." Or Char.IsControl(e.KeyChar)) Then e.Handled = True
        End If
    End Sub

    Private Sub grdSupplierCodes_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdSupplierCodes.KeyUp
        ' Delete removes the bar code row; a saved one is marked deleted (see Deleted Bar Codes).
        DeleteProductGridRow(grdSupplierCodes, e, "Update Product_Supplier_BarCodes set Is_Deleted='Y',ModifiedBy=@User,ModifiedDateTime=getdate() where Product_Supplier_Id=@ID", True)
    End Sub

    Private Sub grdProductPricing_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdProductPricing.AfterEdit
        Select Case e.Col
            Case 5
                ' A margin typed in gives the price that makes it.
                Updatemargins(getDecimalValue(txtCostPrice.Text))
            Case 6
                If getDecimalValue(grdProductPricing(e.Row, 2)) > 0 Then grdProductPricing(e.Row, 3) = getDecimalValue(grdProductPricing(e.Row, 6)) / getDecimalValue(grdProductPricing(e.Row, 2))
        End Select
        Updatemargins1(getDecimalValue(txtCostPrice.Text))
        If e.Row = grdProductPricing.Rows.Count - 1 And Len(grdProductPricing(e.Row, 2)) > 0 Then
            grdProductPricing.Rows.Add()
            Fill_GridIndex(grdProductPricing)
        End If
    End Sub

    Private Sub grdProductPricing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdProductPricing.Click
    End Sub

    Private Sub grdProductPricing_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdProductPricing.KeyUp
        DeleteProductGridRow(grdProductPricing, e, "Update Product_Qty_PriceList set Is_Deleted='Y',ModifiedBy=@User,ModifiedDateTime=getdate() where Product_Qty_Id=@ID", True)
    End Sub

    Private Sub grdBranchwisePricing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdBranchwisePricing.Click
    End Sub

    Private Sub grdProductMaxLevel_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdProductMaxLevel.AfterEdit
        If e.Row = grdProductMaxLevel.Rows.Count - 1 And Len(grdProductMaxLevel(e.Row, 2)) > 0 Then
            grdProductMaxLevel.Rows.Add()
            Fill_GridIndex(grdProductMaxLevel)
        End If
    End Sub

    Private Sub grdProductMaxLevel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdProductMaxLevel.Click
    End Sub

    Private Sub grdCustomerTypes_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdCustomerTypes.AfterEdit
        grdCustomerTypes(e.Row, e.Col) = Format(getDecimalValue(grdCustomerTypes(e.Row, e.Col)), "0.00")
    End Sub

    Private Sub grdMultipleProducts_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdMultipleProducts.AfterEdit
        MixedProductEdited(grdMultipleProducts, e)
    End Sub

    Private Sub grdMultipleProducts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMultipleProducts.DoubleClick
        PickMixedProduct(grdMultipleProducts)
    End Sub

    Private Sub grdMultipleProducts_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMultipleProducts.KeyUp
        DeleteProductGridRow(grdMultipleProducts, e, "Delete from Product_MixedProducts where Product_MixedID=@ID", False)
    End Sub

#End Region

End Class
