' Shows one supplier's invoice-log history in a grid and lets the user print a remittance advice
' for a selected payment. On load it queries the log view for the supplier code in SupplierCode,
' fills the grid, totals column 5 into the balance label and then shades each row. The shading and
' the total both read cells by column position, so they depend on the column order in the query.
' The Print button reads Payment_ID from column 0 of the selected row and passes it to the report.
Imports GeneralModule.modTeldeNia
Imports GeneralModule.ModColorSchemes
Imports ADODB
Imports C1.Win.C1FlexGrid

Public Class frm_Supplier_Transactions_History
    ''' <summary>
    ''' Must be set by the caller before the form loads, because the load handler builds its query
    ''' from it.
    ''' </summary>
    Public SupplierCode As String

    'This form is only used for displaying supplier's Supplier_Invoice_Log
    'transactions.

    Private Sub frm_Supplier_Transactions_History_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strSQL As String

        grdSupplier_TransactionLog.Rows.Count = 2

        'Set colors
        SetFormColors(Me)

        'Fill grid
        strSQL = "Select Payment_ID,'' as srno,PurchaseType,InvoicedDate,Supp_InvoiceRef,PayAmt,PaidBy,PaymentBy,BankPaidBy,PaymentRef,Supplier_Code from View_Supplier_Invoice_Log " & _
        " where Supplier_Code='" & FixQuotes(SupplierCode) & "' order by InvoicedDate"
        FillGrid(strSQL, grdSupplier_TransactionLog, True, False)

        'Fill label with current balance
        Dim i As Integer
        Dim decBalance As Decimal
        ' Starts at row 1 to skip the header row. Blank amounts are skipped, so amounts of 100 and
        ' -40 with one blank row give a balance of 60.00.
        For i = 1 To grdSupplier_TransactionLog.Rows.Count - 1
            If Len(grdSupplier_TransactionLog.Item(i, 5)) > 0 Then
                decBalance = decBalance + grdSupplier_TransactionLog.Item(i, 5)
            End If
        Next
        lblBalance.Text = Microsoft.VisualBasic.Format(decBalance, "0.00")

        'Set row colors
        UpdateRowColors()

    End Sub
    Private Sub UpdateRowColors()

        'This sub styles the respective rows
        'dependant on if they're paid or not.
        Dim i As Integer

        For i = 1 To grdSupplier_TransactionLog.Rows.Count - 1
            ' Invoice and Credit rows where column 5 minus column 6 is zero get the Alternate
            ' style, and the rest get Normal. Every other purchase type gets Frozen.
            If grdSupplier_TransactionLog.Item(i, 2) = "Invoice" Or grdSupplier_TransactionLog.Item(i, 2) = "Credit" Then
                If (grdSupplier_TransactionLog.Item(i, 5) - grdSupplier_TransactionLog.Item(i, 6)) = 0 Then
                    grdSupplier_TransactionLog.Rows(i).Style = grdSupplier_TransactionLog.Styles(CellStyleEnum.Alternate)
                Else
                    grdSupplier_TransactionLog.Rows(i).Style = grdSupplier_TransactionLog.Styles(CellStyleEnum.Normal)
                End If
            Else
                'style all payments with frozen
                grdSupplier_TransactionLog.Rows(i).Style = grdSupplier_TransactionLog.Styles(CellStyleEnum.Frozen)
            End If
        Next

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub grdSupplier_TransactionLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSupplier_TransactionLog.Click

    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        ' Rows with a Payment_ID of zero or less show a message instead of a report.
        If grdSupplier_TransactionLog.Item(grdSupplier_TransactionLog.RowSel, 0) > 0 Then
            Dim intPayMentID As Integer
            intPayMentID = grdSupplier_TransactionLog.Item(grdSupplier_TransactionLog.RowSel, 0)

            Dim rsPayment As ADODB.Recordset
            rsPayment = New ADODB.Recordset
            ' IsNull turns a missing linked discount payment into 0, so the check below needs no
            ' null test.
            rsPayment = FetchRs("Select IsNull(DiscountPayment_ID,0) from Purchase_Payment_Master where Payment_Id=" & intPayMentID)

            If rsPayment(0).Value > 0 Then
                'we have a linked discount payment for this payment
                intPayMentID = rsPayment(0).Value
                ModReports.DisplayReport("Select * from View_rpt_Purchase_RemmittanceAdvice where Payment_Id=" & intPayMentID & " or  DiscountPayment_ID=" & intPayMentID & " Order by SortCode desc", _
                "..\crptRemittanceAdvice.rpt", False, 60, "Remittance Advice")

            Else
                ModReports.DisplayReport("Select * from View_rpt_Purchase_RemmittanceAdvice where Payment_Id=" & intPayMentID & " or  DiscountPayment_ID=" & intPayMentID & " Order by SortCode desc", _
                "..\crptRemittanceAdvice.rpt", False, 60, "Remittance Advice")
            End If

        Else
            MsgBox("This is not a Purchase Payment", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub
End Class
