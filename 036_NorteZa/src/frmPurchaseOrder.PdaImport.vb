Imports System.Data.OleDb
Imports ADODB
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid.Util

Partial Public Class frmPurchaseOrder
    Inherits System.Windows.Forms.Form

    Private Sub cmdImportfromPDA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportfromPDA.Click
        Dim SplitArray
        Dim Dt As DataTable
        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the supplier", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Try
            ImportfromPDA = True
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            SplitArray = Split(cmbSupplierList.Text, "-")

            If chkScanpal.Checked = True Then
                Dim DataID As Integer = LoadDataFromHandHeld("C:\Obsatia\StockTake.txt")
                Dim dt1 As DataTable = LoadDataTable("Select Barcode,isNull(sum(Qty),0) as Qty,(Select isNull(NumberOfItems,1) from Product_Supplier_Barcodes where Supplier_Product_Code=Upload_Dtl.Barcode) as NoOfItems  from Upload_Dtl where UploadMasterID=" & DataID & " Group by Barcode")
                For I As Integer = 0 To dt1.Rows.Count - 1
                    Dim Dt2 As DataTable = LoadDataTable("SELECT * FROM PRODUCT_MASTER WHERE CENTRAL_PRODUCT_CODE='" & FixQuotes(getStringValue(dt1.Rows(I)("Barcode"), True)) & "' OR CENTRAL_PRODUCT_CODE IN (SELECT CENTRALPRODUCTCODE FROM PRODUCT_SUPPLIER_BARCODES WHERE SUPPLIER_PRODUCT_CODE='" & FixQuotes(getStringValue(dt1.Rows(I)("Barcode"), True)) & "')")
                    If Dt2.Rows.Count > 0 Then
                        ExcuteQry_SqlConn_Scalar("P_POQueue 'Scanpal/" & DataID & "','" & FixQuotes(Dt2.Rows(0)("Central_product_code")) & "'," & CDec(getDecimalValue(dt1.Rows(I)("Qty")) * IIf(getDecimalValue(dt1.Rows(I)("NoOfItems")) = 0, 1, getDecimalValue(dt1.Rows(I)("NoOfItems")))).ToString(Globalization.CultureInfo.InvariantCulture) & ",'" & gUserID & "'")
                    Else
                        pnlMissingBarcodes.BringToFront()
                        pnlMissingBarcodes.Visible = True
                        If getStringValue(txtMissingBarcodes.Text, True) = "" Then
                            txtMissingBarcodes.Text = dt1.Rows(I)("Barcode") & "," & dt1.Rows(I)("Qty")
                        Else
                            txtMissingBarcodes.Text = txtMissingBarcodes.Text & vbNewLine & dt1.Rows(I)("Barcode") & "," & dt1.Rows(I)("Qty")
                        End If
                    End If
                    Dt2.Dispose()
                Next
                dt1.Dispose()

            End If
            Dt = LoadDataTable_1("Select ProductCode,sum(OrderQty) as OrderQty from POQueue where isNull(Deleted,0)=0 group by ProductCode")
            For Each dr As DataRow In Dt.Rows
                Dim Dt1 As DataTable = LoadDataTable_1("Select CentralProductCode,Supplier_Code,Unit_Of_Sale_Equivalent from Product_Supplier_BarCodes where CentralProductCode='" & FixQuotes(dr("ProductCode")) & "' and Supplier_Code='" & FixQuotes(SplitArray(0)) & "'")
                If Dt1.Rows.Count = 0 Then
                    Dim Dt2 As DataTable = LoadDataTable_1("Select Product_description from Product_master where Central_Product_Code='" & FixQuotes(dr("ProductCode")) & "'")
                    If Dt2.Rows.Count > 0 Then
                        grdMissingProducts.Rows.Add()
                        grdMissingProducts(grdMissingProducts.Rows.Count - 1, 0) = dr("ProductCode")
                        grdMissingProducts(grdMissingProducts.Rows.Count - 1, 1) = dr("ProductCode")
                        grdMissingProducts(grdMissingProducts.Rows.Count - 1, 2) = getStringValue(Dt2.Rows(0)("Product_description"), True)
                        grdMissingProducts(grdMissingProducts.Rows.Count - 1, 3) = dr("OrderQty")
                    End If
                    Dt2.Dispose()
                Else
                    txtSupplierRef.Text = dr("ProductCode")
                    LoadBarcodeInfo1()
                    If chkScanpal.Checked = True Then
                        Dim T As Integer = IIf(getDecimalValue(Dt1.Rows(0)("Unit_Of_Sale_Equivalent")) = 0, 1, getDecimalValue(Dt1.Rows(0)("Unit_Of_Sale_Equivalent")))
                        txtQty.Text = Math.Ceiling(dr("OrderQty") / T)
                    Else
                        txtQty.Text = dr("OrderQty")
                    End If
                    LoadQtyInfo1()
                End If
                Dt1.Dispose()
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
            UpdateTotals()
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppTitle)
        End Try

    End Sub

    Private Sub cmdDeletequeuefromPDA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeletequeuefromPDA.Click
        Try
            If ExcuteQry_SqlConn_Scalar("Update  POQueue set DeletedBy='" & gUserID & "',DeleteddateTime=getdate(),Deleted=1 where isNull(Deleted,0)=0") = False Then
                MsgBox("The queue from the PDA could not be deleted", MsgBoxStyle.Critical, AppTitle)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppTitle)
        End Try
    End Sub
    Private Sub txtSupplierRef_KeyDown(ByVal sender As System.Object, _
          ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupplierRef.KeyDown
    End Sub

    Private Sub LoadQtyInfo1()
        Dim rs As ADODB.Recordset = New ADODB.Recordset
        Dim i As Integer
        Dim qry As String
        Dim CentralProductCode As String
        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the Supplier", MsgBoxStyle.Information, AppTitle)
            cmbSupplierList.Focus()
            Exit Sub
        End If
        If Len(Trim(txtSupplierRef.Text)) = 0 Then Exit Sub
        If Len(Trim(txtQty.Text)) = 0 Then Exit Sub
        If Not IsNumeric(txtQty.Text) Then Exit Sub
        Dim SupplierCode As Object = Split(cmbSupplierList.Text, "-")
        rs = FetchRs("Select Top 1 Central_Product_code from Product_Master where Central_Product_Code=(Select Top 1 CentralProductCode from  Product_Supplier_BarCodes where Is_Deleted='N' and ( supplier_product_code= '" & FixQuotes(txtSupplierRef.Text) & "' or CentralProductCode ='" & FixQuotes(txtSupplierRef.Text) & "'))")
        If Not rs.EOF Then
            CentralProductCode = CStr(rs.Fields(0).Value)
        End If
        rs.Close()
        If CentralProductCode = "" Then
            Exit Sub
        Else
            Dim itmP As Integer
            Dim QTY As Decimal
            Dim EquivalentQty As Integer = Convert.ToInt32(GetEquivalentQty(CentralProductCode))
            If EquivalentQty = 0 Then
                QTY = lblCaseQty.Text
            Else
                QTY = EquivalentQty

            End If
            ' Quantities go into the SQL with "." as the decimal separator, whatever the locale.
            Dim strQty As String = CDec(txtQty.Text).ToString(Globalization.CultureInfo.InvariantCulture)
            Dim strCaseQty As String = QTY.ToString(Globalization.CultureInfo.InvariantCulture)
            qry = "SELECT     '', '' AS SrNo, Central_Product_Code AS Expr1, Product_Description, Supplier_Product_Code, LeadTime,'' as Notes,case when Unit_Of_Purchase='' then '' else (Select Unit_Name from Unit_Of_Measure where Unit_Id=Unit_Of_Purchase) end, Purchase_Price," & strQty & ",(" & strQty & " * Purchase_Price) AS LinePrice,  Vat_percentage as VATPerc, (" & strQty & " * Purchase_Price) + ((Vat_percentage) * ((" & strQty & " * Purchase_Price)/100)) as LineTotalIncVAT, case when  " & strCaseQty & "=0 then QtyInUOS else " & strCaseQty & " * " & strQty & " end, Qtyreceived," & strCaseQty & ",'','','',Reorder_Level,Stock_Max_Level,AvailableStock  FROM View_OrderItems where Supplier_Code='" & FixQuotes(SupplierCode(0)) & "' and central_Product_Code in ('" & FixQuotes(CentralProductCode) & "')"
            If lblOrderStatus.Text = "Full Order Received" Then
                MsgBox("Cannot Add products for Full Order Received Status", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If

            itmP = grdPurchaseOrderList.Rows.Count - 1
            For i = 1 To grdPurchaseOrderList.Rows.Count - 1
                If Len(grdPurchaseOrderList.Item(i, 2)) > 0 Then
                    If StrComp(grdPurchaseOrderList.Item(i, 2), CentralProductCode, CompareMethod.Text) = 0 Then
                        MsgBox("Product already exists in current purchase order", MsgBoxStyle.Information, AppTitle)
                        txtQty.Text = ""
                        txtSupplierRef.Text = ""
                        lblCaseQty.Text = ""
                        lblProductDescription.Text = ""
                        txtSupplierRef.Focus()
                        grdPurchaseOrderList.Row = i
                        Exit Sub
                    End If
                End If
            Next i

            FillGridAddFromRow(qry, itmP, grdPurchaseOrderList, False, False)
            Update_CostPrices()
            txtSupplierRef.Text = ""
            txtQty.Text = ""
            lblCaseQty.Text = ""
            lblProductDescription.Text = ""
            txtSupplierRef.Focus()

            grdPurchaseOrderList_RowColChange(Me, Nothing)
            If BranchPurchaseFromHeadOffice = True Then
                For i = itmP To grdPurchaseOrderList.Rows.Count - 1
                    If Len(grdPurchaseOrderList.Item(i, 2)) > 0 Then
                        grdPurchaseOrderList.Item(i, 23) = grdPurchaseOrderList.Item(i, 13)
                        grdPurchaseOrderList.Item(i, 22) = "0^^" & HOBranchCode & "^^" & grdPurchaseOrderList.Item(i, 13) & "^^" & grdPurchaseOrderList.Item(i, 13) & "^^" & "0" & "^^"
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

    Private Sub grdPurchaseOrderList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdPurchaseOrderList.Click

    End Sub

    Private Sub cmdGetAllProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetAllProducts.Click
        GetReorderProducts_Branch(True)
    End Sub

    Private Sub chkShowProductsSummary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowProductsSummary.CheckedChanged
        If chkShowProductsSummary.Checked = True Then
            GroupBox2.Visible = True
            grdPurchaseOrderList_RowColChange(Me, e)
        Else
            GroupBox2.Visible = False
        End If
    End Sub

End Class
