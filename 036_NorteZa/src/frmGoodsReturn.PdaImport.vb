' Adds product lines to grdPurchaseOrderList in three ways: one product from a supplier reference
' and quantity, a supplier's goods-received details, or a bulk import from a handheld. The import
' can read a Scanpal file and push each resolved barcode through the P_POQueue procedure. It then
' reads the summed POQueue. For each product linked to the chosen supplier, it fills
' txtSupplierRef and txtQty and calls LoadBarcodeInfo1 and LoadQtyInfo, the same path as manual
' entry. Each routine takes the supplier code as the text before the first "-" in cmbSupplierList.
Imports ADODB

Partial Public Class frmGoodsReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves the entered reference to a Product_Master code and builds a one-row query from
    ''' View_OrderItems for that product and supplier. It appends the row to the grid unless the
    ''' order is fully received or the product is already listed.
    ''' </summary>
    Private Sub LoadQtyInfo1()
        Dim rsQty As Recordset = New Recordset
        Dim strProductCode As String

        'Check If a supplier is selected and if record exists in productsupplierbarcode table first.

        Dim intI As Integer
        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the Supplier", MsgBoxStyle.Information, AppTitle)
            cmbSupplierList.Focus()
            Exit Sub
        End If

        ' An empty reference or an empty or non-numeric quantity ends the routine without a
        ' message.
        If Len(Trim(txtSupplierRef.Text)) = 0 Then Exit Sub
        If Len(Trim(txtQty.Text)) = 0 Then Exit Sub
        If Not IsNumeric(txtQty.Text) Then Exit Sub

        Dim arrSplit As Object
        arrSplit = Split(cmbSupplierList.Text, "-")

        ' The reference can match either a supplier product code or a central product code on a
        ' non-deleted barcode row. Only the first match is used, and the outer query confirms that
        ' the product exists in Product_Master.
        rsQty = FetchRs("Select Top 1 Central_Product_code from Product_Master where Central_Product_Code=(Select Top 1 CentralProductCode from  Product_Supplier_BarCodes where Is_Deleted='N' and ( supplier_product_code= '" & FixQuotes(txtSupplierRef.Text) & "' or CentralProductCode ='" & FixQuotes(txtSupplierRef.Text) & "'))")

        'Get the Product Master Code for the Supplier Ref entered..
        If Not rsQty.EOF Then
            strProductCode = rsQty(0).Value
        End If
        rsQty.Close()

        Dim strSQL As String

        Dim intQty As Integer
        Dim intMax As Integer
        Dim dCaseQty As Decimal

        ' When nothing matched, strProductCode stays Nothing, which VB compares equal to "".
        ' Nothing is added in that case.
        If strProductCode <> "" Then
            ' The case quantity from GetEquivalentQty takes priority. If it returns zero, the
            ' quantity shown in lblCaseQty is used instead.
            intQty = Convert.ToInt32(GetEquivalentQty(strProductCode))
            If intQty = 0 Then
                dCaseQty = CDec(lblCaseQty.Text)
            Else
                dCaseQty = CDec(intQty)
            End If

            ' Select positions map to grid columns: column 2 is the product code and column 13 is
            ' the unit quantity. Example: qty 3, price 10 and VAT 15 give LinePrice 30 and
            ' LineTotalIncVAT 30 + 15*30/100 = 34.5. With a case quantity of 12, column 13 becomes
            ' 12 * 3 = 36. When the case quantity is 0, QtyInUOS is used.
            strSQL = "SELECT     '', '' AS SrNo, Central_Product_Code AS Expr1, Product_Description, Supplier_Product_Code, LeadTime,'' as Notes,case when Unit_Of_Purchase='' then '' else (Select Unit_Name from Unit_Of_Measure where Unit_Id=Unit_Of_Purchase) end, Purchase_Price," & txtQty.Text & ",(" & txtQty.Text & " * Purchase_Price) AS LinePrice,  Vat_percentage as VATPerc, (" & txtQty.Text & " * Purchase_Price) + ((Vat_percentage) * ((" & txtQty.Text & " * Purchase_Price)/100)) as LineTotalIncVAT, case when  " & dCaseQty & "=0 then QtyInUOS else " & dCaseQty & " * " & txtQty.Text & " end, Qtyreceived," & dCaseQty & ",'','','',Reorder_Level,Stock_Max_Level,AvailableStock  FROM View_OrderItems where Supplier_Code='" & FixQuotes(arrSplit(0)) & "' and central_Product_Code in ('" & FixQuotes(strProductCode) & "')"

            ' This check runs before any grid change, so a fully received order is left untouched.
            If lblOrderStatus.Text = "Full Order Received" Then
                MsgBox("Cannot Add products for Full Order Received Status", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            ' Holds the index of the last existing row. New rows are added from this point, and
            ' the head-office loop below also starts here.
            intMax = grdPurchaseOrderList.Rows.Count - 1

            'Prevent adding duplicate rows with same Central Product code
            'in current purchase order..and select the line with duplicate rows.
            Dim intRowCount As Integer = grdPurchaseOrderList.Rows.Count - 1
            ' Starts at row 1, skipping row 0. Codes in column 2 are compared case-insensitively.
            For intI = 1 To intRowCount
                If Len(grdPurchaseOrderList.Item(intI, 2)) > 0 Then
                    If StrComp(grdPurchaseOrderList.Item(intI, 2), strProductCode, CompareMethod.Text) = 0 Then
                        MsgBox("Product already exists in current purchase order", MsgBoxStyle.Information, AppTitle)
                        txtQty.Text = ""
                        txtSupplierRef.Text = ""
                        lblCaseQty.Text = ""
                        lblProductDescription.Text = ""
                        txtSupplierRef.Focus()
                        ' Moves the grid to the existing row so the user can see the duplicate.
                        grdPurchaseOrderList.Row = intI
                        Exit Sub
                    End If
                End If
            Next


            ' After the append, the inputs are cleared and focus returns to the reference box,
            ' ready for the next entry.
            FillGridAddFromRow(strSQL, intMax, grdPurchaseOrderList, False, False)
            txtSupplierRef.Text = ""
            txtQty.Text = ""
            lblCaseQty.Text = ""
            lblProductDescription.Text = ""
            txtSupplierRef.Focus()

            ' Calls the row-change handler directly so the display follows the newly added rows.
            grdPurchaseOrderList_RowColChange(Me, Nothing)
            ' For branch orders from head office, each product row from intMax onward copies
            ' column 13 into column 23. Column 22 gets a "^^"-delimited string. For example, a
            ' quantity of 36 and branch code B1 give "0^^B1^^36^^36^^0^^".
            If BranchPurchaseFromHeadOffice = True Then
                Dim R As Integer
                For R = intMax To grdPurchaseOrderList.Rows.Count - 1
                    If Len(grdPurchaseOrderList(R, 2)) > 0 Then
                        grdPurchaseOrderList(R, 23) = grdPurchaseOrderList(R, 13)
                        grdPurchaseOrderList(R, 22) = "0^^" & HOBranchCode & "^^" & grdPurchaseOrderList(R, 13) & "^^" & grdPurchaseOrderList(R, 13) & "^^" & "0^^"
                    End If
                Next
            End If
        End If
    End Sub


    Private Sub txtSupplierRef_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Hides the missing-barcodes panel opened during a Scanpal import.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        pnlMissingBarcodes.SendToBack()
        pnlMissingBarcodes.Visible = False
    End Sub

    Private Sub grdPurchaseOrderList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdPurchaseOrderList.Click

    End Sub

    ''' <summary>
    ''' Delegates to GetReorderProducts_Branch, passing True.
    ''' </summary>
    Private Sub cmdGetAllProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetAllProducts.Click
        GetReorderProducts_Branch(True)
    End Sub


    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        If cmbSupplierList.Text <> "" Then
            Dim arrSplit As Object
            arrSplit = Split(cmbSupplierList.Text, "-")
            ' Column 8 is filled with a literal 0. Rows come from View_GrvProductDtl for the
            ' selected supplier only.
            Dim strSQL As String = "SELECT     '', '' AS SrNo, Central_Product_Code,Product_Description,Supplier_Product_Code,Notes,Physical_Qty,CostPrice,0,LinePrice,Vat_Percentage,LineVAT,LineIncVAT,Supplier_Code From View_GrvProductDtl where Supplier_Code='" & FixQuotes(arrSplit(0)) & "'"
            Dim intMax As Integer = grdPurchaseOrderList.Rows.Count - 1
            FillGridAddFromRow(strSQL, intMax, grdPurchaseOrderList, False, False)
            ' Rows are appended with no per-product check here, so RemoveDuplicateRows handles
            ' repeats afterwards.
            RemoveDuplicateRows()

            grdPurchaseOrderList_RowColChange(Me, Nothing)
        Else
            MsgBox("Please Select Supplier", MsgBoxStyle.Critical)
        End If
    End Sub


    Private Sub txtSupplierRef_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSupplierRef.TextChanged

    End Sub
    ''' <summary>
    ''' The form is disabled and ImportfromPDA stays True for the whole import. Both the success
    ''' path and the Catch block restore these.
    ''' </summary>
    Private Sub cmdImportfromPDA_Click(sender As Object, e As EventArgs) Handles cmdImportfromPDA.Click
        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the supplier", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If


        Try

            ImportfromPDA = True
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            Dim UploadMasterID As Integer
            Dim arrSplit As Object
            arrSplit = Split(cmbSupplierList.Text, "-")
            Dim tblMissingProducts As DataTable
            Dim tblBarcodes As DataTable
            Dim DA As DataRow
            Dim tblCnp As DataTable
            Dim intRow As Integer

            If chkScanpal.Checked = True Then
                ' LoadDataFromHandHeld reads a fixed file path and returns the upload ID. Scans
                ' are then summed per barcode. NoOfItems comes from the first matching supplier
                ' barcode row and defaults to 1 when it is null.
                UploadMasterID = LoadDataFromHandHeld("C:\Obsatia\StockTake.txt")
                tblBarcodes = LoadDataTable("Select Barcode,isNull(sum(Qty),0) as Qty,(Select Top 1 isNull(NumberOfItems,1) from Product_Supplier_Barcodes where Supplier_Product_Code=Upload_Dtl.Barcode) as NoOfItems  from Upload_Dtl where UploadMasterID=" & UploadMasterID & " Group by Barcode")

                For intRow = 0 To tblBarcodes.Rows.Count - 1
                    ' A barcode matches either as a central product code or as a supplier product
                    ' code.
                    tblCnp = LoadDataTable("SELECT * FROM PRODUCT_MASTER WHERE CENTRAL_PRODUCT_CODE='" & FixQuotes(getStringValue(tblBarcodes.Rows(intRow).Item("Barcode"), True)) & "' OR CENTRAL_PRODUCT_CODE IN (SELECT CENTRALPRODUCTCODE FROM PRODUCT_SUPPLIER_BARCODES WHERE SUPPLIER_PRODUCT_CODE='" & FixQuotes(getStringValue(tblBarcodes.Rows(intRow).Item("Barcode"), True)) & "')")
                    If tblCnp.Rows.Count > 0 Then
                        ' The queued quantity is the summed scan quantity times NoOfItems, with 0
                        ' treated as 1. For example, 4 scans of a pack of 6 queue 24. Invariant
                        ' culture keeps a dot as the decimal separator inside the SQL text.
                        ExcuteQry_SqlConn_Scalar("P_POQueue 'Scanpal/" & UploadMasterID & "','" & tblCnp.Rows(0).Item("Central_product_code") & "'," & CDec(getDecimalValue(tblBarcodes.Rows(intRow).Item("Qty")) * IIf(getDecimalValue(tblBarcodes.Rows(intRow).Item("NoOfItems")) = 0, 1, getDecimalValue(tblBarcodes.Rows(intRow).Item("NoOfItems")))).ToString(Globalization.CultureInfo.InvariantCulture) & ",'" & gUserID & "'")

                    Else
                        ' Unmatched barcodes are appended to the text box as "barcode,qty" lines,
                        ' one per line, and the panel is shown.
                        pnlMissingBarcodes.BringToFront()
                        pnlMissingBarcodes.Visible = True
                        txtMissingBarcodes.Visible = True
                        If getStringValue(txtMissingBarcodes.Text, True) = "" Then
                            txtMissingBarcodes.Text = tblBarcodes.Rows(intRow).Item("Barcode") & "," & tblBarcodes.Rows(intRow).Item("Qty")
                        Else
                            txtMissingBarcodes.Text = txtMissingBarcodes.Text & vbNewLine & tblBarcodes.Rows(intRow).Item("Barcode") & "," & tblBarcodes.Rows(intRow).Item("Qty")
                        End If

                    End If
                    tblCnp.Dispose()
                Next

                tblBarcodes.Dispose()
            End If


            Dim tblPOQueue As DataTable
            ' Sums every non-deleted queue row by product, so entries queued before this upload
            ' are included too.
            tblPOQueue = LoadDataTable_1("Select ProductCode,sum(OrderQty) as OrderQty from POQueue where isNull(Deleted,0)=0 group by ProductCode")

            Dim rsBarCode As DataTable
            For Each DA In tblPOQueue.Rows
                ' A product is added only if it has a barcode row for the selected supplier.
                rsBarCode = LoadDataTable_1("Select CentralProductCode,Supplier_Code,Unit_Of_Sale_Equivalent from Product_Supplier_BarCodes where CentralProductCode='" & FixQuotes(DA("ProductCode")) & "' and Supplier_Code='" & FixQuotes(arrSplit(0)) & "'")

                If rsBarCode.Rows.Count = 0 Then
                    ' Unlinked products are listed in grdMissingProducts with the code in columns
                    ' 0 and 1, then the description and the quantity. Codes missing from
                    ' Product_Master are not listed.
                    tblMissingProducts = LoadDataTable_1("Select Product_description from Product_master where Central_Product_Code='" & FixQuotes(DA("ProductCode")) & "'")
                    If tblMissingProducts.Rows.Count > 0 Then
                        grdMissingProducts.Rows.Add()
                        Dim intI As Integer = grdMissingProducts.Rows.Count - 1
                        grdMissingProducts(intI, 0) = DA("ProductCode")
                        grdMissingProducts(intI, 1) = DA("ProductCode")
                        grdMissingProducts(intI, 2) = getStringValue(tblMissingProducts.Rows(0).Item("Product_description"), True)
                        grdMissingProducts(intI, 3) = DA("OrderQty")

                    End If
                    tblMissingProducts.Dispose()
                Else

                    ' Sets the text boxes the same way manual entry would. The lookup and add
                    ' routines then read those boxes.
                    txtSupplierRef.Text = CStr(DA("ProductCode"))
                    LoadBarcodeInfo1()
                    If chkScanpal.Checked = True Then
                        Dim intNumber As Integer = CInt(IIf(getDecimalValue(rsBarCode.Rows(0).Item("Unit_Of_Sale_Equivalent")) = 0, 1, getDecimalValue(rsBarCode.Rows(0).Item("Unit_Of_Sale_Equivalent"))))
                        txtQty.Text = DA("OrderQty")
                    Else
                        txtQty.Text = DA("OrderQty")
                    End If

                    LoadQtyInfo()


                End If
                rsBarCode.Dispose()

            Next

            ' The form is restored before the cleanup steps, and ImportfromPDA is cleared so later
            ' calls behave as normal entry.
            Me.Cursor = Cursors.Default
            Me.Enabled = True
            ImportfromPDA = False
            ' Duplicates are merged or removed before totals are recalculated, so the totals
            ' reflect the final rows.
            RemoveDuplicateRows()
            UpdateTotals()

            If chkScanpal.Checked = True Then
                ' Queue deletion runs through its button handler, and only for the Scanpal path.
                cmdDeletequeuefromPDA_Click(cmdDeletequeuefromPDA, e)
            End If
        Catch

            ' Rows already added before the error stay in the grid. Only the form state is reset.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            ImportfromPDA = False
            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End Try


    End Sub
    Private Sub txtQty_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged

    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
