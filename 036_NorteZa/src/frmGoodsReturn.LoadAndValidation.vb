' Builds the goods-return form for adding a new return or showing a stored one, and checks that a
' return is complete before it is saved. Load fills the combo lists, reads the stock location and
' branch name, and resets the grid through IntialiseNewOrder. In Modify mode it then calls
' FillGRVDetails, which loads the saved header and lines for SelectedID and locks every editing
' control. GetReorderProducts_Branch fills the grid with one supplier's products, either all of
' them or only those at or below their reorder level. It then passes the grid to
' RemoveDuplicateRows. Row 0 of the product grid is its header, and column 2 marks a filled row
' for the loader, the de-duplicator and ValidateForm alike.
Imports System.Data.OleDb
Imports ADODB

Partial Public Class frmGoodsReturn
    Inherits System.Windows.Forms.Form

    Private Sub frmPurchaseOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        ' Column 10 of the product grid gets a drop-down of the distinct VAT rates that are not
        ' marked deleted, so the user picks from known rates.
        grdPurchaseOrderList.Cols(10).ComboList = FetchColumnValue("Select distinct(Vat_Percentage) FROM VAT_MASTER where Is_Deleted='N'", True)
        grdIndividualBranches.Cols(2).ComboList = FetchColumnValue("Select distinct(BRANCHCODE) FROM Br_Purchase_Orders", True)
        grdIndividualBranches.Cols(2).AllowEditing = True
        Dim dtbl As DataTable
        ' Only the first active location is used as the stock location. If there is none, the user
        ' is told to set one and the form is closed.
        dtbl = LoadDataTable("Select Location_Code from Locations_Master where Is_Deleted='N'")
        If dtbl.Rows.Count > 0 Then
            stocklocation = CStr(dtbl.Rows(0).Item("Location_Code"))
        Else
            MsgBox("Please set the stock location", MsgBoxStyle.Information, AppTitle)
            stocklocation = ""
            Me.Close()
        End If
        Dim RsBr As New ADODB.Recordset
        ' The branch name read here decides which reorder query GetReorderProducts_Branch builds.
        ' It stays unchanged when Branch_Information has no rows.
        RsBr = FetchRs("Select BR_Name from Branch_Information")
        If RsBr.EOF = False Then
            BranchName = RsBr.Fields(0).Value
        End If
        RsBr.Close()
        ' The grid and supplier list are reset before the mode is checked, so FillGRVDetails in
        ' Modify mode fills a grid that has already been cleared.
        IntialiseNewOrder()
        If Mode = "Add" Then
            OrderDetailsInvisible()
        End If
        If Mode = "Modify" Then
            FillGRVDetails()
            ' The row-change handler is called directly so that the display tied to the current
            ' row is refreshed after loading, without waiting for a user click.
            grdPurchaseOrderList_RowColChange(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Loads the stored return named by SelectedID into the form in read-only form. It also reads
    ''' the branch settings, which decide whether the per-branch grid and its labels are shown.
    ''' </summary>
    Private Sub FillGRVDetails()
        Dim RowID As Integer
        Dim SupplierCode As Object
        Try
            OrderDetailsvisible()
            Dim Rs As New ADODB.Recordset, BRrs As New ADODB.Recordset
            Rs = FetchRs("Select *,(Select Supplier_Name from Supplier_Details where Supplier_Code=GoodsReturn_Mst.SUPPLIER_CODE) as SupplierName from GoodsReturn_Mst where REFUND_ORDER_CODE='" & FixQuotes(SelectedID) & "'")
            If Rs.EOF = False Then
                ' The supplier is shown as "code-name", the same format the supplier combo uses,
                ' so that splitting on "-" gives back the code.
                cmbSupplierList.Text = Rs.Fields("SUPPLIER_CODE").Value + "-" + Rs.Fields("SupplierName").Value
                SupplierCode = Rs.Fields("SUPPLIER_CODE").Value
                txtNotes.Text = Rs.Fields("Notes").Value
                lblOrderDate.Text = Rs.Fields("REFUND_DATE").Value
                lblOrderStatus.Text = Rs.Fields("STATUS").Value
                lblOrderRef.Text = Rs.Fields("REFUND_ORDER_CODE").Value
                FillGrid("SELECT     REF_ID, '' AS SrNo, CENTRALPRODUCTCODE,(Select Product_Description from Product_Master where Central_Product_Code=CentralProductCode),SUPP_PROD_CODE,Notes,(Select Physical_Qty from Product_Master where Central_Product_Code=CentralProductCode),COST_PRICE,RETURN_QTY,TOTAL_COST,VAT_PERCENTAGE,TOTAL_VATCOST,TOTAL_COST_INCVAT,Supplier_Code,RETURN_QTY From GoodsReturn_Dtl where REFUND_ORDER_CODE='" & FixQuotes(SelectedID) & "'", grdPurchaseOrderList, True, False)
                ' One blank row is added after the loaded lines and all rows are renumbered from 1
                ' into the serial-number column.
                grdPurchaseOrderList.Rows.Add()
                For RowID = 1 To grdPurchaseOrderList.Rows.Count - 1
                    grdPurchaseOrderList.Item(RowID, 1) = RowID
                Next
            End If
            Rs.Close()

            ' A stored return can only be viewed, so every control that could change or save it is
            ' disabled.
            cmbSupplierList.Enabled = False
            btnShow.Enabled = False
            cmdGetReorderProducts.Enabled = False
            cmdSave.Enabled = False
            cmdSelectProduct.Enabled = False
            grdPurchaseOrderList.Enabled = False
            pnlprod.Visible = False
            txtNotes.Enabled = False

            HO_PUR_CODE = SelectedID
            Rs = FetchRs("Select BranchPurchaseFromHeadOffice,Br_Code FROM Branch_Information")
            ' With no branch information the method leaves here, before UpdateTotals, so the
            ' totals are not recalculated.
            If Rs.EOF Then
                MsgBox("Please set the Branch Information", MsgBoxStyle.Information, AppTitle)
                Rs.Close()
                Exit Sub
            Else
                HOBranchCode = Rs.Fields("Br_Code").Value
                ' When the branch buys from head office, the per-branch grid and its three UOS
                ' total labels are shown. Otherwise they are all hidden.
                If Rs.Fields("BranchPurchaseFromHeadOffice").Value = True Then
                    BranchPurchaseFromHeadOffice = True
                    grdIndividualBranches.Visible = True
                    lblBranchLinesText.Visible = True
                    lblActualUOSTotal.Visible = True
                    lblNewUOSTotal.Visible = True
                    lblTotalUOSBranchSummary.Visible = True
                Else
                    BranchPurchaseFromHeadOffice = False
                    grdIndividualBranches.Visible = False
                    lblBranchLinesText.Visible = False
                    lblActualUOSTotal.Visible = False
                    lblNewUOSTotal.Visible = False
                    lblTotalUOSBranchSummary.Visible = False
                End If
            End If
            UpdateTotals()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub OrderDetailsInvisible()
        lblOrderRefCaption.Visible = False
        lblOrderStatusCaption.Visible = False
        lblOrderDateCaption.Visible = False
        lblOrderDate.Visible = False
        lblOrderRef.Visible = False
        lblOrderStatus.Visible = False
    End Sub
    Private Sub OrderDetailsvisible()
        lblOrderRefCaption.Visible = True
        lblOrderStatusCaption.Visible = True
        lblOrderDateCaption.Visible = True
        lblOrderDate.Visible = True
        lblOrderRef.Visible = True
        lblOrderStatus.Visible = True
    End Sub
    Private Sub IntialiseNewOrder()
        FillCombo(cmbSupplierList, "Select distinct(Supplier_Code) + '-' + Supplier_Name as Supplier FROM Supplier_Details where Is_Deleted='N' ORDER BY Supplier")
        ' The delivery date defaults to seven days from today. ValidateForm rejects any date
        ' before today in Add mode.
        dtpDeliveryDate.Value = DateAdd(DateInterval.Day, 7, Today.Date)
        ' Two rows means the header plus one empty entry row, which is numbered 1 by the loop
        ' below.
        grdPurchaseOrderList.Rows.Count = 2
        grdPurchaseOrderList.Cols(7).AllowEditing = True
        Dim i As Integer
        For i = 1 To grdPurchaseOrderList.Rows.Count - 1
            grdPurchaseOrderList.Item(i, 1) = i
        Next
    End Sub

    Private Sub cmbSupplierList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSupplierList.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Replaces the grid contents with the products of the selected supplier. With AllProducts it
    ''' takes every product. Without it, only products whose physical plus back-order quantity is at
    ''' or below the reorder level are taken. For example, physical 3, back-order 2 and reorder
    ''' level 5 gives 5 &lt;= 5, so the product is included.
    ''' </summary>
    Private Sub GetReorderProducts_Branch(Optional ByVal AllProducts As Boolean = False)
        Dim strsupp As Object
        Dim Str As String, i As Integer
        Try
            ' Setting the count to 1 drops every data row. Setting it to 2 then leaves a single
            ' blank entry row for FillGrid to start from.
            grdPurchaseOrderList.Rows.Count = 1
            grdPurchaseOrderList.Rows.Count = 2

            ' The first part of the "code-name" combo text is used as the supplier code in the
            ' query.
            strsupp = Split(cmbSupplierList.Text, "-")
            ' This is a case-insensitive text compare with one fixed branch name, including its
            ' trailing space. For that branch, the reorder query leaves out the Reorder_Level>0
            ' condition that the other branches use.
            If StrComp(BranchName, "Bags O' Fun ", vbTextCompare) = 0 Then
                If AllProducts = True Then
                    Str = "SELECT     '', '' AS SrNo, Central_Product_Code AS Expr1, Product_Description, Supplier_Product_Code, LeadTime,'' as Notes,case when Unit_Of_Purchase='' then '' else (Select Unit_Name from Unit_Of_Measure where Unit_Id=Unit_Of_Purchase) end, Purchase_Price, QtyinUOP,(QtyinUOP * Purchase_Price) AS LinePrice, Vat_percentage as VATPerc, (QtyinUOP * Purchase_Price) + ((Vat_percentage) * ((QtyinUOP * Purchase_Price)/100)) as LineTotalIncVAT,case when Unit_Of_Sale_Equivalent=0 then QtyInUOS else QtyinUOP*Unit_Of_Sale_Equivalent end, Qtyreceived,Unit_Of_Sale_Equivalent,'','','',Reorder_Level,Stock_Max_Level,AvailableStock " & _
                        " FROM View_OrderItems where Supplier_Code='" & FixQuotes(strsupp(0)) & "'  order by Category_ID1"
                Else
                    ' The VAT-inclusive line total is qty*price plus VAT% of that. For example, 4
                    ' at 2.50 with 15% VAT gives 10 + 1.5 = 11.5. The unit-of-sale quantity is
                    ' QtyInUOS when the equivalent is 0, and otherwise QtyinUOP times the
                    ' equivalent.
                    Str = "SELECT     '', '' AS SrNo, Central_Product_Code AS Expr1, Product_Description, Supplier_Product_Code, LeadTime,'' as Notes,case when Unit_Of_Purchase='' then '' else (Select Unit_Name from Unit_Of_Measure where Unit_Id=Unit_Of_Purchase) end, Purchase_Price, QtyinUOP,(QtyinUOP * Purchase_Price) AS LinePrice, Vat_percentage as VATPerc, (QtyinUOP * Purchase_Price) + ((Vat_percentage) * ((QtyinUOP * Purchase_Price)/100)) as LineTotalIncVAT,case when Unit_Of_Sale_Equivalent=0 then QtyInUOS else QtyinUOP*Unit_Of_Sale_Equivalent end, Qtyreceived,Unit_Of_Sale_Equivalent,'','','',Reorder_Level,Stock_Max_Level,AvailableStock " & _
                        " FROM View_OrderItems where Supplier_Code='" & FixQuotes(strsupp(0)) & "' and Physical_Qty+BackOrder_Qty<=Reorder_Level  order by Category_ID1"
                End If
            Else
                If AllProducts = True Then
                    Str = "SELECT     '', '' AS SrNo, Central_Product_Code AS Expr1, Product_Description, Supplier_Product_Code, LeadTime,'' as Notes,case when Unit_Of_Purchase='' then '' else (Select Unit_Name from Unit_Of_Measure where Unit_Id=Unit_Of_Purchase) end, Purchase_Price, QtyinUOP,(QtyinUOP * Purchase_Price) AS LinePrice, Vat_percentage as VATPerc, (QtyinUOP * Purchase_Price) + ((Vat_percentage) * ((QtyinUOP * Purchase_Price)/100)) as LineTotalIncVAT,case when Unit_Of_Sale_Equivalent=0 then QtyInUOS else QtyinUOP*Unit_Of_Sale_Equivalent end, Qtyreceived,Unit_Of_Sale_Equivalent,'','','',Reorder_Level,Stock_Max_Level,AvailableStock " & _
                         " FROM View_OrderItems where Supplier_Code='" & FixQuotes(strsupp(0)) & "' order by Category_ID1"
                Else
                    Str = "SELECT     '', '' AS SrNo, Central_Product_Code AS Expr1, Product_Description, Supplier_Product_Code, LeadTime,'' as Notes,case when Unit_Of_Purchase='' then '' else (Select Unit_Name from Unit_Of_Measure where Unit_Id=Unit_Of_Purchase) end, Purchase_Price, QtyinUOP,(QtyinUOP * Purchase_Price) AS LinePrice, Vat_percentage as VATPerc, (QtyinUOP * Purchase_Price) + ((Vat_percentage) * ((QtyinUOP * Purchase_Price)/100)) as LineTotalIncVAT,case when Unit_Of_Sale_Equivalent=0 then QtyInUOS else QtyinUOP*Unit_Of_Sale_Equivalent end, Qtyreceived,Unit_Of_Sale_Equivalent,'','','',Reorder_Level,Stock_Max_Level,AvailableStock " & _
                         " FROM View_OrderItems where Supplier_Code='" & FixQuotes(strsupp(0)) & "' and Physical_Qty+BackOrder_Qty<=Reorder_Level and Reorder_Level>0 order by Category_ID1"
                End If
            End If
            FillGrid(Str, grdPurchaseOrderList, True, False)
            ' If the last row holds a product, a new blank row is added for manual entry and every
            ' row is renumbered.
            If Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.Rows.Count - 1, 2)) > 0 Then
                grdPurchaseOrderList.Rows.Add()
                For i = 1 To grdPurchaseOrderList.Rows.Count - 1
                    grdPurchaseOrderList.Item(i, 1) = i
                Next
            End If
            RemoveDuplicateRows()
            grdPurchaseOrderList_RowColChange(Me, Nothing)
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Finds rows whose column-2 value repeats an earlier row and joins their indexes into one
    ''' "¬~"-separated list. It removes those rows and then renumbers the serial column from 1.
    ''' </summary>
    Private Sub RemoveDuplicateRows()
        Dim i As Integer, j As Integer, RemItems As String = Nothing
        Dim arr() As Object, RemNum As Integer
        For i = 1 To grdPurchaseOrderList.Rows.Count - 1
            For j = i + 1 To grdPurchaseOrderList.Rows.Count - 1
                If grdPurchaseOrderList.Item(i, 2) = grdPurchaseOrderList.Item(j, 2) Then
                    i = j
                    If RemItems = "" Then
                        RemItems = j
                    Else
                        RemItems = RemItems & "¬~" & j
                    End If
                End If
            Next
        Next
        If RemItems <> "" Then
            arr = Split(RemItems, "¬~")
            For i = 0 To UBound(arr)
                ' The indexes are removed in ascending order, and each removal shifts later rows
                ' up by one, so the count removed so far is subtracted. For example, rows 3 and 5
                ' are removed as 3 and then 5-1=4.
                grdPurchaseOrderList.RemoveItem(arr(i) - RemNum)
                RemNum = RemNum + 1
            Next
        End If
        For i = 1 To grdPurchaseOrderList.Rows.Count - 1
            grdPurchaseOrderList.Item(i, 1) = i
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True unless a check fails. The first failing check shows its message and returns
    ''' False at once, so only one problem is reported per call.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Dim i As Integer
        ValidateForm = True
        If Mode = "Add" Then
            If dtpDeliveryDate.Value < Today.Date Then
                MsgBox("You are having a back date as delivery date", MsgBoxStyle.Information, AppTitle)
                ValidateForm = False
                Exit Function
            End If
        End If
        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the Supplier for Refunding the Products", MsgBoxStyle.Information, AppTitle)
            ValidateForm = False
            Exit Function
        End If
        ' A count of 1 means only the header row is left, so there are no product rows at all.
        If grdPurchaseOrderList.Rows.Count = 1 Then
            MsgBox("Please add products to raise Refund Order", MsgBoxStyle.Information, AppTitle)
            ValidateForm = False
            Exit Function
        End If
        If Len(grdPurchaseOrderList.Item(1, 2)) = 0 Then
            MsgBox("Please add items to the Refund Order", MsgBoxStyle.Information, AppTitle)
            ValidateForm = False
            Exit Function
        End If
        If grdPurchaseOrderList.Rows.Count > 1 Then
            For i = 1 To grdPurchaseOrderList.Rows.Count - 1
                ' Rows with an empty column 2, such as the trailing blank entry row, are skipped.
                ' Only filled rows must have quantity (column 7), cost (column 8) and VAT (column
                ' 11).
                If Len(grdPurchaseOrderList.Item(i, 2)) > 0 Then
                    If Len(grdPurchaseOrderList.Item(i, 7)) = 0 Then
                        MsgBox("Please enter the Qty Of Refund", MsgBoxStyle.Information, AppTitle)
                        ' The grid's current row is moved to the failing row so the user can see
                        ' which line needs the value.
                        grdPurchaseOrderList.Row = i
                        ValidateForm = False
                        Exit Function
                    End If
                    If Len(grdPurchaseOrderList.Item(i, 8)) = 0 Then
                        MsgBox("Please enter the Cost Price for the Refund", MsgBoxStyle.Information, AppTitle)
                        grdPurchaseOrderList.Row = i
                        ValidateForm = False
                        Exit Function
                    End If
                    If Len(grdPurchaseOrderList.Item(i, 11)) = 0 Then
                        MsgBox("Please enter the VAT Percentage for the product", MsgBoxStyle.Information, AppTitle)
                        grdPurchaseOrderList.Row = i
                        ValidateForm = False
                        Exit Function
                    End If
                End If
            Next
        End If
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Saving is handed entirely to AddRecord.
        AddRecord()
    End Sub
End Class
