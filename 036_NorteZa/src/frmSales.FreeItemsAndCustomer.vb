' Handles promotion pricing, item deletion and customer selection on the sales grid. Rows of
' grdSales are used by product code in column 0, quantity in column 5, unit price in 6, promotion
' text in 7, line total in 9 and promotion-consumed quantity in 11.
' UpdateGridForFreeProductPromotion prices free or discounted lines, using getBuyingQtyCount to
' see how many bought units are still unconsumed. The customer handlers clear or load the customer
' panel, then recalculate the grid and totals.
Imports System.Data.OleDb

Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Imports System.Windows.Forms
Imports System.Diagnostics.Process
Imports System.Web.Mail
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Color

Imports Commedia.ComWrapper2

Imports CommediaServer.CommediaServer
Imports System.Drawing.Printing

Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both product lists are "¬"-separated codes. Column 11 accumulates quantity already consumed
    ''' by a promotion, so repeated calls discount only the unconsumed part. Several branches leave
    ''' with Exit Sub, which ends pricing for every remaining product, not just the current row.
    ''' </summary>
    Private Sub UpdateGridForFreeProductPromotion(ByVal BuyingProducts As String, ByVal GettingProducts As String, ByVal BuyingQty As Long, ByVal gettingQty As Long, ByVal DiscPerc As Decimal)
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
            ' Sets j to the smallest Int(qty / BuyingQty) across matching rows, though a zero
            ' result lets the next match replace it. For example, with BuyingQty 2 and rows of 5
            ' and 7, j = min(2, 3) = 2.
            For kk = 1 To grdSales.Rows.Count - 1
                If ProductSplitB(jj) = grdSales.Item(kk, 0) Then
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
                ' The price lookup runs for every grid row, even rows that do not match, so objRs1
                ' always holds the current getting product's price.
                str = "Sp_GetProductDetails_ProductCode '" & FixQuotes(ProductSplitG(jj)) & "'," _
                            & gettingQty & ",''"
                objRs1 = FetchRs(str)
                ' Covers buy-X-get-Y on the same product. Only whole groups of (BuyingQty +
                ' gettingQty) unconsumed units earn the discount.
                If BuyingProducts = GettingProducts And (ProductSplitG(jj) = grdSales.Item(kk, 0)) Then 'free products tht are bought
                    If ((grdSales.Item(kk, 5) - grdSales.Item(kk, 11)) / (BuyingQty + gettingQty) * gettingQty) >= 1 Then
                        ' With buy 2 get 1, DiscPerc 100, price 3, qty 7 and nothing consumed,
                        ' Int(7/3)=2 groups give p = 2*1*3 = 6. Column 9 then becomes 21-6 = 15.
                        p = Int((grdSales.Item(kk, 5) - grdSales.Item(kk, 11)) / (BuyingQty + gettingQty)) * gettingQty * (objRs1.Fields.Item("ProductPrice").Value * DiscPerc) / 100
                        grdSales.Item(kk, 6) = objRs1.Fields.Item("ProductPrice").Value
                        grdSales.Item(kk, 7) = ("£" & Format(p, "0.00") & " @ Promotions")
                        grdSales.Item(kk, 8) = ""
                        grdSales.Item(kk, 9) = objRs1.Fields.Item("ProductPrice").Value * grdSales.Item(kk, 5) - p
                        ' Marks the whole groups as consumed. In the example 7 - (7 Mod 3) = 6
                        ' units, leaving 1 unit for a later call.
                        grdSales.Item(kk, 11) = grdSales.Item(kk, 11) + (grdSales.Item(kk, 5) - grdSales.Item(kk, 11)) _
                        - ((grdSales.Item(kk, 5) - grdSales.Item(kk, 11)) Mod (BuyingQty + gettingQty))
                    End If
                ElseIf ProductSplitG(jj) = grdSales.Item(kk, 0) Then 'free products that are available in the grid

                    ' A row that already carries promotion text ends the whole routine, so a line
                    ' is never priced twice.
                    If grdSales.Item(kk, 7) <> "" Then
                        Exit Sub
                    End If
                    ' The free quantity cannot exceed the number of bought groups counted above.
                    If j1 > j Then
                        j1 = j
                    End If
                    str = "Sp_GetFreeProducts_Multi_Promotion '" & FixQuotes(ProductSplitG(jj)) & "'"
                    objRs2 = FetchRs(str)
                    ' These form-level accumulators let several promotions add up their discount
                    ' and quantity on the same free row.
                    PreviousPromotionlPrice = 0
                    PreviousPromotionQty = 0
                    If objRs2.EOF = False Then
                        Do Until objRs2.EOF = True
                            ' j is reused here as the unconsumed quantity of this promotion's
                            ' buying product.
                            j = getBuyingQtyCount(objRs2.Fields("Buying_CentralProductCode").Value)
                            If j > 0 Then                                 'Open check when buying product not present
                                ' When earlier promotions have already covered the full row
                                ' quantity, nothing is left to discount.
                                If PreviousPromotionQty = grdSales.Item(kk, 5) Then
                                    Exit Sub
                                End If
                                If PreviousPromotionQty = 0 Then
                                    j1 = j1
                                Else
                                    ' After the first promotion, only the row quantity not yet
                                    ' covered remains to be priced.
                                    j1 = grdSales.Item(kk, 5) - PreviousPromotionQty
                                End If
                                If j1 > j Or j1 = 0 Then
                                    j1 = j
                                End If
                                ' Consumed quantity is recorded only when the promotion names a
                                ' single buying product. Multi-product codes get the discount but
                                ' nothing is marked against them.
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
                                ' For example, j1 = 2, price 4 and Discount_Percentage 100 give p
                                ' = 8. Column 7 then shows "£8.00 @ Promotions" and column 9
                                ' becomes 4*2-8 = 0.
                                p = Int(j1) * (objRs1.Fields.Item("ProductPrice").Value * objRs2.Fields.Item("Discount_Percentage").Value) / 100
                                PreviousPromotionlPrice = PreviousPromotionlPrice + p
                                PreviousPromotionQty = PreviousPromotionQty + j1
                                grdSales.Item(kk, 6) = objRs1.Fields.Item("ProductPrice").Value
                                grdSales.Item(kk, 7) = ("£" & Format(PreviousPromotionlPrice, "0.00") & " @ Promotions")
                                grdSales.Item(kk, 8) = ""
                                grdSales.Item(kk, 9) = objRs1.Fields.Item("ProductPrice").Value * grdSales.Item(kk, 5) - PreviousPromotionlPrice
                                If objRs2.EOF = True Then Exit Sub
                                objRs2.MoveNext()
                            Else
                                ' Reached when the buying product has no unconsumed units, so no
                                ' further promotions are tried.
                                Exit Sub
                            End If
                        Loop
                    End If
                End If
            Next 'next row number loop
        Next ' next freeproducts loop
    End Sub


    ''' <summary>
    ''' Returns column 5 minus column 11 of the last grid row matching any listed code; earlier
    ''' matches are overwritten, not summed. If no row matches, k stays Nothing and converts to 0.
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

    ''' <summary>
    ''' Event which is raised when changing the Customer Type
    ''' Updates the grid sales values and refresh the grid with the new information
    ''' </summary>
    Private Sub cmbTypeOfCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTypeOfCustomer.SelectedIndexChanged
        ClearCustomerDetails()
        ' Choosing "None" keeps the previously stored customer type, while the customer panel is
        ' still cleared.
        If cmbTypeOfCustomer.Text <> "None" Then
            TypeOfCustomer = cmbTypeOfCustomer.Text
        End If
        RefreshGrid()
        FillTotals(False)
    End Sub

    Private Sub cmdDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteItem.Click
        ' Row 0 is the grid header, so RowSel must be at least 1. A service line makes the handler
        ' leave before the refresh and renumbering.
        If grdSales.RowSel > 0 Then
            If IsAService(grdSales.RowSel) Then Exit Sub
            grdSales.RemoveItem(grdSales.RowSel)
        End If
        RefreshGrid()
        FillTotals(False)
        LineDisplay(grdSales.Rows.Count - 1)
        Dim i As Integer
        ' Renumbers column 1 sequentially from 1 so line numbers have no gap after a removal.
        For i = 1 To grdSales.Rows.Count - 1
            grdSales.Item(i, 1) = i
        Next
    End Sub

    Private Function IsAService(ByVal RowNum As Integer) As Boolean
        IsAService = True
        ' The match is case-insensitive and can fall anywhere in the code, so any code containing
        ' "service" counts.
        If InStr(grdSales.Item(RowNum, 0), "SERVICE", CompareMethod.Text) = 0 Then
            IsAService = False
        End If
    End Function

    Private Sub cmdCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCustomer.Click
        Dim frmSearch As New frmSalesCustomerSearch
        ' The dialog is modal, so SearchStr is read only after it closes; an empty string means
        ' nothing was chosen.
        frmSearch.ShowDialog()
        If Len(frmSearch.SearchStr) > 0 Then
            ' Clearing the type selection raises cmbTypeOfCustomer_SelectedIndexChanged when the
            ' index actually changes, which clears the panel and refreshes the grid before the new
            ' details load.
            cmbTypeOfCustomer.SelectedIndex = -1
            GetCustomerDetails(frmSearch.SearchStr)
        End If
    End Sub

    Private Sub GetCustomerDetails(ByVal CustomerAccNo As String)
        ' The panel is cleared first, so an empty or unknown account number leaves it blank.
        ClearCustomerDetails()
        If CustomerAccNo = "" Then Exit Sub
        Dim objRs As New ADODB.Recordset
        ' The subqueries total the unpaid balance on sales not linked to an appointment, on
        ' appointments, and on refunds, with each defaulting to 0 through isNull.
        Dim strSql As String = "Select Customer_Title,Customer_FirstName,Customer_LastName,Customer_Address,Customer_AddressLine2,Customer_Town,Customer_PostCode,Credit_Limit,(Select isNull(Sum(TotalBillAmount-ActuallyPaidExcludingCredit),0) from Sales_Mst where  Cust_Id=Customer_AcNo and AppointmentID=0) as SalesDueAmount,(Select isNull(Sum(TotalAmount-ActuallyPaidExcludingCredit),0) from Appointments_Master where  CustomerAccNo=Customer_AcNo) as ServicesDueAmount,(Select isNull(Sum(RefundAmount-RefundActuallyPaidExcludingCredit),0) from Refund_Mst where  CustomerID=Customer_AcNo) as RefundAmt,DoNotDisplayOnReceipt from Customers where Customer_AcNo='" & FixQuotes(CustomerAccNo) & "'"
        objRs = FetchRs(strSql)
        If objRs.EOF = False Then
            lblCustomerName.Text = objRs.Fields("Customer_Title").Value + objRs.Fields("Customer_FirstName").Value + " " + objRs.Fields("Customer_LastName").Value
            lblAddress.Text = objRs.Fields("Customer_Address").Value + ControlChars.Lf + objRs.Fields("Customer_AddressLine2").Value
            ' The account number is kept in the label's Tag.
            lblAddress.Tag = CustomerAccNo
            lblTown.Text = objRs.Fields("Customer_Town").Value
            lblPostCode.Text = objRs.Fields("Customer_PostCode").Value
            lblCreditLimitValue.Text = Format(objRs.Fields("Credit_Limit").Value, "0.00")
            ' Available credit is the limit minus sales and service dues, plus refunds. For
            ' example, limit 500, sales 120, services 30 and refunds 20 give 500 - (120 + 30 - 20)
            ' = 370.00.
            lblCreditAvailable.Text = Format(objRs.Fields("Credit_Limit").Value - (objRs.Fields("SalesDueAmount").Value + objRs.Fields("ServicesDueAmount").Value - objRs.Fields("RefundAmt").Value), "0.00")
            ' When the customer's flag is 1, both credit figures show 0 whatever the computed
            ' values are.
            If objRs.Fields("DoNotDisplayOnReceipt").Value = 1 Then
                lblCreditLimitValue.Text = 0
                lblCreditAvailable.Text = 0
            End If
        End If
        objRs.Close()
    End Sub

End Class
