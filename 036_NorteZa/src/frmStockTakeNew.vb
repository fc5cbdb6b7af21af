''' <summary>
''' Stock take of a location: every product with its stock there; the counts typed set the stock to them
''' ('Stock Take').
''' Lines: 0 -, 1 SrNo, 2 product code, 3 description, 4 current qty, 5 counted qty, 6 variance.
''' </summary>
Public Class frmStockTakeNew

    Private Sub frmStockTakeNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        FillLocationsCombo(cmbLocation)
        grdStockTake.Rows.Count = 1
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        grdStockTake.Rows.Count = 1
        grdStockTake.Rows.Count = 2
        ParamFillGrid("Select '','',Central_Product_Code,Product_Description,isNull((Select sum(Quantity) from Product_StockList where CentralProductCode=Central_Product_Code and Location_Code=@p0),0),'','' from Product_Master where Is_Deleted='N' and isNull(NonStockableItem,'N')<>'Y' Order By Central_Product_Code", grdStockTake, cmbLocation.Text)
    End Sub

    Private Sub grdStockTake_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdStockTake.AfterEdit
        If Len(grdStockTake(e.Row, 5)) > 0 Then
            grdStockTake(e.Row, 6) = getDecimalValue(grdStockTake(e.Row, 5)) - getDecimalValue(grdStockTake(e.Row, 4))
        Else
            grdStockTake(e.Row, 6) = ""
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Counted As Integer
        For r As Integer = 1 To grdStockTake.Rows.Count - 1
            If Len(grdStockTake(r, 2)) > 0 And Len(grdStockTake(r, 5)) > 0 Then
                Counted = Counted + 1
                Dim Diff As Decimal = getDecimalValue(grdStockTake(r, 5)) - getDecimalValue(grdStockTake(r, 4))
                If Diff <> 0 Then AddOrDeductStock(grdStockTake(r, 2), Diff, cmbLocation.Text, "Stock Take", "Stock Take " & Format(Today, "dd/MM/yyyy"))
            End If
        Next
        If Counted = 0 Then
            MsgBox("Please enter the counted quantities", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
        cmdShow_Click(sender, e)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
