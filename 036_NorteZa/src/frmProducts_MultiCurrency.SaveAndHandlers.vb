Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

''' <summary>
''' Saving the multi-currency product (Product_Master with its bar codes, whose supplier costs may be
''' in the supplier's currency, and its quantity prices), and the handlers of its buttons, lists and
''' grids.
''' </summary>
Partial Public Class frmProducts_MultiCurrency
    Inherits System.Windows.Forms.Form

    Private Function ValidateForm() As Boolean
        If ProductNamesEntered(txtCentralProductCode, txtProductName, txtDescription, cmbCategoryLevel1, cmbUnitOfSale, cmbVatPercentage, True) = False Then Return False
        If Mode = "Add" And LookupValue("Select Central_Product_Code from Product_Master where Central_Product_Code=@p0", Trim(txtCentralProductCode.Text)) IsNot Nothing Then
            MsgBox("Product Code already exists, please enter a different Product Code", MsgBoxStyle.Information, AppTitle)
            txtCentralProductCode.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>Inserts (Add) or updates (Modify) the product's Product_Master row.</summary>
    Private Sub SaveProductRow(ByVal Insert As Boolean)
        Dim v As Dictionary(Of String, Object) = ProductMasterValues(Me)
        v("Catalogue_PageNumber") = txtCataloguePageNo.Text
        If Insert Then
            v("Physical_Qty") = 0
            v("BackOrder_Qty") = 0
        End If
        SaveProductMaster(v, Insert)
    End Sub

    Private Sub UpdateLogMaster(ByVal TaskDone As String, ByVal TableName As String, ByVal ColumnName As String, ByVal ColumnValue As String)
        ' Every call writes a new Log_Master row and moves lMaxLogId to it.
        WriteLogMaster(GetMaxLogID(), GetBranchCode(), TaskDone, TableName, ColumnName, ColumnValue)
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

#Region "Buttons and lists"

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

    Private Sub cmbVatPercentage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVatPercentage.SelectedIndexChanged
        If IsNumeric(txtCostPrice.Text) And IsNumeric(cmbVatPercentage.Text) Then Updatemargins1(getDecimalValue(txtCostPrice.Text))
    End Sub

    Private Sub cmdCategory1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCategory1.Click
        NewProductCategory1(cmbCategoryLevel1)
    End Sub

    Private Sub cmdSubCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubCategory.Click
        NewProductSubCategory(AddressOf FillCategoryLists)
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
        grdSupplierCodes.Cols(3).ComboList = FetchColumnValue("Select distinct(Supplier_Name) FROM Supplier_Details where Is_Deleted='N' ORDER BY Supplier_Name", False)
    End Sub

    Private Sub cmdSelectImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectImage.Click
        SelectProductImage(lblImagePath, PicProduct)
    End Sub

    Private Sub cmdGenerateBarCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerateBarCode.Click
        GenerateBarCode(grdSupplierCodes, Trim(txtCentralProductCode.Text), False)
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
            grdSupplierCodes(e.Row, 4) = LookupValue("Select Supplier_Code from Supplier_Details where Is_Deleted='N' and Supplier_Name=@p0", CStr(grdSupplierCodes(e.Row, 3)))
            grdSupplierCodes(e.Row, 15) = LookupValue("Select CurrencyType from Supplier_Details where Is_Deleted='N' and Supplier_Name=@p0", CStr(grdSupplierCodes(e.Row, 3)))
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
        DeleteProductGridRow(grdSupplierCodes, e, "Update Product_Supplier_BarCodes set Is_Deleted='Y',ModifiedBy=@User,ModifiedDateTime=getdate() where Product_Supplier_Id=@ID", True)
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
        DeleteProductGridRow(grdProductPricing, e, "Update Product_Qty_PriceList set Is_Deleted='Y',ModifiedBy=@User,ModifiedDateTime=getdate() where Product_Qty_Id=@ID", True)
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
