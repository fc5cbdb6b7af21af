Imports System.Data.SqlClient
Imports ADODB

Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies a buy-some-get-some promotion to the grid (as the back office's sales screen does). Both product lists are separated by "¬".
    ''' Grid columns: 0 product code, 5 quantity, 6 unit price, 7 discount text, 9 line total, 11
    ''' units already used by a promotion.
    ''' </summary>
    Private Sub UpdateGridForFreeProductPromotion(ByVal BuyingProducts As String, ByVal GettingProducts As String, ByVal BuyingQty As Long, ByVal gettingQty As Long, ByVal DiscPerc As Decimal, Optional ByVal promotionname As String = "")
        Dim jj As Integer, kk As Integer
        Dim ProductSplitB As Object
        Dim ProductSplitG As Object
        Dim j As Long, j1 As Long, jj1 As Integer, kk1 As Integer
        Dim p As Decimal
        Dim objRs1 As New ADODB.Recordset
        Dim objRs2 As New ADODB.Recordset
        ProductSplitB = Split(BuyingProducts, "¬")
        ProductSplitG = Split(GettingProducts, "¬")
        'Check if min  bying  Qty is meeting
        For jj = 0 To UBound(ProductSplitB)
            For kk = 1 To grdSales.Rows.Count - 1
                If ProductSplitB(jj) = grdSales.Item(kk, 0) Then
                    ' j keeps the fewest full buying sets across all buying products, with 0
                    ' meaning not yet set. For example, quantities 6 and 4 with BuyingQty 2 give
                    ' 2.
                    If j > (grdSales.Item(kk, 5) / BuyingQty) Or j = 0 Then
                        j = (grdSales.Item(kk, 5) / BuyingQty)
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
                        grdSales.Item(kk, 11) = (grdSales.Item(kk, 5) - grdSales.Item(kk, 11)) _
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
                            j = getBuyingQtyCount(objRs2.Fields("Buying_CentralProductCode").Value)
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
    Private Function getBuyingQtyCount(ByVal BuyingProducts As String) As Long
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


    Private Function IsAService(ByVal RowNum As Integer) As Boolean
        ' Any product code containing "SERVICE", in any case, counts as a service line.
        Return InStr(getStringValue(grdSales.Item(RowNum, 0), True), "SERVICE", CompareMethod.Text) > 0
    End Function

    ''' <summary>
    ''' Opens a Log_Master row for a change the sale makes to another table (the appointment it pays).
    ''' </summary>
    Private Sub UpdateLogMaster(ByVal TaskDone As String, ByVal TableName As String, ByVal ColumnName As String, ByVal ColumnValue As String)
        lMaxLogId = CDec(LoadDataTable("Select isNull(max(LogMaster_Id),0)+1 from Log_Master").Rows(0)(0))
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
    End Sub

    ''' <summary>
    ''' Logs, under the Log_Master row just opened, the appointment totals the sale is about to overwrite.
    ''' </summary>
    Private Sub UpdateLogChanges()
        Dim dt As DataTable = LoadSalesTable("Select TotalAmount,ServicesTotal,ProductsTotal from Appointments_Master where AppointmentID=@p0", AppointmentID)
        If dt.Rows.Count = 0 Then Exit Sub
        Dim NewValues() As String = {getDecimalValue(lblNettAmounttoPay.Text) + getDecimalValue(lblDeposit.Text), lblServicesNett.Text, lblProductsNett.Text}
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

    Private Sub frmSales_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
    End Sub

    Private Sub lblAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAddress.Click
        cmdCustomer_Click(sender, e)
    End Sub

    Private Sub lblProductsNett_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProductsNett.Click
        txtProductCode.Focus()
    End Sub
End Class
