Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

''' <summary>
''' Lists the live products (not the sized ones, which have their own list) and opens the product
''' screen to add or modify one; Delete marks the product and its bar codes deleted, so it then
''' shows under Deleted Products.
''' </summary>
Public Class frmProductsList

    Dim str As String

    Private Sub frmProductsList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        IntializeGrids()
        ' Column 0 holds the product code as the row key; the price is the single-item price.
        str = "SELECT Central_Product_Code,'' as SrNo,Central_Product_Code,Product_Name,Product_Description,Cost_Price," & _
            "(Select Top 1 Price from Product_Qty_PriceList where Product_Qty_PriceList.CentralProductCode=Product_Master.Central_Product_Code and Number_Of_Items=1 and Is_Deleted='N') as Price,Physical_Qty " & _
            "FROM Product_Master where Is_Deleted='N' and (MainProductCode is Null or MainProductCode='') Order By Product_Name"
        FillGrid(str, grdProductsList, True, False)
    End Sub

    Private Sub IntializeGrids()
        grdProductsList.Clear()
        grdProductsList.Cols.Count = 8
        grdProductsList.Rows.Count = 2
        grdProductsList.Cols(0).Visible = False
        grdProductsList.Cols(1).Caption = "Sr.No."
        grdProductsList.Cols(1).TextAlign = TextAlignEnum.CenterCenter
        grdProductsList(1, 1) = 1
        grdProductsList.Cols(2).Caption = "Code"
        grdProductsList.Cols(3).Caption = "Name"
        grdProductsList.Cols(4).Caption = "Description"
        grdProductsList.Cols(5).Caption = "Cost Price"
        grdProductsList.Cols(6).Caption = "Selling Price"
        grdProductsList.Cols(7).Caption = "Stock"
        ResizeGrids()
    End Sub

    Private Sub OpenProduct(ByVal Mode As String, ByVal ProductCode As String)
        ' Multi-currency shops keep their prices per currency, on the screen made for them.
        If gMultiCurrency Then
            Dim frm As New frmProducts_MultiCurrency
            frm.Mode = Mode
            frm.SelectedProductCode = ProductCode
            frm.ShowDialog()
        Else
            Dim frm As New frmProducts
            frm.Mode = Mode
            frm.SelectedProductCode = ProductCode
            frm.ShowDialog()
        End If
        IntializeGrids()
        FillGrid(str, grdProductsList, True, False)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        OpenProduct("Add", "")
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        If grdProductsList.RowSel > 0 And Len(grdProductsList(grdProductsList.Row, 0)) > 0 Then
            OpenProduct("Modify", grdProductsList(grdProductsList.Row, 0))
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    Private Sub grdProductsList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdProductsList.DoubleClick
        btnModify_Click(sender, e)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If grdProductsList.RowSel <= 0 Then
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If Len(grdProductsList(grdProductsList.Row, 0)) = 0 Then
            MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
            For Each sql As String In New String() {"Update Product_Master set Is_Deleted='Y',ModifiedBy=@User,ModifiedDateTime=getdate() where Central_Product_Code=@Code", _
                    "Update Product_Supplier_BarCodes set Is_Deleted='Y',ModifiedBy=@User,ModifiedDateTime=getdate() where CentralProductCode=@Code"}
                Dim cmd As New SqlCommand(sql)
                cmd.Parameters.AddWithValue("@User", CStr(gUserID))
                cmd.Parameters.AddWithValue("@Code", CStr(grdProductsList(grdProductsList.Row, 0)))
                ExecuteParameterised(cmd)
            Next
            MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
            IntializeGrids()
            FillGrid(str, grdProductsList, True, False)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If MsgBox(CloseText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
            Me.Close()
        End If
    End Sub

    Private Sub frmProductsList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        NewProductsList = Nothing
    End Sub

    Private Sub frmProductsList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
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

    Private Sub ResizeGrids()
        grdProductsList.Cols(1).Width = 0.06 * grdProductsList.Width
        grdProductsList.Cols(2).Width = 0.14 * grdProductsList.Width
        grdProductsList.Cols(3).Width = 0.25 * grdProductsList.Width
        grdProductsList.Cols(4).Width = 0.25 * grdProductsList.Width
        grdProductsList.Cols(5).Width = 0.1 * grdProductsList.Width
        grdProductsList.Cols(6).Width = 0.1 * grdProductsList.Width
    End Sub

End Class
