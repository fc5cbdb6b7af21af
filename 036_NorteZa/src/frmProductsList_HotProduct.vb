Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

''' <summary>
''' Ticks which products are hot products (the till shows them on its quick buttons) and saves the
''' HotProduct flag of every listed product.
''' </summary>
Public Class frmProductsList_HotProduct

    Dim str As String

    Private Sub frmProductsList_HotProduct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        IntializeGrids()
        str = "SELECT Central_Product_Code,'' as SrNo,Central_Product_Code,Product_Name,Product_Description,isNull(HotProduct,0) FROM Product_Master where Is_Deleted='N' Order By Product_Name"
        FillGrid(str, grdProductsList, True, False)
    End Sub

    Private Sub IntializeGrids()
        grdProductsList.Clear()
        grdProductsList.Cols.Count = 6
        grdProductsList.Rows.Count = 2
        grdProductsList.AllowEditing = True
        grdProductsList.Cols(0).Visible = False
        grdProductsList.Cols(1).Caption = "Sr.No."
        grdProductsList(1, 1) = 1
        For i As Integer = 1 To 4
            grdProductsList.Cols(i).AllowEditing = False
        Next
        grdProductsList.Cols(2).Caption = "Code"
        grdProductsList.Cols(3).Caption = "Name"
        grdProductsList.Cols(4).Caption = "Description"
        grdProductsList.Cols(5).Caption = "Hot Product"
        grdProductsList.Cols(5).DataType = GetType(System.Boolean)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        For i As Integer = grdProductsList.Rows.Fixed To grdProductsList.Rows.Count - 1
            If Len(grdProductsList(i, 0)) > 0 Then
                Dim cmd As New SqlCommand("Update Product_Master set HotProduct=@Hot where Central_Product_Code=@Code")
                cmd.Parameters.AddWithValue("@Hot", IIf(CStr(grdProductsList(i, 5)) = "True" Or CStr(grdProductsList(i, 5)) = "1", 1, 0))
                cmd.Parameters.AddWithValue("@Code", CStr(grdProductsList(i, 0)))
                ExecuteParameterised(cmd)
            End If
        Next
        MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
