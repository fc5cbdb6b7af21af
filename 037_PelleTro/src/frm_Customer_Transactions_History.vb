Option Explicit On
Imports System.Data.SqlClient
Public Class frm_Customer_Transactions_History
    Inherits System.Windows.Forms.Form
    Public CustomerAccNo As String

    Private Sub frm_Supplier_Transactions_History_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        grdSupplier_TransactionLog.Rows.Count = 2
        SetFormColors(Me)

        ' The selected column order must match grid columns 0 to 8; column 0 carries the ID that
        ' printing reads, and SrNo is left blank.
        FillGrid("Select Sales_OrderID,'' as SrNo,Type,Sales_OrderDate,Sales_OrderID,TotalBillAmount,ActuallyPaidExcludingCredit,TableName,PrimaryColumn from View_Customer_Sales_Log  where Cust_ID='" & FixQuotes(CustomerAccNo) & "' order by Sales_OrderDate Desc", grdSupplier_TransactionLog)

        Dim Bal As Decimal
        For Row As Integer = 1 To grdSupplier_TransactionLog.Rows.Count - 1
            ' Empty Amount cells are skipped; for example, 120.50 and 30.00 give a balance of
            ' "150.50".
            If Len(grdSupplier_TransactionLog.Item(Row, 5)) > 0 Then Bal = Bal + grdSupplier_TransactionLog.Item(Row, 5)
        Next
        lblBalance.Text = Format(Bal, "0.00")
        UpdateRowColors()
    End Sub
    Private Sub UpdateRowColors()
        Dim i As Integer
        ' Starts at 1 to skip the header row.
        For i = 1 To Me.grdSupplier_TransactionLog.Rows.Count - 1
            ' Invoices and credits where Amount minus Paid is zero get Alternate shading, and open
            ' ones get Normal; every other transaction type gets Frozen.
            If grdSupplier_TransactionLog.Item(i, 2) = "Invoice" Or grdSupplier_TransactionLog.Item(i, 2) = "Credit" Then
                If grdSupplier_TransactionLog.Item(i, 5) - grdSupplier_TransactionLog.Item(i, 6) = 0 Then
                    Me.grdSupplier_TransactionLog.Rows(i).Style = Me.grdSupplier_TransactionLog.Styles.Alternate
                Else
                    Me.grdSupplier_TransactionLog.Rows(i).Style = Me.grdSupplier_TransactionLog.Styles.Normal
                End If
            Else
                Me.grdSupplier_TransactionLog.Rows(i).Style = Me.grdSupplier_TransactionLog.Styles.Frozen
            End If
        Next i
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub grdSupplier_TransactionLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSupplier_TransactionLog.Click

    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ' Only rows whose column 0 ID is positive can print.
        If grdSupplier_TransactionLog.Item(grdSupplier_TransactionLog.RowSel, 0) > 0 Then
            Dim id As Integer = grdSupplier_TransactionLog.Item(grdSupplier_TransactionLog.RowSel, 0)
            Dim Rs As New ADODB.Recordset
            ' A linked DiscountPayment_ID replaces the selected ID, so the report is keyed on the
            ' discount payment.
            Rs = FetchRs("Select IsNull(DiscountPayment_ID,0) from Purchase_Payment_Master where Payment_Id=" & id)
            If Rs.Fields(0).Value > 0 Then
                id = Rs.Fields(0).Value
                DisplayReport("Select * from View_rpt_Purchase_RemmittanceAdvice where Payment_Id=" & id & " or  DiscountPayment_ID=" & id & " Order by SortCode desc", "..\crptRemittanceAdvice.rpt", False, 60, "Remittance Advice")
            Else
                DisplayReport("Select * from View_rpt_Purchase_RemmittanceAdvice where Payment_Id=" & id & " or  DiscountPayment_ID=" & id & " Order by SortCode desc", "..\crptRemittanceAdvice.rpt", False, 60, "Remittance Advice")
            End If
        Else
            MsgBox("This is not a Purchase Payment", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

End Class
