' Loads each currency denomination's ID, display text and value from Currency_HotKeys into a grid
' when the form opens, and on save writes every row's value back to its ID, then confirms.
Option Strict Off
Option Explicit On

Public Class frmPaymentScreenCashDenominations
    Private Sub frmPaymentScreenCashDenominations_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the count to 1 and then 2 drops any earlier data rows, leaving header row 0 and
        ' one empty row before filling.
        grdDenominationGrid.Rows.Count = 1
        grdDenominationGrid.Rows.Count = 2
        FillGrid("Select CurrencyID,CurrencyDisplayText,CurrencyValue from Currency_HotKeys order by CurrencyID", grdDenominationGrid, False, False)
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The Value column is the grid's one editable column: each row's value goes back to its denomination.
        For i As Integer = 1 To grdDenominationGrid.Rows.Count - 1
            ' Columns 0 and 2 follow the query's order, CurrencyID and CurrencyValue, and the loop
            ' starts at 1 to skip the header row.
            ParamExecute("Update Currency_HotKeys set CurrencyValue=@p0 where CurrencyID=@p1", getDecimalValue(grdDenominationGrid(i, 2)), grdDenominationGrid(i, 0))
        Next
        MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
    End Sub
End Class
