Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

''' <summary>
''' Lists the sub sub categories (Product_Categories_Level3) under their sub category and opens frmProductCategories3 to add or modify one; one still used by a product is not deleted.
''' </summary>
Public Class frmProductCategoriesList3

    Dim str As String

    Private Sub frmProductCategoriesList3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        IntializeGrids()
        str = "SELECT Category_Id3,'' as SrNo,Category_Name3,Description3,Category_Name2,Category_Name1 FROM ViewCategories123 Order By Category_Name1,Category_Name2,Category_Name3"
        FillGrid(str, grdCategoriesList3, True, False)
    End Sub

    Private Sub IntializeGrids()
        grdCategoriesList3.Clear()
        grdCategoriesList3.Cols.Count = 6
        grdCategoriesList3.Rows.Count = 2
        grdCategoriesList3.Cols(0).Visible = False
        grdCategoriesList3.Cols(1).Caption = "Sr.No."
        grdCategoriesList3.Cols(1).TextAlign = TextAlignEnum.CenterCenter
        grdCategoriesList3(1, 1) = 1
        grdCategoriesList3.Cols(2).Caption = "Sub Sub Category"
        grdCategoriesList3.Cols(3).Caption = "Description"
        grdCategoriesList3.Cols(4).Caption = "Sub Category"
        grdCategoriesList3.Cols(5).Caption = "Category"
    End Sub

    Private Sub OpenEditor(ByVal Mode As String, ByVal SelectedCode As String)
        Dim frm As New frmProductCategories3
        frm.Mode = Mode
        frm.SelectedCategoryCode = SelectedCode
        frm.ShowDialog()
        IntializeGrids()
        FillGrid(str, grdCategoriesList3, True, False)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        OpenEditor("Add", "")
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click, grdCategoriesList3.DoubleClick
        If grdCategoriesList3.RowSel > 0 And Len(grdCategoriesList3(grdCategoriesList3.Row, 0)) > 0 Then
            OpenEditor("Modify", grdCategoriesList3(grdCategoriesList3.Row, 0))
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If grdCategoriesList3.RowSel <= 0 Then
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If Len(grdCategoriesList3(grdCategoriesList3.Row, 0)) = 0 Then
            MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
            Dim cmd As New SqlCommand("Select Central_Product_Code from Product_Master where Is_Deleted='N' and Category_Id3=@ID")
            cmd.Parameters.AddWithValue("@ID", CStr(grdCategoriesList3(grdCategoriesList3.Row, 0)))
            If LoadDataTableParameterised(cmd).Rows.Count > 0 Then
                MsgBox("Cannot delete this category as it is linked to Products", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            cmd = New SqlCommand("Update Product_Categories_Level3 set Is_Deleted='Y',ModifiedBy=@User,ModifiedDateTime=getdate() where Category_Id3=@ID")
            cmd.Parameters.AddWithValue("@User", CStr(gUserID))
            cmd.Parameters.AddWithValue("@ID", CStr(grdCategoriesList3(grdCategoriesList3.Row, 0)))
            ExecuteParameterised(cmd)
            MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
            IntializeGrids()
            FillGrid(str, grdCategoriesList3, True, False)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If MsgBox(CloseText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
            Me.Close()
        End If
    End Sub

    Private Sub frmProductCategoriesList3_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        NewProductCastegoriesLevel3List = Nothing
    End Sub

    Private Sub frmProductCategoriesList3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
    End Sub

End Class
