Imports System.ComponentModel

Public Class frmPurchaseOderList
    ''' <summary>
    ''' The listing query; every refresh after add, modify or delete reruns it. The search adds its own
    ''' conditions to the same query.
    ''' </summary>
    Dim str As String = "Select Top 5000 PUR_ORDER_CODE,'' As Srno,PUR_ORDER_CODE,ORDER_DATE,STATUS,SUPPLIER_CODE,(Select Supplier_Name From Supplier_Details Where Supplier_Code=Purchase_Orders.SUPPLIER_CODE),TotalInc_VAT From Purchase_Orders where IS_DELETED='N'"

    Private Sub frmPurchaseOderList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        IntializeGrids()
        FillGrid(str & " Order By PURCHASE_ID desc", grdPurchaseOrderList, True, False)
        ' The multi-currency print layout is offered only when multi-currency is enabled.
        MenuItem3.Visible = gMultiCurrency
        IntialiseSearch()
    End Sub

    Private Sub IntialiseSearch()
        dtpPurchaseFromDate.Value = Today.Date
        dtpPurchaseToDate.Value = Today.Date
        dtpPurchaseFromDate.Checked = False
        dtpPurchaseToDate.Checked = False
        txtOrderRef.Text = ""
        FillCombo(cmbSupplierList, "Select distinct(Supplier_Code) + '-' + Supplier_Name as Supplier FROM Supplier_Details where Is_Deleted='N' ORDER BY Supplier")
        cmbSupplierList.SelectedIndex = -1
        cmbSupplierList.Text = ""
    End Sub

    Private Sub IntializeGrids()
        grdPurchaseOrderList.Rows.Count = 1
        grdPurchaseOrderList.Rows.Add()
    End Sub

    Private Sub RefreshList()
        IntializeGrids()
        FillGrid(str & " Order By PURCHASE_ID desc", grdPurchaseOrderList, True, False)
    End Sub

    ''' <summary>
    ''' New orders open the screen the settings choose (suggested quantities, multi-currency or the plain
    ''' one); a placed order opens in its currency screen or the plain one.
    ''' </summary>
    Private Sub frmPurchaseOrderList(ByVal Action As String)
        If Action = "Add" Then
            If HasSuggestedOrder = "Yes" Then
                Dim frm As New frmPurchaseOrderincSuggested
                frm.ShowDialog()
            ElseIf gMultiCurrency Then
                Dim frm As New frmPurchaseOrder_MultiCurrency
                frm.Mode = "Add"
                frm.ShowDialog()
            Else
                Dim frm As New frmPurchaseOrder
                frm.Mode = "Add"
                frm.ShowDialog()
            End If
            RefreshList()
        ElseIf Action = "Modify" Then
            If grdPurchaseOrderList.RowSel > 0 AndAlso Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)) > 0 Then
                If gMultiCurrency Then
                    Dim frm As New frmPurchaseOrder_MultiCurrency
                    frm.Mode = "Modify"
                    frm.SelectedID = grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)
                    frm.ShowDialog()
                Else
                    Dim frm As New frmPurchaseOrder
                    frm.Mode = "Modify"
                    frm.SelectedID = grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)
                    frm.ShowDialog()
                End If
                RefreshList()
            Else
                MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
            End If
        ElseIf Action = "Delete" Then
            If grdPurchaseOrderList.RowSel > 0 AndAlso Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)) > 0 Then
                If grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 4) & "" <> "Order Placed" Then
                    MsgBox("Only an order not yet received can be deleted", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
                If MsgBox(DeleteRecordText, MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
                    Dim Code As String = grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)
                    ' The order's units no longer come: the back orders fall by them.
                    ParamExecute("Update Product_Master set BackOrder_Qty=isNull(BackOrder_Qty,0)-isNull((Select sum(QTY_IN_UOS) from Purchase_Order_Details where PUR_ORDER_CODE=@p0 and CentralProductCode=Product_Master.Central_Product_Code),0) where Central_Product_Code in (Select CentralProductCode from Purchase_Order_Details where PUR_ORDER_CODE=@p0)", Code)
                    ParamExecute("Update Purchase_Orders set IS_DELETED='Y',ModifiedBy=@p0,ModifiedDateTime=getdate() where PUR_ORDER_CODE=@p1", gUserID, Code)
                    MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
                    RefreshList()
                End If
            Else
                MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            End If
        ElseIf Action = "Close" Then
            NewPurchaseOrderList = Nothing
            Me.Close()
        ElseIf Action = "Print" Then
            ContextMenu1.Show(btnPrintlabel, New Point(0, btnPrintlabel.Height))
        End If
    End Sub

    Private Sub grdPurchaseOrderList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdPurchaseOrderList.DoubleClick
        frmPurchaseOrderList("Modify")
    End Sub

    Private Sub frmPurchaseOderList_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        NewPurchaseOrderList = Nothing
    End Sub

    Private Sub PrintOrder(ByVal ReportPath As String)
        If grdPurchaseOrderList.RowSel < 1 OrElse Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2)) = 0 Then Exit Sub
        DisplayReportwithSubReport("Select * from View_rptPurchaseOrders where Pur_Order_Code='" & FixQuotes(grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2)) & "'" & IIf(POReport_Sorting <> "", " ORDER BY " & POReport_Sorting, ""), ReportPath, "subreport1", "Select * from Branch_Information", "", "", "", 60, False, "", "", "")
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        PrintOrder("..\crptPurchaseOrders.rpt")
    End Sub
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        PrintOrder("..\crptInternalPurchaseOrder.rpt")
    End Sub
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        PrintOrder("..\crptInternalPurchaseOrder_Multicurrency.rpt")
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Try
            Dim Sql As String = str
            Dim Values As New List(Of Object)
            If dtpPurchaseFromDate.Checked Then
                Sql = Sql & " and ORDER_DATE>=@p" & Values.Count
                Values.Add(dtpPurchaseFromDate.Value.Date)
            End If
            If dtpPurchaseToDate.Checked Then
                ' Less than the next day, so the whole To day is in.
                Sql = Sql & " and ORDER_DATE<@p" & Values.Count
                Values.Add(dtpPurchaseToDate.Value.Date.AddDays(1))
            End If
            If txtOrderRef.Text <> "" Then
                Sql = Sql & " and PUR_ORDER_CODE like @p" & Values.Count
                Values.Add("%" & txtOrderRef.Text & "%")
            End If
            If cmbSupplierList.Text <> "" Then
                Sql = Sql & " and SUPPLIER_CODE=@p" & Values.Count
                Values.Add(SupplierCodeOf(cmbSupplierList.Text))
            End If
            IntializeGrids()
            ParamFillGrid(Sql & " Order By PURCHASE_ID desc", grdPurchaseOrderList, Values.ToArray())
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        IntialiseSearch()
        RefreshList()
    End Sub

    Private Sub txtOrderRef_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOrderRef.KeyPress
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(Me, e)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click, btnModify.Click, btnDelete.Click, btnPrintlabel.Click, btnClose.Click
        Select Case CType(sender, Button).Name
            Case "btnAdd" : frmPurchaseOrderList("Add")
            Case "btnModify" : frmPurchaseOrderList("Modify")
            Case "btnDelete" : frmPurchaseOrderList("Delete")
            Case "btnPrintlabel" : frmPurchaseOrderList("Print")
            Case "btnClose" : frmPurchaseOrderList("Close")
        End Select
    End Sub

    Private Sub ResizeGrids()
        grdPurchaseOrderList.Cols(1).Width = 0.05 * grdPurchaseOrderList.Width
        grdPurchaseOrderList.Cols(2).Width = 0.22 * grdPurchaseOrderList.Width
        grdPurchaseOrderList.Cols(3).Width = 0.14 * grdPurchaseOrderList.Width
        grdPurchaseOrderList.Cols(4).Width = 0.16 * grdPurchaseOrderList.Width
        grdPurchaseOrderList.Cols(5).Width = 0.1 * grdPurchaseOrderList.Width
        grdPurchaseOrderList.Cols(6).Width = 0.2 * grdPurchaseOrderList.Width
    End Sub
    Private Sub frmPurchaseOderList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        resizerefresh()
    End Sub
    Private Sub resizerefresh()
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
        ResizeGrids()
    End Sub
End Class
