' Handles the product-level actions on the goods receipt grid grdDeliveryNote. Clicking a row
' reallocates bin locations, double-clicking reopens an allocation in Modify mode, and Enter in
' the code boxes jumps to or loads matching products. The text of lblMultiBranchingOrder chooses
' the allocation path: "True" uses frm_Branch_AllocateBinLocations and grid column 20, and "False"
' uses frmAllocateBinLocations and column 16. Button2 opens the product editor and then refreshes
' pricing through displaySellingPrices, which fills grdProductPricing and then calls
' Updatemargins1 to write margins. Every handler reads and writes cells by fixed column index, so
' they all depend on one shared column layout of grdDeliveryNote.
Imports ADODB
Partial Public Class frmGoodsReceiptConfirmationWOPO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only on the selected row (RowSel), and only when column 14 is True. If column 16
    ''' already holds locations, the user must confirm before it is cleared and reallocated. If
    ''' column 16 is empty but column 15 has text, reallocation starts without a prompt. In both
    ''' cases, a dialog that returns no locations sets column 14 back to False, so closing it
    ''' without allocating leaves the row unallocated.
    ''' </summary>
    Private Sub grdDeliveryNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdDeliveryNote.Click
        Try


            ' Len of an empty or Nothing cell is 0, so a row with column 14 set but no stored
            ' locations skips to the ElseIf branch.
            If grdDeliveryNote(grdDeliveryNote.RowSel, 14) = True AndAlso Len(grdDeliveryNote(grdDeliveryNote.RowSel, 16)) > 0 Then
                If MsgBox("Are you sure you want to clear the Multiple locations against this Selected Product ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
                    ' Both location columns are cleared whichever mode follows, so no value from
                    ' the other branch mode's column survives the reallocation.
                    grdDeliveryNote(grdDeliveryNote.RowSel, 16) = ""
                    grdDeliveryNote(grdDeliveryNote.RowSel, 20) = ""
                    ' This test and the one at the "True" check are separate Ifs, so exactly one
                    ' dialog opens only when the label text is exactly "True" or "False".
                    If lblMultiBranchingOrder.Text = "False" Then
                        Dim frm As New frmAllocateBinLocations
                        frm.Mode = "Add"
                        frm.CentralCode = grdDeliveryNote(grdDeliveryNote.RowSel, 2)
                        frm.ProductDescription = grdDeliveryNote(grdDeliveryNote.RowSel, 3)
                        frm.ReceivedQty = grdDeliveryNote(grdDeliveryNote.RowSel, 10)
                        frm.ShowDialog()
                        ' ShowDialog blocks until the form closes, so AllocatedLocations is read
                        ' only after the user has finished allocating.
                        If Len(frm.AllocatedLocations) > 0 Then
                            grdDeliveryNote(grdDeliveryNote.RowSel, 13) = ""
                            grdDeliveryNote(grdDeliveryNote.RowSel, 14) = True
                            grdDeliveryNote(grdDeliveryNote.RowSel, 16) = frm.AllocatedLocations
                        Else
                            grdDeliveryNote(grdDeliveryNote.RowSel, 13) = ""
                            grdDeliveryNote(grdDeliveryNote.RowSel, 14) = False
                            grdDeliveryNote(grdDeliveryNote.RowSel, 16) = ""
                        End If
                    End If

                    If lblMultiBranchingOrder.Text = "True" Then
                        Dim frm As New frm_Branch_AllocateBinLocations
                        frm.Mode = "Add"
                        frm.CentralCode = grdDeliveryNote(grdDeliveryNote.RowSel, 2)
                        frm.ProductDescription = grdDeliveryNote(grdDeliveryNote.RowSel, 3)
                        frm.ReceivedQty = grdDeliveryNote(grdDeliveryNote.RowSel, 10)
                        frm.ShowDialog()
                        If Len(frm.AllocatedLocations) > 0 Then
                            grdDeliveryNote(grdDeliveryNote.RowSel, 13) = ""
                            grdDeliveryNote(grdDeliveryNote.RowSel, 14) = True
                            grdDeliveryNote(grdDeliveryNote.RowSel, 20) = frm.AllocatedLocations
                        Else
                            grdDeliveryNote(grdDeliveryNote.RowSel, 13) = ""
                            grdDeliveryNote(grdDeliveryNote.RowSel, 14) = False
                            grdDeliveryNote(grdDeliveryNote.RowSel, 20) = ""
                        End If
                    End If
                End If
            ElseIf grdDeliveryNote(grdDeliveryNote.RowSel, 14) = True AndAlso grdDeliveryNote(grdDeliveryNote.RowSel, 16) = "" Then
                ' Unlike the first branch, this path asks for no confirmation because column 16 is
                ' already empty. It also clears column 13 before the dialog opens.
                If Len(grdDeliveryNote(grdDeliveryNote.RowSel, 15)) > 0 Then

                    grdDeliveryNote(grdDeliveryNote.RowSel, 13) = ""
                    grdDeliveryNote(grdDeliveryNote.RowSel, 16) = ""
                    grdDeliveryNote(grdDeliveryNote.RowSel, 20) = ""
                    If lblMultiBranchingOrder.Text = "False" Then
                        Dim frm As New frmAllocateBinLocations
                        frm.Mode = "Add"
                        frm.CentralCode = grdDeliveryNote(grdDeliveryNote.RowSel, 2)
                        frm.ProductDescription = grdDeliveryNote(grdDeliveryNote.RowSel, 3)
                        frm.ReceivedQty = grdDeliveryNote(grdDeliveryNote.RowSel, 10)
                        frm.ShowDialog()
                        If Len(frm.AllocatedLocations) > 0 Then
                            grdDeliveryNote(grdDeliveryNote.RowSel, 13) = ""
                            grdDeliveryNote(grdDeliveryNote.RowSel, 14) = True
                            grdDeliveryNote(grdDeliveryNote.RowSel, 16) = frm.AllocatedLocations
                        Else
                            grdDeliveryNote(grdDeliveryNote.RowSel, 13) = ""
                            grdDeliveryNote(grdDeliveryNote.RowSel, 14) = False
                            grdDeliveryNote(grdDeliveryNote.RowSel, 16) = ""
                        End If
                    End If
                    If lblMultiBranchingOrder.Text = "True" Then
                        Dim frm As New frm_Branch_AllocateBinLocations
                        frm.Mode = "Add"
                        frm.CentralCode = grdDeliveryNote(grdDeliveryNote.RowSel, 2)
                        frm.ProductDescription = grdDeliveryNote(grdDeliveryNote.RowSel, 3)
                        frm.ReceivedQty = grdDeliveryNote(grdDeliveryNote.RowSel, 10)
                        frm.ShowDialog()
                        If Len(frm.AllocatedLocations) > 0 Then
                            grdDeliveryNote(grdDeliveryNote.RowSel, 13) = ""
                            grdDeliveryNote(grdDeliveryNote.RowSel, 14) = True
                            grdDeliveryNote(grdDeliveryNote.RowSel, 20) = frm.AllocatedLocations
                        Else
                            grdDeliveryNote(grdDeliveryNote.RowSel, 13) = ""
                            grdDeliveryNote(grdDeliveryNote.RowSel, 14) = False
                            grdDeliveryNote(grdDeliveryNote.RowSel, 20) = ""
                        End If
                    End If

                    Exit Sub
                End If

            End If

            Exit Sub
        Catch
            ' A Catch with no variable still fills the VB Err object, so Err.Description holds the
            ' message of whatever failed in the grid access or the dialog.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)

        End Try

    End Sub

    Private Sub grdDeliveryNote_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdDeliveryNote.DoubleClick
        Dim RS As New Recordset

        If lblMultiBranchingOrder.Text = "True" Then
        End If
        ' Double-click opens an allocation form in Modify mode only for rows with column 12 set.
        ' Existing locations come from column 18 for branch orders and from column 13 otherwise,
        ' and the quantity comes from column 10.
        If grdDeliveryNote(grdDeliveryNote.RowSel, 12) = True Then
            If lblMultiBranchingOrder.Text = "True" Then
                Dim frm As New frm_Branch_AllocateBinLocations
                frm.Mode = "Modify"
                frm.CentralCode = grdDeliveryNote(grdDeliveryNote.RowSel, 2)
                frm.ProductDescription = grdDeliveryNote(grdDeliveryNote.RowSel, 3)
                frm.ReceivedQty = grdDeliveryNote(grdDeliveryNote.RowSel, 10)
                frm.AllocatedLocations = grdDeliveryNote(grdDeliveryNote.RowSel, 18)
                ' The handler writes nothing back to the grid after the Modify dialog closes, so
                ' this path leaves the row's cells as they were.
                frm.ShowDialog()
            Else
                Dim frm As New frmAllocateBinLocations
                frm.Mode = "Modify"
                frm.CentralCode = grdDeliveryNote(grdDeliveryNote.RowSel, 2)
                frm.ProductDescription = grdDeliveryNote(grdDeliveryNote.RowSel, 3)
                frm.ReceivedQty = grdDeliveryNote(grdDeliveryNote.RowSel, 10)
                frm.AllocatedLocations = grdDeliveryNote(grdDeliveryNote.RowSel, 13)
                frm.ShowDialog()


            End If
        End If
    End Sub

    ''' <summary>
    ''' For multi-branch orders, column 11 cannot be edited in the grid. Setting e.Cancel stops the
    ''' editor from opening. The test uses the selection column ColSel, not e.Col.
    ''' </summary>
    Private Sub grdDeliveryNote_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdDeliveryNote.BeforeEdit
        If grdDeliveryNote.ColSel = 11 Then
            If lblMultiBranchingOrder.Text = "True" Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub grdDeliveryNote_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDeliveryNote.RowColChange
        Dim CancelCalc As Boolean
        Dim CancelVat As Boolean

    End Sub

    ''' <summary>
    ''' Fills txtCasePrice from the first matching supplier purchase price. Matches are limited to
    ''' the supplier of the purchase order named in cmbPurchaseOrderList. With no match, the box
    ''' keeps its previous text. The product's quantity price list then goes into grdProductPricing.
    ''' </summary>
    Private Sub displaySellingPrices(ByVal ProductCode As String)
        Dim sqlStr As String
        Dim rsTmp As DataTable
        rsTmp = LoadDataTable("Select Purchase_Price from Product_supplier_Barcodes where is_Deleted='N' and CentralProductCode='" & FixQuotes(ProductCode) & "' and Supplier_Code in (select supplier_code from Purchase_Orders where PUR_ORDER_CODE='" & FixQuotes(cmbPurchaseOrderList.Text) & "')")
        If rsTmp.Rows.Count > 0 Then
            txtCasePrice.Text = FormatNumber(getDecimalValue(rsTmp.Rows(0)("Purchase_Price")), 2)
        End If
        rsTmp.Dispose()
        ' Updatemargins1 reads column 3 of grdProductPricing as the price and writes column 4. The
        ' blank SrNo, margin and ComparisonValue fields keep those positions, so the field order
        ' here must stay in step with it.
        sqlStr = "SELECT  Product_Qty_Id, '' AS SrNo, Number_Of_Items, Price,'' as margin,'' as ComparisonValue FROM  " _
           & "Product_Qty_PriceList WHERE  Is_Deleted = 'N' and CentralProductCode='" & FixQuotes(ProductCode) & "'"

        FillGrid(sqlStr, grdProductPricing, True, False)
        ' Margins are computed for the product in column 2 of the current row, not for the
        ' ProductCode argument. The only caller in this code, Button2, passes that same cell.
        Updatemargins1(grdDeliveryNote.Item(grdDeliveryNote.Row, 2))
    End Sub

    ''' <summary>
    ''' Adds VAT to the product's cost price, then writes each price row's margin as a percentage of
    ''' its selling price. For example, a cost of 80 with 15 percent VAT gives 80 + 15*80/100 = 92,
    ''' and a price of 115 then gives (115 - 92) / 115 * 100 = 20.
    ''' </summary>
    Private Sub Updatemargins1(ByVal ProductCode As String)
        Dim CostPriceWithVat As Decimal
        Dim i As Integer
        Dim SupplierId As Decimal
        Dim Rs As New Recordset
        Rs = FetchRs("Select Cost_Price as CostPrice,Vat_Percentage from Product_Master where Central_Product_Code='" & FixQuotes(ProductCode) & "'")
        txtCostPrice.Text = Rs.Fields("CostPrice").Value
        CostPriceWithVat = Rs.Fields("CostPrice").Value + ((CDec(Rs.Fields("Vat_Percentage").Value) * CDec(Rs.Fields("CostPrice").Value)) / 100)

        ' The loop starts at 1 because row 0 of the grid is its header row.
        For i = 1 To grdProductPricing.Rows.Count - 1
            ' Rows with a zero price or a zero cost are skipped and keep their margin cell
            ' unchanged. Testing the price this way also avoids dividing by zero on the next line.
            If grdProductPricing(i, 3) > 0 And Rs.Fields("CostPrice").Value > 0 Then
                grdProductPricing(i, 4) = ((grdProductPricing(i, 3) - CostPriceWithVat) / grdProductPricing(i, 3)) * 100

            End If

        Next
        Rs.Close()

    End Sub

    ''' <summary>
    ''' Needs at least one data row besides the header and a product code in column 2 of the current
    ''' row. Users without the gProducts_Services_Products right get the gAccessRights_Command
    ''' message instead of the editor.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If grdDeliveryNote.Rows.Count > 1 Then
            If Len(grdDeliveryNote(grdDeliveryNote.Row, 2)) = 0 Then Exit Sub
            If gProducts_Services_Products = False Then
                MsgBox(gAccessRights_Command, MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If

            Dim frm As New frmProducts
            frm.Mode = "Modify"
            frm.SelectedProductCode = grdDeliveryNote(grdDeliveryNote.Row, 2)
            frm.ShowDialog()
            ' After the editor closes, selrow is reset and the prices are reloaded, so edits made
            ' in frmProducts show in the pricing grid at once.
            selrow = 0
            displaySellingPrices(grdDeliveryNote(grdDeliveryNote.Row, 2))
        End If
    End Sub

    Private Sub txtProductcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProductcode.TextChanged

    End Sub

    ''' <summary>
    ''' On Enter, scans the data rows for the typed code in column 2 or column 4, and the first
    ''' match becomes the current row. The box is cleared and refocused whether or not a match is
    ''' found, so the next code can be entered straight away.
    ''' </summary>
    Private Sub txtProductcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductcode.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Dim i As Integer
            For i = 1 To grdDeliveryNote.Rows.Count - 1
                If getStringValue(txtProductcode.Text, True) = grdDeliveryNote(i, 2) Or getStringValue(txtProductcode.Text, True) = grdDeliveryNote(i, 4) Then
                    grdDeliveryNote.Row = i
                    txtProductcode.Text = ""
                    txtProductcode.Focus()
                    Exit Sub
                End If
            Next
            txtProductcode.Text = ""
            txtProductcode.Focus()
            MsgBox("Code doesn't exist", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    ''' <summary>
    ''' Me.KeyDown fires for keys typed into child controls only when the form's KeyPreview is True.
    ''' In that case, F1 jumps to the product code box from anywhere on the form.
    ''' </summary>
    Private Sub frmGoodsReceiptConfirmation_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.F1 Then
            txtProductcode.Focus()
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Sets column 20 of every data row to match the box. An Indeterminate state is treated the
    ''' same as unchecked and writes False.
    ''' </summary>
    Private Sub CheckBox1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckStateChanged
        Dim i As Integer
        For i = 1 To grdDeliveryNote.Rows.Count - 1
            If CheckBox1.CheckState = CheckState.Checked Then
                grdDeliveryNote(i, 20) = True
            Else
                grdDeliveryNote(i, 20) = False
            End If

        Next
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' On Enter, resolves the typed text as either a central product code or a supplier product
    ''' code. Only the first resolved code is used to list its mixed sub-products.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Dim SQLStr As String
            Dim dtSearch As DataTable
            dtSearch = LoadDataTable("Select Central_Product_Code as CentralProductCode from Product_Master where is_deleted='N' and (Central_Product_Code='" & FixQuotes(TextBox1.Text) & "' or Central_Product_Code in (Select CentralProductCode from Product_Supplier_BarCodes where Supplier_Product_Code='" & FixQuotes(TextBox1.Text) & "'))")
            If dtSearch.Rows.Count > 0 Then
                ' Setting the count to 1 drops all old rows, and setting it to 2 adds one empty
                ' row. If FillGrid adds nothing, cell (1,0) stays blank, and the check after the
                ' fill reports that the product has no multiple products.
                grdMultipleProducts.Rows.Count = 1
                grdMultipleProducts.Rows.Count = 2
                SQLStr = "SELECT  Product_MixedID, '' AS SrNo,Sub_CentralProductCode,Product_Description,OptionalTopping,PercentageoFUOS,Unit_Name,'' as ComparisonValue " _
           & "FROM  View_MixedProductsList WHERE  MainCode='" & FixQuotes(dtSearch.Rows(0).Item("CentralProductCode")) & "'"

                FillGrid(SQLStr, grdMultipleProducts, True, False)
                If getStringValue(grdMultipleProducts(1, 0), True) = "" Then
                    MsgBox("Product doesn't have multiple products", MsgBoxStyle.Information, AppTitle)
                    TextBox1.Text = ""
                End If
            Else
                MsgBox("Product doesn't exist", MsgBoxStyle.Information, AppTitle)
                TextBox1.Text = ""

            End If
            dtSearch.Dispose()
        End If

    End Sub

    Private Sub cmbPurchaseOrderList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPurchaseOrderList.SelectedIndexChanged

    End Sub

    Private Sub cmbDeliveryNote_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDeliveryNote.SelectedIndexChanged

    End Sub

    Private Sub txtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtcpcspc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Only the Enter key triggers LoadBarcodeInfo. Every other key returns early and is typed
    ''' normally.
    ''' </summary>
    Private Sub txtcpcspc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtcpcspc.KeyPress
        If Asc(e.KeyChar) <> 13 Then Exit Sub
        LoadBarcodeInfo()
    End Sub

End Class
