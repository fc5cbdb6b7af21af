''' <summary>
''' What the purchase order screens (frmPurchaseOrder, frmPurchaseOrder_MultiCurrency and
''' frmPurchaseOrderincSuggested) do alike. Their controls carry the same names, so a routine takes the
''' screen and finds its controls by name, or takes the order lines grid.
''' Order lines: 0 POD_ID, 1 SrNo, 2 product code, 3 description, 4 supplier code, 5 lead time, 6 notes,
''' 7 unit of purchase, 8 cost per UOP, 9 qty in UOP, 10 line value, 11 VAT %, 12 line inc VAT,
''' 13 qty in UOS, 14 qty received, 15 UOS per UOP, 16 previous-order flag, 17 UOS per UOP of that order,
''' 19 reorder level, 20 max level, 21 available stock, 22 branch split, 23 branch UOS total.
''' </summary>
Module modPurchaseOrders

    ''' <summary>The supplier's products as order lines (@p0 the supplier code).</summary>
    Public Const OrderItemsSql As String = "SELECT     '', '' AS SrNo, Central_Product_Code AS Expr1, Product_Description, Supplier_Product_Code, LeadTime,'' as Notes,case when Unit_Of_Purchase='' then '' else (Select Unit_Name from Unit_Of_Measure where Unit_Id=Unit_Of_Purchase) end, Purchase_Price, QtyinUOP,(QtyinUOP * Purchase_Price) AS LinePrice, Vat_percentage as VATPerc, (QtyinUOP * Purchase_Price) + ((Vat_percentage) * ((QtyinUOP * Purchase_Price)/100)) as LineTotalIncVAT,case when Unit_Of_Sale_Equivalent=0 then QtyInUOS else QtyinUOP*Unit_Of_Sale_Equivalent end, Qtyreceived,Unit_Of_Sale_Equivalent,'','','',Reorder_Level,Stock_Max_Level,AvailableStock FROM View_OrderItems where Supplier_Code=@p0"

    ''' <summary>The screen's control of that name.</summary>
    Private Function OrderControl(ByVal frm As Form, ByVal Name As String) As Object
        Return frm.Controls.Find(Name, True)(0)
    End Function

    Private Function OrderLines(ByVal frm As Form) As C1.Win.C1FlexGrid.C1FlexGrid
        Return OrderControl(frm, "grdPurchaseOrderList")
    End Function

    ''' <summary>
    ''' The VAT and branch lists of the grids, and this branch's settings: with purchases made through the
    ''' head office, the branch lines of each order line show.
    ''' </summary>
    Public Sub LoadOrderBranch(ByVal frm As Form, ByRef BranchName As String, ByRef HOBranchCode As String, ByRef BranchPurchaseFromHeadOffice As Boolean)
        Dim grdIndividualBranches As C1.Win.C1FlexGrid.C1FlexGrid = OrderControl(frm, "grdIndividualBranches")
        OrderLines(frm).Cols(11).ComboList = FetchColumnValue("Select distinct(Vat_Percentage) FROM VAT_MASTER where Is_Deleted='N'", True)
        grdIndividualBranches.Cols(2).ComboList = FetchColumnValue("Select distinct(BRANCHCODE) FROM Br_Purchase_Orders", True)
        grdIndividualBranches.Cols(2).AllowEditing = True
        Dim RsBr As New ADODB.Recordset
        RsBr = FetchRs("Select BR_Name,BranchPurchaseFromHeadOffice,Br_Code from Branch_Information")
        If RsBr.EOF = False Then
            BranchName = RsBr.Fields(0).Value & ""
            HOBranchCode = RsBr.Fields("Br_Code").Value & ""
            BranchPurchaseFromHeadOffice = getBooleanValue(RsBr.Fields("BranchPurchaseFromHeadOffice").Value)
        End If
        RsBr.Close()
        For Each Name As String In New String() {"grdIndividualBranches", "lblBranchLinesText", "lblActualUOSTotal", "lblNewUOSTotal", "lblTotalUOSBranchSummary"}
            OrderControl(frm, Name).Visible = BranchPurchaseFromHeadOffice
        Next
    End Sub

    Public Sub IntialiseNewOrder(ByVal frm As Form)
        FillCombo(OrderControl(frm, "cmbSupplierList"), "Select distinct(Supplier_Code) + '-' + Supplier_Name as Supplier FROM Supplier_Details where Is_Deleted='N' ORDER BY Supplier")
        OrderControl(frm, "dtpDeliveryDate").Value = DateAdd(DateInterval.Day, 7, Today.Date)
        OrderLines(frm).Rows.Count = 2
        Fill_GridIndex(OrderLines(frm))
    End Sub

    ''' <summary>Shows or hides the placed order's reference, status and date.</summary>
    Public Sub ShowOrderDetails(ByVal frm As Form, ByVal Show As Boolean)
        For Each Name As String In New String() {"lblOrderRefCaption", "lblOrderStatusCaption", "lblOrderDateCaption", "lblOrderDate", "lblOrderRef", "lblOrderStatus"}
            OrderControl(frm, Name).Visible = Show
        Next
    End Sub

    ''' <summary>
    ''' Shows the placed order SelectedID with its lines (LinesSql, @p0 the order code); the supplier can no
    ''' longer be changed. The order's row, or Nothing.
    ''' </summary>
    Public Function FillOrder(ByVal frm As Form, ByVal SelectedID As String, ByVal LinesSql As String) As DataRow
        Dim Order As DataRow = Nothing
        ShowOrderDetails(frm, True)
        Dim Rs As DataTable = ParamTable("Select *,(Select Supplier_Name from Supplier_Details where Supplier_Code=Purchase_Orders.SUPPLIER_CODE) as SupplierName from Purchase_Orders where PUR_ORDER_CODE=@p0", SelectedID)
        Dim grd As C1.Win.C1FlexGrid.C1FlexGrid = OrderLines(frm)
        If Rs.Rows.Count > 0 Then
            Order = Rs.Rows(0)
            OrderControl(frm, "cmbSupplierList").Text = Order("SUPPLIER_CODE") & "-" & Order("SupplierName")
            OrderControl(frm, "txtNotes").Text = Order("Notes") & ""
            OrderControl(frm, "lblOrderDate").Text = Order("ORDER_DATE") & ""
            OrderControl(frm, "lblOrderStatus").Text = Order("STATUS") & ""
            OrderControl(frm, "lblOrderRef").Text = Order("PUR_ORDER_CODE") & ""
            If IsDate(Order("Delivery_Date")) Then OrderControl(frm, "dtpDeliveryDate").Value = CDate(Order("Delivery_Date"))
            grd.Rows.Count = 1
            grd.Rows.Count = 2
            ParamFillGrid(LinesSql, grd, SelectedID)
            grd.Rows.Add()
            Fill_GridIndex(grd)
        End If
        Rs.Dispose()
        OrderControl(frm, "cmbSupplierList").Enabled = False
        OrderControl(frm, "cmdSelectSupplier").Enabled = False
        Return Order
    End Function

    ''' <summary>
    ''' The supplier's products as the order lines: all of them, or those whose stock and back order are at or
    ''' below their reorder level. Then as a product search does.
    ''' </summary>
    Public Sub FillOrderItems(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid, ByVal SupplierText As String, ByVal AllProducts As Boolean)
        Dim Str As String = OrderItemsSql
        grd.Rows.Count = 1
        grd.Rows.Count = 2
        If AllProducts = False Then
            Str = Str & " and Physical_Qty+BackOrder_Qty<=Reorder_Level and Reorder_Level>0"
        End If
        ParamFillGrid(Str & " order by Category_ID1", grd, SupplierCodeOf(SupplierText))
        If Len(grd.Item(grd.Rows.Count - 1, 2)) > 0 Then
            grd.Rows.Add()
            Fill_GridIndex(grd)
        End If
        RemoveDuplicateOrderLines(grd)
    End Sub

    ''' <summary>
    ''' Later rows holding a product code already listed above are removed, and the lines renumbered.
    ''' </summary>
    Public Sub RemoveDuplicateOrderLines(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim i As Integer = 2
        Do While i <= grd.Rows.Count - 1
            Dim Found As Boolean = False
            If Len(grd.Item(i, 2)) > 0 Then
                For j As Integer = 1 To i - 1
                    If StrComp(grd.Item(j, 2) & "", grd.Item(i, 2) & "", CompareMethod.Text) = 0 Then
                        Found = True
                        Exit For
                    End If
                Next
            End If
            If Found Then
                grd.RemoveItem(i)
            Else
                i = i + 1
            End If
        Loop
        Fill_GridIndex(grd)
    End Sub

    Public Function ValidateOrder(ByVal frm As Form, ByVal CheckDeliveryDate As Boolean) As Boolean
        Dim grdPurchaseOrderList As C1.Win.C1FlexGrid.C1FlexGrid = OrderLines(frm)
        If CheckDeliveryDate Then
            If OrderControl(frm, "dtpDeliveryDate").Value < Today.Date Then
                MsgBox("You are having a back date as delivery date", MsgBoxStyle.Information, AppTitle)
                Return False
            End If
        End If
        If OrderControl(frm, "cmbSupplierList").Text = "" Then
            MsgBox("Please select the Supplier for raising the Purchase Order", MsgBoxStyle.Information, AppTitle)
            Return False
        End If
        If grdPurchaseOrderList.Rows.Count = 1 OrElse Len(grdPurchaseOrderList.Item(1, 2)) = 0 Then
            MsgBox("Please add products to raise Purchase Order", MsgBoxStyle.Information, AppTitle)
            Return False
        End If
        For i As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
            If Len(grdPurchaseOrderList.Item(i, 2)) > 0 Then
                If Len(grdPurchaseOrderList.Item(i, 9)) = 0 OrElse (ALLOW0QTYSINPO <> "Yes" And getDecimalValue(grdPurchaseOrderList.Item(i, 9)) = 0) Then
                    MsgBox("Please enter the Qty in UOP", MsgBoxStyle.Information, AppTitle)
                    grdPurchaseOrderList.Row = i
                    Return False
                End If
                If Len(grdPurchaseOrderList.Item(i, 8)) = 0 Then
                    MsgBox("Please enter the Cost Price for the product", MsgBoxStyle.Information, AppTitle)
                    grdPurchaseOrderList.Row = i
                    Return False
                End If
                If Len(grdPurchaseOrderList.Item(i, 11)) = 0 Then
                    MsgBox("Please enter the VAT Percentage for the product", MsgBoxStyle.Information, AppTitle)
                    grdPurchaseOrderList.Row = i
                    Return False
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Saves the order: in Modify the placed order SelectedID, else a new one; then the screen closes.
    ''' With a Rate (the multi-currency screen) the order keeps its currency and rate and each line its cost
    ''' in that currency (column 26). BranchOrders(order code, supplier code) follows a new order placed
    ''' through the head office.
    ''' </summary>
    Public Sub SaveOrder(ByVal frm As Form, ByVal Mode As String, ByVal SelectedID As String, ByVal BranchPurchaseFromHeadOffice As Boolean, Optional ByVal Rate As Object = Nothing, Optional ByVal BranchOrders As Action(Of String, String) = Nothing)
        Try
            If Mode = "Modify" AndAlso OrderControl(frm, "lblOrderStatus").Text = "Full Order Received" Then
                MsgBox("Cannot Modify products for Full Order Received Status", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            If ValidateOrder(frm, Mode = "Add") = False Then Exit Sub
            frm.Enabled = False
            Dim PurchaseCode As String = SelectedID
            If Mode = "Modify" Then
                UpdateOrder(frm, SelectedID, BranchPurchaseFromHeadOffice, Rate IsNot Nothing)
            Else
                PurchaseCode = AddOrder(frm, BranchPurchaseFromHeadOffice, Rate)
                If PurchaseCode = "" Then
                    frm.Enabled = True
                    Exit Sub
                End If
            End If
            SaveOrderLines(OrderLines(frm), PurchaseCode, BranchPurchaseFromHeadOffice, Rate IsNot Nothing)
            If Mode <> "Modify" And BranchPurchaseFromHeadOffice = True And BranchOrders IsNot Nothing Then
                BranchOrders(PurchaseCode, SupplierCodeOf(OrderControl(frm, "cmbSupplierList").Text))
            End If
            frm.Enabled = True
            MsgBox(IIf(Mode = "Modify", RecordUpdated, "Purchase Order Successfully Processed"), MsgBoxStyle.Information, AppTitle)
            frm.Close()
        Catch
            frm.Enabled = True
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>The new Purchase_Orders row; its code, or "" when the branch details are missing.</summary>
    Private Function AddOrder(ByVal frm As Form, ByVal BranchPurchaseFromHeadOffice As Boolean, ByVal Rate As Object) As String
        Dim BranchCode As String
        Dim Rs As New ADODB.Recordset
        Dim PurchaseID As Decimal
        Dim PurchaseCode As String
        Rs = FetchRs("Select Br_code from Branch_Information")
        If Not Rs.EOF Then
            BranchCode = Rs("Br_Code").Value
        Else
            MsgBox("Please specify the Branch Details", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Return ""
        End If
        Rs.Close()
        Rs = FetchRs("Select isNull(max(PURCHASE_ID)+1,1) from Purchase_Orders")
        PurchaseID = Rs(0).Value
        PurchaseCode = BranchCode & "/POD/" & Today.Date & "/" & PurchaseID
        Rs.Close()

        Rs.Open("Select Top 1 * from Purchase_Orders", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Rs.AddNew()
        Rs("PURCHASE_ID").Value = PurchaseID
        Rs("PUR_ORDER_CODE").Value = PurchaseCode
        Rs("ORDER_DATE").Value = Now()
        Rs("NOTES").Value = OrderControl(frm, "txtNotes").Text
        Rs("SUPPLIER_CODE").Value = SupplierCodeOf(OrderControl(frm, "cmbSupplierList").Text)
        Rs("STATUS").Value = "Order Placed"
        Rs("IS_DELETED").Value = "N"
        Rs("BRANCHCODE").Value = BranchCode
        Rs("Delivery_Date").Value = OrderControl(frm, "dtpDeliveryDate").Value
        Rs("CREATEDBY").Value = gUserID
        Rs("CREATEDDateTime").Value = Now()
        Rs("ModifiedBy").Value = gUserID
        Rs("ModifiedDateTime").Value = Now()
        Rs("BranchPurchase_FromHO").Value = IIf(BranchPurchaseFromHeadOffice, 1, 0)
        Rs("TotalEx_VAT").Value = CDec(OrderControl(frm, "lblOrderValue").Text)
        Rs("Total_VAT").Value = CDec(OrderControl(frm, "lblVATTotal").Text)
        Rs("TotalInc_VAT").Value = CDec(OrderControl(frm, "lblTotalIncVAT").Text)
        If Rate IsNot Nothing Then
            Rs("CurrencyDisplay").Value = OrderControl(frm, "cmbCurrency").Text
            Rs("ExchangeRate").Value = Rate
        End If
        Rs.Update()
        Rs.Close()
        Return PurchaseCode
    End Function

    ''' <summary>
    ''' An order already placed keeps its lines as received; changed quantities and prices of its lines are
    ''' written back (back orders follow the change in units of sale).
    ''' </summary>
    Private Sub UpdateOrder(ByVal frm As Form, ByVal SelectedID As String, ByVal BranchPurchaseFromHeadOffice As Boolean, ByVal Currency As Boolean)
        Dim grdPurchaseOrderList As C1.Win.C1FlexGrid.C1FlexGrid = OrderLines(frm)
        ParamExecute("Update Purchase_Orders set NOTES=@p0,Delivery_Date=@p1,ModifiedBy=@p2,ModifiedDateTime=getdate(),TotalEx_VAT=@p3,Total_VAT=@p4,TotalInc_VAT=@p5 where PUR_ORDER_CODE=@p6", OrderControl(frm, "txtNotes").Text, OrderControl(frm, "dtpDeliveryDate").Value, gUserID, CDec(OrderControl(frm, "lblOrderValue").Text), CDec(OrderControl(frm, "lblVATTotal").Text), CDec(OrderControl(frm, "lblTotalIncVAT").Text), SelectedID)
        For i As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
            If Len(grdPurchaseOrderList.Item(i, 2)) > 0 And Len(grdPurchaseOrderList.Item(i, 0)) > 0 Then
                Dim PODID As Long = CLng(grdPurchaseOrderList.Item(i, 0))
                Dim OldUOS As Decimal = getDecimalValue(ParamScalar("Select QTY_IN_UOS from Purchase_Order_Details where POD_ID=@p0", PODID))
                Dim Values() As Object = {Math.Round(getDecimalValue(grdPurchaseOrderList.Item(i, 8)), 3), CDec(grdPurchaseOrderList.Item(i, 9)), Math.Round(getDecimalValue(grdPurchaseOrderList.Item(i, 10)), 3), Math.Round(getDecimalValue(grdPurchaseOrderList.Item(i, 11)), 2), Math.Round(getDecimalValue(grdPurchaseOrderList.Item(i, 12)), 2), CDec(grdPurchaseOrderList.Item(i, 13)), grdPurchaseOrderList.Item(i, 6) & "", PODID}
                If Currency Then
                    ReDim Preserve Values(8)
                    Values(8) = getDecimalValue(grdPurchaseOrderList.Item(i, 26))
                End If
                ParamExecute("Update Purchase_Order_Details set COST_PER_UOP=@p0,QTY_IN_UOP=@p1,TOTAL_COST=@p2,Vat_Percentage=@p3,Total_Cost_IncVAT=@p4,QTY_IN_UOS=@p5,Notes=@p6,ModifiedDate=getdate()" & IIf(Currency, ",Currency_Cost_Per_UOP=@p8", "") & " where POD_ID=@p7", Values)
                If BranchPurchaseFromHeadOffice = False Then
                    ParamExecute("Update Product_Master set BackOrder_Qty=isNull(BackOrder_Qty,0)+@p0 where Central_Product_Code=@p1", CDec(grdPurchaseOrderList.Item(i, 13)) - OldUOS, grdPurchaseOrderList.Item(i, 2))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the lines without a POD_ID (column 0) as new order lines, and raises the products'
    ''' back-order quantities by their units of sale.
    ''' </summary>
    Private Sub SaveOrderLines(ByVal grdPurchaseOrderList As C1.Win.C1FlexGrid.C1FlexGrid, ByVal PurchaseCode As String, ByVal BranchPurchaseFromHeadOffice As Boolean, ByVal Currency As Boolean)
        Dim Rs As New ADODB.Recordset
        Dim UnitId As Long
        Rs.Open("Select Top 1 * from Purchase_Order_Details", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        For i As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
            If Len(grdPurchaseOrderList.Item(i, 2)) > 0 And Len(grdPurchaseOrderList.Item(i, 0)) = 0 Then
                UnitId = getDecimalValue(ParamScalar("Select Unit_Id from unit_Of_Measure where Unit_Name=@p0", grdPurchaseOrderList.Item(i, 7) & ""))
                Rs.AddNew()
                Rs("PUR_ORDER_CODE").Value = PurchaseCode
                Rs("CentralProductCode").Value = grdPurchaseOrderList.Item(i, 2)
                Rs("SUPP_PROD_CODE").Value = grdPurchaseOrderList.Item(i, 4)
                Rs("Notes").Value = grdPurchaseOrderList.Item(i, 6)
                Rs("COST_PER_UOP").Value = Format(grdPurchaseOrderList.Item(i, 8), "0.000")
                Rs("OrderedDate_Cost_Per_UOP").Value = Format(grdPurchaseOrderList.Item(i, 8), "0.000")
                Rs("QTY_IN_UOP").Value = CDec(grdPurchaseOrderList.Item(i, 9))
                Rs("TOTAL_COST").Value = Format(grdPurchaseOrderList.Item(i, 10), "0.000")
                Rs("Vat_Percentage").Value = Format(grdPurchaseOrderList.Item(i, 11), "0.00")
                Rs("Total_Cost_IncVAT").Value = Format(grdPurchaseOrderList.Item(i, 12), "0.00")
                Rs("UOP_ID").Value = CDec(UnitId)
                Rs("QTY_IN_UOS").Value = CDec(grdPurchaseOrderList.Item(i, 13))
                If Currency Then Rs("Currency_Cost_Per_UOP").Value = getDecimalValue(grdPurchaseOrderList.Item(i, 26))
                Rs("QTY_RECEIVED").Value = 0
                Rs("ModifiedDate").Value = Now()
                Rs.Update()
                If BranchPurchaseFromHeadOffice = False Then
                    ParamExecute("Update Product_Master set BackOrder_Qty=isNull(BackOrder_Qty,0)+@p0 where Central_Product_Code=@p1", CDec(grdPurchaseOrderList.Item(i, 13)), grdPurchaseOrderList.Item(i, 2))
                End If
            End If
        Next
        Rs.Close()
    End Sub

    ''' <summary>Each line's value and value with VAT, and the order's totals.</summary>
    Public Sub OrderTotals(ByVal frm As Form)
        Dim grdPurchaseOrderList As C1.Win.C1FlexGrid.C1FlexGrid = OrderLines(frm)
        Dim iCnt As Integer
        Dim TotalValue As Decimal
        Dim TotalIncVATValue As Decimal
        For iCnt = 1 To grdPurchaseOrderList.Rows.Count - 1
            If Len(grdPurchaseOrderList.Item(iCnt, 2)) > 0 Then
                grdPurchaseOrderList.Item(iCnt, 10) = getDecimalValue(grdPurchaseOrderList.Item(iCnt, 8)) * getDecimalValue(grdPurchaseOrderList.Item(iCnt, 9))
                grdPurchaseOrderList.Item(iCnt, 12) = Format(grdPurchaseOrderList.Item(iCnt, 10) + (getDecimalValue(grdPurchaseOrderList.Item(iCnt, 11)) / 100 * grdPurchaseOrderList.Item(iCnt, 10)), "0.00")
                TotalValue = TotalValue + grdPurchaseOrderList.Item(iCnt, 10)
                TotalIncVATValue = TotalIncVATValue + CDec(grdPurchaseOrderList.Item(iCnt, 12))
            End If
        Next iCnt
        OrderControl(frm, "lblOrderValue").Text = Format(IIf(TotalValue > 0, TotalValue, 0), "0.00")
        OrderControl(frm, "lblVATTotal").Text = Format(IIf(TotalIncVATValue > 0, TotalIncVATValue - TotalValue, 0), "0.00")
        OrderControl(frm, "lblTotalIncVAT").Text = Format(IIf(TotalIncVATValue > 0, TotalIncVATValue, 0), "0.00")
    End Sub

    ''' <summary>
    ''' Unless DoNotGetPreviousPOValues is Yes, each line takes the unit, cost and VAT of the last order
    ''' line for this product and supplier when that line is newer than the supplier's product record;
    ''' then the totals are worked out again (Totals).
    ''' </summary>
    Public Sub TakeLastOrderCosts(ByVal grdPurchaseOrderList As C1.Win.C1FlexGrid.C1FlexGrid, ByVal SupplierText As String, ByVal Totals As Action)
        Try
            If DoNotGetPreviousPOValues <> "Yes" Then
                Dim SupplierCode As String = SupplierCodeOf(SupplierText)
                Dim rsTemp As DataTable
                Dim PODID As Long
                Dim QtyIn_UOP As Decimal
                For Cnt As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
                    If Len(grdPurchaseOrderList.Item(Cnt, 2)) > 0 And grdPurchaseOrderList.Item(Cnt, 16) & "" <> "Y" Then
                        PODID = 0
                        PODID = getDecimalValue(ParamScalar("Select max(POD_ID) from Purchase_Order_Details,Purchase_orders where QTY_IN_UOP>0 and Purchase_orders.Pur_Order_Code=Purchase_Order_Details.Pur_Order_Code and CentralProductCode=@p0 and SUPPLIER_CODE=@p1 and Is_Deleted='N'", grdPurchaseOrderList.Item(Cnt, 2), SupplierCode))
                        If PODID > 0 Then
                            rsTemp = ParamTable("Select (Select Unit_Name from Unit_Of_Measure where Unit_ID=UOP_ID) as UOPName,COST_PER_UOP,QTY_IN_UOS,QTY_IN_UOP,Vat_Percentage,ModifiedDate,isNull((Select Top 1 isNull(ModifiedDateTime,'01/01/1900') from Product_Supplier_BarCodes where supplier_code=@p0 and CentralProductCode=Purchase_Order_details.CentralProductCode),'01/01/1900') as Productmodifiedtime from Purchase_Order_details where POD_ID=@p1", SupplierCode, PODID)
                            Dim Last As DataRow = rsTemp.Rows(0)
                            If CDate(Last("Productmodifiedtime")) < CDate(Last("ModifiedDate")) Then
                                QtyIn_UOP = Last("QTY_IN_UOS") / Last("QTY_IN_UOP")
                                grdPurchaseOrderList.Item(Cnt, 7) = Last("UOPName")
                                grdPurchaseOrderList.Item(Cnt, 8) = Last("COST_PER_UOP")
                                grdPurchaseOrderList.Item(Cnt, 9) = Math.Ceiling(getDecimalValue(grdPurchaseOrderList.Item(Cnt, 13)) / QtyIn_UOP)
                                grdPurchaseOrderList.Item(Cnt, 11) = Last("Vat_Percentage")
                                grdPurchaseOrderList.Item(Cnt, 13) = grdPurchaseOrderList.Item(Cnt, 9) * QtyIn_UOP
                                grdPurchaseOrderList.Item(Cnt, 15) = QtyIn_UOP
                                grdPurchaseOrderList.Item(Cnt, 17) = QtyIn_UOP
                                grdPurchaseOrderList.Item(Cnt, 16) = "Y"
                            End If
                            rsTemp.Dispose()
                        End If
                    End If
                Next Cnt
            End If
            Totals()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>The units of sale in a unit of purchase on the last order of the product from the supplier (0 when none).</summary>
    Public Function LastOrderEquivalentQty(ByVal SupplierText As String, ByVal ProductCode As String) As Decimal
        Dim vPOD_ID As Long = getDecimalValue(ParamScalar("Select max(POD_ID) from Purchase_Order_Details,Purchase_orders where Purchase_orders.Pur_Order_Code=Purchase_Order_Details.Pur_Order_Code and CentralProductCode=@p0 and SUPPLIER_CODE=@p1 and Is_Deleted='N' and isNull(QTY_IN_UOP,0)>0", ProductCode, SupplierCodeOf(SupplierText)))
        If vPOD_ID > 0 Then
            Dim rsCheck As DataTable = ParamTable("Select QTY_IN_UOS,QTY_IN_UOP from Purchase_Order_details where POD_ID=@p0", vPOD_ID)
            LastOrderEquivalentQty = rsCheck.Rows(0)("QTY_IN_UOS") / rsCheck.Rows(0)("QTY_IN_UOP")
            rsCheck.Dispose()
        End If
        Return LastOrderEquivalentQty
    End Function

    ''' <summary>
    ''' The product of the typed or scanned supplier reference: its description and case quantity; a reference
    ''' not found is told unless the lines come from the PDA.
    ''' </summary>
    Public Sub LoadOrderBarcode(ByVal frm As Form, ByVal ImportfromPDA As Boolean)
        Dim cmbSupplierList As ComboBox = OrderControl(frm, "cmbSupplierList")
        Dim txtSupplierRef As TextBox = OrderControl(frm, "txtSupplierRef")
        Dim lblProductDescription As Label = OrderControl(frm, "lblProductDescription")
        Dim lblCaseQty As Label = OrderControl(frm, "lblCaseQty")
        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the Supplier", MsgBoxStyle.Information, AppTitle)
            cmbSupplierList.Focus()
            Exit Sub
        End If
        If Len(Trim(txtSupplierRef.Text)) = 0 Then Exit Sub
        Dim dt As DataTable
        dt = ParamTable("Select Top 1 Central_Product_code,Product_Description,(Select Top 1 Unit_Of_Sale_Equivalent from product_supplier_barcodes where is_deleted='N' and  Supplier_Code=@p0  and product_supplier_barcodes.centralProductCode=Product_Master.central_Product_Code)  as UnitofSaleequivalent from Product_Master where Central_Product_Code=(Select Top 1 CentralProductCode from  Product_Supplier_BarCodes where Is_Deleted='N'  and (SUPPLIER_PRODUCT_CODE=@p1 OR  CentralProductCode =@p1))", SupplierCodeOf(cmbSupplierList.Text), txtSupplierRef.Text)
        If dt.Rows.Count > 0 Then
            lblProductDescription.Text = dt.Rows(0)("Product_Description") & ""
            lblCaseQty.Text = IIf(getDecimalValue(dt.Rows(0)("UnitofSaleequivalent")) = 0, 1, getDecimalValue(dt.Rows(0)("UnitofSaleequivalent")))
            Dim df As Decimal = LastOrderEquivalentQty(cmbSupplierList.Text, dt.Rows(0)("Central_Product_code"))
            If df > 0 Then lblCaseQty.Text = df
            If ImportfromPDA = False Then OrderControl(frm, "txtQty").Focus()
        Else
            lblProductDescription.Text = ""
            If ImportfromPDA = False Then
                MsgBox("Product Code doesn't exists against the selected supplier", MsgBoxStyle.Information, AppTitle)
                txtSupplierRef.Focus()
            End If
        End If
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Takes the current line off the order. Where DeleteSaved, a saved line goes from the order at once and
    ''' takes its back order with it (not once received); else a saved line stays. Then RowColChange and Totals.
    ''' </summary>
    Public Sub DeleteOrderLine(ByVal frm As Form, ByVal DeleteSaved As Boolean, ByRef SelectedRowNum As Integer, ByVal RowColChange As Action, ByVal Totals As Action)
        Dim grdPurchaseOrderList As C1.Win.C1FlexGrid.C1FlexGrid = OrderLines(frm)
        Try
            If grdPurchaseOrderList.Row < 1 OrElse Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 2)) = 0 Then Exit Sub
            If DeleteSaved Then
                If OrderControl(frm, "lblOrderStatus").Text = "Full Order Received" Or getDecimalValue(grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 14)) > 0 Then
                    MsgBox("Cannot delete a product already received", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
                If Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)) > 0 Then
                    ParamExecute("Update Product_Master set BackOrder_Qty=isNull(BackOrder_Qty,0)-(Select QTY_IN_UOS from Purchase_Order_Details where POD_ID=@p0) where Central_Product_Code=@p1", CLng(grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)), grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 2))
                    ParamExecute("Delete from Purchase_Order_Details where POD_ID=@p0", CLng(grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)))
                End If
            ElseIf Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)) > 0 Then
                MsgBox("Cannot delete a product of a placed order", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            grdPurchaseOrderList.RemoveItem(grdPurchaseOrderList.Row)
            If grdPurchaseOrderList.Rows.Count = 1 OrElse Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.Rows.Count - 1, 2)) > 0 Then grdPurchaseOrderList.Rows.Add()
            Fill_GridIndex(grdPurchaseOrderList)
            SelectedRowNum = 0
            RowColChange()
            Totals()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the products picked in the product search that the order lacks, at their last order's costs
    ''' (CostPrices); then RowColChange.
    ''' </summary>
    Public Sub SelectOrderProducts(ByVal grdPurchaseOrderList As C1.Win.C1FlexGrid.C1FlexGrid, ByVal SupplierText As String, ByVal CostPrices As Action, ByVal RowColChange As Action)
        Try
            Dim SearchFrm As frmPurchaseProductSearch
            Dim Codes As New List(Of String)
            If SupplierText = "" Then
                MsgBox("Please select the supplier than click select Product", MsgBoxStyle.Information, AppTitle)
                Return
            End If
            SearchFrm = New frmPurchaseProductSearch
            SearchFrm.SelectedSupplier = SupplierText
            SearchFrm.ShowDialog()
            If SearchFrm.SearchStr <> "" Then
                For Each Code As String In Split(SearchFrm.SearchStr, ",")
                    Code = Replace(Code, "'", "")
                    Dim Added As Boolean = False
                    For rcnt As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
                        If StrComp(Code, grdPurchaseOrderList.Item(rcnt, 2) & "", CompareMethod.Text) = 0 Then Added = True
                    Next rcnt
                    If Added = False Then Codes.Add(Code)
                Next
            End If
            If Codes.Count > 0 Then
                For Each Code As String In Codes
                    ParamFillGridAddFromRow(OrderItemsSql & " and Central_Product_Code=@p1", grdPurchaseOrderList.Rows.Count - 1, grdPurchaseOrderList, SupplierCodeOf(SupplierText), Code)
                Next
                RemoveDuplicateOrderLines(grdPurchaseOrderList)
                CostPrices()
            End If
            RowColChange()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>Picks the supplier in the supplier search.</summary>
    Public Sub SelectOrderSupplier(ByVal cmbSupplierList As ComboBox)
        Dim nfrm As New frmSearchList
        nfrm.ComboQuery = "Select Supplier_Name as Name,Supplier_Code as Code,AddressLine1 as Address,Town,County,PostCode,ContactPerson from Supplier_Details where IS_Deleted='N'"
        nfrm.TableLink1 = "Suppliers"
        nfrm.SearchQuery = "Select Supplier_Code as Code ,'' as [Sr.No],Supplier_Code as Code,Supplier_Name as Name,AddressLine1 as Address,Town,County,PostCode,ContactPerson as Contact from Supplier_Details where IS_Deleted='N'"
        nfrm.DisplayColumn = 3
        nfrm.NewButtonDisplay = True
        nfrm.NewButtonForm = "Suppliers"
        nfrm.WhereExists = True
        nfrm.ShowDialog()
        If Len(nfrm.SelectedID) > 0 Then
            For j As Integer = 0 To cmbSupplierList.Items.Count - 1
                If nfrm.SelectedID = Trim(Split(cmbSupplierList.Items.Item(j), "-")(0)) Then cmbSupplierList.SelectedIndex = j
            Next
        End If
    End Sub

    ''' <summary>Opens the product screen of this kind of shop for a new product.</summary>
    Public Sub AddOrderProduct()
        If gProducts_Services_Products = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Exit Sub
        End If
        If lAppType = "DisplayOnRetail" Then
            Dim nfrm As New frmProducts
            nfrm.Mode = "Add"
            nfrm.ShowDialog()
        End If
        If lAppType = "DisplayOnSizes" Then
            Dim nfrm As New frmProducts_sizes
            nfrm.Mode = "Add"
            nfrm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected line's product screen; the line then takes the supplier's cost price as the product
    ''' screen left it, and Totals follow.
    ''' </summary>
    Public Sub UpdateOrderLinePrice(ByVal grdPurchaseOrderList As C1.Win.C1FlexGrid.C1FlexGrid, ByVal SupplierText As String, ByVal Totals As Action)
        If gProducts_Services_Products = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If grdPurchaseOrderList.RowSel < 1 OrElse Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2)) = 0 Then Exit Sub
        If lAppType = "DisplayOnSizes" Then
            Dim MainCode As Object = ParamScalar("Select MainProductCode from Product_Master where Central_Product_Code=@p0", grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2))
            If MainCode IsNot Nothing Then
                Dim ProductsFrm As New frmProducts_sizes
                ProductsFrm.Mode = "Modify"
                ProductsFrm.SelectedProductCode = MainCode & ""
                ProductsFrm.ShowDialog()
            End If
        Else
            Dim ProductsFrm As New frmProducts
            ProductsFrm.Mode = "Modify"
            ProductsFrm.SelectedProductCode = grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2)
            ProductsFrm.ShowDialog()
        End If
        Dim dt As DataTable = ParamTable("Select Purchase_Price from Product_Supplier_BarCodes where Is_Deleted='N' and CentralProductCode=@p0 and Supplier_Code=@p1", grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2), SupplierCodeOf(SupplierText))
        If dt.Rows.Count > 0 Then grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 8) = dt.Rows(0)(0)
        dt.Dispose()
        Totals()
    End Sub

    ''' <summary>The product's stock at its locations (CurrentStock) or its back orders.</summary>
    Public Sub ViewOrderProductStock(ByVal CurrentStock As Boolean, ByVal ProductCode As String, ByVal ProductDescription As String)
        If ProductCode = "" Then Exit Sub
        If CurrentStock Then
            If gInventory_StockAdjustment = False Then
                MsgBox(gAccessRights_Command, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                Exit Sub
            End If
            Dim nfrm As New frmStockAdjsutmentLocations
            nfrm.CallingForm = "Purchase"
            nfrm.SelectedCode = ProductCode
            nfrm.Description = ProductDescription
            nfrm.ShowDialog()
        Else
            Dim nfrm As New frmBackOrderStock
            nfrm.GBackOrderProduct = ProductCode
            nfrm.GBackOrderProductDescription = ProductDescription
            nfrm.ShowDialog()
        End If
    End Sub

    ''' <summary>Lines of an order that has been received in full cannot be edited.</summary>
    Public Sub OrderLineStartEdit(ByVal OrderStatus As String, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs)
        If OrderStatus = "Full Order Received" Then
            MsgBox("Cannot Modify products for Full Order Received Status", MsgBoxStyle.Information, AppTitle)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' A VAT rate keyed in must be one of VAT_MASTER's; units of sale follow the packs ordered. Then Edited
    ''' (the screen's own part, and the totals).
    ''' </summary>
    Public Sub OrderLineEdited(ByVal grdPurchaseOrderList As C1.Win.C1FlexGrid.C1FlexGrid, ByVal Edited As Action)
        Try
            Dim Row As Integer = grdPurchaseOrderList.RowSel
            If grdPurchaseOrderList.ColSel = 11 Then
                If ParamTable("Select * from Vat_Master where Is_Deleted='N' and Vat_Percentage=@p0", getDecimalValue(grdPurchaseOrderList(Row, 11))).Rows.Count = 0 Then
                    MsgBox("You cannot key in your own VAT Percentages", MsgBoxStyle.Information, AppTitle)
                    grdPurchaseOrderList(Row, 11) = 0
                End If
            End If
            If grdPurchaseOrderList.ColSel = 9 And getDecimalValue(grdPurchaseOrderList(Row, 15)) > 0 Then
                grdPurchaseOrderList(Row, 13) = getDecimalValue(grdPurchaseOrderList(Row, 9)) * getDecimalValue(grdPurchaseOrderList(Row, 15))
            End If
            Edited()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' A newly selected line becomes the selected product: its branch lines show (purchases through the head
    ''' office) and, with the summary shown, its stock and purchase summary.
    ''' </summary>
    Public Sub ShowOrderLine(ByVal frm As Form, ByVal BranchPurchaseFromHeadOffice As Boolean, ByRef SelectedRowNum As Integer, ByRef SelectedProductCode As String, ByRef SelectedProductDescription As String)
        Dim grdPurchaseOrderList As C1.Win.C1FlexGrid.C1FlexGrid = OrderLines(frm)
        If grdPurchaseOrderList.Row < 1 Then Exit Sub
        If Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 2)) = 0 Then Exit Sub
        If SelectedRowNum = grdPurchaseOrderList.Row And SelectedProductCode = grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 2) & "" Then Exit Sub
        SelectedRowNum = grdPurchaseOrderList.Row
        SelectedProductCode = grdPurchaseOrderList.Item(SelectedRowNum, 2) & ""
        SelectedProductDescription = grdPurchaseOrderList.Item(SelectedRowNum, 3) & ""
        If BranchPurchaseFromHeadOffice Then
            ' Branch lines of the selected product: id^^branch^^UOS^^new UOS^^received^^branch order, rows split by ``.
            Dim grdIndividualBranches As C1.Win.C1FlexGrid.C1FlexGrid = OrderControl(frm, "grdIndividualBranches")
            grdIndividualBranches.Rows.Count = 1
            For Each BrLine As String In Split(grdPurchaseOrderList.Item(SelectedRowNum, 22) & "", "``")
                If BrLine <> "" Then
                    Dim f As Object = Split(BrLine, "^^")
                    grdIndividualBranches.Rows.Add()
                    For c As Integer = 0 To Math.Min(UBound(f), 5)
                        grdIndividualBranches.Item(grdIndividualBranches.Rows.Count - 1, IIf(c = 0, 0, c + 1)) = f(c)
                    Next
                End If
            Next
            grdIndividualBranches.Rows.Add()
            Fill_GridIndex(grdIndividualBranches)
            OrderControl(frm, "lblActualUOSTotal").Text = grdPurchaseOrderList.Item(SelectedRowNum, 13) & ""
            OrderControl(frm, "lblNewUOSTotal").Text = grdPurchaseOrderList.Item(SelectedRowNum, 23) & ""
        End If
        If OrderControl(frm, "GroupBox2").Visible Then ShowProductSummary(frm, SelectedProductCode)
    End Sub

    ''' <summary>
    ''' Current stock, back order, the last purchase from the selected and from any supplier, and the
    ''' units sold in each of the last four weeks.
    ''' </summary>
    Private Sub ShowProductSummary(ByVal frm As Form, ByVal ProductCode As String)
        Try
            Dim SuppCode As String = SupplierCodeOf(OrderControl(frm, "cmbSupplierList").Text)
            Dim dt As DataTable = ParamTable("Select isNull(Physical_Qty,0),isNull(BackOrder_Qty,0) from Product_Master where Central_Product_Code=@p0", ProductCode)
            If dt.Rows.Count > 0 Then
                OrderControl(frm, "lblCurrentStock").Text = Format(getDecimalValue(dt.Rows(0)(0)), "0.00")
                OrderControl(frm, "lblBackOrder").Text = Format(getDecimalValue(dt.Rows(0)(1)), "0.00")
            End If
            dt.Dispose()
            Dim LastSql As String = "Select Top 1 Purchase_Orders.ORDER_DATE,COST_PER_UOP,QTY_IN_UOP,Purchase_Orders.SUPPLIER_CODE from Purchase_Order_Details,Purchase_Orders where Purchase_Orders.PUR_ORDER_CODE=Purchase_Order_Details.PUR_ORDER_CODE and Purchase_Orders.IS_DELETED='N' and CentralProductCode=@p0"
            dt = ParamTable(LastSql & " and Purchase_Orders.SUPPLIER_CODE=@p1 Order By POD_ID desc", ProductCode, SuppCode)
            OrderControl(frm, "lblSelectedSupplier_PurchasedDate").Text = "" : OrderControl(frm, "lblSelectedSupplier_CostPrice").Text = "0.00" : OrderControl(frm, "lblSelectedSupplier_LastOrderQuantity").Text = "0.00"
            If dt.Rows.Count > 0 Then
                OrderControl(frm, "lblSelectedSupplier_PurchasedDate").Text = Format(CDate(dt.Rows(0)(0)), "dd/MM/yyyy")
                OrderControl(frm, "lblSelectedSupplier_CostPrice").Text = Format(getDecimalValue(dt.Rows(0)(1)), "0.00")
                OrderControl(frm, "lblSelectedSupplier_LastOrderQuantity").Text = Format(getDecimalValue(dt.Rows(0)(2)), "0.00")
            End If
            dt.Dispose()
            dt = ParamTable(LastSql & " Order By POD_ID desc", ProductCode)
            OrderControl(frm, "lblLastPurchasedSupplier_PurchaseDate").Text = "" : OrderControl(frm, "lblLastPurchasedSupplier_CostPrice").Text = "0.00" : OrderControl(frm, "lblLastPurchasedSupplier_LastOrderQuantity").Text = "0.00"
            If dt.Rows.Count > 0 Then
                OrderControl(frm, "lblLastSupplier").Text = "Last Purchased From " & dt.Rows(0)(3)
                OrderControl(frm, "lblLastPurchasedSupplier_PurchaseDate").Text = Format(CDate(dt.Rows(0)(0)), "dd/MM/yyyy")
                OrderControl(frm, "lblLastPurchasedSupplier_CostPrice").Text = Format(getDecimalValue(dt.Rows(0)(1)), "0.00")
                OrderControl(frm, "lblLastPurchasedSupplier_LastOrderQuantity").Text = Format(getDecimalValue(dt.Rows(0)(2)), "0.00")
            End If
            dt.Dispose()
            Dim Total As Decimal = 0
            For w As Integer = 0 To 3
                dt = ParamTable("Select isNull(sum(Qty),0) from Sales_Dtl where CentralProductCode=@p0 and Sales_OrderID in (Select Sales_OrderID from Sales_Mst where Sales_OrderDate>=@p1 and Sales_OrderDate<@p2)", ProductCode, Today.AddDays(-7 * (w + 1)), Today.AddDays(-7 * w + 1))
                Dim Qty As Decimal = 0
                If dt.Rows.Count > 0 Then Qty = getDecimalValue(dt.Rows(0)(0))
                dt.Dispose()
                OrderControl(frm, "lblSalesWeek" & (w + 1)).Text = Format(Qty, "0.00")
                Total = Total + Qty
            Next
            OrderControl(frm, "lblTotal4Weeks").Text = Format(Total / 4, "0.00")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A branch's new quantity (not below what it has received) goes into the order line's branch split and
    ''' branch total.
    ''' </summary>
    Public Sub BranchLineEdited(ByVal frm As Form)
        Dim grdIndividualBranches As C1.Win.C1FlexGrid.C1FlexGrid = OrderControl(frm, "grdIndividualBranches")
        Dim grdPurchaseOrderList As C1.Win.C1FlexGrid.C1FlexGrid = OrderLines(frm)
        Dim CurrVal As Decimal
        Dim DisStr As String = ""
        If grdIndividualBranches.ColSel <> 4 Then Exit Sub
        If getDecimalValue(grdIndividualBranches.Item(grdIndividualBranches.RowSel, 4)) < getDecimalValue(grdIndividualBranches.Item(grdIndividualBranches.RowSel, 5)) Then
            MsgBox("New UOS Quantity cannot be less than Already Received Quantity", MsgBoxStyle.Information, AppTitle)
            grdIndividualBranches.Item(grdIndividualBranches.RowSel, 4) = grdIndividualBranches.Item(grdIndividualBranches.RowSel, 3)
            Exit Sub
        End If
        For Cnt As Integer = 1 To grdIndividualBranches.Rows.Count - 1
            If Len(grdIndividualBranches.Item(Cnt, 2)) > 0 And Len(grdIndividualBranches.Item(Cnt, 4)) > 0 Then
                CurrVal = CurrVal + grdIndividualBranches.Item(Cnt, 4)
                DisStr = DisStr & IIf(DisStr = "", "", "``") & grdIndividualBranches.Item(Cnt, 0) & "^^" & grdIndividualBranches.Item(Cnt, 2) & "^^" & grdIndividualBranches.Item(Cnt, 3) & "^^" & grdIndividualBranches.Item(Cnt, 4) & "^^" & grdIndividualBranches.Item(Cnt, 5) & "^^" & grdIndividualBranches.Item(Cnt, 6)
            End If
        Next Cnt
        grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 22) = DisStr
        grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 23) = CurrVal
        OrderControl(frm, "lblNewUOSTotal").Text = CurrVal
        If grdIndividualBranches.Rows.Count - 1 = grdIndividualBranches.RowSel Then grdIndividualBranches.Rows.Add()
        Fill_GridIndex(grdIndividualBranches)
    End Sub

End Module
