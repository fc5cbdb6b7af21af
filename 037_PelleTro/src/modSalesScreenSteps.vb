Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports ADODB

''' <summary>
''' Selling steps the three sales screens (frmSales, frmSales_V1, frmSales_V1_EV) run alike; each screen passes its
''' own grid and values.
''' </summary>
Module modSalesScreenSteps

    ''' <summary>
    ''' A scanned code that matches no product: with LinkBarcodefromTill "Yes" the link screen opens on it, so the
    ''' next scan sells the product it is linked to; otherwise the screens' message.
    ''' </summary>
    Public Sub ProductNotFound(ByVal ScannedCode As String)
        If LinkBarcodefromTill = "Yes" Then
            Dim frmLink As New frmLinkBarCodetoProduct
            frmLink.gbarcode = ScannedCode
            frmLink.ShowDialog()
        Else
            OkMsg("Product doesn't exist")
        End If
    End Sub

    ''' <summary>
    ''' Applies a buy-some-get-some promotion to the grid (as the back office's sales screen does). Both product lists are separated by "¬".
    ''' Grid columns: 0 product code, 5 quantity, 6 unit price, 7 discount text, 9 line total, 11
    ''' units already used by a promotion.
    ''' </summary>
    Public Sub UpdateGridForFreeProductPromotion(ByVal grdSales As C1FlexGrid, ByVal BuyingProducts As String, ByVal GettingProducts As String, ByVal BuyingQty As Long, ByVal gettingQty As Long, ByVal DiscPerc As Decimal, Optional ByVal promotionname As String = "")
        Dim jj As Integer, kk As Integer
        Dim ProductSplitB As Object
        Dim ProductSplitG As Object
        Dim j As Long, j1 As Long, jj1 As Integer, kk1 As Integer
        Dim p As Decimal
        Dim objRs1 As New ADODB.Recordset
        Dim objRs2 As New ADODB.Recordset
        Dim str As String
        Dim PreviousPromotionlPrice As Decimal
        Dim PreviousPromotionQty As Long
        ProductSplitB = Split(BuyingProducts, "¬")
        ProductSplitG = Split(GettingProducts, "¬")
        'Check if min  bying  Qty is meeting
        For jj = 0 To UBound(ProductSplitB)
            For kk = 1 To grdSales.Rows.Count - 1
                If ProductSplitB(jj) = grdSales.Item(kk, 0) Then
                    ' j keeps the fewest full buying sets across all buying products, with 0
                    ' meaning not yet set. For example, quantities 6 and 4 with BuyingQty 2 give
                    ' 2.
                    If j > Int(grdSales.Item(kk, 5) / BuyingQty) Or j = 0 Then
                        j = Int(grdSales.Item(kk, 5) / BuyingQty)
                    End If
                End If
            Next
        Next
        'load Getting products
        For jj = 0 To UBound(ProductSplitG)
            For kk = 1 To grdSales.Rows.Count - 1
                If ProductSplitG(jj) = grdSales.Item(kk, 0) Then
                    If j1 > (grdSales.Item(kk, 5) / gettingQty) Or j1 = 0 Then
                        j1 = (grdSales.Item(kk, 5) / gettingQty)
                    End If
                End If
                ' Looks up the free product's price once per grid row. That price overwrites
                ' column 6.
                str = "Sp_GetProductDetails_ProductCode '" & FixQuotes(ProductSplitG(jj)) & "'," _
                            & gettingQty & ",''"
                objRs1 = FetchRs(str)
                If BuyingProducts = GettingProducts And (ProductSplitG(jj) = grdSales.Item(kk, 0)) Then 'free products tht are bought
                    ' Buy-X-get-X case, using only units not yet used. Qty 7, none used, buy 2 get
                    ' 1 at 100% and price 5.00: Int(7/3)=2 free, discount 10.00, total 25.00,
                    ' column 11 set to 7-(7 Mod 3)=6.
                    If ((grdSales.Item(kk, 5) - grdSales.Item(kk, 11)) / (BuyingQty + gettingQty) * gettingQty) >= 1 Then
                        p = Int((grdSales.Item(kk, 5) - grdSales.Item(kk, 11)) / (BuyingQty + gettingQty)) * gettingQty * (objRs1.Fields.Item("ProductPrice").Value * DiscPerc) / 100
                        grdSales.Item(kk, 6) = objRs1.Fields.Item("ProductPrice").Value
                        grdSales.Item(kk, 7) = Format(p, "0.00") & " @ Promotions - " & promotionname
                        grdSales.Item(kk, 8) = ""
                        grdSales.Item(kk, 9) = objRs1.Fields.Item("ProductPrice").Value * grdSales.Item(kk, 5) - p
                        grdSales.Item(kk, 11) = grdSales.Item(kk, 11) + (grdSales.Item(kk, 5) - grdSales.Item(kk, 11)) _
                        - ((grdSales.Item(kk, 5) - grdSales.Item(kk, 11)) Mod (BuyingQty + gettingQty))
                    End If
                ElseIf ProductSplitG(jj) = grdSales.Item(kk, 0) Then 'free products that are available in the grid

                    ' A line that already shows a discount ends the whole routine, so the
                    ' remaining free products are skipped too.
                    If grdSales.Item(kk, 7) <> "" Then
                        Exit Sub
                    End If
                    ' Free units cannot exceed the number of qualifying buying sets.
                    If j1 > j Then
                        j1 = j
                    End If
                    str = "Sp_GetFreeProducts_Multi_Promotion '" & FixQuotes(ProductSplitG(jj)) & "'"
                    objRs2 = FetchRs(str)
                    PreviousPromotionlPrice = 0
                    PreviousPromotionQty = 0
                    If objRs2.EOF = False Then
                        Do Until objRs2.EOF = True
                            ' Each promotion row names its own buying products. If none of them
                            ' has unused units, the routine stops.
                            j = getBuyingQtyCount(grdSales, objRs2.Fields("Buying_CentralProductCode").Value)
                            If j > 0 Then                                 'Open check when buying product not present
                                ' Every unit on this line is already discounted.
                                If PreviousPromotionQty = grdSales.Item(kk, 5) Then
                                    Exit Sub
                                End If
                                If PreviousPromotionQty = 0 Then
                                    j1 = j1
                                Else
                                    ' Only units not discounted by earlier promotions are left for
                                    ' this one.
                                    j1 = grdSales.Item(kk, 5) - PreviousPromotionQty
                                End If
                                If j1 > j Or j1 = 0 Then
                                    j1 = j
                                End If
                                ' With several buying codes, column 11 is not updated. With one
                                ' code, its used count grows by the free units granted, so later
                                ' promotions cannot reuse them.
                                If InStr(objRs2.Fields("Buying_CentralProductCode").Value, "¬") > 0 Then
                                Else
                                    If 0 < j1 Then
                                        ProductSplitB = Split(objRs2.Fields("Buying_CentralProductCode").Value, "¬")
                                        For kk1 = 0 To UBound(ProductSplitB)
                                            For jj1 = 1 To grdSales.Rows.Count - 1
                                                If ProductSplitB(kk1) = grdSales.Item(jj1, 0) Then
                                                    grdSales.Item(jj1, 11) = grdSales.Item(jj1, 11) + j1
                                                End If
                                            Next
                                        Next
                                    End If
                                End If
                                p = Int(j1) * (objRs1.Fields.Item("ProductPrice").Value * objRs2.Fields.Item("Discount_Percentage").Value) / 100
                                ' Discounts from several promotions add up on the same line and
                                ' show as one total in column 7.
                                PreviousPromotionlPrice = PreviousPromotionlPrice + p
                                PreviousPromotionQty = PreviousPromotionQty + j1
                                grdSales.Item(kk, 6) = objRs1.Fields.Item("ProductPrice").Value
                                grdSales.Item(kk, 7) = Format(PreviousPromotionlPrice, "0.00") & " @ Promotions - " & promotionname
                                grdSales.Item(kk, 8) = ""
                                grdSales.Item(kk, 9) = objRs1.Fields.Item("ProductPrice").Value * grdSales.Item(kk, 5) - PreviousPromotionlPrice
                                If objRs2.EOF = True Then Exit Sub
                                objRs2.MoveNext()
                            Else
                                Exit Sub
                            End If
                        Loop
                    End If
                End If
            Next 'next row number loop
        Next ' next freeproducts loop
    End Sub

    ''' <summary>
    ''' Returns unused quantity (column 5 minus column 11) of the last grid row matching any listed
    ''' code. Returns 0 when nothing matches.
    ''' </summary>
    Private Function getBuyingQtyCount(ByVal grdSales As C1FlexGrid, ByVal BuyingProducts As String) As Long
        Dim jj As Object, kk As Object
        Dim k As Object

        Dim ProductSplitB As Object

        ProductSplitB = Split(BuyingProducts, "¬")
        'Check if min  bying  Qty is meeting
        For jj = 0 To UBound(ProductSplitB)
            For kk = 1 To grdSales.Rows.Count - 1
                If ProductSplitB(jj) = grdSales.Item(kk, 0) Then _
                k = grdSales.Item(kk, 5) - grdSales.Item(kk, 11)
            Next
        Next
        getBuyingQtyCount = k
    End Function

    '***************************************************************************************
    ' Procedure Name: UpdateMultipleProducts
    ' Purpose: 
    ' Parameters: 
    ' Comments:
    '***************************************************************************************
    Public Sub UpdateMultipleProducts(ByVal CentralCode As String, ByVal Qty As Decimal, ByVal salesID As Decimal, ByVal ShopLocation As String)
        Dim rs_Batchno As New ADODB.Recordset
        Dim rs_uncost As New ADODB.Recordset
        Dim uncost_ As Decimal
        Dim Qty_ As Decimal
        Dim str_ As String

        ' A code with no mixed-product rows runs no updates.
        Dim dt As DataTable = LoadDataTable("select * from Products_mixedProducts where MainCode='" & FixQuotes(CentralCode) & "'")

        For i As Integer = 0 To dt.Rows.Count - 1
            ' Each component gets its share of the sold quantity, e.g. selling 2 of a mix whose
            ' component is 25% moves 0.5 of that component.
            Qty_ = Qty * (dt.Rows(i)("PercentageOfUOS") / 100)

            uncost_ = 0

            ' The two stored procedures take user and location in a different argument order, so
            ' each string must keep its own order.
            If ManageExpiryDates = "Yes" Then
                str_ = "UpdateProduct_StockList_new_Batchno '" & FixQuotes(dt.Rows(i)("Sub_CentralProductCode")) & "'," & Qty_ & ",'" & FixQuotes(ShopLocation) & "','" & _
                    gUserID & "','" & gBranchCode & "'," & salesID & ",'Sales Linked Stock','" & FixQuotes(CentralCode) & "'"
            Else
                str_ = "UpdateSales_MultipleProducts '" & FixQuotes(dt.Rows(i)("Sub_CentralProductCode")) & "'," & Qty_ & ",'" & _
                    gUserID & "','" & FixQuotes(ShopLocation) & "'," & salesID & "," & uncost_

            End If


            ExcuteQry_SqlConn_Scalar(str_)

        Next

        dt.Dispose()

    End Sub

    ''' <summary>
    ''' Opens a Log_Master row for a change the sale makes to another table (the appointment it pays)
    ''' and returns its LogMaster_Id.
    ''' </summary>
    Public Function UpdateLogMaster(ByVal TaskDone As String, ByVal TableName As String, ByVal ColumnName As String, ByVal ColumnValue As String) As Decimal
        Dim lMaxLogId As Decimal = CDec(LoadDataTable("Select isNull(max(LogMaster_Id),0)+1 from Log_Master").Rows(0)(0))
        Dim rs As New ADODB.Recordset
        rs.Open("Select * from Log_Master", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        rs.Fields("LogMaster_Id").Value = lMaxLogId
        rs.Fields("TableChanged").Value = TableName
        rs.Fields("PrimaryKeyCoulumnName").Value = ColumnName
        rs.Fields("PrimaryKeyValue").Value = ColumnValue
        rs.Fields("ModifiedDateTime").Value = Date.Now()
        rs.Fields("ModifiedBranch").Value = gBranchCode
        rs.Fields("ModifiedBy").Value = gUserID
        rs.Fields("TaskDone").Value = TaskDone
        rs.Update()
        rs.Close()
        Return lMaxLogId
    End Function

    ''' <summary>
    ''' Logs, under the Log_Master row lMaxLogId, the appointment totals the sale is about to overwrite
    ''' (NewValues: total, services, products).
    ''' </summary>
    Public Sub UpdateLogChanges(ByVal lMaxLogId As Decimal, ByVal AppointmentID As Object, ByVal NewValues() As String)
        Dim dt As DataTable = LoadSalesTable("Select TotalAmount,ServicesTotal,ProductsTotal from Appointments_Master where AppointmentID=@p0", AppointmentID)
        If dt.Rows.Count = 0 Then Exit Sub
        Call Open_SqlConnection1()
        For i As Integer = 0 To 2
            If getDecimalValue(dt.Rows(0)(i)) <> getDecimalValue(NewValues(i)) Then
                Dim cmd As New SqlCommand("Insert into Log_Detail(Log_MasterID,ColumnName,PreviousValue,NewValue,Br_Code) values (@Id,@Col,@Prev,@New,@Br)", conn_sql)
                cmd.Parameters.AddWithValue("@Id", lMaxLogId)
                cmd.Parameters.AddWithValue("@Col", dt.Columns(i).ColumnName)
                cmd.Parameters.AddWithValue("@Prev", getStringValue(dt.Rows(0)(i), True))
                cmd.Parameters.AddWithValue("@New", NewValues(i))
                cmd.Parameters.AddWithValue("@Br", getStringValue(gBranchCode, True))
                cmd.ExecuteNonQuery()
            End If
        Next
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Logs a line of the grid taken off the sale (delete, new sale, log out) for the deleted lines report.
    ''' </summary>
    Public Sub DeletedLines(ByVal grdSales As C1FlexGrid, ByVal RowNumber As Integer, ByVal TillNo As String, ByVal ScreenName As String)
        If RowNumber < 1 Or RowNumber > grdSales.Rows.Count - 1 Then Exit Sub
        If getStringValue(grdSales(RowNumber, 0), True) = "" Then Exit Sub
        Try
            Call Open_SqlConnection1()
            Dim cmd As New SqlCommand("Insert into DeletedLines(DeletedOn,UserCode,TillNo,ProductCode,Description,Qty,UnitPrice) values (getdate(),@UserCode,@TillNo,@ProductCode,@Description,@Qty,@UnitPrice)", conn_sql)
            cmd.Parameters.AddWithValue("@UserCode", getStringValue(gUserID, True))
            cmd.Parameters.AddWithValue("@TillNo", TillNo)
            cmd.Parameters.AddWithValue("@ProductCode", getStringValue(grdSales(RowNumber, 0), True))
            cmd.Parameters.AddWithValue("@Description", getStringValue(grdSales(RowNumber, 3), True))
            cmd.Parameters.AddWithValue("@Qty", getDecimalValue(grdSales(RowNumber, 5)))
            cmd.Parameters.AddWithValue("@UnitPrice", getDecimalValue(grdSales(RowNumber, 6)))
            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            CaptureFailedLog(ex.Message, "DeletedLines-" & ScreenName)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the grid's lines under the held order lSalesOrderId.
    ''' </summary>
    Public Sub SaveHoldSalesLines(ByVal grdSales As C1FlexGrid, ByVal lSalesOrderId As Long)
        Dim lCount As Integer
        Dim rs As New ADODB.Recordset
        With rs
            .Open("Select * from HoldSales_Dtl", Conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            For lCount = 1 To grdSales.Rows.Count - 1
                ' Columns as the unhold query reads them back.
                If getStringValue(grdSales.Item(lCount, 0), True) <> "" Then
                    .AddNew()
                    .Fields("Sales_OrderID").Value = lSalesOrderId
                    .Fields("CentralProductCode").Value = grdSales.Item(lCount, 0)
                    .Fields("SupplierCode").Value = getStringValue(grdSales.Item(lCount, 2), True)
                    .Fields("ProductDescription").Value = getStringValue(grdSales.Item(lCount, 3), True)
                    .Fields("UnitOfSale").Value = getStringValue(grdSales.Item(lCount, 4), True)
                    .Fields("Qty").Value = getDecimalValue(grdSales.Item(lCount, 5))
                    .Fields("UnitPrice").Value = getDecimalValue(grdSales.Item(lCount, 6))
                    .Fields("PromotionColumn").Value = getStringValue(grdSales.Item(lCount, 7), True)
                    .Fields("DiscountValue").Value = getStringValue(grdSales.Item(lCount, 8), True)
                    .Fields("TotalPrice").Value = getDecimalValue(grdSales.Item(lCount, 9))
                    .Fields("TempQty").Value = getDecimalValue(grdSales.Item(lCount, 11))
                    .Fields("ReasonForDiscount").Value = getStringValue(grdSales.Item(lCount, 12), True)
                    .Fields("FamilyGroupName").Value = getStringValue(grdSales.Item(lCount, 13), True)
                    .Fields("IsinPromotion").Value = getStringValue(grdSales.Item(lCount, 14), True)
                    .Fields("PromotionID").Value = getDecimalValue(grdSales.Item(lCount, 15))
                    .Fields("BuyingQty").Value = getDecimalValue(grdSales.Item(lCount, 16))
                    .Fields("PromotionQty").Value = getDecimalValue(grdSales.Item(lCount, 17))
                    .Fields("PriceOverride").Value = IIf(GetBooleanValue(grdSales.Item(lCount, 18)), 1, 0)
                    .Fields("WeightofItem").Value = getDecimalValue(grdSales.Item(lCount, 19))
                    .Fields("actualsalesprice").Value = getDecimalValue(grdSales.Item(lCount, 20))
                    .Fields("HASVATRELIEF").Value = IIf(GetBooleanValue(grdSales.Item(lCount, 21)), 1, 0)
                    .Fields("HasNoDiscount").Value = IIf(GetBooleanValue(grdSales.Item(lCount, 22)), 1, 0)
                    .Update()
                End If
            Next
            .Close()
        End With
    End Sub

    ''' <summary>
    ''' Returns True when the sale (grid lines, order total NettAmount) breaks the till's line quantity or
    ''' order total limit.
    ''' </summary>
    Public Function Checkfor_HALO(ByVal grdSales As C1FlexGrid, ByVal NettAmount As Decimal) As Boolean
        Dim i As Integer
        If MaxQtyVal > 0 Then
            For i = 1 To grdSales.Rows.Count - 1
                If getDecimalValue(grdSales.Item(i, 5)) > MaxQtyVal Then
                    DialogScreen("Qty in order line is restricted to " & MaxQtyVal)
                    grdSales.Row = i
                    Return True
                End If
            Next
        End If
        If MaxPriceVal > 0 Then
            If NettAmount > MaxPriceVal Then
                DialogScreen("Order Total is restricted to " & MaxPriceVal)
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' FillGridAddFromRow for a query whose values are bound as @p0, @p1, ... (LoadSalesTable): the rows from RowStart
    ''' on (added first unless AlreadyExists), column 1 numbered with the grid row.
    ''' </summary>
    Public Sub FillSalesGridFromRow(ByVal qry As String, ByVal RowStart As Integer, ByVal grd As C1FlexGrid, ByVal AlreadyExists As Boolean, ByVal ParamArray values() As Object)
        Try
            Dim dt As DataTable = LoadSalesTable(qry, values)
            For r As Integer = 0 To dt.Rows.Count - 1
                If Not AlreadyExists Then grd.Rows.Add()
                For c As Integer = 0 To dt.Columns.Count - 1
                    grd(RowStart + r, c) = dt.Rows(r)(c)
                Next
                grd(RowStart + r, 1) = RowStart + r
            Next
            dt.Dispose()
        Catch ex As Exception
            MsgBox("Error filling data into grid. Error: " & ex.Message)
        End Try
    End Sub

End Module
