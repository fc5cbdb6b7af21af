Partial Public Class frmPurchaseOrderincSuggested
    Inherits System.Windows.Forms.Form

    ' Order lines as on frmPurchaseOrder: see modPurchaseOrders.
    Private BranchName As String
    Private SelectedRowNum As Integer
    Private SelectedProductCode As String
    Private SelectedProductDescription As String

    Private Sub frmPurchaseOrderincSuggested_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        LoadOrderBranch(Me, BranchName, HOBranchCode, BranchPurchaseFromHeadOffice)
        GroupBox2.Visible = chkShowProductsSummary.Checked
        IntialiseNewOrder(Me)
        ShowOrderDetails(Me, False)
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
            SuggestOrderQtys()
            grdPurchaseOrderList_RowColChange(Me, Nothing)
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' With a sales period and an order-for period (both in weeks or both in days, as chosen), each line
    ''' orders what the period's average sales need over the order-for period, less the stock and the
    ''' back order, rounded up to whole packs.
    ''' </summary>
    Private Sub SuggestOrderQtys()
        If getDecimalValue(txtSalesPeriod.Text) = 0 Or getDecimalValue(txtOrderFor.Text) = 0 Then Exit Sub
        Dim DaysInUnit As Integer = IIf(rdSalesPeriodWeeks.Checked, 7, 1)
        Dim PeriodDays As Decimal = getDecimalValue(txtSalesPeriod.Text) * DaysInUnit
        Dim OrderDays As Decimal = getDecimalValue(txtOrderFor.Text) * DaysInUnit
        For i As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
            If Len(grdPurchaseOrderList.Item(i, 2)) > 0 Then
                Dim dt As DataTable = ParamTable("Select isNull((Select sum(Qty) from Sales_Dtl where CentralProductCode=@p0 and Sales_OrderID in (Select Sales_OrderID from Sales_Mst where Sales_OrderDate>=@p1)),0),isNull(Physical_Qty,0)+isNull(BackOrder_Qty,0) from Product_Master where Central_Product_Code=@p0", grdPurchaseOrderList.Item(i, 2), Today.AddDays(-PeriodDays))
                If dt.Rows.Count > 0 Then
                    Dim Need As Decimal = getDecimalValue(dt.Rows(0)(0)) / PeriodDays * OrderDays - getDecimalValue(dt.Rows(0)(1))
                    Dim PackQty As Decimal = IIf(getDecimalValue(grdPurchaseOrderList.Item(i, 15)) = 0, 1, getDecimalValue(grdPurchaseOrderList.Item(i, 15)))
                    If Need < 0 Then Need = 0
                    grdPurchaseOrderList.Item(i, 9) = Math.Ceiling(Need / PackQty)
                    grdPurchaseOrderList.Item(i, 13) = grdPurchaseOrderList.Item(i, 9) * PackQty
                End If
                dt.Dispose()
            End If
        Next
        UpdateTotals()
    End Sub

    Private Sub RemoveDuplicateRows()
        RemoveDuplicateOrderLines(grdPurchaseOrderList)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Function ValidateForm() As Boolean
        Return ValidateOrder(Me, True)
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        AddRecord()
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
