Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

''' <summary>
''' Lists the brands (Product_Categories_Level2) with their category and opens frmProductCategories2 to add or modify one; a brand still used by a product or a service is not deleted.
''' </summary>
Public Class frmProductCategoriesList2

    Dim str As String

    Private Sub frmProductCategoriesList2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        IntializeGrids()
        str = "SELECT Product_Categories_Level2.Category_Id2,'' as SrNo,Category_Name2,Description2,Category_Name1 FROM Product_Categories_Level2 INNER JOIN Product_Categories_Level1 ON Product_Categories_Level1.Category_Id1=Product_Categories_Level2.Category_ID1 where Product_Categories_Level2.Is_Deleted='N' Order By Category_Name1,Category_Name2"
        FillGrid(str, grdCategoriesList2, True, False)
    End Sub

    Private Sub IntializeGrids()
        grdCategoriesList2.Clear()
        grdCategoriesList2.Cols.Count = 5
        grdCategoriesList2.Rows.Count = 2
        grdCategoriesList2.Cols(0).Visible = False
        grdCategoriesList2.Cols(1).Caption = "Sr.No."
        grdCategoriesList2.Cols(1).TextAlign = TextAlignEnum.CenterCenter
        grdCategoriesList2(1, 1) = 1
        grdCategoriesList2.Cols(2).Caption = "Brand"
        grdCategoriesList2.Cols(3).Caption = "Description"
        grdCategoriesList2.Cols(4).Caption = "Category"
    End Sub

    Private Sub OpenEditor(ByVal Mode As String, ByVal SelectedCode As String)
        Dim frm As New frmProductCategories2
        frm.Mode = Mode
        frm.SelectedCategoryCode = SelectedCode
        frm.ShowDialog()
        IntializeGrids()
        FillGrid(str, grdCategoriesList2, True, False)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        OpenEditor("Add", "")
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click, grdCategoriesList2.DoubleClick
        If grdCategoriesList2.RowSel > 0 And Len(grdCategoriesList2(grdCategoriesList2.Row, 0)) > 0 Then
            OpenEditor("Modify", grdCategoriesList2(grdCategoriesList2.Row, 0))
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If grdCategoriesList2.RowSel <= 0 Then
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If Len(grdCategoriesList2(grdCategoriesList2.Row, 0)) = 0 Then
            MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
            Dim cmd As New SqlCommand("Select Central_Product_Code from Product_Master where Is_Deleted='N' and Category_Id2=@ID union Select Service_Code from Services_Master where Is_Deleted='N' and Category_Id2=@ID")
            cmd.Parameters.AddWithValue("@ID", CStr(grdCategoriesList2(grdCategoriesList2.Row, 0)))
            If LoadDataTableParameterised(cmd).Rows.Count > 0 Then
                MsgBox("Cannot delete this Brand as it is linked to Products or Services", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            cmd = New SqlCommand("Update Product_Categories_Level2 set Is_Deleted='Y',ModifiedBy=@User,ModifiedDateTime=getdate() where Category_Id2=@ID")
            cmd.Parameters.AddWithValue("@User", CStr(gUserID))
            cmd.Parameters.AddWithValue("@ID", CStr(grdCategoriesList2(grdCategoriesList2.Row, 0)))
            ExecuteParameterised(cmd)
            MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
            IntializeGrids()
            FillGrid(str, grdCategoriesList2, True, False)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If MsgBox(CloseText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
            Me.Close()
        End If
    End Sub

    Private Sub frmProductCategoriesList2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        NewProductCastegoriesLevel2List = Nothing
    End Sub

    Private Sub frmProductCategoriesList2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
    End Sub

End Class
