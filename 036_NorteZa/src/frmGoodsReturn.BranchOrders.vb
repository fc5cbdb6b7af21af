' Links the branch purchase orders in the grid to a head-office refund order, and keeps each grid
' row's derived cost and VAT columns current as the user edits. Update_BranchPurchaseOrders reads
' the packed data in grid column 22. It reuses the head-office branch's order or creates one
' through Add_HO_BranchOrder. It then updates order headers, detail lines and product back-order
' quantities through the shared Conn connection. SqlNumber formats the numeric values placed into
' SQL text. The AfterEdit handler recomputes a row after column 8 or 10 changes and then calls
' UpdateTotals, and CheckOrderStatus compares two grid columns on every row.
Imports System.Data.SqlClient
Imports System.Management
Partial Public Class frmGoodsReturn

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 22 of a grid row holds entries separated by `` whose fields are separated by ^^.
    ''' Fields 0, 1, 3 and 5 are read as the detail POD_ID, the branch code, the quantity and the
    ''' branch order code. The first pass collects order codes, the header update tags them with
    ''' HORefundOrderCode, and the second pass writes detail lines and back-order quantities.
    ''' </summary>
    Private Sub Update_BranchPurchaseOrders(ByVal HORefundOrderCode As String, ByVal SupplierCode As String)
        Try


            Dim rsOrders As New ADODB.Recordset
            Dim rsDetails As New ADODB.Recordset
            Dim rsBranchProducts As New ADODB.Recordset
            Dim rsHOProd As New ADODB.Recordset

            Dim rsBackOrderQty As New ADODB.Recordset
            Dim BRPurchaseOrderCode As String
            Dim i As Integer
            Dim J As Integer
            Dim arrRowNumbers As Object
            Dim arrTempNumbers As Object
            Dim SingleQty As Decimal
            Dim BRPurchaseOrderCodes As String

            ' This pass skips rows whose column 22 is empty and keeps going to the last row.
            For i = 1 To grdPurchaseOrderList.Rows.Count - 1
                If Len(grdPurchaseOrderList(i, 22)) > 0 Then
                    arrRowNumbers = Split(grdPurchaseOrderList(i, 22), "``")
                    For J = 0 To UBound(arrRowNumbers)
                        arrTempNumbers = Split(arrRowNumbers(J), "^^")
                        ' Each order code is appended only once. The check is a case-insensitive
                        ' search of the quoted list built so far, and InStr returns 0 while that
                        ' list is still Nothing, so the first code always passes.
                        If (InStr(BRPurchaseOrderCodes, (arrTempNumbers(5)), CompareMethod.Text) = 0) Then
                            ' The first code found for HOBranchCode becomes the order that newly
                            ' inserted detail lines attach to.
                            If BRPurchaseOrderCode = "" Then
                                If arrTempNumbers(1) = HOBranchCode Then
                                    BRPurchaseOrderCode = arrTempNumbers(5)
                                End If
                            End If

                            If BRPurchaseOrderCodes <> "" Then
                                BRPurchaseOrderCodes = BRPurchaseOrderCodes & ",'" & FixQuotes(arrTempNumbers(5)) & "'"
                            Else
                                BRPurchaseOrderCodes = "'" & FixQuotes(arrTempNumbers(5)) & "'"
                            End If
                        End If
                    Next
                End If
            Next

            ' When no entry belongs to HOBranchCode, a new order header is created and its code
            ' becomes that target.
            If BRPurchaseOrderCode = "" Then
                BRPurchaseOrderCode = Add_HO_BranchOrder(SupplierCode)
            End If

            ' The target code is appended even if it is already listed, which gives a list such as
            ' 'A','B','A'. The repeat is harmless inside IN.
            If BRPurchaseOrderCodes <> "" Then
                BRPurchaseOrderCodes = BRPurchaseOrderCodes & ",'" & FixQuotes(BRPurchaseOrderCode) & "'"
            Else
                BRPurchaseOrderCodes = "'" & FixQuotes(BRPurchaseOrderCode) & "'"
            End If

            ' Only headers of this supplier are tagged with the refund order code.
            Conn.Execute("Update Br_Purchase_Orders set HeadOffice_PUR_ORDER_CODE='" & FixQuotes(HORefundOrderCode) & "' where SUPPLIER_CODE='" & FixQuotes(SupplierCode) & "' and Branch_PUR_ORDER_CODE in (" & BRPurchaseOrderCodes & ")")

            ' Unlike the first pass, this pass stops at the first row whose column 22 is empty, so
            ' later rows are not processed.
            For i = 1 To grdPurchaseOrderList.Rows.Count - 1
                If Len(grdPurchaseOrderList(i, 22)) = 0 Then Exit For
                arrRowNumbers = Split(grdPurchaseOrderList(i, 22), "``")
                For J = 0 To UBound(arrRowNumbers)
                    arrTempNumbers = Split(arrRowNumbers(J), "^^")
                    If arrTempNumbers(1) = HOBranchCode Then

                        If Len(arrTempNumbers(5)) > 0 Then

                            ' When editing, only the change is added to the back order. With 4
                            ' already stored in QTY_IN_UOS and 10 now entered, SingleQty is 6. A
                            ' POD_ID with no stored row counts the full quantity.
                            If Mode = "Add" Then
                                SingleQty = arrTempNumbers(3)
                            Else

                                rsHOProd = FetchRs("Select QTY_IN_UOS from Br_Purchase_Order_Details where POD_ID=" & SqlNumber(arrTempNumbers(0)))

                                If Not rsHOProd.EOF Then
                                    'Already Really Ordered Before
                                    SingleQty = arrTempNumbers(3) - rsHOProd.Fields(0).Value
                                Else
                                    SingleQty = arrTempNumbers(3)
                                End If
                                rsHOProd.Close()
                            End If
                        End If

                        ' The back-order quantity of the product in column 2 is raised by
                        ' SingleQty and floored at zero. For example, -5 plus 3 gives -2, which is
                        ' stored as 0, while 2 plus 3 gives 5.
                        rsBackOrderQty.Open("Select BackOrder_Qty from Product_Master where Central_Product_Code='" & FixQuotes(grdPurchaseOrderList(i, 2)) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                        If Not rsBackOrderQty.EOF Then
                            If rsBackOrderQty.Fields("BackOrder_Qty").Value + SingleQty <= 0 Then
                                rsBackOrderQty.Fields("BackOrder_Qty").Value = 0
                            Else
                                rsBackOrderQty.Fields("BackOrder_Qty").Value = rsBackOrderQty.Fields("BackOrder_Qty").Value + SingleQty
                            End If
                        End If
                        rsBackOrderQty.Update()
                        rsBackOrderQty.Close()

                        ' OrElse keeps an empty field from reaching the numeric comparison. A
                        ' missing or zero POD_ID means the line has no detail row yet, so one is
                        ' inserted.
                        If Len(arrTempNumbers(0)) = 0 OrElse arrTempNumbers(0) = 0 Then
                            '"Branch_PUR_ORDER_CODE" =  Branch Orders
                            '"HeadOffice_PUR_ORDER_CODE" = RND Order
                            rsDetails.Open("Select * from Br_Purchase_Order_Details", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                            rsDetails.AddNew()
                            ' The new line is attached to the head-office branch's order chosen or
                            ' created above, not to the code carried in field 5.
                            rsDetails.Fields("Branch_PUR_ORDER_CODE").Value = BRPurchaseOrderCode
                            rsDetails.Fields("HeadOffice_PUR_ORDER_CODE").Value = HORefundOrderCode
                            rsDetails.Fields("CentralProductCode").Value = grdPurchaseOrderList(i, 2)
                            rsDetails.Fields("SUPP_PROD_CODE").Value = grdPurchaseOrderList(i, 4)
                            rsDetails.Fields("Notes").Value = grdPurchaseOrderList(i, 6)
                            rsDetails.Fields("COST_PER_UOP").Value = Format(grdPurchaseOrderList(i, 8), "0.00")
                            rsDetails.Fields("QTY_IN_UOP").Value = CDec(grdPurchaseOrderList(i, 9))
                            rsDetails.Fields("TOTAL_COST").Value = Format(grdPurchaseOrderList(i, 10), "0.00")

                            ' The unit name in column 7 is mapped to Unit_Id. With no matching
                            ' unit, UOP_ID is left unassigned on the new row.
                            rsBranchProducts = FetchRs("Select Unit_Id from Unit_Of_Measure where Unit_Name='" & FixQuotes(grdPurchaseOrderList(i, 7)) & "'")

                            If Not rsBranchProducts.EOF Then
                                rsDetails.Fields("UOP_ID").Value = rsBranchProducts.Fields("Unit_Id").Value
                            End If

                            rsBranchProducts.Close()
                            rsDetails.Fields("QTY_IN_UOS").Value = CDec(arrTempNumbers(3))
                            rsDetails.Update()
                            rsDetails.Close()
                        Else
                            ' An existing line keeps its row and only gets the refund order code
                            ' and the quantity from field 3.
                            Conn.Execute("Update Br_Purchase_Order_Details set HeadOffice_PUR_ORDER_CODE='" & FixQuotes(HORefundOrderCode) & "',QTY_IN_UOS=" & SqlNumber(arrTempNumbers(3)) & " where POD_ID=" & SqlNumber(arrTempNumbers(0)))
                        End If
                    Else
                        ' Entries of other branches only get their quantity and refund code
                        ' updated, and their back-order quantities are not changed.
                        Conn.Execute("Update Br_Purchase_Order_Details set QTY_IN_UOS=" & SqlNumber(arrTempNumbers(3)) & " ,HeadOffice_PUR_ORDER_CODE='" & FixQuotes(HORefundOrderCode) & "' where POD_ID=" & SqlNumber(arrTempNumbers(0)))
                    End If
                Next
            Next

        Catch ex As Exception
            ' Any failure shows the error text, and the remaining rows and steps are skipped.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a new Br_Purchase_Orders header for HOBranchCode and the given supplier, with status
    ''' "Order Placed", and returns its generated order code.
    ''' </summary>
    Private Function Add_HO_BranchOrder(ByVal SupplierCode As String) As String
        Dim BRPurchaseOrderCode As String
        Try
            Dim rec_Orders As New ADODB.Recordset
            rec_Orders.Open("Select * from Br_Purchase_Orders", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            Dim BRPurchaseOrderID As Decimal = GetMaxID("Br_Purchase_Orders")

            ' With HOBranchCode "HO" and ID 17, the code is "HO/POD/" followed by today's date in
            ' the current culture's short format, then "/17".
            BRPurchaseOrderCode = HOBranchCode & "/POD/" & Today.Date & "/" & BRPurchaseOrderID

            rec_Orders.AddNew()
            rec_Orders.Fields("Br_PURCHASE_ID").Value = BRPurchaseOrderID
            rec_Orders.Fields("Branch_PUR_ORDER_CODE").Value = BRPurchaseOrderCode
            rec_Orders.Fields("ORDER_DATE").Value = Date.Now
            rec_Orders.Fields("NOTES").Value = txtNotes.Text
            rec_Orders.Fields("SUPPLIER_CODE").Value = SupplierCode
            rec_Orders.Fields("STATUS").Value = "Order Placed"
            rec_Orders.Fields("BRANCHCODE").Value = HOBranchCode
            rec_Orders.Fields("Delivery_Date").Value = Today.Date
            rec_Orders.Fields("CREATEDBY").Value = gUserID
            rec_Orders.Fields("CREATEDDateTime").Value = Date.Now
            rec_Orders.Fields("ModifiedBy").Value = gUserID
            rec_Orders.Fields("ModifiedDateTime").Value = Date.Now
            rec_Orders.Update()
            rec_Orders.Close()
        Catch ex As Exception
            MsgBox("Error in Creating the new Purchase Order for Branch", MsgBoxStyle.Information, AppTitle)
        End Try
        ' If the failure happens before the code is built, Nothing is returned. If it happens
        ' after, the code is returned even though the header may not have been saved.
        Return BRPurchaseOrderCode
    End Function

    ''' <summary>
    ''' Converts with CDec and writes with the invariant culture, so the decimal separator in SQL is
    ''' always a point. On a comma-decimal locale, "2,5" becomes "2.5". A non-numeric value throws.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        Return CDec(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Returns "Full Order Received" when column 9 equals column 14 on every row, including when
    ''' the grid has no rows past index 0. Otherwise it keeps the status already shown in
    ''' lblOrderStatus.
    ''' </summary>
    Private Function CheckOrderStatus() As String
        Dim i As Integer
        Dim OrderStatus As String = "Full Order Received" 'Received All Products

        For i = 1 To grdPurchaseOrderList.Rows.Count - 1
            If grdPurchaseOrderList(i, 9) = grdPurchaseOrderList(i, 14) Then 'Ordered - Received
            Else
                OrderStatus = lblOrderStatus.Text
                Exit For
            End If
        Next

        Return OrderStatus
    End Function

    ''' <summary>
    ''' Works from RowSel and ColSel rather than the event arguments. Editing column 8 sets column 9
    ''' to column 7 times column 8, column 12 to column 9 plus column 10 percent of it, and column
    ''' 11 to their difference. For example, 4 and 2.50 give 10, and a column 10 value of 15 gives
    ''' 11.50 and 1.50.
    ''' </summary>
    Private Sub grdPurchaseOrderList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdPurchaseOrderList.AfterEdit
        Try
            Dim intRow As Integer
            intRow = grdPurchaseOrderList.RowSel
            If grdPurchaseOrderList.ColSel = 8 Then
                grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 9) = grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 7) * grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 8)
                grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 12) = Format(grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 9) + grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 10) / 100 * grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 9), "0.00")
                grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 11) = grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 12) - grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 9)
            End If

            If grdPurchaseOrderList.ColSel = 10 Then
                Dim rsVat As New ADODB.Recordset
                ' Looks up a non-deleted Vat_Master rate equal to column 11's value. When none
                ' exists, column 10 is reset to 0 before column 12 and column 11 are recomputed.
                rsVat = FetchRs("Select * from Vat_Master where Is_Deleted='N' and Vat_Percentage=" & SqlNumber(grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 11)))

                If rsVat.EOF Then
                    MsgBox("You cannot key in your own VAT Percentages", MsgBoxStyle.Information, AppTitle)
                    grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 10) = 0
                End If
                rsVat.Close()
                grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 12) = Format(grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 9) + grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 10) / 100 * grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 9), "0.00")
                grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 11) = grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 12) - grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 9)
            End If

            ' Repeats the first column 8 block. Its inputs have not changed, so the results are
            ' identical.
            If grdPurchaseOrderList.ColSel = 8 Then
                grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 9) = grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 7) * grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 8)
                grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 12) = Format(grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 9) + grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 10) / 100 * grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 9), "0.00")
                grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 11) = grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 12) - grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 9)
            End If

            If grdPurchaseOrderList.ColSel = 10 Then
                ' After a column 10 edit, column 7 is derived back as column 9 divided by column
                ' 8.
                grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 7) = grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 9) / grdPurchaseOrderList(grdPurchaseOrderList.RowSel, 8)
            End If

            ' Runs after every edit, including edits to columns other than 8 and 10.
            UpdateTotals()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

End Class
