' Lets the user build a goods-return line list from a scanned or typed supplier reference and a
' quantity, and opens related product, stock, back-order and supplier forms. Pressing Enter in the
' reference box runs LoadBarcodeInfo, which finds the product, shows its description and fills the
' case-quantity label. Pressing Enter in the quantity box then runs LoadQtyInfo, which appends
' grid rows from View_GrvProductDtl and refreshes totals. Every lookup reads the supplier code as
' the text before the first "-" in cmbSupplierList. GetEquivalentQty derives a pack size from the
' supplier's most recent purchase-order line for the product.
Imports System.Data.SqlClient
Imports System.ComponentModel
Partial Public Class frmGoodsReturn
    Inherits System.Windows.Forms.Form


    Private Sub cmdAddProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddProduct.Click
        ' The access-rights flag is checked before any form opens, so a user without product
        ' rights only sees the message.
        If gProducts_Services_Products = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Exit Sub
        End If
        ' The two checks are separate Ifs; lAppType selects which product form variant opens, and
        ' any other value opens nothing. Both variants receive the product code from column 2 of
        ' the grid's current row.
        If lAppType = "DisplayOnRetail" Then
            Dim nfrm As New frmProducts
            nfrm.Mode = "Add"
            nfrm.SelectedProductCode = grdPurchaseOrderList(grdPurchaseOrderList.Row, 2)
            nfrm.ShowDialog()
        End If
        If lAppType = "DisplayOnSizes" Then
            Dim nfrm As New frmProducts_sizes
            nfrm.Mode = "Add"
            nfrm.SelectedProductCode = grdPurchaseOrderList(grdPurchaseOrderList.Row, 2)
            nfrm.ShowDialog()
        End If
    End Sub
    Private Sub cmdViewCurrentStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Nothing opens until a product has been selected.
        If SelectedProductCode = "" Then Exit Sub
        Dim vCtl As Button
        vCtl = sender

        ' The handler tells the stock and back-order buttons apart by the sender's Name, so a
        ' button with any other name does nothing.
        If vCtl.Name = "cmdViewCurrentStock" Then
            If gInventory_StockAdjustment = False Then
                MsgBox(gAccessRights_Command, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                Exit Sub
            End If
            Dim nfrm As New frmStockAdjsutmentLocations
            nfrm.CallingForm = "Purchase"
            nfrm.SelectedCode = SelectedProductCode
            nfrm.Description = SelectedProductDescription
            nfrm.ShowDialog()
        End If

        If vCtl.Name = "cmdViewBackOrders" Then
            Dim nfrm As New frmBackOrderStock
            nfrm.GBackOrderProduct = SelectedProductCode
            nfrm.GBackOrderProductDescription = SelectedProductDescription
            nfrm.ShowDialog()
        End If
    End Sub


    Private Sub cmdSelectSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim vCtl As Button
        vCtl = sender
        ' The supplier search runs only when the sender's Tag is "Suppliers".
        If vCtl.Tag = "Suppliers" Then
            Dim cSQL, pSQL As String

            cSQL = "Select Supplier_Name as Name,Supplier_Code as Code,AddressLine1 as Address,Town,County,PostCode,ContactPerson from Supplier_Details where IS_Deleted='N'"
            pSQL = "Select Supplier_Code as Code ,'' as [Sr.No],Supplier_Code as Code,Supplier_Name as Name,AddressLine1 as Address,Town,County,PostCode,ContactPerson as Contact from Supplier_Details where IS_Deleted='N'"
            Dim nfrm As New frmSearchList
            nfrm.ComboQuery = cSQL
            nfrm.TableLink1 = "Suppliers"
            nfrm.SearchQuery = pSQL
            nfrm.DisplayColumn = 3
            nfrm.NewButtonDisplay = True
            nfrm.NewButtonForm = "Suppliers"
            nfrm.WhereExists = True
            nfrm.ShowDialog()
            ' Combo items are read as "code-name". The text before the first "-" is trimmed and
            ' compared with the chosen ID. The loop does not stop at a match, so if several items
            ' match, the last one stays selected.
            If Len(nfrm.SelectedID) > 0 Then
                For j = 0 To cmbSupplierList.Items.Count - 1
                    Dim vDes As Object
                    vDes = Split(cmbSupplierList.Items.Item(j), "-")
                    If nfrm.SelectedID = Trim(vDes(0)) Then
                        cmbSupplierList.SelectedIndex = j
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like LoadBarcodeInfo, with these differences: it defaults the case quantity to 1 when
    ''' the chosen supplier has no unit-of-sale value, and it does not fall back to another
    ''' supplier's value.
    ''' </summary>
    Private Sub LoadBarcodeInfo1()

        Dim vDes As Object
        Dim rsChk As New ADODB.Recordset
        Dim vSQL As String
        Dim rowIndx As Integer


        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the Supplier", MsgBoxStyle.Information, AppTitle)
            cmbSupplierList.Focus()
            Exit Sub
        End If
        ' A blank reference returns silently, but a missing supplier prompts the user first.
        If Len(Trim(txtSupplierRef.Text)) = 0 Then Exit Sub
        vDes = Split(cmbSupplierList.Text, "-")

        Dim dt As DataTable


        ' The reference may be either the supplier's product code or the central code. The inner
        ' query takes the first barcode row of any supplier that matches it. The unit-of-sale
        ' column comes only from the chosen supplier's barcode row.
        dt = LoadDataTable_1("Select Top 1 Central_Product_code,Product_Description,(Select Top 1 Unit_Of_Sale_Equivalent from product_supplier_barcodes where is_deleted='N' and  Supplier_Code='" & FixQuotes(vDes(0)) & "'  and product_supplier_barcodes.centralProductCode=Product_Master.central_Product_Code)  as UnitofSaleequivalent from Product_Master where Central_Product_Code=(Select Top 1 CentralProductCode from  Product_Supplier_BarCodes where Is_Deleted='N'  and (SUPPLIER_PRODUCT_CODE='" & FixQuotes(txtSupplierRef.Text) & "' OR  CentralProductCode ='" & FixQuotes(txtSupplierRef.Text) & "'))")

        If dt.Rows.Count > 0 Then
            lblCaseQty.Text = ""
            lblProductDescription.Text = dt.Rows(0)("Product_Description")
            If Not dt.Rows(0)("UnitofSaleequivalent") Is System.DBNull.Value Then
                lblCaseQty.Text = dt.Rows(0)("UnitofSaleequivalent")
                Dim df As Decimal
                df = GetEquivalentQty(dt.Rows(0)("Central_Product_code"))
                If df > 0 Then
                    lblCaseQty.Text = df
                End If
            Else
                lblCaseQty.Text = 1
                Dim df As Decimal
                df = GetEquivalentQty(dt.Rows(0)("Central_Product_code"))
                If df > 0 Then
                    lblCaseQty.Text = df
                End If
            End If
            txtQty.Focus()
        Else
            lblProductDescription.Text = ""
            MsgBox("Product Code doesn't exists against the selected supplier", MsgBoxStyle.Information, AppTitle)
            txtSupplierRef.Focus()
        End If
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Resolves the reference to one product and sets lblCaseQty in this order of priority: a
    ''' positive pack size from the latest purchase order, then the chosen supplier's unit of sale,
    ''' then any supplier's positive unit of sale, then 1. Example: the supplier's unit of sale is 6
    ''' and the last order was 2 cases giving 24 units, so the label shows 12.
    ''' </summary>
    Private Sub LoadBarcodeInfo()

        Dim vDes As Object
        Dim vSQL As String
        Dim rowIndx As Integer


        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the Supplier", MsgBoxStyle.Information, AppTitle)
            cmbSupplierList.Focus()
            Exit Sub
        End If
        If Len(Trim(txtSupplierRef.Text)) = 0 Then Exit Sub
        vDes = Split(cmbSupplierList.Text, "-")

        Dim dt As DataTable

        ' With this setting at "Yes", the product must have a barcode row for the chosen supplier
        ' that is not deleted and is marked available. Otherwise no row comes back and the
        ' not-found message is shown.
        If POITEMS_SUPPLIERONLY = "Yes" Then
            Dim ndt As DataTable
            ' This first lookup maps the reference to a central code through any barcode row, with
            ' no Is_Deleted filter. Only the first row returned is used.
            ndt = LoadDataTable("Select CentralProductCode from Product_Supplier_Barcodes where SUPPLIER_PRODUCT_CODE='" & FixQuotes(txtSupplierRef.Text) & "' or  CentralProductCode ='" & FixQuotes(txtSupplierRef.Text) & "'")
            Dim ProductCode As String
            If ndt.Rows.Count > 0 Then
                ProductCode = ndt.Rows(0)("CentralProductCode")
            Else
                ' If no barcode row matches, this fixed code is passed into the second query in
                ' place of a looked-up product.
                ProductCode = "-1ax311"
            End If
            ndt.Dispose()
            ' anysupplieruos takes the first positive unit of sale from any supplier. It is used
            ' only when the other sources give zero.
            dt = LoadDataTable("Select Top 1 Central_Product_code,Product_Description,(Select Top 1 Unit_Of_Sale_Equivalent from product_supplier_barcodes where is_deleted='N' and  Supplier_Code='" & FixQuotes(vDes(0)) & "'  and product_supplier_barcodes.centralProductCode=Product_Master.central_Product_Code)   as UnitofSaleequivalent,(Select Top 1 Unit_Of_Sale_Equivalent from product_supplier_barcodes where is_deleted='N' and  product_supplier_barcodes.centralProductCode=Product_Master.central_Product_Code and isnull(Unit_Of_Sale_Equivalent,0)>0 ) as anysupplieruos from Product_Master where Central_Product_Code=(Select Top 1 CentralProductCode from  Product_Supplier_BarCodes where Is_Deleted='N' and isnull(Availabilty_Indicator,'')='Y' and SUPPLIER_CODE='" & FixQuotes(vDes(0)) & "' and CentralProductCode ='" & FixQuotes(ProductCode) & "')")
        Else
            dt = LoadDataTable("Select Top 1 Central_Product_code,Product_Description,(Select Top 1 Unit_Of_Sale_Equivalent from product_supplier_barcodes where is_deleted='N' and  Supplier_Code='" & FixQuotes(vDes(0)) & "'  and product_supplier_barcodes.centralProductCode=Product_Master.central_Product_Code)   as UnitofSaleequivalent,(Select Top 1 Unit_Of_Sale_Equivalent from product_supplier_barcodes where is_deleted='N' and  product_supplier_barcodes.centralProductCode=Product_Master.central_Product_Code and isnull(Unit_Of_Sale_Equivalent,0)>0 ) as anysupplieruos from Product_Master where Central_Product_Code=(Select Top 1 CentralProductCode from  Product_Supplier_BarCodes where Is_Deleted='N'  and (SUPPLIER_PRODUCT_CODE='" & FixQuotes(txtSupplierRef.Text) & "' OR  CentralProductCode ='" & FixQuotes(txtSupplierRef.Text) & "'))")
        End If


        If dt.Rows.Count > 0 Then
            lblCaseQty.Text = ""
            lblProductDescription.Text = getStringValue(dt.Rows(0)("Product_Description"), True)
            If Not dt.Rows(0)("UnitofSaleequivalent") Is System.DBNull.Value Then
                lblCaseQty.Text = dt.Rows(0)("UnitofSaleequivalent")
                Dim df As Decimal
                df = GetEquivalentQty(dt.Rows(0)("Central_Product_code"))
                If df > 0 Then
                    lblCaseQty.Text = df
                End If
            Else
                ' When the chosen supplier has no unit of sale, the label stays empty unless a
                ' purchase-order pack size is found.
                Dim df As Decimal
                df = GetEquivalentQty(dt.Rows(0)("Central_Product_code"))
                If df > 0 Then
                    lblCaseQty.Text = df
                End If
            End If
            ' An empty or zero label falls back to another supplier's unit of sale, or to 1 if
            ' none exists, so the case quantity is never left at zero.
            If getDecimalValue(lblCaseQty.Text) = 0 Then
                lblCaseQty.Text = IIf(getDecimalValue(dt.Rows(0)("anysupplieruos")) = 0, 1, getDecimalValue(dt.Rows(0)("anysupplieruos")))
            End If

            dt.Dispose()
            txtQty.Focus()

        Else
            lblProductDescription.Text = ""
            MsgBox("Product Code doesn't exists against the selected supplier", MsgBoxStyle.Information, AppTitle)
            txtSupplierRef.Focus()
        End If
    End Sub

    Private Sub txtSupplierRef_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSupplierRef.KeyPress
        ' Only Enter (character code 13) starts the lookup; every other key is ignored here.
        If Asc(e.KeyChar) <> 13 Then Exit Sub
        LoadBarcodeInfo()
    End Sub

    ''' <summary>
    ''' Returns units per purchase unit from the newest purchase-order line for this product and the
    ''' selected supplier whose purchase-unit quantity is above zero. Example: QTY_IN_UOS 24 and
    ''' QTY_IN_UOP 2 give 12. If no such line exists, vPOD_ID stays 0 and the function returns 0.
    ''' </summary>
    Private Function GetEquivalentQty(ByVal ProductCode As String) As Decimal
        Dim vDes As Object
        vDes = Split(cmbSupplierList.Text, "-")
        Dim rsCheck As New ADODB.Recordset
        Dim vSQL As String
        Dim vPOD_ID As Long
        vSQL = "Select max(POD_ID) from Purchase_Order_Details,Purchase_orders where Purchase_orders.Pur_Order_Code=Purchase_Order_Details.Pur_Order_Code and CentralProductCode='" & FixQuotes(ProductCode) & "' and SUPPLIER_CODE='" & FixQuotes(vDes(0)) & "' and Is_Deleted='N' and isNull(QTY_IN_UOP,0)>0"
        rsCheck = FetchRs(vSQL)
        ' MAX over no rows returns one row holding NULL, so the DBNull test maps "no order" to 0.
        If Not rsCheck.EOF Then vPOD_ID = IIf(IsDBNull(rsCheck.Fields(0).Value), 0, rsCheck.Fields(0).Value)
        rsCheck.Close()
        If vPOD_ID > 0 Then
            vSQL = "Select (Select Unit_Name from Unit_Of_Measure where Unit_ID=UOP_ID) as UOPName,COST_PER_UOP,QTY_IN_UOS,QTY_IN_UOP,Vat_Percentage from Purchase_Order_details where POD_ID=" & vPOD_ID
            rsCheck = FetchRs(vSQL)
            ' The divisor is safe here because the query that chose this POD_ID required
            ' QTY_IN_UOP to be greater than 0.
            GetEquivalentQty = rsCheck.Fields("QTY_IN_UOS").Value / rsCheck.Fields("QTY_IN_UOP").Value
            rsCheck.Close()
        End If
        Return GetEquivalentQty
    End Function

    ''' <summary>
    ''' Adds the product named in the reference box, with the typed quantity, to the grid. It
    ''' refuses products already in the grid and any addition in Modify mode, then clears the entry
    ''' fields. RemoveDuplicateRows and UpdateTotals run at the end even when no product was found.
    ''' </summary>
    Private Sub LoadQtyInfo()

        Dim vDes As Object
        Dim rsChk As New ADODB.Recordset
        Dim vCentralProductCode As String
        Dim rowIndx As Integer

        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the Supplier", MsgBoxStyle.Information, AppTitle)
            cmbSupplierList.Focus()
            Exit Sub
        End If
        If Len(Trim(txtSupplierRef.Text)) = 0 Then Exit Sub
        If Len(Trim(txtQty.Text)) = 0 Then Exit Sub
        vDes = Split(cmbSupplierList.Text, "-")

        ' Resolves the central code through any supplier's barcode row. An unknown reference
        ' leaves vCentralProductCode empty, and the add step is skipped.
        rsChk = FetchRs("Select Top 1 Central_Product_code from Product_Master where Central_Product_Code=(Select Top 1 CentralProductCode from  Product_Supplier_BarCodes where Is_Deleted='N' and ( supplier_product_code= '" & FixQuotes(txtSupplierRef.Text) & "' or CentralProductCode ='" & FixQuotes(txtSupplierRef.Text) & "'))")
        If Not rsChk.EOF Then vCentralProductCode = rsChk.Fields(0).Value
        rsChk.Close()

        If vCentralProductCode <> "" Then
            Dim vUnitSizeValue As Integer
            Dim vQty As Decimal

            ' Convert.ToInt32 rounds the pack size to the nearest whole number, with ties going to
            ' the even number, so 2.5 becomes 2.
            vUnitSizeValue = Convert.ToInt32(GetEquivalentQty(vCentralProductCode))

            If vUnitSizeValue = 0 Then
                vQty = getDecimalValue(lblCaseQty.Text)
            Else
                vQty = vUnitSizeValue
            End If

            Dim vSQLVal As String
            ' The typed quantity is placed into the select list as a literal after CDec.
            ' Non-numeric text raises an error here, before the Modify check runs.
            vSQLVal = "SELECT     '', '' AS SrNo, Central_Product_Code,Product_Description,Supplier_Product_Code,Notes,Physical_Qty,CostPrice," & CDec(txtQty.Text.Trim) & ",LinePrice,Vat_Percentage,LineVAT,LineIncVAT,Supplier_Code From View_GrvProductDtl  where Supplier_Code='" & FixQuotes(vDes(0)) & "' and central_Product_Code in ('" & FixQuotes(vCentralProductCode) & "')"

            ' In Modify mode the form shows a message and exits before any grid change.
            If Mode = "Modify" Then
                MsgBox("Cannot Add products for Modify Status", 64 + 0, AppTitle)
                Exit Sub
            End If

            Dim vCheckTotalRows As Integer

            vCheckTotalRows = grdPurchaseOrderList.Rows.Count - 1

            ' Row 0 is skipped. Column 2 holds the central product code, matching the third column
            ' of the query. The comparison ignores case. On a match the fields are cleared and the
            ' existing row is selected instead of adding a new one.
            For rowIndx = 1 To grdPurchaseOrderList.Rows.Count - 1
                If Len(grdPurchaseOrderList(rowIndx, 2)) > 0 Then
                    If StrComp(grdPurchaseOrderList(rowIndx, 2), vCentralProductCode, vbTextCompare) = 0 Then
                        MsgBox("Product already exists in current purchase order", MsgBoxStyle.Information, AppTitle)
                        txtQty.Text = ""
                        txtSupplierRef.Text = ""
                        lblCaseQty.Text = ""
                        lblProductDescription.Text = ""
                        txtSupplierRef.Focus()
                        grdPurchaseOrderList.Row = rowIndx
                        grdPurchaseOrderList_RowColChange(Me, Nothing)

                        Exit Sub
                    End If
                End If
            Next
            ' Rows are appended from the current last row index. The count is taken again before
            ' the second call so that it starts after the rows the first call added.
            FillGridAddFromRow(vSQLVal, vCheckTotalRows, grdPurchaseOrderList, False, False)

            vSQLVal = "SELECT     '', '' AS SrNo, Central_Product_Code,Product_Description,Supplier_Product_Code,Notes,Physical_Qty,CostPrice," & CDec(txtQty.Text.Trim) & ",LinePrice,Vat_Percentage,LineVAT,LineIncVAT,Supplier_Code From View_GrvProductDtl where Supplier_Code='" & FixQuotes(vDes(0)) & "' and central_Product_Code in ('" & FixQuotes(vCentralProductCode) & "')"
            vCheckTotalRows = grdPurchaseOrderList.Rows.Count - 1
            FillGridAddFromRow(vSQLVal, vCheckTotalRows, grdPurchaseOrderList, False, False)
            txtSupplierRef.Text = ""
            txtQty.Text = ""
            lblCaseQty.Text = ""
            lblProductDescription.Text = ""
            txtSupplierRef.Focus()

            ' Raising the row-change handler directly refreshes whatever the form ties to the
            ' selected row.
            grdPurchaseOrderList_RowColChange(Me, Nothing)
        End If

        RemoveDuplicateRows()
        UpdateTotals()
    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        ' onlyNumbers filters the key first, and Enter then triggers the add.
        onlyNumbers(txtQty, e, False, True)
        If Asc(e.KeyChar) <> 13 Then Exit Sub
        LoadQtyInfo()
    End Sub

    Private Sub frmPurchaseOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F1 jumps to the reference box and F2 to the quantity box. The form's KeyDown sees these
        ' keys while a child control has focus only when KeyPreview is on.
        If e.KeyData = Keys.F1 Then
            txtSupplierRef.Focus()
        End If
        If e.KeyData = Keys.F2 Then
            txtQty.Focus()
        End If
    End Sub

    Private Sub cmdDeletequeuefromPDA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeletequeuefromPDA.Click
        Try
            ' ExcuteQry_SqlConn_Scalar catches its own errors and returns False.
            If Not ExcuteQry_SqlConn_Scalar("Update  POQueue set DeletedBy='" & FixQuotes(gUserID) & "',DeleteddateTime=getdate(),Deleted=1 where isNull(Deleted,0)=0") Then
                MsgBox("The queue could not be cleared", MsgBoxStyle.Critical, AppTitle)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppTitle)
        End Try
    End Sub

    Private Sub txtSupplierRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
End Class
