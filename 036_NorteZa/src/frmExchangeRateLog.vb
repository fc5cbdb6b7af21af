' Shows exchange-rate change history in a grid, newest first, limited by an optional date range
' and numbered row by row; Load sets both pickers to today and Confirm builds the query from them.
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Bitmap
Imports System.Drawing.Printing


Public Class frmExchangeRateLog

    Private Sub frmExchangeRateLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)

        dtpSalesOrderFromDate.Value = Today.Date
        dtpSalesOrderToDate.Value = Today.Date
    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirm.Click
        Dim i As Integer

        ' Shrinking to one row then back to two drops old results, leaving the header and one
        ' empty row.
        grdTitlesList.Rows.Count = 1
        grdTitlesList.Rows.Count = 2

        Dim strSql As String

        strSql = "Select top 30000 ExchangeRateLogID," _
                    & "'' as SrNo," _
                    & "CurrencyValue," _
                    & "ExchangeRate," _
                    & "ModifiedDateTime," _
                    & "(Select top 1 usr_Title + ' ' + Usr_FName + ' ' + Usr_LName from User_Logins where usr_Code=ModifiedBy) as User1 " _
                    & "from ExchangeRates_Log where 1=1 "

        ' An unchecked picker adds no bound, leaving that side open.
        If dtpSalesOrderFromDate.Checked = True Then
            strSql = strSql & " and ModifiedDateTime>='" & FormatDate(dtpSalesOrderFromDate.Value) & "'"
        End If
        If dtpSalesOrderToDate.Checked = True Then
            ' Adding a day with less-than keeps the whole To day, e.g. To on the 5th keeps rows
            ' before the 6th.
            strSql = strSql & " and ModifiedDateTime<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtpSalesOrderToDate.Value)) & "'"
        End If

        strSql = strSql & " order by ModifiedDateTime desc"

        Call FillGrid(strSql, grdTitlesList, True, False)

        ' Numbering runs only if the last row's column 2 has text, and then covers the added row
        ' too.
        If Len(grdTitlesList(grdTitlesList.Rows.Count - 1, 2)) > 0 Then

            grdTitlesList.Rows.Add()

            For i = 1 To grdTitlesList.Rows.Count - 1

                grdTitlesList(i, 1) = i

            Next

        End If


    End Sub

End Class
