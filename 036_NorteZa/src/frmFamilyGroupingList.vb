Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

''' <summary>
''' Lists the family groups (the product groupings as ViewForProductGrouping shows them, one row a group) and opens frmProductGrouping on one.
''' </summary>
Public Class frmFamilyGroupingList

    Dim str As String

    Private Sub frmFamilyGroupingList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        IntializeGrids()
        str = "SELECT distinct(FamilyGroupID) as ID,'' as SrNo,FamilyGroupName,Description FROM ViewForProductGrouping Order By FamilyGroupName"
        FillGrid(str, grdFamilyGroupList, True, False)
    End Sub

    Private Sub IntializeGrids()
        grdFamilyGroupList.Clear()
        grdFamilyGroupList.Cols.Count = 4
        grdFamilyGroupList.Rows.Count = 2
        grdFamilyGroupList.Cols(0).Visible = False
        grdFamilyGroupList.Cols(1).Caption = "Sr.No."
        grdFamilyGroupList.Cols(1).TextAlign = TextAlignEnum.CenterCenter
        grdFamilyGroupList(1, 1) = 1
        grdFamilyGroupList.Cols(2).Caption = "Family Group"
        grdFamilyGroupList.Cols(3).Caption = "Description"
    End Sub

    Private Sub OpenEditor(ByVal Mode As String, ByVal SelectedCode As String)
        Dim frm As New frmProductGrouping
        frm.Mode = Mode
        If SelectedCode <> "" Then frm.SelectedFamilyGroupID = CLng(SelectedCode)
        frm.ShowDialog()
        IntializeGrids()
        FillGrid(str, grdFamilyGroupList, True, False)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        OpenEditor("Add", "")
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click, grdFamilyGroupList.DoubleClick
        If grdFamilyGroupList.RowSel > 0 And Len(grdFamilyGroupList(grdFamilyGroupList.Row, 0)) > 0 Then
            OpenEditor("Modify", grdFamilyGroupList(grdFamilyGroupList.Row, 0))
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If grdFamilyGroupList.RowSel <= 0 Then
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If Len(grdFamilyGroupList(grdFamilyGroupList.Row, 0)) = 0 Then
            MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
            For Each sql As String In New String() {"Delete from Product_DiscountGrouping_Detail where Product_DiscountGrouping_MasterID=@ID", "Delete from Product_DiscountGrouping where Product_DiscountGroupingID=@ID"}
                Dim cmd As New SqlCommand(sql)
                cmd.Parameters.AddWithValue("@ID", CLng(grdFamilyGroupList(grdFamilyGroupList.Row, 0)))
                ExecuteParameterised(cmd)
            Next
            MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
            IntializeGrids()
            FillGrid(str, grdFamilyGroupList, True, False)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If MsgBox(CloseText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
            Me.Close()
        End If
    End Sub

    Private Sub frmFamilyGroupingList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        NewFamilyGroupList = Nothing
    End Sub

    Private Sub frmFamilyGroupingList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
    End Sub

End Class
