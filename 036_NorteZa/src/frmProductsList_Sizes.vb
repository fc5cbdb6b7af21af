Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

''' <summary>
''' Lists the sized (clothing) products by their main code and opens frmProducts_sizes on one;
''' Delete marks every size of the main code deleted.
''' </summary>
Public Class frmProductsList_Sizes

    Dim str As String

    Private Sub frmProductsList_Sizes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        IntializeGrids()
        str = "SELECT MainProductCode,'' as SrNo,MainProductCode,Max(Product_Name),Max(MainProductDescription),Count(*) FROM View_ProductSizes_Details where Is_Deleted='N' Group By MainProductCode Order By MainProductCode"
        FillGrid(str, grdProductsList, True, False)
    End Sub

    Private Sub IntializeGrids()
        grdProductsList.Clear()
        grdProductsList.Cols.Count = 6
        grdProductsList.Rows.Count = 2
        grdProductsList.Cols(0).Visible = False
        grdProductsList.Cols(1).Caption = "Sr.No."
        grdProductsList(1, 1) = 1
        grdProductsList.Cols(2).Caption = "Main Code"
        grdProductsList.Cols(3).Caption = "Name"
        grdProductsList.Cols(4).Caption = "Description"
        grdProductsList.Cols(5).Caption = "Sizes"
    End Sub

    Private Sub OpenProduct(ByVal Mode As String, ByVal ProductCode As String)
        Dim frm As New frmProducts_sizes
        frm.Mode = Mode
        frm.SelectedProductCode = ProductCode
        frm.ShowDialog()
        IntializeGrids()
        FillGrid(str, grdProductsList, True, False)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        OpenProduct("Add", "")
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click, grdProductsList.DoubleClick
        If grdProductsList.RowSel > 0 And Len(grdProductsList(grdProductsList.Row, 0)) > 0 Then
            OpenProduct("Modify", grdProductsList(grdProductsList.Row, 0))
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If grdProductsList.RowSel <= 0 Or Len(grdProductsList(grdProductsList.Row, 0)) = 0 Then
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
            Dim cmd As New SqlCommand("Update Product_Master set Is_Deleted='Y',ModifiedBy=@User,ModifiedDateTime=getdate() where MainProductCode=@Code")
            cmd.Parameters.AddWithValue("@User", CStr(gUserID))
            cmd.Parameters.AddWithValue("@Code", CStr(grdProductsList(grdProductsList.Row, 0)))
            ExecuteParameterised(cmd)
            MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
            IntializeGrids()
            FillGrid(str, grdProductsList, True, False)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmProductsList_Sizes_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        NewClothingProductsList = Nothing
    End Sub

End Class
