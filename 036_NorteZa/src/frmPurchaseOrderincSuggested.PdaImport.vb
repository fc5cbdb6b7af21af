Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Color


Partial Public Class frmPurchaseOrderincSuggested
    Inherits System.Windows.Forms.Form

    Dim ImportfromPDA As Boolean

    Private Sub cmdImportfromPDA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportfromPDA.Click
        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the supplier", vbInformation + vbOKOnly, AppTitle)
            Exit Sub
        End If
        Try
            ImportfromPDA = True
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            Dim arrSplit
            arrSplit = Split(cmbSupplierList.Text, "-")
            If chkScanpal.Checked Then
                Dim StockTakeMasterID As Integer
                StockTakeMasterID = LoadDataFromHandHeld("C:\Obsatia\StockTake.txt")
                Dim dtStockUpload As DataTable

                dtStockUpload = LoadDataTable("Select Barcode,isNull(sum(Qty),0) as Qty,(Select isNull(NumberOfItems,1) from Product_Supplier_Barcodes where Supplier_Product_Code=Upload_Dtl.Barcode) as NoOfItems  from Upload_Dtl where UploadMasterID=" & StockTakeMasterID & " Group by Barcode")

                For i As Integer = 0 To dtStockUpload.Rows.Count - 1
                    Dim qryProducts As DataTable = LoadDataTable("SELECT * FROM PRODUCT_MASTER WHERE CENTRAL_PRODUCT_CODE='" & FixQuotes(getStringValue(dtStockUpload.Rows(i)("Barcode"), True)) & "' OR CENTRAL_PRODUCT_CODE IN (SELECT CENTRALPRODUCTCODE FROM PRODUCT_SUPPLIER_BARCODES WHERE SUPPLIER_PRODUCT_CODE='" & FixQuotes(getStringValue(dtStockUpload.Rows(i)("Barcode"), True)) & "')")
                    If qryProducts.Rows.Count > 0 Then
                        ExcuteQry_SqlConn_Scalar("P_POQueue 'Scanpal/" & StockTakeMasterID & "','" & qryProducts.Rows(0)("Central_product_code") & "'," & CDec(getDecimalValue(dtStockUpload.Rows(i)("Qty")) * IIf(getDecimalValue(dtStockUpload.Rows(i)("NoOfItems")) = 0, 1, getDecimalValue(dtStockUpload.Rows(i)("NoOfItems")))).ToString(Globalization.CultureInfo.InvariantCulture) & ",'" & gUserID & "'")
                    Else
                        pnlMissingBarcodes.BringToFront()
                        pnlMissingBarcodes.Visible = True
                        If getStringValue(txtMissingBarcodes.Text, True) = "" Then
                            txtMissingBarcodes.Text = dtStockUpload.Rows(i)("Barcode") & "," & dtStockUpload.Rows(i)("Qty")
                        Else
                            txtMissingBarcodes.Text = txtMissingBarcodes.Text & vbCrLf & dtStockUpload.Rows(i)("Barcode") & "," & dtStockUpload.Rows(i)("Qty")
                        End If

                    End If
                    qryProducts.Dispose()
                Next
                dtStockUpload.Dispose()
            End If

            Dim qryPOQueue As DataTable = LoadDataTable_1("Select ProductCode,sum(OrderQty) as OrderQty from POQueue where isNull(Deleted,0)=0 group by ProductCode")
            For Each drPOQueue As DataRow In qryPOQueue.Rows
                Dim dtClass As DataTable = LoadDataTable_1("Select CentralProductCode,Supplier_Code,Unit_Of_Sale_Equivalent from Product_Supplier_BarCodes where CentralProductCode='" & FixQuotes(drPOQueue("ProductCode")) & "' and Supplier_Code='" & FixQuotes(arrSplit(0)) & "'")
                If dtClass.Rows.Count = 0 Then
                    '***** Product does not exist with this supplier
                    Dim qryProduct As DataTable = LoadDataTable_1("Select Product_description from Product_master where Central_Product_Code='" & FixQuotes(drPOQueue("ProductCode")) & "'")
                    If qryProduct.Rows.Count > 0 Then

                        grdMissingProducts.Rows.Add()
                        Dim i As Integer = grdMissingProducts.Rows.Count - 1
                        grdMissingProducts(i, 0) = drPOQueue("ProductCode")
                        grdMissingProducts(i, 1) = drPOQueue("ProductCode")
                        grdMissingProducts(i, 2) = getStringValue(qryProduct.Rows(0)("Product_description"), True)
                        grdMissingProducts(i, 3) = drPOQueue("OrderQty")
                    End If
                    qryProduct.Dispose()
                Else
                    txtSupplierRef.Text = drPOQueue("ProductCode")
                    LoadBarcodeInfo1()
                    If chkScanpal.Checked Then
                        Dim UnitEquivalent As Integer = IIf(getDecimalValue(dtClass.Rows(0)("Unit_Of_Sale_Equivalent")) = 0, 1, getDecimalValue(dtClass.Rows(0)("Unit_Of_Sale_Equivalent")))
                        txtQty.Text = Math.Ceiling(drPOQueue("OrderQty") / UnitEquivalent)
                    Else
                        txtQty.Text = drPOQueue("OrderQty")
                    End If
                    LoadQtyInfo1()
                End If
                dtClass.Dispose()
            Next

            Me.Cursor = Cursors.Default
            Me.Enabled = True
            ImportfromPDA = False
            RemoveDuplicateRows()
            UpdateTotals()
        Catch ex As Exception
            ImportfromPDA = False
            Me.Cursor = Cursors.Default
            Me.Enabled = True
            MsgBox(ex.Message, vbCritical + vbOKOnly, AppTitle)
        End Try
    End Sub

    Private Sub cmdDeletequeuefromPDA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeletequeuefromPDA.Click
        Try
            If ExcuteQry_SqlConn_Scalar("Update  POQueue set DeletedBy='" & gUserID & "',DeleteddateTime=getdate(),Deleted=1 where isNull(Deleted,0)=0") = False Then
                MsgBox("The queue from the PDA could not be deleted", vbCritical + vbOKOnly, AppTitle)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, AppTitle)
        End Try
    End Sub

    Private Sub txtSupplierRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupplierRef.KeyDown

    End Sub

    Private Sub LoadQtyInfo1()
        Dim i As Integer, strSupplierCode
        Dim myProductRs As New ADODB.Recordset
        Dim ProductCode As String

        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the Supplier", vbInformation + vbOKOnly, AppTitle)
            cmbSupplierList.Focus()
            Exit Sub
        End If
        If Len(Trim(txtSupplierRef.Text)) = 0 Then Exit Sub
        If Len(Trim(txtQty.Text)) = 0 Then Exit Sub
        If Not IsNumeric(txtQty.Text) Then Exit Sub
        Dim mOrderQty As Decimal
        If Not Decimal.TryParse(txtQty.Text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, mOrderQty) Then Exit Sub
        Dim strOrderQty As String = mOrderQty.ToString(Globalization.CultureInfo.InvariantCulture)

        strSupplierCode = Split(cmbSupplierList.Text, "-")

        myProductRs = FetchRs("Select Top 1 Central_Product_code from Product_Master where Central_Product_Code=(Select Top 1 CentralProductCode from  Product_Supplier_BarCodes where Is_Deleted='N' and ( supplier_product_code= '" & FixQuotes(txtSupplierRef.Text) & "' or CentralProductCode ='" & FixQuotes(txtSupplierRef.Text) & "'))")
        If Not myProductRs.EOF Then ProductCode = myProductRs.Fields(0).Value
        myProductRs.Close()

        If ProductCode <> "" Then
            Dim EquivalentQty As Integer = Convert.ToInt32(GetEquivalentQty(ProductCode))
            Dim mCaseQty As Decimal
            If EquivalentQty = 0 Then
                mCaseQty = CDec(lblCaseQty.Text)
            Else
                mCaseQty = New Decimal(EquivalentQty)
            End If

            Dim strSQL As String = "SELECT     '', " & _
                                   "'' AS SrNo, " & _
                                   "Central_Product_Code AS Expr1, " & _
                                   "Product_Description, " & _
                                   "Supplier_Product_Code, " & _
                                   "LeadTime," & _
                                   "'' as Notes," & _
                                   "case when Unit_Of_Purchase='' then '' else (Select Unit_Name from Unit_Of_Measure where Unit_Id=Unit_Of_Purchase) end, " & _
                                   "Purchase_Price," & _
                                   "" & strOrderQty & "," & _
                                   "(" & strOrderQty & " * Purchase_Price) AS LinePrice, " & _
                                   " Vat_percentage as VATPerc, " & _
                                   "(" & strOrderQty & " * Purchase_Price) + ((Vat_percentage) * ((" & strOrderQty & " * Purchase_Price)/100)) as LineTotalIncVAT, " & _
                                   "case when  " & mCaseQty.ToString(Globalization.CultureInfo.InvariantCulture) & "=0 then QtyInUOS else " & mCaseQty.ToString(Globalization.CultureInfo.InvariantCulture) & " * " & strOrderQty & " end, " & _
                                   "Qtyreceived," & _
                                   "" & mCaseQty.ToString(Globalization.CultureInfo.InvariantCulture) & ",'','','',Reorder_Level,Stock_Max_Level,AvailableStock " & _
                                   " FROM View_OrderItems" & _
                                   " where Supplier_Code='" & FixQuotes(strSupplierCode(0)) & "'" & _
                                   " and central_Product_Code in ('" & FixQuotes(ProductCode) & "')"

            If lblOrderStatus.Text = "Full Order Received" Then
                MsgBox("Cannot Add products for Full Order Received Status", vbInformation, AppTitle)
                Exit Sub
            End If

            Dim RowPointer As Integer
            RowPointer = grdPurchaseOrderList.Rows.Count - 1

            '********* Check if this purchase order code no already exists *********
            For i = 1 To grdPurchaseOrderList.Rows.Count - 1
                If Len(grdPurchaseOrderList.Item(i, 2)) > 0 Then
                    If StrComp(grdPurchaseOrderList.Item(i, 2), ProductCode, CompareMethod.Text) = 0 Then
                        MsgBox("Product already exists in current purchase order", vbInformation, AppTitle)
                        txtQty.Text = ""
                        txtSupplierRef.Text = ""
                        lblCaseQty.Text = ""
                        lblProductDescription.Text = ""
                        txtSupplierRef.Focus()

                        grdPurchaseOrderList.Row = i
                        Exit Sub
                    End If
                End If
            Next
            '****************
            FillGridAddFromRow(strSQL, RowPointer, grdPurchaseOrderList, False, False)
            Update_CostPrices()
            txtSupplierRef.Text = ""
            txtQty.Text = ""
            lblCaseQty.Text = ""
            lblProductDescription.Text = ""
            txtSupplierRef.Focus()

            grdPurchaseOrderList_RowColChange(Me, Nothing)


            If BranchPurchaseFromHeadOffice = True Then
                For i = RowPointer To grdPurchaseOrderList.Rows.Count - 1
                    If Len(grdPurchaseOrderList.Item(i, 2)) > 0 Then
                        grdPurchaseOrderList.Item(i, 23) = grdPurchaseOrderList.Item(i, 13)
                        grdPurchaseOrderList.Item(i, 22) = "0^^" & HOBranchCode & "^^" & grdPurchaseOrderList.Item(i, 13) & "^^" & grdPurchaseOrderList.Item(i, 13) & "^^0^^"
                    End If
                Next i
            End If
        End If

    End Sub

    Private Sub txtSupplierRef_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSupplierRef.TextChanged

    End Sub

    Private Sub txtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        pnlMissingBarcodes.SendToBack()
        pnlMissingBarcodes.Visible = False
    End Sub

    Private Sub grdPurchaseOrderList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPurchaseOrderList.Click

    End Sub

    Private Sub cmdGetAllProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetAllProducts.Click
        GetReorderProducts_Branch(True)
    End Sub

    Private Sub chkShowProductsSummary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowProductsSummary.CheckedChanged
        If chkShowProductsSummary.Checked = True Then
            GroupBox2.Visible = True
            grdPurchaseOrderList_RowColChange(Me, e)
        ElseIf chkShowProductsSummary.Checked = False Then
            GroupBox2.Visible = False
        End If
    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub txtSalesPeriod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalesPeriod.TextChanged

    End Sub

    Private Sub txtSalesPeriod_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSalesPeriod.KeyPress, txtOrderFor.KeyPress
        Dim mTextbox As TextBox
        mTextbox = CType(sender, TextBox)
        onlyNumbers(mTextbox, e, False, False)
    End Sub
End Class
