' Shows one customer's details and their orders that still have an unpaid amount, and records a
' payment against those orders. The caller sets gSelectedCustomerID, ConnectionStr, gTillNumber
' and gEmpID before showing the form, because Load reads them straight away. Grid column 9 holds
' the amount to pay on each order, and UpdateTotals adds it into txtTotal. cmdSelect_Click then
' writes every save step in one transaction on the shared Conn, and reloads the grid afterwards.
Option Explicit On 
Imports C1.Win.C1FlexGrid
Public Class frmCustomerPayment
    Inherits System.Windows.Forms.Form
    Public gSelectedCustomerID As Integer
    Public ConnectionStr As String
    Public gTillNumber As Integer
    Public gEmpID As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The query selects the customer by gSelectedCustomerID. If no row matches, the labels and the
    ''' grid keep their old contents.
    ''' </summary>
    Private Sub LoadCustomerDetails(ByVal CustomerID As Integer)
        Dim rsTemp As New ADODB.Recordset
        ' isNull turns missing credit values into 0, so the subtraction below always has two
        ' numbers.
        rsTemp = FetchRs("Select CompanyName,Address,City,ZipCode,isNull(CreditLimit,0) as CreditLimit,isNull(OutStandingBalance,0) as OutStandingBalance from Customers where CustId=" & gSelectedCustomerID)
        If rsTemp.EOF = True Then
            rsTemp.Close()
            Exit Sub
        End If

        lblName.Text = Convert.ToString(rsTemp.Fields("CompanyName").Value)
        lblAddress.Text = Convert.ToString(rsTemp.Fields("Address").Value)
        lblCity.Text = Convert.ToString(rsTemp.Fields("City").Value)
        lblPostCode.Text = Convert.ToString(rsTemp.Fields("ZipCode").Value)
        lblCreditLimit.Text = Format(rsTemp.Fields("CreditLimit").Value, "0.00")
        ' Credit available is the limit minus the outstanding balance. For example, a limit of 500
        ' and a balance of 120 show 380.00.
        lblCredirAvailable.Text = Format(rsTemp.Fields("CreditLimit").Value - rsTemp.Fields("OutStandingBalance").Value, "0.00")
        rsTemp.Close()

        ' Setting the count to 1 drops every data row and keeps only the header before the grid is
        ' refilled.
        grdCustomers.Rows.Count = 1
        grdCustomers.Rows.Count = 2
        ' Only orders with an amount still due are listed: total plus gratuity minus discount,
        ' less the amount paid, where a negative paid amount counts as 0. Counted from zero in the
        ' select list, the total is at position 6, the paid amount at 7, the pay flag at 8 and the
        ' pay amount at 9.
        FillGrid("Select OrderId,'' as SrNo,OrderDate,OrderId,CustName,OrderRef,round(TotalOrderValue+Gratutity-cordiscount,2),case when AmountPaidExclidingCredit<0 then 0 else round(AmountPaidExclidingCredit,2) end,'0' as pay,'0.00' from TempOrders where round(TotalOrderValue+Gratutity-cordiscount,2)-case when round(AmountPaidExclidingCredit,2)<0 then 0 else round(AmountPaidExclidingCredit,2) end>0 and CustId=" & gSelectedCustomerID, grdCustomers)
    End Sub

    Private Sub frmCustomerPayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The shared connection is opened only when it is closed, so one that is already open is
        ' reused.
        If Conn.State = ADODB.ObjectStateEnum.adStateClosed Then
            OpenConnection1(ConnectionStr)
        End If
        LoadCustomerDetails(gSelectedCustomerID)
        CBPayMode.SelectedIndex = 0
    End Sub

    Private Sub chkAllOrders_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllOrders.CheckedChanged
        Dim i, j As Integer
        If chkAllOrders.Checked = True Then
            ' Row 0 is the header, so the loops start at 1. Ticking the box pays each order in
            ' full, for example a total of 50.00 with 20.00 paid gives 30.00.
            For i = 1 To grdCustomers.Rows.Count - 1
                grdCustomers.Item(i, 8) = 1
                grdCustomers.Item(i, 9) = grdCustomers.Item(i, 6) - grdCustomers.Item(i, 7)
            Next
        End If
        If chkAllOrders.Checked = False Then
            For j = 1 To grdCustomers.Rows.Count - 1
                grdCustomers.Item(j, 8) = 0
                grdCustomers.Item(j, 9) = 0
            Next
        End If
        UpdateTotals()
    End Sub

    ''' <summary>
    ''' Adds column 9 over the data rows. The result is the amount that cmdSelect_Click later saves
    ''' and checks for zero.
    ''' </summary>
    Private Sub UpdateTotals()
        Dim i As Integer
        Dim total As Decimal

        For i = 1 To grdCustomers.Rows.Count - 1
            total = total + grdCustomers.Item(i, 9)
        Next
        txtTotal.Text = Format(total, "0.00")
    End Sub

    Private Sub grdCustomers_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdCustomers.AfterEdit
        If e.Col = 8 Then
            ' Ticking an order fills its whole outstanding amount, and unticking resets it to
            ' 0.00. Typing in column 9 directly lets the user pay only part of an order.
            If grdCustomers.Item(e.Row, 8) = True Then
                grdCustomers.Item(e.Row, 9) = grdCustomers.Item(e.Row, 6) - grdCustomers.Item(e.Row, 7)
            Else
                grdCustomers.Item(e.Row, 9) = "0.00"
            End If
            Call UpdateTotals()
        End If
        If e.Col = 9 Then Call UpdateTotals()
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        ' A total of zero is refused before any transaction starts.
        If CDbl(txtTotal.Text) = 0 Then
            MsgBox("Amount to be paid is 0,please recheck", MsgBoxStyle.Information, "Hospitality")
            Exit Sub
        End If

        Dim row As Integer
        Dim RefID As Decimal
        Dim rsTemp As ADODB.Recordset
        Dim committed As Boolean
        Try
            Me.Cursor = Windows.Forms.Cursors.WaitCursor
            Conn.BeginTrans()
            ' The grid and the button are disabled during the save, so the amounts cannot change
            ' while they are being written.
            grdCustomers.Enabled = False
            cmdSelect.Enabled = False
            ' RefID links this payment row to the per-order rows written further down.
            RefID = GetMaxID("CustPayment")

            'Inserting row in customer wise Payments table
            rsTemp = New ADODB.Recordset
            rsTemp = FetchRs("Select * from CustPayment")
            rsTemp.AddNew()
            rsTemp.Fields("CustomerId").Value = gSelectedCustomerID
            ' OrderID 0 marks this as one payment for the customer as a whole, not for a single
            ' order.
            rsTemp.Fields("OrderID").Value = 0
            rsTemp.Fields("Amount").Value = txtTotal.Text
            rsTemp.Fields("TransactionType").Value = "Payment"
            rsTemp.Fields("RefID").Value = RefID
            rsTemp.Fields("PaymentDetails").Value = txtNotes.Text
            rsTemp.Update()
            rsTemp.Close()

            'Insert the payment in payment details
            rsTemp = FetchRs("Select * from PaymentDetails")
            rsTemp.AddNew()
            ' The total goes into only the column that matches the chosen pay mode.
            If CBPayMode.SelectedItem = "CARD" Then rsTemp.Fields("CardPayment").Value = txtTotal.Text
            If CBPayMode.SelectedItem = "CASH" Then rsTemp.Fields("Cash").Value = txtTotal.Text
            If CBPayMode.SelectedItem = "CHEQUE" Then rsTemp.Fields("Cheque").Value = txtTotal.Text
            rsTemp.Fields("OrderId").Value = 0
            rsTemp.Fields("CorporateCustomerId").Value = gSelectedCustomerID
            rsTemp.Fields("CorporateCustomer").Value = 1
            rsTemp.Fields("TillNumber").Value = gTillNumber
            rsTemp.Fields("EmpId").Value = gEmpID
            rsTemp.Fields("PaymentFor").Value = "CorpCustPayment"
            rsTemp.Update()
            rsTemp.Close()


            'we have not deucted from the customer balance aying whether the order is paid or not so reducing the same in outstanding balance
            Conn.Execute("Update Customers set OutStandingBalance=OutStandingBalance-" & CDec(txtTotal.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & " where CustId=" & gSelectedCustomerID)

            'Now insert the orders which were closed in Customer Order wise payments table
            rsTemp = FetchRs("Select * from CustomerOrderWisePayments")
            For row = 1 To grdCustomers.Rows.Count - 1
                ' Only rows with a positive pay amount get a link row and add to that order's paid
                ' amount.
                If Len(grdCustomers.Item(row, 9)) > 0 Then
                    If grdCustomers.Item(row, 9) > 0 Then
                        rsTemp.AddNew()
                        rsTemp.Fields("CustomerPaymentID").Value = RefID
                        rsTemp.Fields("OrderID").Value = grdCustomers.Item(row, 3)
                        rsTemp.Fields("PaymentAmt").Value = grdCustomers.Item(row, 9)
                        rsTemp.Update()
                        ' Quotes inside the order ID are doubled, so the value stays inside its
                        ' SQL string literal.
                        Conn.Execute("Update TempOrders set AmountPaidExclidingCredit=AmountPaidExclidingCredit+" & CDec(grdCustomers.Item(row, 9)).ToString(System.Globalization.CultureInfo.InvariantCulture) & " where OrderID='" & Replace(CStr(grdCustomers.Item(row, 3)), "'", "''") & "'")
                    End If
                End If
            Next
            rsTemp.Close()

            grdCustomers.Enabled = True
            cmdSelect.Enabled = True
            Conn.CommitTrans()
            committed = True
            txtTotal.Text = "0.00"
            ' After the reload, orders that are now fully paid no longer meet the query's filter.
            LoadCustomerDetails(gSelectedCustomerID)
            Me.Cursor = Windows.Forms.Cursors.Default
        Catch ex As Exception
            ' If the save was not committed, nothing from it is kept after rollback.
            If Not committed Then Conn.RollbackTrans()
            CloseRecordset(rsTemp)
            Me.Cursor = Windows.Forms.Cursors.Default
            grdCustomers.Enabled = True
            cmdSelect.Enabled = True
            MsgBox("Error in updating payments", MsgBoxStyle.Information, "Hospitality")
        End Try
    End Sub

    Private Sub grdCustomers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdCustomers.Click

    End Sub
End Class
