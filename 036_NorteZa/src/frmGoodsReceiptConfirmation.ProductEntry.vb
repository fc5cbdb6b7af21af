' Handles product entry on the goods receipt confirmation form. A typed or scanned code is first
' matched against existing delivery-note rows, where a match fills that row's quantity. With no
' match, the user either adds a new row through a panel (when excess quantities are allowed) or
' picks from the product's linked mixed items. Choosing a delivery-note row loads the supplier
' purchase price, the quantity price list and the margins into the pricing grid. The field selrow
' holds the last row whose prices were loaded, so prices reload only when the row actually
' changes. When lblMultiBranchingOrder reads "True", the form uses a different bin-allocation
' dialog and blocks edits to column 11.
Imports ADODB


Partial Public Class frmGoodsReceiptConfirmation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens a bin-location dialog in Modify mode, but only when column 12 of the selected row is
    ''' True. It passes the code (column 2), the description (column 3) and the received quantity
    ''' (column 14). Multi-branch orders use the branch dialog and pass the allocations from column
    ''' 18. Other orders use the standard dialog and pass column 13.
    ''' </summary>
    Private Sub grdDeliveryNote_DoubleClick(sender As Object, e As System.EventArgs) Handles grdDeliveryNote.DoubleClick

        Dim RS As New Recordset


        If lblMultiBranchingOrder.Text = "True" Then

        End If
        If grdDeliveryNote(grdDeliveryNote.RowSel, 12) = True Then
            If lblMultiBranchingOrder.Text = "True" Then
                Dim frm As New frm_Branch_AllocateBinLocations
                frm.Mode = "Modify"
                frm.CentralCode = grdDeliveryNote(grdDeliveryNote.RowSel, 2)
                frm.ProductDescription = grdDeliveryNote(grdDeliveryNote.RowSel, 3)
                frm.ReceivedQty = grdDeliveryNote(grdDeliveryNote.RowSel, 14)
                frm.AllocatedLocations = grdDeliveryNote(grdDeliveryNote.RowSel, 18)
                frm.ShowDialog()
            Else
                Dim frm As New frmAllocateBinLocations
                frm.Mode = "Modify"
                frm.CentralCode = grdDeliveryNote(grdDeliveryNote.RowSel, 2)
                frm.ProductDescription = grdDeliveryNote(grdDeliveryNote.RowSel, 3)
                frm.ReceivedQty = grdDeliveryNote(grdDeliveryNote.RowSel, 14)
                frm.AllocatedLocations = grdDeliveryNote(grdDeliveryNote.RowSel, 13)
                frm.ShowDialog()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Cancels the edit when the selection column is 11 and the order is multi-branch. That column
    ''' stays read-only for those orders.
    ''' </summary>
    Private Sub grdDeliveryNote_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdDeliveryNote.BeforeEdit

        If grdDeliveryNote.ColSel = 11 Then

            If lblMultiBranchingOrder.Text = "True" Then
                e.Cancel = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reloads only when the grid moves to a different data row (row 0 is the header) whose column
    ''' 2 holds a product code. Setting the row count to 1 and then 2 clears the previous price rows
    ''' before they are reloaded.
    ''' </summary>
    Private Sub grdDeliveryNote_RowColChange(ByVal sender As Object, ByVal e As EventArgs) Handles grdDeliveryNote.RowColChange
        If selrow <> grdDeliveryNote.Row And grdDeliveryNote.Row > 0 Then
            If Len(grdDeliveryNote(grdDeliveryNote.Row, 2)) > 0 Then
                selrow = grdDeliveryNote.Row
                grdProductPricing.Rows.Count = 1
                grdProductPricing.Rows.Count = 2
                Call displaySellingPrices(grdDeliveryNote(grdDeliveryNote.Row, 2))

            End If
        End If
    End Sub
    ''' <summary>
    ''' The case price comes from the first non-deleted supplier barcode for this product whose
    ''' supplier matches the selected purchase order. If no such row exists, txtCasePrice keeps its
    ''' previous text. The price list is then loaded with empty SrNo, margin and ComparisonValue
    ''' placeholder columns, which Updatemargins1 fills in.
    ''' </summary>
    Private Sub displaySellingPrices(ProductCode As String)
        Dim strSQL As String
        Dim rsSP As New DataTable
        rsSP = LoadDataTable("Select Purchase_Price from Product_supplier_Barcodes where is_Deleted='N' and CentralProductCode='" & FixQuotes(ProductCode) & "' and Supplier_Code in (select supplier_code from Purchase_Orders where PUR_ORDER_CODE='" & FixQuotes(cmbPurchaseOrderList.Text) & "')")
        If rsSP.Rows.Count > 0 Then
            txtCasePrice.Text = FormatNumber(getDecimalValue(rsSP.Rows(0)("Purchase_Price")), 2)
        End If
        rsSP.Dispose()

        strSQL = "SELECT  Product_Qty_Id, '' AS SrNo, Number_Of_Items, Price,'' as margin,'' as ComparisonValue " _
                & "FROM  Product_Qty_PriceList " _
                & "WHERE  Is_Deleted = 'N' and CentralProductCode='" & FixQuotes(ProductCode) & "'"
        FillGrid(strSQL, grdProductPricing, True, False)

        ' Takes the product code from the grid's current row, not from the ProductCode argument.
        Call Updatemargins1(grdDeliveryNote(grdDeliveryNote.Row, 2))
    End Sub
    Private Sub Updatemargins1(ByVal ProductCode As String)

        Dim iCtr As Integer

        Dim costprice As Decimal
        Dim sellingprice As Decimal

        Dim rs As New Recordset
        rs = FetchRs("Select Cost_Price as CostPrice,Vat_Percentage from Product_Master where Central_Product_Code='" & FixQuotes(ProductCode) & "'")
        ' Shows the cost before VAT. The margin below uses the cost with VAT added.
        txtCostPrice.Text = rs!CostPrice
        ' Adds VAT to the cost. For example, a cost of 10 at 15 percent gives 10 + (15 × 10) / 100
        ' = 11.5.
        costprice = rs!CostPrice + ((CDec(rs!Vat_Percentage) * CDec(rs!CostPrice)) / 100)



        ' Fills the margin column (4) for each price row. The margin is a percentage of the
        ' selling price: a price of 20 with a VAT-inclusive cost of 11.5 gives (20 − 11.5) / 20 ×
        ' 100 = 42.5. The margin is left blank when the price or the cost is 0, which also avoids
        ' dividing by zero.
        For iCtr = 1 To grdProductPricing.Rows.Count - 1
            If grdProductPricing(iCtr, 3) > 0 And rs!CostPrice > 0 Then
                grdProductPricing(iCtr, 4) = ((grdProductPricing(iCtr, 3) - costprice) / grdProductPricing(iCtr, 3)) * 100
            End If
        Next
        rs.Close()
    End Sub

    ''' <summary>
    ''' Opens product maintenance for the current row, provided the grid has data, the row has a
    ''' code and the user holds the products right. Afterwards selrow is reset to 0 so the next row
    ''' change reloads prices, and prices are refreshed at once to show any edits.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If grdDeliveryNote.Rows.Count <= 1 Then Exit Sub
        If Len(grdDeliveryNote(grdDeliveryNote.Row, 2)) = 0 Then Exit Sub
        If Not gProducts_Services_Products Then
            MsgBox(gAccessRights_Command, vbInformation, AppTitle)
            Exit Sub
        End If

        Dim frm As New frmProducts
        frm.Mode = "Modify"
        frm.SelectedProductCode = grdDeliveryNote(grdDeliveryNote.Row, 2)
        frm.ShowDialog()

        selrow = 0
        Call displaySellingPrices(grdDeliveryNote(grdDeliveryNote.Row, 2))
    End Sub

    ''' <summary>
    ''' On Enter, a code that matches an existing row is handled there and nothing else runs.
    ''' Otherwise AllowExcessQtysonGRN decides the next step: "Yes" opens the add-product panel, and
    ''' any other value falls back to the linked-products lookup or an error, depending on
    ''' DisplayLinkedProductsonGRN.
    ''' </summary>
    Private Sub txtProductcode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtProductcode.KeyPress
        If Asc(e.KeyChar) = 13 Then
            If CheckforProductdetails() = True Then Exit Sub
            If AllowExcessQtysonGRN = "Yes" Then
                pnlAddNewProduct.Visible = True
                ' Finds the product by central code, or by any supplier product code that maps to
                ' it. CaseQty comes from the first barcode with a positive unit-of-sale
                ' equivalent, and PurchasePrice from the first barcode found. Only the first
                ' result row is used.
                Dim rs As DataTable = LoadDataTable("Select *,(select Top 1 Unit_Of_Sale_Equivalent from Product_Supplier_Barcodes where is_Deleted='N' and centralproductcode=central_Product_Code and isNull(Unit_Of_Sale_Equivalent,0)>0) as CaseQty,(select Top 1 Purchase_Price from Product_Supplier_Barcodes where is_Deleted='N' and centralproductcode=central_Product_Code) as PurchasePrice from Product_Master where is_Deleted='N' AND central_product_code='" & FixQuotes(txtProductcode.Text) & "' or central_product_code in (select CentralProductCode from Product_Supplier_Barcodes where supplier_product_code='" & FixQuotes(txtProductcode.Text) & "')")
                If rs.Rows.Count > 0 Then
                    lblDescription.Text = rs.Rows(0)("Product_Description")
                    lblDescription.Tag = rs.Rows(0)("Central_Product_code")
                    txtCaseQty1.Text = getDecimalValue(rs.Rows(0)("CaseQty"))
                    txtCasePrice1.Text = FormatNumber(getDecimalValue(rs.Rows(0)("PurchasePrice")), 2)
                End If
                rs.Dispose()
                txtCaseQty1.Focus()
            Else
                ' The typed code is moved into the linked-items search box, and the code box is
                ' cleared for the next scan.
                If DisplayLinkedProductsonGRN = "Yes" Then
                    TextBox1.Text = txtProductcode.Text
                    Call GetLinkedItems()
                    txtProductcode.Text = ""
                    txtProductcode.Focus()
                Else
                    txtProductcode.Text = ""
                    txtProductcode.Focus()
                    MsgBox("Code doesn't exist", vbInformation, AppTitle)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Both quantities must be non-zero before a row is added. The new row is appended after the
    ''' last grid row.
    ''' </summary>
    Private Sub cmdAddtoGRN_Click(sender As Object, e As EventArgs) Handles cmdAddtoGRN.Click
        If getDecimalValue(txtCaseQty1.Text) = 0 Then
            MsgBox("Please enter Case Qty", vbInformation, AppTitle)
            txtCaseQty1.Focus()
            Exit Sub
        End If
        If getDecimalValue(txtReceivedcases.Text) = 0 Then
            MsgBox("Please enter Received Cases Qty", vbInformation, AppTitle)
            txtReceivedcases.Focus()
            Exit Sub
        End If


        ' The select list follows the grid's column order. The received cases go in the
        ' QtyDelivered position, the default location follows, and the total units are case
        ' quantity × received cases (12 × 3 = 36). The case quantity, a fixed 01/01/2050 date and
        ' the case price come after that.
        FillGridAddFromRow("Select '','','" & lblDescription.Tag & "','" & FixQuotes(lblDescription.Text) & "'," _
                           & "'' SUPP_PROD_CODE,'',0 QTY_IN_UOP,0 QTY_RECEIVED,0 as QtyTobeConfirmed,0 as QtyPending," _
                           & getDecimalValue(txtReceivedcases.Text) & " as QtyDelivered,'" & defaultlocation & "',0,''," _
                           & getDecimalValue(txtCaseQty1.Text) * getDecimalValue(txtReceivedcases.Text) & "," _
                           & getDecimalValue(txtCaseQty1.Text) & ",0,'01/01/2050',''," & getDecimalValue(txtCasePrice1.Text), grdDeliveryNote.Rows.Count, grdDeliveryNote, False, False)


        ' When a default location is set, the location-dependent columns of the newly added last
        ' row are updated.
        If defaultlocation <> "" Then
            Call Updatecolsvalforlocations(grdDeliveryNote.Rows.Count - 1)
        End If
        ' Clears the panel so the next product starts from blank fields.
        lblDescription.Text = ""
        lblDescription.Tag = ""
        txtCaseQty1.Text = ""
        txtCasePrice1.Text = ""
        txtReceivedcases.Text = ""
    End Sub

    ''' <summary>
    ''' One handler applies the same numeric-only key filter to all three panel boxes.
    ''' </summary>
    Private Sub txtCaseQty1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCaseQty1.KeyPress, txtCasePrice1.KeyPress, txtReceivedcases.KeyPress
        Dim txt As TextBox = CType(sender, TextBox)
        Call onlyNumbers(txt, e, False, True) : Exit Sub
    End Sub

    ''' <summary>
    ''' F1 returns to an empty product-code box. F5 returns to an empty linked-items search box.
    ''' </summary>
    Private Sub frmGoodsReceiptConfirmation_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.F1 Then
            txtProductcode.Text = ""
            txtProductcode.Focus()
        End If
        If e.KeyData = Keys.F5 Then
            TextBox1.Text = ""
            TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Sets column 20 on every data row to match the checkbox, so the checkbox acts as select-all
    ''' or clear-all.
    ''' </summary>
    Private Sub CheckBox1_CheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.CheckStateChanged
        Dim cFindRowCtr As Integer
        For cFindRowCtr = 1 To grdDeliveryNote.Rows.Count - 1
            If CheckBox1.CheckState = CheckState.Checked Then
                grdDeliveryNote(cFindRowCtr, 20) = True
            Else
                grdDeliveryNote(cFindRowCtr, 20) = False
            End If
        Next


    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Resolves the text in TextBox1 to a central code, checking the central code and then supplier
    ''' product codes. It uses the first match to list that product's mixed sub-products. An empty
    ''' first cell after loading means there are no components. When components exist, focus goes to
    ''' row 1, column 2 (the sub-product code), ready for Enter or a double-click.
    ''' </summary>
    Private Sub GetLinkedItems()
        Dim strSQL As String
        Dim rs As DataTable = LoadDataTable("Select Central_Product_Code as CentralProductCode from Product_Master where is_deleted='N' and (Central_Product_Code='" & FixQuotes(TextBox1.Text) & "' or Central_Product_Code in (Select CentralProductCode from Product_Supplier_BarCodes where Supplier_Product_Code='" & FixQuotes(TextBox1.Text) & "'))")
        If rs.Rows.Count > 0 Then
            grdMultipleProducts.Rows.Count = 1
            grdMultipleProducts.Rows.Count = 2
            strSQL = "SELECT  Product_MixedID, '' AS SrNo,Sub_CentralProductCode,Product_Description,OptionalTopping,PercentageoFUOS,Unit_Name,'' as ComparisonValue " _
                & "FROM  View_MixedProductsList " _
                & "WHERE  MainCode='" & FixQuotes(rs.Rows(0)("CentralProductCode")) & "'"
            FillGrid(strSQL, grdMultipleProducts, True, False)

            If getStringValue(grdMultipleProducts(1, 0), True) = "" Then
                MsgBox("Product doesn't have multiple products", vbInformation, AppTitle)
                TextBox1.Text = ""
            Else
                grdMultipleProducts.Select()
                grdMultipleProducts.Row = 1
                grdMultipleProducts.Col = 2
            End If
        Else
            MsgBox("Product doesn't exist", vbInformation, AppTitle)
            TextBox1.Text = ""
        End If
        rs.Dispose()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If Asc(e.KeyChar) = 13 Then
            GetLinkedItems()
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub txtProductcode_TextChanged(sender As Object, e As EventArgs) Handles txtProductcode.TextChanged

    End Sub

    Private Sub grdMultipleProducts_Click(sender As Object, e As EventArgs) Handles grdMultipleProducts.Click

    End Sub

    ''' <summary>
    ''' Enter copies the sub-product code into the product box. A further Enter there runs the
    ''' normal lookup.
    ''' </summary>
    Private Sub grdMultipleProducts_KeyPress(sender As Object, e As KeyPressEventArgs) Handles grdMultipleProducts.KeyPress
        If Asc(e.KeyChar) = 13 Then
            txtProductcode.Text = getStringValue(grdMultipleProducts(grdMultipleProducts.Row, 2), True)
            txtProductcode.Focus()
        End If
    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click

    End Sub

    ''' <summary>
    ''' A double-click copies the code and matches it against the delivery note at once. The result
    ''' of that match is ignored.
    ''' </summary>
    Private Sub grdMultipleProducts_DoubleClick(sender As Object, e As EventArgs) Handles grdMultipleProducts.DoubleClick
        If grdMultipleProducts.Row > 0 Then
            If getStringValue(grdMultipleProducts(grdMultipleProducts.Row, 2), True) <> "" Then
                txtProductcode.Text = grdMultipleProducts(grdMultipleProducts.Row, 2)
                Call CheckforProductdetails()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Compares the entered code with column 2 (central code) and column 4 (supplier product code)
    ''' of each row. Only the first matching row is used. On a match, the row is selected, the value
    ''' in column 9 is copied into column 10, and the after-edit handler runs with Nothing as its
    ''' event arguments. The function returns False when the grid has no data rows or no row
    ''' matches.
    ''' </summary>
    Private Function CheckforProductdetails() As Boolean
        Dim cFindRowCtr As Integer
        CheckforProductdetails = False

        For cFindRowCtr = 1 To grdDeliveryNote.Rows.Count - 1

            If getStringValue(txtProductcode.Text, True) = grdDeliveryNote(cFindRowCtr, 2) Or getStringValue(txtProductcode.Text, True) = grdDeliveryNote(cFindRowCtr, 4) Then
                txtProductcode.Text = ""
                grdDeliveryNote.Select()
                grdDeliveryNote.Row = cFindRowCtr
                grdDeliveryNote.Col = 10
                highlightctrl = True
                grdDeliveryNote(cFindRowCtr, 10) = grdDeliveryNote(cFindRowCtr, 9)
                Call grdDeliveryNote_AfterEdit(Me, Nothing)
                txtProductcode.Focus()
                CheckforProductdetails = True
                Exit For
            End If
        Next


    End Function

    Private Sub txtCostPrice_TextChanged(sender As Object, e As EventArgs) Handles txtCostPrice.TextChanged

    End Sub
End Class
