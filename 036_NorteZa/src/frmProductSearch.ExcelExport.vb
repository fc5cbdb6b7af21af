Partial Public Class frmProductSearch

    ''' <summary>
    ''' Writes the rows of Qry to a sheet Excel opens: SheetName.csv (or FileName when given) in the
    ''' export folder ExporttoCSV1 uses, headed by the query's column names.
    ''' </summary>
    Private Sub InsertIntoExcel(ByVal SheetName As String, ByVal Qry As String, ByVal FileName As String)
        If FileName = "" Then FileName = SheetName & ".csv"
        If ExporttoCSV1(FileName, Qry) Then
            MsgBox("Exported to C:\obsatiaCSV\" & FileName, MsgBoxStyle.Information, AppTitle)
        Else
            MsgBox("Export failed", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

End Class
