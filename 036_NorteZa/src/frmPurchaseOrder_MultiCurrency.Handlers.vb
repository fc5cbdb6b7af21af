Partial Public Class frmPurchaseOrder_MultiCurrency
    Inherits System.Windows.Forms.Form

    ' Order lines as on frmPurchaseOrder (see modPurchaseOrders), and 24 purchase price,
    ' 25 original cost, 26 supplier cost in the order's currency, 27 line total in that currency.

    Private Sub frmPurchaseOrder_MultiCurrency_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        LoadOrderBranch(Me, BranchName, HOBranchCode, BranchPurchaseFromHeadOffice)
        FillCombo(cmbCurrency, "Select distinct CurrencyDisplay from ExchangeRates order by CurrencyDisplay")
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
            Dim Order As DataRow = FillOrder(Me, SelectedID, "SELECT POD_ID, '' AS SrNo, CentralProductCode,(Select Product_Description from Product_Master where Central_Product_Code=CentralProductCode),SUPP_PROD_CODE,'',Notes,(Select Unit_Name from Unit_Of_Measure where Unit_Id=UOP_ID),COST_PER_UOP,QTY_IN_UOP,TOTAL_COST,Vat_Percentage,Total_Cost_IncVAT,QTY_IN_UOS,isNull(QTY_RECEIVED,0),case when QTY_IN_UOP=0 then 0 else QTY_IN_UOS/QTY_IN_UOP end,'','','','','','','',0,0,COST_PER_UOP,isNull(Currency_Cost_Per_UOP,COST_PER_UOP),isNull(Currency_Cost_Per_UOP,COST_PER_UOP)*QTY_IN_UOP From Purchase_Order_Details where PUR_ORDER_CODE=@p0 Order By POD_ID")
            If Order IsNot Nothing Then
                cmbCurrency.Text = Order("CurrencyDisplay") & ""
                lblOrderDateExchangeRate.Text = Order("ExchangeRate") & ""
                lblCurrentExcHANEGrATE.Text = Order("ExchangeRate") & ""
            End If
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

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveOrder(Me, Mode, SelectedID, BranchPurchaseFromHeadOffice, ExchangeRate(), AddressOf Update_BranchPurchaseOrders)
    End Sub

    Private Sub UpdateTotals()
        Dim ExternalTotal As Decimal
        OrderTotals(Me)
        For iCnt As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
            If Len(grdPurchaseOrderList.Item(iCnt, 2)) > 0 Then
                grdPurchaseOrderList.Item(iCnt, 27) = getDecimalValue(grdPurchaseOrderList.Item(iCnt, 26)) * getDecimalValue(grdPurchaseOrderList.Item(iCnt, 9))
                ExternalTotal = ExternalTotal + grdPurchaseOrderList.Item(iCnt, 27)
            End If
        Next iCnt
        lblExternalCurrencyTotal.Text = Format(ExternalTotal, "0.00")
    End Sub

    ''' <summary>The last order's costs, and the supplier's costs of lines without one.</summary>
    Private Sub Update_CostPrices()
        TakeLastOrderCosts(grdPurchaseOrderList, cmbSupplierList.Text, AddressOf SetCurrencyCosts)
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
        OrderLineEdited(grdPurchaseOrderList, AddressOf CurrencyCostEdited)
    End Sub

    ''' <summary>
    ''' The supplier's cost (column 26, in the order's currency) and the cost in the home currency
    ''' (column 8) follow each other at the exchange rate; then the totals.
    ''' </summary>
    Private Sub CurrencyCostEdited()
        Dim Row As Integer = grdPurchaseOrderList.RowSel
        If grdPurchaseOrderList.ColSel = 26 And ExchangeRate() > 0 Then
            grdPurchaseOrderList(Row, 8) = Format(getDecimalValue(grdPurchaseOrderList(Row, 26)) / ExchangeRate(), "0.000")
        End If
        If grdPurchaseOrderList.ColSel = 8 Then
            grdPurchaseOrderList(Row, 26) = Format(getDecimalValue(grdPurchaseOrderList(Row, 8)) * ExchangeRate(), "0.000")
        End If
        UpdateTotals()
    End Sub

    Private Sub grdPurchaseOrderList_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPurchaseOrderList.RowColChange
        ShowOrderLine(Me, BranchPurchaseFromHeadOffice, SelectedRowNum, SelectedProductCode, SelectedProductDescription)
    End Sub

    Private Sub grdIndividualBranches_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdIndividualBranches.AfterEdit
        BranchLineEdited(Me)
    End Sub

    Private Sub cmdSelectProduct_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelectProduct.Click
        SelectOrderProducts(grdPurchaseOrderList, cmbSupplierList.Text, AddressOf Update_CostPrices, Sub() grdPurchaseOrderList_RowColChange(Me, e))
    End Sub

    ''' <summary>
    ''' The rate of the chosen currency: the current rate once Update Currency was pressed, else the rate
    ''' the order was placed at (1 when no currency is chosen).
    ''' </summary>
    Private Function ExchangeRate() As Decimal
        If ClickedCurrency = False And getDecimalValue(lblOrderDateExchangeRate.Text) > 0 Then Return getDecimalValue(lblOrderDateExchangeRate.Text)
        If getDecimalValue(lblCurrentExcHANEGrATE.Text) > 0 Then Return getDecimalValue(lblCurrentExcHANEGrATE.Text)
        Return 1
    End Function

    ''' <summary>
    ''' Lines without a supplier cost take the home cost at the exchange rate.
    ''' </summary>
    Private Sub SetCurrencyCosts()
        For i As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
            If Len(grdPurchaseOrderList.Item(i, 2)) > 0 Then
                If Len(grdPurchaseOrderList.Item(i, 25)) = 0 Then grdPurchaseOrderList.Item(i, 25) = grdPurchaseOrderList.Item(i, 8)
                If getDecimalValue(grdPurchaseOrderList.Item(i, 26)) = 0 Then grdPurchaseOrderList.Item(i, 26) = Format(getDecimalValue(grdPurchaseOrderList.Item(i, 8)) * ExchangeRate(), "0.000")
            End If
        Next
        UpdateTotals()
    End Sub

    Private Sub cmdUpdateMultiCurrency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateMultiCurrency.Click
        If cmbCurrency.Text = "" Then
            MsgBox("Please select the Currency", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Dim Rate As Decimal = getDecimalValue(ParamScalar("Select ExchangeRate from ExchangeRates where CurrencyDisplay=@p0", cmbCurrency.Text))
        If Rate = 0 Then
            MsgBox("Please set the Exchange Rate for the Currency", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        lblCurrentExcHANEGrATE.Text = Rate
        ClickedCurrency = True
        ' The supplier's costs stay as agreed; the home-currency costs follow the current rate.
        For i As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
            If Len(grdPurchaseOrderList.Item(i, 2)) > 0 And getDecimalValue(grdPurchaseOrderList.Item(i, 26)) > 0 Then
                grdPurchaseOrderList.Item(i, 8) = Format(getDecimalValue(grdPurchaseOrderList.Item(i, 26)) / Rate, "0.000")
            End If
        Next
        UpdateTotals()
    End Sub

    Private Sub grdPurchaseOrderList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPurchaseOrderList.Click
        grdPurchaseOrderList_RowColChange(sender, e)
    End Sub

    Private Sub grdPurchaseOrderList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdPurchaseOrderList.KeyUp
        If e.KeyValue <> Keys.Delete Then Exit Sub
        DeleteOrderLine(Me, False, SelectedRowNum, Sub() grdPurchaseOrderList_RowColChange(Me, e), AddressOf UpdateTotals)
    End Sub

End Class
