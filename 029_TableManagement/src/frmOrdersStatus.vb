''' <summary>
''' Lists one day's orders in a grid under one of three filters (open, cancelled, closed) and prints
''' receipts for the selected order. Load opens the shared connection if it is closed, sets the day
''' to today and shows open orders. Each filter button sets lblOrderStatus and calls LoadOrders,
''' which builds the query, fills grdOrdersList and recalculates totals and row styles. The date
''' picker reloads by reading lblOrderStatus back, so the label text acts as the current filter and
''' must match the strings in DTDate_ValueChanged.
''' </summary>
Public Class frmOrdersStatus

    Public ConnectionStr As String

    Private Sub frmOrdersStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Conn is shared and only reopened when closed, so an already open connection is reused.
        If Conn.State = ADODB.ObjectStateEnum.adStateClosed Then OpenConnection1(ConnectionStr)
        DTDate.Value = Today.Date
        ResetGrid()
        LoadOrders("OpenOrders")
    End Sub

    Private Sub LoadOrders(ByVal OrderStatus As String)
        ResetGrid()

        Dim DTNextDate As Date
        ' Upper bound of a half-open day window: orders from midnight of the picked day up to, but
        ' not including, midnight of the next day.
        DTNextDate = DateAdd(DateInterval.Day, 1, DTDate.Value)

        Dim stSQL As String
        ' Column order matters: UpdateTotals reads index 0 (Tab/Other) and indexes 7 and 8 (value
        ' and paid), and the receipt buttons read index 3 (OrderId); SrNo is an empty placeholder
        ' column.
        stSQL = "Select case when TabOrder=1 then 'Tab' else 'Other' end,'' as SrNo" & _
        ",OrderDate" & _
        ",OrderId" & _
        ",case when OrderStatus='OrderCacelled' then 'Order Cancelled' else OrderStatus end" & _
        ",case when TabOrder=1 then convert(Varchar(50),OrderNumber) else TableNumbers end as TabeRef" & _
        ",Title + ' ' + FirstName + ' ' + LastName as Name" & _
        ",TotalOrderValue" & _
        ",AmountPaid" & _
        " from View_OrdersList_Summary" & _
        " where OrderDate>='" & FormatDate(DTDate.Value) & "'" & _
        " and OrderDate<'" & FormatDate(DTNextDate) & "'"

        ' Any other status string adds no extra filter and returns every order for the day.
        Select Case OrderStatus
            Case "OpenOrders"
                stSQL = stSQL & " and (AmountPaid IS NULL or AmountPaid=0) and OrderStatus in ('OrderOpen','OrderOnHold')"
            Case "CancelledOrders"
                stSQL = stSQL & " and OrderStatus in ('OrderCacelled')"
            Case "ClosedOrders"
                ' Closed orders must be paid in full or more; for example, a total of 20.00 with
                ' 20.00 paid qualifies, while 15.00 paid does not.
                stSQL = stSQL & " and (AmountPaid >=TotalOrderValue) and OrderStatus in ('OrderOnHold','OrderClosed')"
        End Select


        FillGrid(stSQL, grdOrdersList)
        UpdateTotals()

    End Sub

    Private Sub UpdateTotals()
        Dim iRow As Integer
        Dim dTotal As Decimal
        Dim dPaidTotal As Decimal
        ' Row 0 is skipped, so only rows from 1 onward count towards the totals.
        For iRow = 1 To grdOrdersList.Rows.Count - 1
            dTotal = dTotal + grdOrdersList.Item(iRow, 7)
            dPaidTotal = dPaidTotal + grdOrdersList.Item(iRow, 8)

            ' The two tests are complementary, so each row gets exactly one style: Frozen for Tab
            ' orders, Search for all others.
            If (InStr(grdOrdersList.Item(iRow, 0), "Tab", CompareMethod.Text) > 0) Then
                grdOrdersList.Rows(iRow).Style = grdOrdersList.Styles.Frozen
            End If
            If (InStr(grdOrdersList.Item(iRow, 0), "Tab", CompareMethod.Text) = 0) Then
                grdOrdersList.Rows(iRow).Style = grdOrdersList.Styles.Search
            End If
        Next
        lblOrderValuesTotal.Text = Format(dTotal, "0.00")
        lblPaidTotals.Text = Format(dPaidTotal, "0.00")
    End Sub

    Private Sub ResetGrid()
        ' Dropping to 1 row and then back to 2 discards all data rows, leaving row 0 plus one
        ' blank row.
        grdOrdersList.Rows.Count = 1
        grdOrdersList.Rows.Count = 2
    End Sub

    Private Sub cmdPaidOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPaidOrders.Click
        lblOrderStatus.Text = "Closed Orders"
        LoadOrders("ClosedOrders")
    End Sub

    Private Sub cmdCancelledOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelledOrders.Click
        lblOrderStatus.Text = "Cancelled Orders"
        LoadOrders("CancelledOrders")
    End Sub

    Private Sub DTDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTDate.ValueChanged
        Dim OrdersText As String
        OrdersText = lblOrderStatus.Text
        ' If the label text matches none of these cases, the grid is left unchanged.
        Select Case OrdersText
            Case "Open Orders"
                LoadOrders("OpenOrders")
            Case "Closed Orders"
                LoadOrders("ClosedOrders")
            Case "Cancelled Orders"
                LoadOrders("CancelledOrders")
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub cmdPrintOrderReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintOrderReceipt.Click
        ' Column 3 holds OrderId; an empty cell or the text "Order Ref" means no order is
        ' selected, so nothing prints.
        If Len(grdOrdersList.Item(grdOrdersList.RowSel, 3)) > 0 And CStr(grdOrdersList.Item(grdOrdersList.RowSel, 3)) <> "Order Ref" Then
            Dim CR As New Hospitality.Reports.HospReports
            Dim ReportSQL As String
            ReportSQL = String.Format("Select * from QryReceipt_V2 where OrderID={0}", (grdOrdersList.Item(grdOrdersList.RowSel, 3)))
            CR.PrintReport(Conn.ConnectionString, "DISPLAY REPORT", ReportSQL, "crptOrderReceipt.rpt", False, 100, "Subreport1", "Select * from QryCompanyDetails")
        End If
    End Sub

    ''' <summary>
    ''' Same check and query as the print button, but uses the crptPrintOrderReceipt.rpt layout.
    ''' </summary>
    Private Sub cmdFinalReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFinalReceipt.Click
        If Len(grdOrdersList.Item(grdOrdersList.RowSel, 3)) > 0 And CStr(grdOrdersList.Item(grdOrdersList.RowSel, 3)) <> "Order Ref" Then
            Dim CR As New Hospitality.Reports.HospReports
            CR.PrintReport(Conn.ConnectionString, "DISPLAY REPORT", _
            String.Format("Select * from QryReceipt_v2 where OrderID={0}", (grdOrdersList.Item(grdOrdersList.RowSel, 3))), _
             "crptPrintOrderReceipt.rpt", False, 100, "Subreport1", "Select * from QryCompanyDetails")
        End If
    End Sub

    Private Sub cmdOpenOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenOrders.Click
        lblOrderStatus.Text = "Open Orders"
        LoadOrders("OpenOrders")
    End Sub
End Class
