Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

''' <summary>
''' Lists the product groupings (multi-buy prices) and opens frmProductGrouping to add or modify one; Delete removes the grouping and its product rows.
''' </summary>
Public Class frmProductGroupingList

    Dim str As String

    Private Sub frmProductGroupingList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        IntializeGrids()
        str = "SELECT Product_DiscountGroupingID,'' as SrNo,Product_DiscountGroupingName,GroupQty,GroupPrice,StartDate,EndDate FROM Product_DiscountGrouping Order By StartDate desc"
        FillGrid(str, grdProductGroupingList, True, False)
    End Sub

    Private Sub IntializeGrids()
        grdProductGroupingList.Clear()
        grdProductGroupingList.Cols.Count = 7
        grdProductGroupingList.Rows.Count = 2
        grdProductGroupingList.Cols(0).Visible = False
        grdProductGroupingList.Cols(1).Caption = "Sr.No."
        grdProductGroupingList.Cols(1).TextAlign = TextAlignEnum.CenterCenter
        grdProductGroupingList(1, 1) = 1
        grdProductGroupingList.Cols(2).Caption = "Group Name"
        grdProductGroupingList.Cols(3).Caption = "Quantity"
        grdProductGroupingList.Cols(4).Caption = "Group Price"
        grdProductGroupingList.Cols(5).Caption = "Start Date"
        grdProductGroupingList.Cols(6).Caption = "End Date"
    End Sub

    Private Sub OpenEditor(ByVal Mode As String, ByVal SelectedCode As String)
        Dim frm As New frmProductGrouping
        frm.Mode = Mode
        If SelectedCode <> "" Then frm.SelectedFamilyGroupID = CLng(SelectedCode)
        frm.ShowDialog()
        IntializeGrids()
        FillGrid(str, grdProductGroupingList, True, False)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        OpenEditor("Add", "")
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click, grdProductGroupingList.DoubleClick
        If grdProductGroupingList.RowSel > 0 And Len(grdProductGroupingList(grdProductGroupingList.Row, 0)) > 0 Then
            OpenEditor("Modify", grdProductGroupingList(grdProductGroupingList.Row, 0))
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If grdProductGroupingList.RowSel <= 0 Then
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If Len(grdProductGroupingList(grdProductGroupingList.Row, 0)) = 0 Then
            MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
            For Each sql As String In New String() {"Delete from Product_DiscountGrouping_Detail where Product_DiscountGrouping_MasterID=@ID", "Delete from Product_DiscountGrouping where Product_DiscountGroupingID=@ID"}
                Dim cmd As New SqlCommand(sql)
                cmd.Parameters.AddWithValue("@ID", CLng(grdProductGroupingList(grdProductGroupingList.Row, 0)))
                ExecuteParameterised(cmd)
            Next
            MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
            IntializeGrids()
            FillGrid(str, grdProductGroupingList, True, False)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If MsgBox(CloseText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
            Me.Close()
        End If
    End Sub

    Private Sub frmProductGroupingList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        NewProductGroupList = Nothing
    End Sub

    Private Sub frmProductGroupingList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
    End Sub

End Class
