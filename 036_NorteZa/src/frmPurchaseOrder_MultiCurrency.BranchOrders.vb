' Links branch purchase orders to a head-office purchase order for one supplier, driven by the
' branch allocations packed into column 22 of grdPurchaseOrderList. Update_BranchPurchaseOrders
' first gathers the branch order codes named in those allocations, creating a head-office branch
' order through Add_HO_BranchOrder when the head-office branch has none, and stamps those order
' headers with the head-office code. It then walks the allocations again to adjust product
' back-order quantities and to insert or update Br_Purchase_Order_Details rows. SqlNumber formats
' numbers for the SQL text, and all database work goes through the shared Conn connection.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmPurchaseOrder_MultiCurrency
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region


    ''' <summary>
    ''' Runs two passes over the grid from row 1: the first collects branch order codes, the second
    ''' writes quantities and detail rows.
    ''' </summary>
    Private Sub Update_BranchPurchaseOrders(ByVal HOPurchaseOrderCode As String, ByVal SupplierCode As String)
        Try
            Dim rsBranchPOH As New ADODB.Recordset
            Dim rsBranchPOD As New ADODB.Recordset
            Dim rsBranchOrderSupplier As New ADODB.Recordset
            Dim rsHOProduct As New ADODB.Recordset
            Dim rsQTY_IN_UOS As New ADODB.Recordset
            Dim HOBranchOrderCode As String
            Dim rowindex, rowindex_heads As Integer
            ' Column 22 holds allocations separated by "``", each split on "^^" into fields: 0 is
            ' the POD_ID, 1 a branch code, 3 a quantity and 5 a branch order code.
            Dim details, details1 As Object
            Dim OrderDetails As Decimal
            ' Grows into a quoted, comma-separated list such as 'A','B' that is used directly
            ' inside the SQL IN clause below.
            Dim OS_order_placed As String
            For rowindex = 1 To grdPurchaseOrderList.Rows.Count - 1
                If Len(grdPurchaseOrderList(rowindex, 22)) > 0 Then
                    details = Split(grdPurchaseOrderList.Item(rowindex, 22), "``")
                    For rowindex_heads = 0 To UBound(details)
                        details1 = Split(details(rowindex_heads), "^^")
                        ' The case-insensitive InStr test against the list built so far keeps each
                        ' order code from being added twice.
                        If InStr(OS_order_placed, details1(5), CompareMethod.Text) = 0 Then
                            ' Only the first allocation belonging to HOBranchCode sets the
                            ' head-office branch order code; later matches are ignored.
                            If HOBranchOrderCode = "" Then
                                If details1(1) = HOBranchCode Then
                                    HOBranchOrderCode = details1(5)
                                End If
                            End If
                            If OS_order_placed <> "" Then
                                OS_order_placed = OS_order_placed & ",'" & FixQuotes(details1(5)) & "'"
                            Else
                                OS_order_placed = "'" & FixQuotes(details1(5)) & "'"
                            End If
                        End If
                    Next
                End If
            Next
            ' When no allocation names a head-office branch order, a new header row is created so
            ' the new detail rows below have an order to belong to.
            If HOBranchOrderCode = "" Then HOBranchOrderCode = Add_HO_BranchOrder(SupplierCode)
            If OS_order_placed <> "" Then
                OS_order_placed = OS_order_placed & ",'" & FixQuotes(HOBranchOrderCode) & "'"
            Else
                OS_order_placed = "'" & FixQuotes(HOBranchOrderCode) & "'"
            End If
            ' Stamps every collected branch order header for this supplier, including the
            ' head-office one, with the head-office purchase order code.
            Conn.Execute("Update Br_Purchase_Orders set HeadOffice_PUR_ORDER_CODE='" & FixQuotes(HOPurchaseOrderCode) & "' where SUPPLIER_CODE='" & FixQuotes(SupplierCode) & "' and Branch_PUR_ORDER_CODE in (" & OS_order_placed & ")")
            For rowindex = 1 To grdPurchaseOrderList.Rows.Count - 1
                ' Unlike the first pass, which skips rows with no allocations, this loop stops at
                ' the first such row, so later rows are not processed here.
                If Len(grdPurchaseOrderList(rowindex, 22)) = 0 Then
                    Exit For
                End If
                details = Split(grdPurchaseOrderList.Item(rowindex, 22), "``")
                For rowindex_heads = 0 To UBound(details)
                    details1 = Split(details(rowindex_heads), "^^")
                    If details1(1) = HOBranchCode Then
                        If Len(details1(5)) > 0 Then
                            ' OrderDetails is the change in ordered quantity: the full quantity
                            ' when adding, otherwise the new quantity minus the stored QTY_IN_UOS,
                            ' e.g. stored 4 and new 10 gives 6.
                            If Mode = "Add" Then
                                OrderDetails = details1(3)
                            Else
                                rsQTY_IN_UOS = FetchRs("Select QTY_IN_UOS from Br_Purchase_Order_Details where POD_ID=" & SqlNumber(details1(0)))
                                If Not rsQTY_IN_UOS.EOF Then
                                    OrderDetails = details1(3) - rsQTY_IN_UOS.Fields(0).Value
                                Else
                                    OrderDetails = details1(3)
                                End If
                                rsQTY_IN_UOS.Close()
                            End If
                        End If
                        rsHOProduct.Open("Select BackOrder_Qty from Product_Master where Central_Product_Code='" & FixQuotes(grdPurchaseOrderList(rowindex, 2)) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        If Not rsHOProduct.EOF Then
                            ' The back-order total is clamped at zero: with BackOrder_Qty 3 and a
                            ' change of -5 the sum is -2, so 0 is stored.
                            If (rsHOProduct.Fields("BackOrder_Qty").Value + OrderDetails) <= 0 Then
                                rsHOProduct.Fields("BackOrder_Qty").Value = 0
                            Else
                                rsHOProduct.Fields("BackOrder_Qty").Value = rsHOProduct.Fields("BackOrder_Qty").Value + OrderDetails
                            End If
                        End If
                        rsHOProduct.Update()
                        rsHOProduct.Close()
                        ' A missing or zero POD_ID marks an allocation with no detail row yet, so
                        ' a new row is inserted under the head-office branch order; otherwise the
                        ' existing row is updated.
                        If Len(details1(0)) = 0 Or details1(0) = 0 Then
                            rsBranchPOD.Open("Select * from Br_Purchase_Order_Details", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                            rsBranchPOD.AddNew()
                            rsBranchPOD.Fields("Branch_PUR_ORDER_CODE").Value = HOBranchOrderCode
                            rsBranchPOD.Fields("HeadOffice_PUR_ORDER_CODE").Value = HOPurchaseOrderCode
                            rsBranchPOD.Fields("CentralProductCode").Value = grdPurchaseOrderList(rowindex, 2)
                            rsBranchPOD.Fields("SUPP_PROD_CODE").Value = grdPurchaseOrderList(rowindex, 4)
                            rsBranchPOD.Fields("Notes").Value = grdPurchaseOrderList(rowindex, 6)
                            rsBranchPOD.Fields("COST_PER_UOP").Value = Format(grdPurchaseOrderList(rowindex, 8), "0.00")
                            rsBranchPOD.Fields("QTY_IN_UOP").Value = CDec(grdPurchaseOrderList.Item(rowindex, 9))
                            rsBranchPOD.Fields("TOTAL_COST").Value = Format(grdPurchaseOrderList.Item(rowindex, 10), "0.00")
                            ' The unit of purchase is found by matching the grid's unit name in
                            ' column 7; if no unit matches, UOP_ID stays unset.
                            rsBranchOrderSupplier = FetchRs("Select Unit_Id from Unit_Of_Measure where Unit_Name='" & FixQuotes(grdPurchaseOrderList.Item(rowindex, 7)) & "'")
                            If Not rsBranchOrderSupplier.EOF Then
                                rsBranchPOD.Fields("UOP_ID").Value = rsBranchOrderSupplier.Fields("Unit_Id").Value
                            End If
                            rsBranchOrderSupplier.Close()
                            rsBranchPOD.Fields("QTY_IN_UOS").Value = CDec(details1(3))
                            rsBranchPOD.Update()
                        Else
                            Conn.Execute("Update Br_Purchase_Order_Details set HeadOffice_PUR_ORDER_CODE='" & FixQuotes(HOPurchaseOrderCode) & "',QTY_IN_UOS=" & SqlNumber(details1(3)) & " where POD_ID=" & SqlNumber(details1(0)))
                        End If
                    Else
                        ' Allocations for other branches only get their quantity and head-office
                        ' code refreshed and leave back-order totals unchanged.
                        Conn.Execute("Update Br_Purchase_Order_Details set QTY_IN_UOS=" & SqlNumber(details1(3)) & " ,HeadOffice_PUR_ORDER_CODE='" & FixQuotes(HOPurchaseOrderCode) & "' where POD_ID=" & SqlNumber(details1(0)))
                    End If
                Next
            Next
        Catch
            ' Any error ends the whole update with a message; statements already executed are not
            ' rolled back here.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' CDec followed by invariant-culture formatting always writes "." as the decimal separator,
    ''' whatever the local settings; non-numeric input throws.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        Return CDec(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Creates a new head-office branch purchase order header for the supplier and returns its
    ''' code.
    ''' </summary>
    Private Function Add_HO_BranchOrder(ByVal SupplierCode As String) As String
        Try
            Dim rsBranchPOH As New ADODB.Recordset
            rsBranchPOH.Open("Select * from Br_Purchase_Orders", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Dim No As Decimal
            No = GetMaxID("Br_Purchase_Orders")
            ' The code joins HOBranchCode, "/POD/", today's date converted to text and the number
            ' from GetMaxID, which is also stored as Br_PURCHASE_ID.
            Add_HO_BranchOrder = HOBranchCode & "/POD/" & VB.DateAndTime.Today.Date & "/" & No
            rsBranchPOH.AddNew()
            rsBranchPOH.Fields("Br_PURCHASE_ID").Value = No
            rsBranchPOH.Fields("Branch_PUR_ORDER_CODE").Value = Add_HO_BranchOrder
            rsBranchPOH.Fields("ORDER_DATE").Value = Now()
            rsBranchPOH.Fields("NOTES").Value = txtNotes.Text
            rsBranchPOH.Fields("SUPPLIER_CODE").Value = SupplierCode
            rsBranchPOH.Fields("STATUS").Value = "Order Placed"
            rsBranchPOH.Fields("BRANCHCODE").Value = HOBranchCode
            rsBranchPOH.Fields("Delivery_Date").Value = VB.DateAndTime.Today.Date
            rsBranchPOH.Fields("CREATEDBY").Value = gUserID
            rsBranchPOH.Fields("CREATEDDateTime").Value = Now()
            rsBranchPOH.Fields("ModifiedBy").Value = gUserID
            rsBranchPOH.Fields("ModifiedDateTime").Value = Now()
            rsBranchPOH.Update()
            rsBranchPOH.Close()
        Catch ex As Exception
            ' After this message the function returns whatever code was assigned before the
            ' failure, or Nothing if none was.
            MsgBox("Error in Creating the new Purchase Order for Branch", MsgBoxStyle.Information, AppTitle)
        End Try
    End Function
End Class
