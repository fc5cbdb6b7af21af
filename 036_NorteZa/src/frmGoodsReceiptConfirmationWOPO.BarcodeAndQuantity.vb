' Adds products to a goods receipt delivery-note grid by product code and quantity for the
' supplier chosen in the combo. LoadBarcodeInfo turns a supplier or central product code into a
' description, case size and VAT rate, and keeps the VAT in lblCaseSize.Tag. Pressing Enter in the
' quantity box runs LoadQtyInfo, which rejects duplicates, calls FillPurchaseOrderDetails and
' copies the case size and VAT into the grid row. The product search dialog feeds codes through
' LoadBarcodeInfo, and the Delete key removes grid rows while keeping a blank row at the bottom.
Imports ADODB
Partial Public Class frmGoodsReceiptConfirmationWOPO
    Inherits System.Windows.Forms.Form

    Private Sub LoadBarcodeInfo()
        ' The supplier code is the text before the first "-" in the combo, so a supplier must be
        ' chosen before any lookup.
        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the Supplier", MsgBoxStyle.Information, AppTitle)
            cmbSupplierList.Focus()
            Exit Sub
        End If

        ' A blank product code ends the lookup silently, with no message.
        If Len(Trim(txtcpcspc.Text)) = 0 Then
            Exit Sub
        End If
        Dim SplitSuppCode
        Dim Rs As DataTable
        SplitSuppCode = Split(cmbSupplierList.Text, "-")
        ' The product matches when either the supplier product code or the central code equals the
        ' typed text, using the first non-deleted barcode row; case size and supplier VAT come
        ' only from this supplier's barcode rows.
        Rs = LoadDataTable("Select Central_Product_code,Product_Description,(Select Top 1 Unit_Of_Sale_Equivalent from product_supplier_barcodes where is_deleted='N' and  Supplier_Code='" & FixQuotes(SplitSuppCode(0)) & "'  and product_supplier_barcodes.centralProductCode=Product_Master.central_Product_Code)   as UnitofSaleequivalent,(Select Top 1 Vat_Percentage from product_supplier_barcodes where is_deleted='N' and  Supplier_Code='" & FixQuotes(SplitSuppCode(0)) & "'  and product_supplier_barcodes.centralProductCode=Product_Master.central_Product_Code)   as suppvatpercentage,vat_percentage from Product_Master where Central_Product_Code=(Select Top 1 CentralProductCode from  Product_Supplier_BarCodes where Is_Deleted='N'  and (SUPPLIER_PRODUCT_CODE='" & FixQuotes(txtcpcspc.Text) & "' OR  CentralProductCode ='" & FixQuotes(txtcpcspc.Text) & "'))")
        If Rs.Rows.Count > 0 Then

            lblPname.Text = getStringValue(Rs.Rows(0).Item("Product_Description"), True)

            ' A zero case size, such as when this supplier has no barcode row, is shown as 1, so
            ' the row later gets a case size of 1 rather than 0.
            lblCaseSize.Text = IIf(getDecimalValue(Rs.Rows(0).Item("UnitofSaleequivalent")) = 0, 1, getDecimalValue(Rs.Rows(0).Item("UnitofSaleequivalent")))

            ' Supplier VAT is used first, and master VAT only when the supplier value is null;
            ' LoadQtyInfo reads this Tag into column 27.
            If IsDBNull(Rs.Rows(0).Item("suppvatpercentage")) Then
                lblCaseSize.Tag = Rs.Rows(0).Item("vat_percentage")
            Else
                lblCaseSize.Tag = Rs.Rows(0).Item("suppvatpercentage")
            End If


            Rs.Dispose()

            txtQty.Focus()

            ' Calls the grid's after-edit handler directly, with no sender or event arguments.
            grdDeliveryNote_AfterEdit(Nothing, Nothing)

        Else
            lblPname.Text = ""
            MsgBox("Product Code doesn't exists against the selected supplier", MsgBoxStyle.Information, AppTitle)
            txtcpcspc.Focus()
        End If

    End Sub

    ''' <summary>
    ''' onlyNumbers filters each keystroke, and Enter (character code 13) commits the line through
    ''' LoadQtyInfo.
    ''' </summary>
    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        onlyNumbers(txtQty, e, False, False)
        If Asc(e.KeyChar) = 13 Then
            LoadQtyInfo()
        End If
    End Sub

    Private Sub grdDeliveryNote_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdDeliveryNote.KeyUp
        Dim PostKeyInt As Integer

        PostKeyInt = e.KeyValue

        ' Key value 46 is Delete; row 0 is never removed.
        If PostKeyInt = 46 Then
            If grdDeliveryNote.Row > 0 Then
                grdDeliveryNote.RemoveItem(grdDeliveryNote.Row)
                ' If the new last row has a product code in column 2, a blank row is appended so
                ' an empty entry row stays at the bottom; Fill_GridIndex then renumbers the rows.
                If getStringValue(grdDeliveryNote.Item(grdDeliveryNote.Rows.Count - 1, 2), True) <> "" Then
                    grdDeliveryNote.Rows.Add()
                End If
                Fill_GridIndex(grdDeliveryNote)
            End If
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim X As frmPurchaseProductSearch
        Dim Count As Integer
        Dim SearchItems
        X = New frmPurchaseProductSearch
        X.SelectedSupplier = Me.cmbSupplierList.Text
        X.ShowDialog()
        ' SearchStr is a comma-separated list of picked codes; each code has its single quotes
        ' removed and is looked up in turn, so the labels end up showing the last code's details.
        ' No grid rows are added here.
        If X.SearchStr <> "" Then
            SearchItems = Split(X.SearchStr, ",")
            For Count = 0 To UBound(SearchItems)
                Me.txtcpcspc.Text = Replace(SearchItems(Count), "'", "")
                LoadBarcodeInfo()
                Me.txtcpcspc.Focus()

            Next
        End If
    End Sub

    Private Sub txtcpcspc_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcpcspc.TextChanged

    End Sub

    Private Sub cmdAddNewProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddNewProduct.Click
        ' The access-rights flag is checked first; lAppType then picks the retail or sizes product
        ' form, and any other value opens no form.
        If gProducts_Services_Products = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If lAppType = "DisplayOnRetail" Then
            Dim F As New frmProducts
            F.Mode = "Add"
            F.ShowDialog()
        End If
        If lAppType = "DisplayOnSizes" Then
            Dim F As New frmProducts_sizes
            F.Mode = "Add"
            F.ShowDialog()
        End If
    End Sub

    Private Sub LoadQtyInfo()
        Dim i As Integer
        Dim SplitSuppCode
        Dim ProductRs As New ADODB.Recordset
        SplitSuppCode = Split(cmbSupplierList.Text, "-")
        Dim ProductCode As String
        If Me.cmbSupplierList.Text = "" Then
            MsgBox("Please select the Supplier", MsgBoxStyle.Information, AppTitle)
            Me.cmbSupplierList.Focus()
            Exit Sub
        End If

        If Len(Trim(Me.txtcpcspc.Text)) = 0 Then
            Exit Sub
        End If

        If Len(Trim(Me.txtQty.Text)) = 0 Then
            Exit Sub
        End If
        ' Uses the same code lookup as LoadBarcodeInfo; if nothing is found, ProductCode stays
        ' Nothing, which VB treats as equal to "", so the routine ends without a message.
        ProductRs = FetchRs("Select Top 1 Central_Product_code from Product_Master where Central_Product_Code=(Select Top 1 CentralProductCode from  Product_Supplier_BarCodes where Is_Deleted='N' and ( supplier_product_code= '" & FixQuotes(Me.txtcpcspc.Text) & "' or CentralProductCode ='" & FixQuotes(Me.txtcpcspc.Text) & "'))")
        If ProductRs.EOF() = False Then
            ProductCode = ProductRs.Fields(0).Value
        End If
        ProductRs.Close()

        If ProductCode <> "" Then
            If Me.lblOrderStatus.Text = "Full Order Received" Then
                MsgBox("Cannot Add products for Full Order Received Status", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If

            Dim MaxStockRow As Integer
            ' The index of the last row is taken before FillPurchaseOrderDetails runs, and the
            ' values below are written to that row.
            MaxStockRow = Me.grdDeliveryNote.Rows.Count - 1
            ' Compares column 2 of every row from 1 onward with the resolved code, ignoring case.
            For i = 1 To Me.grdDeliveryNote.Rows.Count - 1
                If Len(Me.grdDeliveryNote.Item(i, 2)) > 0 Then
                    If StrComp(Me.grdDeliveryNote.Item(i, 2), ProductCode, vbTextCompare) = 0 Then
                        MsgBox("Product already exists in current purchase order", MsgBoxStyle.Information, AppTitle)
                        Me.txtQty.Text = ""
                        Me.txtcpcspc.Text = ""
                        Me.grdDeliveryNote_RowColChange(Me, Nothing)
                        Exit Sub
                    End If
                End If
            Next
            FillPurchaseOrderDetails(cmbDeliveryNote.Text, cmbPurchaseOrderList.Text)
            With Me.grdDeliveryNote
                .Item(MaxStockRow, 15) = .Item(MaxStockRow, 10)

                ' Column 24 is column 10 times column 9, e.g. 5 and 2.5 give 12.5; column 16 joins
                ' columns 13 and 15 with "¬¬".
                .Item(MaxStockRow, 24) = CDec(.Item(MaxStockRow, 10) * .Item(MaxStockRow, 9))
                .Item(MaxStockRow, 16) = .Item(MaxStockRow, 13) & "¬¬" & .Item(MaxStockRow, 15)
                .Item(MaxStockRow, 28) = getDecimalValue(Me.lblCaseSize.Text)
                .Item(MaxStockRow, 27) = getDecimalValue(Me.lblCaseSize.Tag)
            End With
            ' Refreshes the row state, clears the entry fields and recalculates totals before
            ' focus returns to the code box for the next item.
            grdDeliveryNote_RowColChange(Me, Nothing)
            Me.txtQty.Text = ""
            Me.txtcpcspc.Text = ""
            Me.lblPname.Text = ""
            Me.lblCaseSize.Text = ""
            UpdatePriceTotals()
            Me.txtcpcspc.Focus()
        End If
    End Sub

    Private Sub txtQty_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged

    End Sub
End Class
