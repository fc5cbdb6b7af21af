Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

''' <summary>
''' Saving a sized (clothing) product: one Product_Master row per line of the sizes grid, coded
''' MainCode-1, MainCode-2..., all sharing the main code's name, categories, unit, VAT, supplier, cost
''' and selling price; each line keeps its own size, colour, fitting, levels, bar code and notes.
''' With the handlers of the screen's buttons, lists, grid and price boxes.
''' </summary>
Partial Public Class frmProducts_sizes
    Inherits System.Windows.Forms.Form

    Private Function ValidateForm() As Boolean
        If ProductNamesEntered(txtCentralProductCode, txtProductName, txtDescription, cmbCategoryLevel1, cmbUnitOfSale, cmbVatPercentage, False) = False Then Return False
        If Mode = "Add" And LookupValue("Select Central_Product_Code from Product_Master where MainProductCode=@p0 or Central_Product_Code=@p0", Trim(txtCentralProductCode.Text)) IsNot Nothing Then
            MsgBox("Product Code already exists, please enter a different Product Code", MsgBoxStyle.Information, AppTitle)
            txtCentralProductCode.Focus()
            Return False
        End If
        For i As Integer = 1 To grdProductSizesList.Rows.Count - 1
            If Len(grdProductSizesList(i, 2)) > 0 Then Return True
        Next
        MsgBox("Please enter at least one Size", MsgBoxStyle.Information, AppTitle)
        Return False
    End Function

    Private Sub SaveSizes()
        Dim MainCode As String = Trim(txtCentralProductCode.Text)
        Dim Supplier As String = Trim(Split(cmbSupplier.Text & "-", "-")(0))
        Dim nextNo As Integer = getMaxProductCode(MainCode)
        For i As Integer = 1 To grdProductSizesList.Rows.Count - 1
            If Len(grdProductSizesList(i, 2)) = 0 Then Continue For
            Dim Code As String = CStr(grdProductSizesList(i, 0))
            Dim Insert As Boolean = (Code = "")
            If Insert Then
                Code = MainCode & "-" & nextNo
                nextNo += 1
            End If
            Dim v As New Dictionary(Of String, Object)
            v("Central_Product_Code") = Code
            v("MainProductCode") = MainCode
            v("Product_Name") = txtProductName.Text
            v("MainProductDescription") = txtDescription.Text
            v("Product_Description") = Trim(txtDescription.Text & " " & grdProductSizesList(i, 2) & " " & grdProductSizesList(i, 3) & " " & grdProductSizesList(i, 4))
            v("ProductSize") = CStr(grdProductSizesList(i, 2))
            v("ProductColor") = CStr(grdProductSizesList(i, 3))
            v("Fitting") = CStr(grdProductSizesList(i, 4))
            v("ReOrder_Level") = getDecimalValue(grdProductSizesList(i, 5))
            v("Stock_Max_Level") = getDecimalValue(grdProductSizesList(i, 6))
            v("PopUpNotes") = CStr(grdProductSizesList(i, 9))
            v("Catalogue_PageNumber") = CStr(grdProductSizesList(i, 10))
            v("Catalogue_Description") = CStr(grdProductSizesList(i, 11))
            AddProductCategoryIds(Me, v, False)
            v("Supplier_Code") = Supplier
            v("Vat_Percentage") = getDecimalValue(cmbVatPercentage.Text)
            v("Cost_Price") = getDecimalValue(txtCostPrice.Text)
            v("NonStockableItem") = IIf(chkNonStockableItem1.Checked, "Y", "N")
            If Insert Then v("Physical_Qty") = 0
            SaveProductMaster(v, Insert)
            ' A new size's opening stock goes in at the shop location, with its transaction.
            If Insert And getDecimalValue(grdProductSizesList(i, 7)) <> 0 Then AddOrDeductStock(Code, getDecimalValue(grdProductSizesList(i, 7)), ShopLocation, "Stock In", "Opening Stock")
            SaveSizePrice(Code)
            If Len(grdProductSizesList(i, 8)) > 0 Then SaveSizeBarCode(Code, CStr(grdProductSizesList(i, 8)), Supplier)
            grdProductSizesList(i, 0) = Code
        Next
    End Sub

    ''' <summary>The selling price of one item, the same for every size.</summary>
    Private Sub SaveSizePrice(ByVal Code As String)
        Dim cmd As New SqlCommand("Update Product_Qty_PriceList set Price=@Price,ModifiedBy=@User,ModifiedDateTime=getdate() where CentralProductCode=@Code and Number_Of_Items=1 and Is_Deleted='N'")
        If LookupValue("Select Product_Qty_Id from Product_Qty_PriceList where CentralProductCode=@p0 and Number_Of_Items=1 and Is_Deleted='N'", Code) Is Nothing Then
            cmd.CommandText = "Insert into Product_Qty_PriceList (CentralProductCode,Number_Of_Items,Price,Is_Deleted,CreatedBy,CreatedDateTime,ModifiedBy,ModifiedDateTime,Br_Code) values (@Code,1,@Price,'N',@User,getdate(),@User,getdate(),@Branch)"
        End If
        cmd.Parameters.AddWithValue("@Code", Code)
        cmd.Parameters.AddWithValue("@Price", getDecimalValue(txtSellingPrice.Text))
        cmd.Parameters.AddWithValue("@User", CStr(gUserID))
        cmd.Parameters.AddWithValue("@Branch", CStr(gBranchCode))
        ExecuteParameterised(cmd)
    End Sub

    Private Sub SaveSizeBarCode(ByVal Code As String, ByVal BarCode As String, ByVal Supplier As String)
        Dim owner As Object = LookupValue("Select CentralProductCode from Product_Supplier_BarCodes where Is_Deleted='N' and Supplier_Product_Code=@p0", BarCode)
        If owner IsNot Nothing Then
            If CStr(owner) <> Code Then MsgBox("Please enter a different supplier Bar Code as it exists already for " & owner, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("Update Product_Supplier_BarCodes set Is_Deleted='Y',ModifiedBy=@User,ModifiedDateTime=getdate() where CentralProductCode=@Code and Is_Deleted='N'")
        cmd.Parameters.AddWithValue("@User", CStr(gUserID))
        cmd.Parameters.AddWithValue("@Code", Code)
        ExecuteParameterised(cmd)
        cmd = New SqlCommand("Insert into Product_Supplier_BarCodes (CentralProductCode,Supplier_Product_Code,Supplier_Code,Purchase_Price,Vat_Percentage,Unit_Of_Sale_Equivalent,Availabilty_Indicator,Is_Deleted,CreatedBy,CreatedDateTime,ModifiedBy,ModifiedDateTime,Br_Code) values (@Code,@BarCode,@Supplier,@Cost,@Vat,1,'Y','N',@User,getdate(),@User,getdate(),@Branch)")
        cmd.Parameters.AddWithValue("@Code", Code)
        cmd.Parameters.AddWithValue("@BarCode", BarCode)
        cmd.Parameters.AddWithValue("@Supplier", Supplier)
        cmd.Parameters.AddWithValue("@Cost", getDecimalValue(txtCostPrice.Text))
        cmd.Parameters.AddWithValue("@Vat", getDecimalValue(cmbVatPercentage.Text))
        cmd.Parameters.AddWithValue("@User", CStr(gUserID))
        cmd.Parameters.AddWithValue("@Branch", CStr(gBranchCode))
        ExecuteParameterised(cmd)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Mode <> "Add" And Mode <> "Modify" Then Exit Sub
        If ValidateForm() = False Then Exit Sub
        SaveSizes()
        MsgBox(IIf(Mode = "Add", RecordAdded, RecordUpdated), MsgBoxStyle.Information, AppTitle)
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
        FillCombo(cmbSupplier, "Select distinct(Supplier_Code) + '-' + Supplier_Name as Supplier FROM Supplier_Details where Is_Deleted='N' ORDER BY Supplier")
    End Sub

    Private Sub cmdSelectImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectImage.Click
        SelectProductImage(lblImagePath, PicProduct)
    End Sub

    Private Sub cmdGenerateBarCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerateBarCode.Click
        ' Each size line without a bar code gets its own product code (saved ones) or the next
        ' MainCode-n code as bar code.
        Dim nextNo As Integer = getMaxProductCode(Trim(txtCentralProductCode.Text))
        For i As Integer = 1 To grdProductSizesList.Rows.Count - 1
            If Len(grdProductSizesList(i, 2)) > 0 And Len(grdProductSizesList(i, 8)) = 0 Then
                If Len(grdProductSizesList(i, 0)) > 0 Then
                    grdProductSizesList(i, 8) = grdProductSizesList(i, 0)
                Else
                    grdProductSizesList(i, 8) = Trim(txtCentralProductCode.Text) & "-" & nextNo
                    nextNo += 1
                End If
            End If
        Next
    End Sub

    Private Sub cmdUpdateStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateStock.Click
        Dim frm As New frmStockAdjustment
        frm.ShowDialog()
        If Mode = "Modify" Then FillRecord()
    End Sub

    Private Sub cmdBackOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackOrders.Click
        DisplayReport("Select * from Purchase_Order_Details where CentralProductCode in (Select Central_Product_Code from Product_Master where MainProductCode=@p0)", "..\Reports\Products\ProductBackOrders.rpt", False, 100, "Back Orders", New Object() {Trim(txtCentralProductCode.Text)})
    End Sub

    Private Sub cmdProductHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProductHistory.Click
        DisplayReport("Select * from Stock_Transactions where CentralProductCode in (Select Central_Product_Code from Product_Master where MainProductCode=@p0)", "..\Reports\Products\ProductHistory.rpt", False, 100, "Product History", New Object() {Trim(txtCentralProductCode.Text)})
    End Sub

    Private Sub txtCostPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCostPrice.KeyPress, txtMargin.KeyPress, txtSellingPrice.KeyPress
        onlyNumbers(sender, e, False, True)
    End Sub

    ''' <summary>Cost or selling price typed: the margin follows.</summary>
    Private Sub txtCostPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCostPrice.KeyUp, txtSellingPrice.KeyUp
        If IsNumeric(txtCostPrice.Text) And IsNumeric(cmbVatPercentage.Text) Then Updatemargins1(getDecimalValue(txtCostPrice.Text))
    End Sub

    ''' <summary>Margin typed: the selling price follows.</summary>
    Private Sub txtMargin_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMargin.KeyUp
        If IsNumeric(txtCostPrice.Text) And IsNumeric(txtMargin.Text) And IsNumeric(cmbVatPercentage.Text) Then Updatemargins(getDecimalValue(txtCostPrice.Text))
    End Sub

    Private Sub txtCostPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCostPrice.TextChanged
        If IsNumeric(txtCostPrice.Text) And IsNumeric(cmbVatPercentage.Text) Then Updatemargins1(getDecimalValue(txtCostPrice.Text))
    End Sub

    Private Sub txtCostPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCostPrice.LostFocus
        If IsNumeric(txtCostPrice.Text) Then txtCostPrice.Text = Format(getDecimalValue(txtCostPrice.Text), "0.00")
    End Sub

#End Region

#Region "Sizes grid"

    Private Sub grdProductSizesList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdProductSizesList.AfterEdit
        If e.Col = 8 And Len(grdProductSizesList(e.Row, 8)) > 0 Then
            For i As Integer = 1 To grdProductSizesList.Rows.Count - 1
                If i <> e.Row And CStr(grdProductSizesList(i, 8)) = CStr(grdProductSizesList(e.Row, 8)) Then
                    MsgBox("This Bar Code is entered already", MsgBoxStyle.Information, AppTitle)
                    grdProductSizesList(e.Row, 8) = ""
                    Exit Sub
                End If
            Next
        End If
        If e.Row = grdProductSizesList.Rows.Count - 1 And Len(grdProductSizesList(e.Row, 2)) > 0 Then
            grdProductSizesList.Rows.Add()
            Fill_GridIndex(grdProductSizesList)
        End If
    End Sub

    Private Sub grdProductSizesList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdProductSizesList.KeyUp
        ' Delete removes a size line; a saved size is marked deleted with its bar codes.
        If e.KeyCode <> Keys.Delete Or grdProductSizesList.Row < 1 Then Exit Sub
        If Len(grdProductSizesList(grdProductSizesList.Row, 2)) = 0 Then Exit Sub
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) <> MsgBoxResult.Yes Then Exit Sub
        Dim Code As String = CStr(grdProductSizesList(grdProductSizesList.Row, 0))
        If Code <> "" Then
            For Each sql As String In New String() {"Update Product_Master set Is_Deleted='Y',ModifiedBy=@User,ModifiedDateTime=getdate() where Central_Product_Code=@Code", _
                    "Update Product_Supplier_BarCodes set Is_Deleted='Y',ModifiedBy=@User,ModifiedDateTime=getdate() where CentralProductCode=@Code"}
                Dim cmd As New SqlCommand(sql)
                cmd.Parameters.AddWithValue("@User", CStr(gUserID))
                cmd.Parameters.AddWithValue("@Code", Code)
                ExecuteParameterised(cmd)
            Next
        End If
        grdProductSizesList.RemoveItem(grdProductSizesList.Row)
        If grdProductSizesList.Rows.Count < 2 Then grdProductSizesList.Rows.Add()
        Fill_GridIndex(grdProductSizesList)
    End Sub

    Private Sub grdProductSizesList_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdProductSizesList.RowColChange
        ' The current line's stock shows in the stock box.
        If grdProductSizesList.Row > 0 Then lblCurrentStock.Text = getDecimalValue(grdProductSizesList(grdProductSizesList.Row, 7))
    End Sub

#End Region

End Class
