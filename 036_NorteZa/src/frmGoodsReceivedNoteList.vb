Imports System.ComponentModel

Public Class frmGoodsReceivedNoteList
    Dim str As String = "Select Top 5000 Grn_No,'' As Srno,Grn_No,Grn_Date,Pur_order_Code,Supplier_Code,Status,SupplierInvRef From Grn_Mst where 1=1"

    Private Sub frmGoodsReceivedNoteList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        ' Receiving without an order is offered only where the setting allows it.
        btnAddWOPO.Visible = (ActivateGRNWithoutPO = "Yes")
        IntialiseSearch()
        RefreshList()
    End Sub

    Private Sub IntialiseSearch()
        dtpFromDate.Value = Today.Date
        dtpToDate.Value = Today.Date
        dtpFromDate.Checked = False
        dtpToDate.Checked = False
        txtGRNRef.Text = ""
        FillCombo(cmbSupplierList, "Select distinct(Supplier_Code) + '-' + Supplier_Name as Supplier FROM Supplier_Details where Is_Deleted='N' ORDER BY Supplier")
        cmbSupplierList.SelectedIndex = -1
        cmbSupplierList.Text = ""
    End Sub

    Private Sub RefreshList()
        grdGRNList.Rows.Count = 1
        grdGRNList.Rows.Add()
        FillGrid(str & " Order By Grn_Id desc", grdGRNList, True, False)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frm As New frmGoodsReceiptConfirmation
        frm.Mode = "Add"
        frm.ShowDialog()
        RefreshList()
    End Sub

    Private Sub btnAddWOPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddWOPO.Click
        Dim frm As New frmGoodsReceiptConfirmationWOPO
        frm.Mode = "Add"
        frm.ShowDialog()
        RefreshList()
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click, grdGRNList.DoubleClick
        If grdGRNList.RowSel < 1 OrElse Len(grdGRNList.Item(grdGRNList.RowSel, 0)) = 0 Then
            MsgBox("Please Select a row to View", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Dim frm As New frmGoodsReceiptConfirmation
        frm.Mode = "Modify"
        frm.SelectedID = grdGRNList.Item(grdGRNList.RowSel, 0)
        frm.ShowDialog()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If grdGRNList.RowSel < 1 OrElse Len(grdGRNList.Item(grdGRNList.RowSel, 0)) = 0 Then Exit Sub
        DisplayReport("Select * from View_rpt_GRN_StockLocations where Grn_No='" & FixQuotes(grdGRNList.Item(grdGRNList.RowSel, 0)) & "'", "..\crpt_GRN_StockLocations.rpt", False, 60, "")
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmGoodsReceivedNoteList_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        NewGRNList = Nothing
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim Sql As String = str
        Dim Values As New List(Of Object)
        If dtpFromDate.Checked Then
            Sql = Sql & " and Grn_Date>=@p" & Values.Count
            Values.Add(dtpFromDate.Value.Date)
        End If
        If dtpToDate.Checked Then
            Sql = Sql & " and Grn_Date<@p" & Values.Count
            Values.Add(dtpToDate.Value.Date.AddDays(1))
        End If
        If txtGRNRef.Text <> "" Then
            Sql = Sql & " and (Grn_No like @p" & Values.Count & " or Pur_order_Code like @p" & Values.Count & ")"
            Values.Add("%" & txtGRNRef.Text & "%")
        End If
        If cmbSupplierList.Text <> "" Then
            Sql = Sql & " and Supplier_Code=@p" & Values.Count
            Values.Add(SupplierCodeOf(cmbSupplierList.Text))
        End If
        grdGRNList.Rows.Count = 1
        grdGRNList.Rows.Add()
        ParamFillGrid(Sql & " Order By Grn_Id desc", grdGRNList, Values.ToArray())
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        IntialiseSearch()
        RefreshList()
    End Sub

    Private Sub frmGoodsReceivedNoteList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
    End Sub
End Class
