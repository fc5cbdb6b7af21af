Imports ADODB

Partial Public Class frmGoodsReceiptConfirmation
    Inherits System.Windows.Forms.Form

    ' Delivery note lines: 0 POD_ID, 1 SrNo, 2 product code, 3 description, 4 supplier code, 5 notes,
    ' 6 ordered (UOP), 7 already received, 8 to be confirmed, 9 pending, 10 delivered now (UOP), 11 location,
    ' 12 multiple locations, 13 locations (location¬¬units, joined by ~~), 14 units delivered, 15 units per UOP,
    ' 16 -, 17 expiry date, 18 branch locations, 19 cost per UOP, 20 close the line.

    Private Sub frmGoodsReceiptConfirmation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        Dim dt As DataTable = LoadDataTable("Select Location_Code from Locations_Master where Is_Deleted='N' Order By case when ShopFloor='Y' then 0 else 1 end,Location_Code")
        If dt.Rows.Count > 0 Then defaultlocation = dt.Rows(0)(0) & ""
        dt.Dispose()
        grdDeliveryNote.Cols(11).ComboList = FetchColumnValue("Select Location_Code from Locations_Master where Is_Deleted='N'", False)
        FillCombo(cmbSupplierList, "Select distinct(Supplier_Code) + '-' + Supplier_Name as Supplier FROM Supplier_Details where Is_Deleted='N' ORDER BY Supplier")
        grdDeliveryNote.Rows.Count = 1
        lblDeliveryNoteDate.Text = Format(Today.Date, "dd/MM/yyyy")
        If Mode = "Modify" Then
            ' A received note is shown as it was saved.
            Dim Rs As DataTable = ParamTable("Select * from Grn_Mst where Grn_No=@p0", SelectedID)
            If Rs.Rows.Count > 0 Then
                Dim Note As DataRow = Rs.Rows(0)
                cmbSupplierList.Text = Note("Supplier_Code") & ""
                cmbPurchaseOrderList.Text = Note("Pur_order_Code") & ""
                lblOrderRef.Text = Note("Pur_order_Code") & ""
                lblOrderStatus.Text = Note("Status") & ""
                lblDeliveryNoteDate.Text = Note("Grn_Date") & ""
                txtNotes.Text = Note("GoodsReceiptNotes") & ""
                txtSupplierInvRef.Text = Note("SupplierInvRef") & ""
            End If
            Rs.Dispose()
            ParamFillGrid("Select Grn_DtlId,'',CentralProductCode,(Select Product_Description from Product_Master where Central_Product_Code=CentralProductCode),Supplier_Product_Code,'',OrderedQty,0,0,0,ReceivedQty From Grn_Dtl where GrnMst_No=@p0", grdDeliveryNote, SelectedID)
            cmdSave.Enabled = False
            cmdConfirm.Enabled = False
            grdDeliveryNote.AllowEditing = False
        End If
    End Sub

    Private Sub cmbSupplierList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSupplierList.SelectedIndexChanged
        If Mode = "Modify" Then Exit Sub
        ParamFillCombo(cmbPurchaseOrderList, "Select PUR_ORDER_CODE from Purchase_Orders where IS_DELETED='N' and STATUS<>'Full Order Received' and SUPPLIER_CODE=@p0 Order By PURCHASE_ID", SupplierCodeOf(cmbSupplierList.Text))
        grdDeliveryNote.Rows.Count = 1
    End Sub

    ''' <summary>
    ''' Show Order: the lines of the chosen order with what is still to come.
    ''' </summary>
    Private Sub cmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirm.Click
        If cmbPurchaseOrderList.Text = "" Then
            MsgBox("Please select the Purchase Order", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        FillPurchaseOrderDetails(cmbPurchaseOrderList.Text)
    End Sub

    Private Sub FillPurchaseOrderDetails(ByVal PurOrderCode As String)
        Dim Rs As DataTable = ParamTable("Select ORDER_DATE,STATUS,PUR_ORDER_CODE,isNull(BranchPurchase_FromHO,0) as FromHO from Purchase_Orders where PUR_ORDER_CODE=@p0", PurOrderCode)
        If Rs.Rows.Count = 0 Then Exit Sub
        lblOrderedDate.Text = Rs.Rows(0)("ORDER_DATE") & ""
        lblOrderStatus.Text = Rs.Rows(0)("STATUS") & ""
        lblOrderRef.Text = Rs.Rows(0)("PUR_ORDER_CODE") & ""
        lblMultiBranchingOrder.Text = IIf(getBooleanValue(Rs.Rows(0)("FromHO")), "True", "False")
        Rs.Dispose()
        grdDeliveryNote.Rows.Count = 1
        grdDeliveryNote.Rows.Count = 2
        ParamFillGrid("Select POD_ID,'',CentralProductCode,(Select Product_Description from Product_Master where Central_Product_Code=CentralProductCode),SUPP_PROD_CODE,Notes,QTY_IN_UOP,isNull(QTY_RECEIVED,0),0,QTY_IN_UOP-isNull(QTY_RECEIVED,0),0,@p1,0,'',0,case when QTY_IN_UOP=0 then 1 else QTY_IN_UOS/QTY_IN_UOP end,'','01/01/2050','',COST_PER_UOP,0 From Purchase_Order_Details where PUR_ORDER_CODE=@p0 Order By POD_ID", grdDeliveryNote, PurOrderCode, defaultlocation)
        selrow = 0
    End Sub

    ''' <summary>
    ''' A line on one location keeps its location and units in column 13 as location¬¬units.
    ''' </summary>
    Private Sub Updatecolsvalforlocations(ByVal Row As Integer)
        If grdDeliveryNote(Row, 12) = True Then Exit Sub
        If Len(grdDeliveryNote(Row, 11)) = 0 Then grdDeliveryNote(Row, 11) = defaultlocation
        grdDeliveryNote(Row, 13) = grdDeliveryNote(Row, 11) & "¬¬" & getDecimalValue(grdDeliveryNote(Row, 14))
    End Sub

    Private Sub grdDeliveryNote_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdDeliveryNote.AfterEdit
        Dim Row As Integer = grdDeliveryNote.Row
        If Row < 1 OrElse Len(grdDeliveryNote(Row, 2)) = 0 Then Exit Sub
        If getDecimalValue(grdDeliveryNote(Row, 10)) > getDecimalValue(grdDeliveryNote(Row, 9)) And Len(grdDeliveryNote(Row, 0)) > 0 And AllowExcessQtysonGRN <> "Yes" Then
            MsgBox("Delivered quantity cannot be more than the pending quantity", MsgBoxStyle.Information, AppTitle)
            grdDeliveryNote(Row, 10) = grdDeliveryNote(Row, 9)
        End If
        grdDeliveryNote(Row, 14) = getDecimalValue(grdDeliveryNote(Row, 10)) * IIf(getDecimalValue(grdDeliveryNote(Row, 15)) = 0, 1, getDecimalValue(grdDeliveryNote(Row, 15)))
        If grdDeliveryNote(Row, 12) = True And Len(grdDeliveryNote(Row, 13)) > 0 And (e Is Nothing OrElse e.Col = 10) Then
            ' The units changed, so the locations they were split over are chosen again.
            grdDeliveryNote(Row, 12) = False
        End If
        Updatecolsvalforlocations(Row)
    End Sub

    ''' <summary>
    ''' Ticking Multiple on a line opens the location split for its delivered units.
    ''' </summary>
    Private Sub grdDeliveryNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdDeliveryNote.Click
        Dim Row As Integer = grdDeliveryNote.RowSel
        If Row < 1 OrElse grdDeliveryNote.ColSel <> 12 OrElse Len(grdDeliveryNote(Row, 2)) = 0 Then Exit Sub
        If grdDeliveryNote(Row, 12) <> True Then
            Updatecolsvalforlocations(Row)
            Exit Sub
        End If
        If getDecimalValue(grdDeliveryNote(Row, 14)) = 0 Then
            MsgBox("Please enter the delivered quantity", MsgBoxStyle.Information, AppTitle)
            grdDeliveryNote(Row, 12) = False
            Exit Sub
        End If
        If lblMultiBranchingOrder.Text = "True" Then
            Dim frm As New frm_Branch_AllocateBinLocations
            frm.Mode = "Add"
            frm.CentralCode = grdDeliveryNote(Row, 2)
            frm.ProductDescription = grdDeliveryNote(Row, 3)
            frm.ReceivedQty = grdDeliveryNote(Row, 14)
            frm.ShowDialog()
            grdDeliveryNote(Row, 18) = frm.AllocatedLocations
            grdDeliveryNote(Row, 12) = Len(frm.AllocatedLocations) > 0
        Else
            Dim frm As New frmAllocateBinLocations
            frm.Mode = "Add"
            frm.CentralCode = grdDeliveryNote(Row, 2)
            frm.ProductDescription = grdDeliveryNote(Row, 3)
            frm.ReceivedQty = grdDeliveryNote(Row, 14)
            frm.ShowDialog()
            If Len(frm.AllocatedLocations) > 0 Then
                grdDeliveryNote(Row, 13) = frm.AllocatedLocations
            Else
                grdDeliveryNote(Row, 12) = False
                Updatecolsvalforlocations(Row)
            End If
        End If
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        cmbSupplierList.SelectedIndex = -1
        cmbSupplierList.Text = ""
        cmbPurchaseOrderList.Items.Clear()
        cmbPurchaseOrderList.Text = ""
        lblOrderRef.Text = ""
        lblOrderStatus.Text = ""
        lblOrderedDate.Text = ""
        txtNotes.Text = ""
        txtSupplierInvRef.Text = ""
        grdDeliveryNote.Rows.Count = 1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim i As Integer, Lines As Integer
        If cmbSupplierList.Text = "" Or lblOrderRef.Text = "" Or grdDeliveryNote.Rows.Count < 2 Then
            MsgBox("Please select the Supplier and the Purchase Order and show the order", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        For i = 1 To grdDeliveryNote.Rows.Count - 1
            If Len(grdDeliveryNote(i, 2)) > 0 And getDecimalValue(grdDeliveryNote(i, 10)) > 0 Then
                Lines = Lines + 1
                If Len(grdDeliveryNote(i, 13)) = 0 And Len(grdDeliveryNote(i, 18)) = 0 Then
                    MsgBox("Please select the location for " & grdDeliveryNote(i, 3), MsgBoxStyle.Information, AppTitle)
                    grdDeliveryNote.Row = i
                    Exit Sub
                End If
            End If
        Next
        If Lines = 0 Then
            MsgBox("Please enter the delivered quantities", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        SaveGoodsReceipt()
    End Sub

    ''' <summary>
    ''' Records the note (Grn_Mst, Grn_Dtl), puts the delivered units into stock at their locations, raises the
    ''' received quantities of the order lines and sets the order's status.
    ''' </summary>
    Private Sub SaveGoodsReceipt()
        Try
            Me.Enabled = False
            Dim sBranchCode As String = ""
            Dim Rs As ADODB.Recordset = FetchRs("Select Br_code from Branch_Information")
            If Not Rs.EOF Then sBranchCode = Rs.Fields("Br_Code").Value & ""
            Rs.Close()
            Rs = FetchRs("Select isNull(max(Grn_ID)+1,1) from Grn_Mst")
            Dim GrnID As Decimal = Rs(0).Value
            Rs.Close()
            Dim GrnNo As String = sBranchCode & "/GRN/" & Today.Date & "/" & GrnID
            Dim PurOrderCode As String = lblOrderRef.Text
            Dim SuppCode As Object = Split(cmbSupplierList.Text, "-")
            Dim AllReceived As Boolean = True
            For i As Integer = 1 To grdDeliveryNote.Rows.Count - 1
                If Len(grdDeliveryNote(i, 2)) > 0 Then
                    If getDecimalValue(grdDeliveryNote(i, 7)) + getDecimalValue(grdDeliveryNote(i, 10)) < getDecimalValue(grdDeliveryNote(i, 6)) And grdDeliveryNote(i, 20) <> True And CheckBox1.Checked = False Then AllReceived = False
                End If
            Next
            Dim Status As String = IIf(AllReceived, "Full Order Received", "Partial Order Received")

            Rs = New ADODB.Recordset
            Rs.Open("Select Top 1 * from Grn_Mst", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Rs.AddNew()
            Rs.Fields("Grn_Id").Value = GrnID
            Rs.Fields("Grn_No").Value = GrnNo
            Rs.Fields("Grn_Date").Value = Date.Now
            Rs.Fields("Status").Value = Status
            Rs.Fields("Supplier_Code").Value = SuppCode(0)
            Rs.Fields("Branch_Code").Value = sBranchCode
            Rs.Fields("Order_Received_By").Value = gUserID
            Rs.Fields("CreatedBy").Value = gUserID
            Rs.Fields("CreatedDateTime").Value = Date.Now
            Rs.Fields("ModifiedBy").Value = gUserID
            Rs.Fields("ModifiedDateTime").Value = Date.Now
            Rs.Fields("Pur_order_Code").Value = PurOrderCode
            Rs.Fields("GoodsReceiptNotes").Value = txtNotes.Text
            Rs.Fields("SupplierInvRef").Value = txtSupplierInvRef.Text
            Rs.Update()
            Rs.Close()

            For i As Integer = 1 To grdDeliveryNote.Rows.Count - 1
                Dim Code As String = grdDeliveryNote(i, 2) & ""
                Dim Delivered As Decimal = getDecimalValue(grdDeliveryNote(i, 10))
                If Code = "" Or Delivered <= 0 Then Continue For
                ParamExecute("Insert into Grn_Dtl (GrnMst_No,CentralProductCode,Supplier_Product_Code,ReceivedQty,OrderedQty) Values (@p0,@p1,@p2,@p3,@p4)", GrnNo, Code, grdDeliveryNote(i, 4) & "", Delivered, getDecimalValue(grdDeliveryNote(i, 6)))
                ParamExecute("Exec AddModifyGrnLogs @p0,@p1,@p2,@p3,@p4,@p5,@p6", GrnNo, PurOrderCode, grdDeliveryNote(i, 4) & "", Code, Delivered, getDecimalValue(grdDeliveryNote(i, 19)), gUserID)
                If Len(grdDeliveryNote(i, 0)) > 0 Then
                    ParamExecute("Update Purchase_Order_Details set QTY_RECEIVED=isNull(QTY_RECEIVED,0)+@p0,StockUpdatedAt=getdate() where POD_ID=@p1", Delivered, CLng(grdDeliveryNote(i, 0)))
                End If
                Dim Allocations As String = IIf(lblMultiBranchingOrder.Text = "True" And Len(grdDeliveryNote(i, 18)) > 0, grdDeliveryNote(i, 18) & "", grdDeliveryNote(i, 13) & "")
                For Each Allocation As String In Split(Allocations, "~~")
                    If Allocation = "" Then Continue For
                    Dim f As Object = Split(Allocation, "¬¬")
                    ' Branch splits carry branch¬¬location¬¬units; only this branch's units come into stock here.
                    Dim Location As String = f(0), Units As Decimal = getDecimalValue(f(UBound(f)))
                    If UBound(f) = 2 Then
                        If f(0) <> "" And f(0) <> sBranchCode Then Continue For
                        Location = f(1)
                    End If
                    If Units = 0 Then Continue For
                    Dim InList As Boolean = ParamTable("Select CentralProductCode from Product_StockList where CentralProductCode=@p0 and Location_Code=@p1", Code, Location).Rows.Count > 0
                    If InList Then
                        ParamExecute("Update Product_StockList set Quantity=Quantity+@p0,ModifiedBy=@p1,ModifiedDateTime=getdate() where Location_Code=@p2 and CentralProductCode=@p3", Units, gUserID, Location, Code)
                    Else
                        ParamExecute("insert into Product_StockList (CentralProductCode,Quantity,ModifiedBy,ModifiedDateTime,Location_Code,br_code,Expiry_Date) values (@p0,@p1,@p2,getdate(),@p3,@p4,@p5)", Code, Units, gUserID, Location, sBranchCode, CDate(IIf(IsDate(grdDeliveryNote(i, 17)), grdDeliveryNote(i, 17), "01/01/2050")))
                    End If
                    ParamExecute("Exec Sp_GrnConfirmation_DeliveryNote @p0,@p1,0,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,0,0", CLng(getDecimalValue(grdDeliveryNote(i, 0))), Code, Delivered, PurOrderCode, GrnNo, Location, Units, IIf(InList, "T", "N"), gUserID, sBranchCode, getDecimalValue(grdDeliveryNote(i, 19)) / IIf(getDecimalValue(grdDeliveryNote(i, 15)) = 0, 1, getDecimalValue(grdDeliveryNote(i, 15))))
                Next
            Next
            ParamExecute("Update Purchase_Orders set STATUS=@p0,FINISH_FLAG=@p1,ModifiedBy=@p2,ModifiedDateTime=getdate() where PUR_ORDER_CODE=@p3", Status, IIf(AllReceived, "Y", "N"), gUserID, PurOrderCode)
            Me.Enabled = True
            MsgBox("GRN Process Successfully Done", MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch ex As Exception
            Me.Enabled = True
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
End Class
