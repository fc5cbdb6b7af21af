' Builds and maintains the product grid of a goods return form: it removes rows on Delete, adds
' supplier products picked in a search dialog, refills pack, cost and VAT values from the latest
' matching purchase order line, recalculates line values and footer totals, and keeps a per-branch
' quantity breakdown for the selected product. The supplier code is always the part of
' cmbSupplierList's text before the first "-". SelectedRowNum holds the last selected row that has
' a product code. RowColChange sets it, and KeyUp clears it and then calls RowColChange again.
' Column 2 of grdPurchaseOrderList holds the product code, and every loop skips or matches rows on
' it.
Imports ADODB
Imports C1.Win.C1FlexGrid

Partial Public Class frmGoodsReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every key release, not only Delete, so the selection reset and the totals refresh at
    ''' the end happen after any keystroke in the grid.
    ''' </summary>
    Private Sub grdPurchaseOrderList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdPurchaseOrderList.KeyUp
        Try
            Dim Cnt As Integer
            If e.KeyValue = Keys.Delete Then
                If grdPurchaseOrderList.Row >= 1 Then
                    If grdPurchaseOrderList.Row <> grdPurchaseOrderList.Rows.Count Then
                        grdPurchaseOrderList.RemoveItem(grdPurchaseOrderList.Row)
                    End If
                    ' Renumbers column 1 from the first non-fixed row so the serial numbers stay
                    ' consecutive; with four rows, deleting row 2 makes the old row 3 show 2.
                    For Cnt = grdPurchaseOrderList.Rows.Fixed To grdPurchaseOrderList.Rows.Count - 1
                        grdPurchaseOrderList.Item(Cnt, 1) = Cnt
                    Next
                End If
            End If
            ' Clearing SelectedRowNum makes the RowColChange call below adopt the current row,
            ' because that handler only records a row that differs from the stored one.
            SelectedRowNum = 0
            grdPurchaseOrderList_RowColChange(Me, e)
            UpdateTotals()

        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmdSelectProduct_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelectProduct.Click
        Try
            Dim tempArr As Object
            Dim SearchFrm As frmPurchaseProductSearch
            Dim ProductArr As Object
            Dim UnwantedStr As String
            Dim sql As String
            Dim Cnt, CurrRow As Integer
            ' The supplier is required because both the search dialog and the query below are
            ' limited to it.
            If cmbSupplierList.Text = "" Then
                MsgBox("Please select the supplier than click select Product", MsgBoxStyle.Information, AppTitle)
                Return
            End If
            tempArr = Split(cmbSupplierList.Text, "-")
            SearchFrm = New frmPurchaseProductSearch
            SearchFrm.SelectedSupplier = cmbSupplierList.Text
            SearchFrm.ShowDialog()

            If SearchFrm.SearchStr <> "" Then
                ' The dialog returns a comma-separated list of codes that may be quoted. The
                ' quotes are stripped before each code is compared, case-insensitively, with
                ' column 2 of the existing rows.
                ProductArr = Split(SearchFrm.SearchStr, ",")
                For Cnt = 0 To UBound(ProductArr)
                    ProductArr(Cnt) = Replace(ProductArr(Cnt), "'", "")
                    Dim Added As Boolean = False
                    Dim rcnt As Integer
                    For rcnt = 1 To grdPurchaseOrderList.Rows.Count - 1
                        If StrComp(ProductArr(Cnt), CStr(grdPurchaseOrderList.Item(rcnt, 2)), CompareMethod.Text) = 0 Then
                            Added = True
                            Exit For
                        End If
                    Next rcnt
                    ' Only codes not yet in the grid are collected into a quoted IN list; with
                    ' "'A1','B2'" returned and B2 already present, the list becomes 'A1'.
                    If Added = False Then
                        If UnwantedStr = "" Then
                            UnwantedStr = "'" & ProductArr(Cnt) & "'"
                        Else
                            UnwantedStr = UnwantedStr & ",'" & ProductArr(Cnt) & "'"
                        End If
                    End If
                Next Cnt
            End If

            If UnwantedStr <> "" Then
                ' The fields are listed in grid column order, so the third field,
                ' Central_Product_Code, is the value that column 2 holds for the duplicate check
                ' above.
                sql = "SELECT     '', '' AS SrNo, Central_Product_Code,Product_Description,Supplier_Product_Code,Notes,Physical_Qty,CostPrice,0,LinePrice,Vat_Percentage,LineVAT,LineIncVAT,Supplier_Code" & _
                      " From View_GrvProductDtl where Supplier_Code='" & FixQuotes(tempArr(0)) & "' And central_Product_Code in ( " & UnwantedStr & ") "

                ' New rows are filled in starting at the current last row of the grid.
                CurrRow = grdPurchaseOrderList.Rows.Count - 1
                FillGridAddFromRow(sql, CurrRow, grdPurchaseOrderList, False, False)
                ' In Modify mode the handler returns here, so neither RemoveDuplicateRows nor the
                ' RowColChange call below runs.
                If Mode = "Modify" Then
                    Exit Sub
                Else
                    RemoveDuplicateRows()
                End If
            End If
            grdPurchaseOrderList_RowColChange(Me, e)
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Copies unit, cost, pack and VAT values from the newest purchase order line for each product
    ''' and supplier, but only where that line was modified later than the product's supplier
    ''' barcode record.
    ''' </summary>
    Private Sub UpdatePreviousPurchaseOrderValues()
        Try
            Dim Sql As String
            Dim tempArr As Object
            Dim rsTemp As Recordset
            Dim rsTemp2 As Recordset
            Dim Cnt As Integer
            Dim PODID As Long
            Dim QtyIn_UOP As Decimal
            ' For these two branch names the grid is left untouched.
            If InStr(BranchName, "Northfield Outlet", CompareMethod.Text) > 0 Or _
            InStr(BranchName, "RIVERSIDE STORE", CompareMethod.Text) > 0 _
             Then
                Exit Sub
            End If
            rsTemp = New Recordset
            rsTemp2 = New Recordset
            tempArr = Split(cmbSupplierList.Text, "-")
            For Cnt = 1 To grdPurchaseOrderList.Rows.Count - 1
                Sql = ""
                PODID = 0
                QtyIn_UOP = 0
                ' max(POD_ID) picks the most recent order line for this product and supplier that
                ' has a positive QTY_IN_UOP and Is_Deleted='N'. If no line matches, the query
                ' returns NULL, which becomes 0, and the row is skipped.
                Sql = "Select max(POD_ID) from Purchase_Order_Details,Purchase_orders where QTY_IN_UOP>0 and Purchase_orders.Pur_Order_Code=Purchase_Order_Details.Pur_Order_Code and CentralProductCode='" & FixQuotes(grdPurchaseOrderList.Item(Cnt, 2)) & "' and SUPPLIER_CODE='" & FixQuotes(tempArr(0)) & "' and Is_Deleted='N'"
                rsTemp = FetchRs(Sql)
                If Not rsTemp.EOF Then
                    PODID = IIf(IsDBNull(rsTemp.Fields(0).Value), 0, rsTemp.Fields(0).Value)
                End If
                rsTemp.Close()
                If PODID > 0 Then
                    ' A product with no barcode record, or one with no modified time, is treated
                    ' as modified on 01/01/1900, so any dated order line counts as newer.
                    Sql = "Select (Select Unit_Name from Unit_Of_Measure where Unit_ID=UOP_ID) as UOPName,COST_PER_UOP,QTY_IN_UOS,QTY_IN_UOP,Vat_Percentage,ModifiedDate,isNull((Select Top 1 isNull(ModifiedDateTime,'01/01/1900') from Product_Supplier_BarCodes where supplier_code='" & FixQuotes(tempArr(0)) & "' and CentralProductCode=Purchase_Order_details.CentralProductCode),'01/01/1900') as Productmodifiedtime from Purchase_Order_details where POD_ID=" & PODID
                    rsTemp = FetchRs(Sql)
                    If rsTemp.Fields("Productmodifiedtime").Value < rsTemp.Fields("ModifiedDate").Value Then
                        ' Pack size is QTY_IN_UOS divided by QTY_IN_UOP; for example, 24 / 2 gives
                        ' 12 units per pack.
                        QtyIn_UOP = rsTemp.Fields("QTY_IN_UOS").Value / rsTemp.Fields("QTY_IN_UOP").Value
                        If InStr(BranchName, "RIVERSIDE STORE") = 0 Then
                            grdPurchaseOrderList.Item(Cnt, 7) = rsTemp.Fields("UOPName").Value
                        End If
                        grdPurchaseOrderList.Item(Cnt, 8) = rsTemp.Fields("COST_PER_UOP").Value
                        ' Rounds the unit quantity in column 13 up to whole packs. With 25 units
                        ' and packs of 12, this gives 3 packs, and column 13 is then rewritten as
                        ' 36.
                        grdPurchaseOrderList.Item(Cnt, 9) = Math.Ceiling(grdPurchaseOrderList.Item(Cnt, 13) / QtyIn_UOP)
                        grdPurchaseOrderList.Item(Cnt, 10) = grdPurchaseOrderList.Item(Cnt, 8) * grdPurchaseOrderList.Item(Cnt, 9)
                        grdPurchaseOrderList.Item(Cnt, 11) = rsTemp.Fields("Vat_Percentage").Value
                        grdPurchaseOrderList.Item(Cnt, 12) = grdPurchaseOrderList.Item(Cnt, 10) + ((rsTemp.Fields("Vat_Percentage").Value * grdPurchaseOrderList.Item(Cnt, 10)) / 100)
                        grdPurchaseOrderList.Item(Cnt, 13) = grdPurchaseOrderList.Item(Cnt, 9) * QtyIn_UOP
                        grdPurchaseOrderList.Item(Cnt, 17) = QtyIn_UOP
                        ' Column 16 marks the row as updated from a previous order, and column 17
                        ' keeps the pack size that was used.
                        grdPurchaseOrderList.Item(Cnt, 16) = "Y"
                    End If
                End If
            Next Cnt
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates every product row and the three footer labels. There is no error handler, so a
    ''' non-numeric cell throws to the caller.
    ''' </summary>
    Private Sub UpdateTotals()
        Dim iCnt As Integer
        Dim TotalValue As Decimal
        Dim TotalIncVATValue As Decimal
        For iCnt = 1 To grdPurchaseOrderList.Rows.Count - 1
            If Len(grdPurchaseOrderList.Item(iCnt, 2)) > 0 Then
                ' Example: with 3 in column 7 and 10.00 in column 8, column 9 becomes 30. With a
                ' VAT rate of 15 in column 10, column 12 becomes 34.50 and column 11 becomes 4.50.
                grdPurchaseOrderList.Item(iCnt, 9) = grdPurchaseOrderList.Item(iCnt, 7) * grdPurchaseOrderList.Item(iCnt, 8)
                grdPurchaseOrderList.Item(iCnt, 12) = Format(grdPurchaseOrderList.Item(iCnt, 9) + (grdPurchaseOrderList.Item(iCnt, 10) / 100 * grdPurchaseOrderList.Item(iCnt, 9)), "0.00")
                grdPurchaseOrderList.Item(iCnt, 11) = grdPurchaseOrderList.Item(iCnt, 12) - grdPurchaseOrderList.Item(iCnt, 9)
                If Len(grdPurchaseOrderList.Item(iCnt, 9)) > 0 Then
                    TotalValue = TotalValue + grdPurchaseOrderList.Item(iCnt, 9)
                End If
                If Len(grdPurchaseOrderList.Item(iCnt, 12)) > 0 Then
                    TotalIncVATValue = TotalIncVATValue + grdPurchaseOrderList.Item(iCnt, 12)
                End If
            End If
        Next iCnt
        ' Footer labels show 0.00 whenever a total is zero or negative. The VAT label is the
        ' difference between the inclusive and exclusive totals.
        If TotalValue > 0 Then
            lblOrderValue.Text = Format(TotalValue, "0.00")
        Else
            lblOrderValue.Text = "0.00"
        End If
        If TotalIncVATValue > 0 Then
            lblVATTotal.Text = Format(TotalIncVATValue - TotalValue, "0.00")
        Else
            lblVATTotal.Text = "0.00"
        End If
        If TotalIncVATValue > 0 Then
            lblTotalIncVAT.Text = Format(TotalIncVATValue, "0.00")
        Else
            lblTotalIncVAT.Text = "0.00"
        End If
    End Sub


    Private Sub grdPurchaseOrderList_StartEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdPurchaseOrderList.StartEdit
        ' Any edit is cancelled while the status label shows a fully received order.
        If lblOrderStatus.Text = "Full Order Received" Then
            MsgBox("Cannot Modify products for Full Order Received Status", MsgBoxStyle.Information, AppTitle)
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub grdPurchaseOrderList_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPurchaseOrderList.RowColChange
        ' A row is only recorded when it holds a product code, so moving onto an empty row keeps
        ' the previous selection. The check reads Row, but the value stored is RowSel.
        If grdPurchaseOrderList.Row > 0 Then
            If SelectedRowNum <> grdPurchaseOrderList.RowSel Then
                If grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 2) <> "" Then
                    SelectedRowNum = grdPurchaseOrderList.RowSel
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles edits to column 4 only. It rebuilds the branch breakdown of the selected product and
    ''' stores it on that product's main grid row.
    ''' </summary>
    Private Sub grdIndividualBranches_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdIndividualBranches.AfterEdit
        Dim CurrVal As Decimal
        Dim DisStr As String

        If grdIndividualBranches.ColSel = 4 Then
            ' A new quantity below the already received amount in column 5 is reverted to the
            ' value in column 3, and the rest of the handler is skipped.
            If grdIndividualBranches.Item(grdIndividualBranches.RowSel, 4) < grdIndividualBranches.Item(grdIndividualBranches.RowSel, 5) Then
                MsgBox("New UOS Quantity cannot be less than Already Received Quantity", MsgBoxStyle.Information, AppTitle)
                grdIndividualBranches.Item(grdIndividualBranches.RowSel, 4) = grdIndividualBranches.Item(grdIndividualBranches.RowSel, 3)
                Exit Sub
            End If
            ' Only rows with both a branch in column 2 and a quantity in column 4 count. Columns
            ' 0, 2, 3, 4, 5 and 6 are joined with "^^", and rows are joined with "``", giving for
            ' example "a^^b^^c^^d^^e^^f``g^^h^^i^^j^^k^^l" for two rows.
            For Cnt As Integer = 1 To grdIndividualBranches.Rows.Count - 1
                If Len(grdIndividualBranches.Item(Cnt, 2)) > 0 And Len(grdIndividualBranches.Item(Cnt, 4)) > 0 Then
                    CurrVal = CurrVal + grdIndividualBranches.Item(Cnt, 4)
                    If DisStr = "" Then
                        DisStr = grdIndividualBranches.Item(Cnt, 0) & "^^" & grdIndividualBranches.Item(Cnt, 2) & "^^" & grdIndividualBranches.Item(Cnt, 3) & "^^" & grdIndividualBranches.Item(Cnt, 4) & "^^" & grdIndividualBranches.Item(Cnt, 5) & "^^" & grdIndividualBranches.Item(Cnt, 6)
                    Else
                        DisStr = DisStr & "``" & grdIndividualBranches.Item(Cnt, 0) & "^^" & grdIndividualBranches.Item(Cnt, 2) & "^^" & grdIndividualBranches.Item(Cnt, 3) & "^^" & grdIndividualBranches.Item(Cnt, 4) & "^^" & grdIndividualBranches.Item(Cnt, 5) & "^^" & grdIndividualBranches.Item(Cnt, 6)
                    End If
                End If
            Next Cnt

            ' Column 22 stores the encoded breakdown and column 23 stores its quantity sum, both
            ' on the main grid's selected row.
            grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 22) = DisStr
            grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 23) = CurrVal
            lblNewUOSTotal.Text = CurrVal
            ' Appends a blank row once the last row is filled, so there is always an empty row to
            ' type into. The new row gets 0 in column 0, and column 1 is renumbered.
            If grdIndividualBranches.Rows.Count - 1 = grdIndividualBranches.RowSel Then
                If Len(grdIndividualBranches.Item(grdIndividualBranches.RowSel, 2)) > 0 And Len(grdIndividualBranches.Item(grdIndividualBranches.RowSel, 4)) > 0 Then
                    grdIndividualBranches.Rows.Add()
                End If
            End If
            For Cnt As Integer = 1 To grdIndividualBranches.Rows.Count - 1
                grdIndividualBranches.Item(Cnt, 1) = Cnt
            Next Cnt
            grdIndividualBranches.Item(grdIndividualBranches.Rows.Count - 1, 0) = 0
        End If
    End Sub

    Private Sub cmdUpdatePrices_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdatePrices.Click
        ' The handler needs the products access right; without it, only the access message is
        ' shown.
        If gProducts_Services_Products = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If

        Dim RsTemp As Recordset
        Dim Cnt As Integer
        RsTemp = New Recordset
        If Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2)) > 0 Then
            ' Retail mode opens the product form with the grid's product code directly. Sizes mode
            ' first looks up MainProductCode and opens its form only if that lookup finds a row.
            If lAppType = "DisplayOnRetail" Then
                Dim ProductsFrm As frmProducts
                ProductsFrm = New frmProducts
                ProductsFrm.Mode = "Modify"
                ProductsFrm.SelectedProductCode = grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 2)
                ProductsFrm.ShowDialog()
            End If
            If lAppType = "DisplayOnSizes" Then
                Dim ProductsFrm As frmProducts_sizes
                ProductsFrm = New frmProducts_sizes
                ProductsFrm.Mode = "Modify"
                RsTemp = FetchRs("Select MainProductCode from Product_Master where Central_Product_Code='" & FixQuotes(grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2)) & "'")
                If Not RsTemp.EOF Then
                    ProductsFrm.SelectedProductCode = RsTemp.Fields("MainProductCode").Value
                    ProductsFrm.ShowDialog()
                End If
                RsTemp.Close()
            End If

            ' Once the dialog closes, Cost_Price is reloaded from Product_Master into column 25
            ' for every product row, so cost changes made in the dialog appear in the grid.
            For Cnt = 1 To grdPurchaseOrderList.Rows.Count - 1
                If Len(grdPurchaseOrderList.Item(Cnt, 2)) > 0 Then
                    RsTemp = FetchRs("Select Cost_Price from Product_Master where Central_Product_Code='" & FixQuotes(grdPurchaseOrderList.Item(Cnt, 2)) & "'")
                    If Not RsTemp.EOF Then
                        grdPurchaseOrderList.Item(Cnt, 25) = RsTemp.Fields(0).Value
                    End If
                    RsTemp.Close()
                End If
            Next Cnt
        End If
    End Sub
End Class
