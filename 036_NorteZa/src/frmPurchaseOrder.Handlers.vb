Partial Public Class frmPurchaseOrder
    Inherits System.Windows.Forms.Form

    ' Order lines: see modPurchaseOrders.

    Private Sub frmPurchaseOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        LoadOrderBranch(Me, BranchName, HOBranchCode, BranchPurchaseFromHeadOffice)
        GroupBox2.Visible = chkShowProductsSummary.Checked
        IntialiseNewOrder(Me)
        If Mode = "Add" Then
            ShowOrderDetails(Me, False)
        End If
        If Mode = "Modify" Then
            FillPurchaseOrderDetails()
            grdPurchaseOrderList_RowColChange(Me, e)
        End If
    End Sub

    Private Sub FillPurchaseOrderDetails()
        Try
            FillOrder(Me, SelectedID, "SELECT POD_ID, '' AS SrNo, CentralProductCode,(Select Product_Description from Product_Master where Central_Product_Code=CentralProductCode),SUPP_PROD_CODE,'',Notes,(Select Unit_Name from Unit_Of_Measure where Unit_Id=UOP_ID),COST_PER_UOP,QTY_IN_UOP,TOTAL_COST,Vat_Percentage,Total_Cost_IncVAT,QTY_IN_UOS,isNull(QTY_RECEIVED,0),case when QTY_IN_UOP=0 then 0 else QTY_IN_UOS/QTY_IN_UOP end From Purchase_Order_Details where PUR_ORDER_CODE=@p0 Order By POD_ID")
            cmdGetReorderProducts.Enabled = False
            cmdGetAllProducts.Enabled = False
            HO_PUR_CODE = SelectedID
            UpdateTotals()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmbSupplierList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSupplierList.SelectedIndexChanged
        ' The product summary shows the last purchase from the selected supplier.
        SelectedRowNum = 0
        grdPurchaseOrderList_RowColChange(Me, e)
    End Sub

    Private Sub GetReorderProducts_Branch(Optional ByVal AllProducts As Boolean = False)
        Try
            FillOrderItems(grdPurchaseOrderList, cmbSupplierList.Text, AllProducts)
            Update_CostPrices()
            grdPurchaseOrderList_RowColChange(Me, Nothing)
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub RemoveDuplicateRows()
        RemoveDuplicateOrderLines(grdPurchaseOrderList)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveOrder(Me, Mode, SelectedID, BranchPurchaseFromHeadOffice)
    End Sub

    Private Sub UpdateTotals()
        OrderTotals(Me)
    End Sub

    Private Sub Update_CostPrices()
        TakeLastOrderCosts(grdPurchaseOrderList, cmbSupplierList.Text, AddressOf UpdateTotals)
    End Sub

    Private Function GetEquivalentQty(ByVal ProductCode As String) As Decimal
        Return LastOrderEquivalentQty(cmbSupplierList.Text, ProductCode)
    End Function

    Private Sub LoadBarcodeInfo1()
        LoadOrderBarcode(Me, ImportfromPDA)
    End Sub

    Private Sub txtSupplierRef_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSupplierRef.KeyPress
        If Asc(e.KeyChar) <> 13 Then Exit Sub
        LoadBarcodeInfo1()
    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        onlyNumbers(txtQty, e, False, True)
        If Asc(e.KeyChar) <> 13 Then Exit Sub
        LoadQtyInfo1()
        RemoveDuplicateRows()
        UpdateTotals()
    End Sub

    Private Sub frmPurchaseOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.F1 Then txtSupplierRef.Focus()
        If e.KeyData = Keys.F2 Then txtQty.Focus()
    End Sub

    Private Sub grdPurchaseOrderList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdPurchaseOrderList.KeyUp
        If e.KeyValue = Keys.Delete Then cmdDeletefromqueue_Click(sender, e)
    End Sub

    Private Sub cmdDeletefromqueue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeletefromqueue.Click
        DeleteOrderLine(Me, True, SelectedRowNum, Sub() grdPurchaseOrderList_RowColChange(Me, e), AddressOf UpdateTotals)
    End Sub

    Private Sub cmdGetReorderProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetReorderProducts.Click
        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the supplier", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        GetReorderProducts_Branch()
    End Sub

    Private Sub cmdSelectProduct_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelectProduct.Click
        SelectOrderProducts(grdPurchaseOrderList, cmbSupplierList.Text, AddressOf Update_CostPrices, Sub() grdPurchaseOrderList_RowColChange(Me, e))
    End Sub

    Private Sub cmdSelectSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectSupplier.Click
        SelectOrderSupplier(cmbSupplierList)
    End Sub

    Private Sub cmdAddProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddProduct.Click
        AddOrderProduct()
    End Sub

    Private Sub cmdUpdatePrices_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdatePrices.Click
        UpdateOrderLinePrice(grdPurchaseOrderList, cmbSupplierList.Text, AddressOf UpdateTotals)
    End Sub

    Private Sub cmdViewCurrentStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewCurrentStock.Click, cmdViewBackOrders.Click
        ViewOrderProductStock(sender Is cmdViewCurrentStock, SelectedProductCode, SelectedProductDescription)
    End Sub

    Private Sub grdPurchaseOrderList_StartEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdPurchaseOrderList.StartEdit
        OrderLineStartEdit(lblOrderStatus.Text, e)
    End Sub

    Private Sub grdPurchaseOrderList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdPurchaseOrderList.AfterEdit
        OrderLineEdited(grdPurchaseOrderList, AddressOf UpdateTotals)
    End Sub

    Private Sub grdPurchaseOrderList_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPurchaseOrderList.RowColChange
        ShowOrderLine(Me, BranchPurchaseFromHeadOffice, SelectedRowNum, SelectedProductCode, SelectedProductDescription)
    End Sub

    Private Sub grdIndividualBranches_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdIndividualBranches.AfterEdit
        BranchLineEdited(Me)
    End Sub
End Class
