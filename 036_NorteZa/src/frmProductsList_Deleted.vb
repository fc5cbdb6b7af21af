Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

''' <summary>
''' Lists the products marked deleted; Restore brings the selected one (and its bar codes) back.
''' </summary>
Public Class frmProductsList_Deleted

    Dim str As String

    Private Sub frmProductsList_Deleted_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        IntializeGrids()
        str = "SELECT Central_Product_Code,'' as SrNo,Central_Product_Code,Product_Name,Product_Description,ModifiedBy,ModifiedDateTime FROM Product_Master where Is_Deleted='Y' Order By Product_Name"
        FillGrid(str, grdProductsList, True, False)
    End Sub

    Private Sub IntializeGrids()
        grdProductsList.Clear()
        grdProductsList.Cols.Count = 7
        grdProductsList.Rows.Count = 2
        grdProductsList.Cols(0).Visible = False
        grdProductsList.Cols(1).Caption = "Sr.No."
        grdProductsList(1, 1) = 1
        grdProductsList.Cols(2).Caption = "Code"
        grdProductsList.Cols(3).Caption = "Name"
        grdProductsList.Cols(4).Caption = "Description"
        grdProductsList.Cols(5).Caption = "Deleted By"
        grdProductsList.Cols(6).Caption = "Deleted On"
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        If grdProductsList.RowSel <= 0 Or Len(grdProductsList(grdProductsList.Row, 0)) = 0 Then
            MsgBox("Please Select a row to Restore", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        For Each sql As String In New String() {"Update Product_Master set Is_Deleted='N',ModifiedBy=@User,ModifiedDateTime=getdate() where Central_Product_Code=@Code", _
                "Update Product_Supplier_BarCodes set Is_Deleted='N',ModifiedBy=@User,ModifiedDateTime=getdate() where CentralProductCode=@Code"}
            Dim cmd As New SqlCommand(sql)
            cmd.Parameters.AddWithValue("@User", CStr(gUserID))
            cmd.Parameters.AddWithValue("@Code", CStr(grdProductsList(grdProductsList.Row, 0)))
            ExecuteParameterised(cmd)
        Next
        IntializeGrids()
        FillGrid(str, grdProductsList, True, False)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmProductsList_Deleted_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If NewDeletedProductsList Is Me Then NewDeletedProductsList = Nothing
    End Sub

End Class
