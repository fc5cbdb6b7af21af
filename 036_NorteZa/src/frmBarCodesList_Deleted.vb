Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

''' <summary>
''' Lists the supplier bar codes marked deleted; Restore brings the selected one back unless the
''' same code is in use again.
''' </summary>
Public Class frmBarCodesList_Deleted

    Dim str As String

    Private Sub frmBarCodesList_Deleted_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        IntializeGrids()
        str = "SELECT Product_Supplier_Id,'' as SrNo,Supplier_Product_Code,CentralProductCode,(Select Product_Name from Product_Master where Central_Product_Code=CentralProductCode) as Product_Name,Supplier_Code,ModifiedBy,ModifiedDateTime FROM Product_Supplier_BarCodes where Is_Deleted='Y' Order By Supplier_Product_Code"
        FillGrid(str, grdBarCodesList, True, False)
    End Sub

    Private Sub IntializeGrids()
        grdBarCodesList.Clear()
        grdBarCodesList.Cols.Count = 8
        grdBarCodesList.Rows.Count = 2
        grdBarCodesList.Cols(0).Visible = False
        grdBarCodesList.Cols(1).Caption = "Sr.No."
        grdBarCodesList(1, 1) = 1
        grdBarCodesList.Cols(2).Caption = "Bar Code"
        grdBarCodesList.Cols(3).Caption = "Product Code"
        grdBarCodesList.Cols(4).Caption = "Product Name"
        grdBarCodesList.Cols(5).Caption = "Supplier"
        grdBarCodesList.Cols(6).Caption = "Deleted By"
        grdBarCodesList.Cols(7).Caption = "Deleted On"
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        If grdBarCodesList.RowSel <= 0 Or Len(grdBarCodesList(grdBarCodesList.Row, 0)) = 0 Then
            MsgBox("Please Select a row to Restore", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("Select CentralProductCode from Product_Supplier_BarCodes where Is_Deleted='N' and Supplier_Product_Code=@BarCode")
        cmd.Parameters.AddWithValue("@BarCode", CStr(grdBarCodesList(grdBarCodesList.Row, 2)))
        Dim dt As DataTable = LoadDataTableParameterised(cmd)
        If dt.Rows.Count > 0 Then
            MsgBox("This Bar Code is in use for " & dt.Rows(0)(0), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        cmd = New SqlCommand("Update Product_Supplier_BarCodes set Is_Deleted='N',ModifiedBy=@User,ModifiedDateTime=getdate() where Product_Supplier_Id=@ID")
        cmd.Parameters.AddWithValue("@User", CStr(gUserID))
        cmd.Parameters.AddWithValue("@ID", CStr(grdBarCodesList(grdBarCodesList.Row, 0)))
        ExecuteParameterised(cmd)
        IntializeGrids()
        FillGrid(str, grdBarCodesList, True, False)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmBarCodesList_Deleted_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        NewDeletedBarCodes = Nothing
    End Sub

End Class
