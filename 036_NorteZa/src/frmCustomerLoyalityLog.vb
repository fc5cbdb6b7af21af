' Lists up to 30000 loyalty-settings change-log entries, newest first, each with the changing
' user's title and name looked up from User_Logins. On load both date pickers start at today.
' Confirm builds the SQL, adding a date bound only for each checked picker, and fills the grid
' through FillGrid. It then writes a running serial number into each row.
Option Strict Off
Option Explicit On
Public Class frmCustomerLoyalityLog
    Inherits System.Windows.Forms.Form
    Private Sub frmExchangeRateLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFormColors((Me))
        ' The pickers only filter once checked, so these values are just defaults.
        dtpSalesOrderFromDate.Value = Today.Date
        dtpSalesOrderToDate.Value = Today.Date
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirm.Click
        ' Dropping to one row and then growing to two clears the previous results before the grid
        ' is refilled.
        grdTitlesList.Rows.Count = 1
        grdTitlesList.Rows.Count = 2
        Dim SQlStr As String
        Dim i As Integer

        SQlStr = "Select top 30000 LogID,'' as SrNo,ChangedColumn,ChangedFrom,ChangedTo,ChangedDateTime,(Select top 1 usr_Title + ' ' + Usr_FName + ' ' + Usr_LName from User_Logins where usr_Code=ChangedBy) as User1 from Loyality_Settings_Log where 1=1 "

        If dtpSalesOrderFromDate.Checked = True Then
            SQlStr = SQlStr & " and ChangedDateTime>='" & FormatDate(dtpSalesOrderFromDate.Value) & "'"
        End If
        If dtpSalesOrderToDate.Checked = True Then
            ' The bound is the day after the To date and is exclusive, so a To date of the 5th
            ' keeps values before the 6th.
            SQlStr = SQlStr & " and ChangedDateTime<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtpSalesOrderToDate.Value)) & "'"
        End If

        SQlStr = SQlStr & " order by ChangedDateTime desc"
        FillGrid((SQlStr), grdTitlesList, True, False)

        ' When the last row has text in column 2, a blank row is added. Column 1, which the query
        ' returns as an empty SrNo, is then numbered 1, 2, 3… from row 1 onward.
        If Len(grdTitlesList.Item(grdTitlesList.Rows.Count - 1, 2)) > 0 Then
            grdTitlesList.Rows.Add()
            For i = 1 To grdTitlesList.Rows.Count - 1
                grdTitlesList.Item(i, 1) = i
            Next
        End If
    End Sub
End Class
