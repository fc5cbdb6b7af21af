' A customer payment screen: the user picks a customer, sees each sale, appointment or refund that
' still has a balance, ticks rows and sets how much of each to settle, then posts the payment.
' Picking a customer runs FillCustomerDetails, FillPaymentDetails and UpdateTotals in that order,
' and grid edits keep the to-pay label equal to the sum of the amounts column. Posting validates
' the form and collects tender lines from a payment dialog. It then writes a payment master, one
' detail row per settled grid row, the paid figures on each source record and the tender lines in
' one transaction. Afterwards it reloads the screen and prints a receipt when the till has a
' settings row.
Imports C1.Win.C1FlexGrid

Public Class frmCustomerSalesPayments
    ''' <summary>
    ''' Both flags are cleared and then reloaded from the customer record each time
    ''' FillCustomerDetails runs.
    ''' </summary>
    Private Scode As Object, DoNotDisplayCustomerDetails As Boolean
    Private CustomerFlatDiscount As Decimal
    ''' <summary>
    ''' Only the label colour changes; the to-pay amount is left as it is.
    ''' </summary>
    Private Sub rdPayment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdPayment.CheckedChanged
        Me.lblToPay.BackColor = System.Drawing.Color.White
    End Sub

    ''' <summary>
    ''' Opens the customer search list and, when a customer is chosen, loads that customer's
    ''' details, outstanding items and totals.
    ''' </summary>
    Private Sub cmdSelectSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectSupplier.Click
        Try
            Dim cmdString, rsQuery As Object
            Dim V_rs As ADODB.Recordset
            cmdString = "Select CompanyName as [Customer Name],Customer_Address as [Address Line 1],Customer_AddressLine2 as [Address Line 2],Customer_Town as [Town],Customer_PostCode as [Post Code] from Customers where IS_Deleted='N'"
            rsQuery = "Select Customer_AcNo,'' AS [Sr.No],Customer_AcNo as [Acc No],CompanyName as [Customer Name],Customer_Address as [Address Line 1],Customer_AddressLine2 as [Address Line 2],Customer_Town as [Town],Customer_PostCode as [Post Code] from Customers where IS_Deleted='N'"

            V_rs = New ADODB.Recordset
            Dim f As New frmSearchList
            f.ComboQuery = cmdString
            f.TableLink1 = "Customers"
            f.SearchQuery = rsQuery
            f.DisplayColumn = 3
            f.NewButtonDisplay = False
            f.NewButtonForm = "Customers"
            f.WhereExists = True
            f.ShowDialog()
            ' An empty SelectedID means the dialog closed without a choice, so the current
            ' customer stays loaded.
            If Len(f.SelectedID) > 0 Then
                Me.Cursor = Cursors.WaitCursor

                txtCustomerRef.Text = f.SelectedString
                txtCustomerRef.Tag = f.SelectedID
                ' The grid query filters on txtCustomerRef.Text, which FillCustomerDetails
                ' replaces with the account number, and the totals read the grid, so this order is
                ' required.
                FillCustomerDetails(f.SelectedID)
                FillPaymentDetails()
                UpdateTotals()

                Me.Cursor = Cursors.Default
            End If
        Catch
            Me.Cursor = Cursors.Default
            MsgBox("Error in Getting the Customer Details", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Loads one non-deleted customer by account number into the address, credit limit and credit
    ''' available labels.
    ''' </summary>
    Private Sub FillCustomerDetails(ByVal CustomerAccNo As String)
        ' Resetting first means a customer that is not found leaves both fields cleared and does
        ' not keep the previous customer's values.
        DoNotDisplayCustomerDetails = False
        CustomerFlatDiscount = 0
        Dim strQuery, strAddress As String

        Dim rs As New ADODB.Recordset
        strQuery = gCustomer_DetailsQuery & " where IS_Deleted='N' and Customers.Customer_AcNo='" & FixQuotes(CustomerAccNo) & "'"
        rs = FetchRs(strQuery)
        ' When no row matches, strAddress is never assigned and the address label is blanked
        ' below.
        If rs.EOF = False Then
            CheckPopUpNotesForCustomerAcNo("Customers", CustomerAccNo, "Customer_AcNo")
            ' The text box is overwritten with the account number here, so FillPaymentDetails
            ' filters Cust_ID by the account number and not by the display name.
            txtCustomerRef.Text = CustomerAccNo
            txtCustomerRef.Tag = CustomerAccNo
            strAddress = rs.Fields("CompanyName").Value
            ' The second address line is added only when it has text, so no blank line appears in
            ' the address.
            If Len(rs.Fields("Customer_AddressLine2").Value) > 0 Then
                strAddress = strAddress + vbCrLf + rs.Fields("Customer_Address").Value + vbCrLf + rs.Fields("Customer_AddressLine2").Value
            Else
                strAddress = strAddress + vbCrLf + rs.Fields("Customer_Address").Value
            End If
            strAddress = strAddress + vbCrLf + rs.Fields("Customer_Town").Value
            strAddress = strAddress + vbCrLf + rs.Fields("Customer_PostCode").Value

            DoNotDisplayCustomerDetails = getBooleanValue(rs.Fields("DoNotDisplayOnReceipt").Value)
            Me.lblCreditLimit.Text = Format(rs.Fields("Credit_Limit").Value, "0.00")
            CustomerFlatDiscount = rs.Fields("FlatDiscountPercentage").Value
            ' Credit available is the limit less sales due plus services due minus refunds, e.g.
            ' 500 - (200 + 50 - 30) = 280.00.
            Me.lblCreditAvailable.Text = Format(rs.Fields("Credit_Limit").Value - (rs.Fields("SalesDueAmount").Value + rs.Fields("ServicesDueAmount").Value - rs.Fields("RefundAmt").Value), "0.00")
            ' For customers flagged not to show details on receipts, both credit labels show 0.
            If getBooleanValue(rs.Fields("DoNotDisplayOnReceipt").Value) = True Then
                Me.lblCreditLimit.Text = 0
                Me.lblCreditAvailable.Text = 0
            End If
        End If
        Me.lbladdressDetails.Text = strAddress
        rs.Close()
    End Sub
    ''' <summary>
    ''' Refills the grid with the customer's items whose balance is not zero.
    ''' </summary>
    Private Sub FillPaymentDetails()
        Me.grdRemmits.Rows.Count = 2
        ' Grid columns follow the select list: 0 is the record key, 3 the date, 7 the bill total,
        ' 8 the amount paid, 9 the balance, 10 the tick and 11 the amount to pay (both start at
        ' 0), 12 the source table and 13 its key column. Posting relies on this layout.
        FillGrid("Select Sales_OrderID,'' as SrNo,Sales_OrderID,Sales_OrderDate,Type,0,0,TotalBillAmount,ActuallyPaidExcludingCredit,TotalBillAmount-ActuallyPaidExcludingCredit as Balance,0,0,TableName,PrimaryColumn from View_Customer_Sales_History where Cust_ID='" & FixQuotes(txtCustomerRef.Text) & "' and TotalBillAmount-ActuallyPaidExcludingCredit<>0", Me.grdRemmits)
    End Sub
    ''' <summary>
    ''' Public entry that loads a given customer in the same order as the search button.
    ''' </summary>
    Public Sub FillInvoiceDetails(ByVal CustomerName As String, ByVal CustomerID As String)
        Me.Cursor = Cursors.WaitCursor
        txtCustomerRef.Text = CustomerName
        txtCustomerRef.Tag = CustomerID
        FillCustomerDetails(CustomerID)
        FillPaymentDetails()
        UpdateTotals()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' The three labels show the sums of the bill total, paid and balance columns across every data
    ''' row.
    ''' </summary>
    Private Sub UpdateTotals()
        Try
            Me.lblTotalIncVAT.Text = GetGridColTotals(7)
            Me.lblPaidTotal.Text = GetGridColTotals(8)
            Me.lblBalance.Text = GetGridColTotals(9)
        Catch ex As Exception
            MsgBox("Error in Updating the Totals", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
        End Try

    End Sub

    ''' <summary>
    ''' Adds a column over rows 1 to the last, skipping the header row at index 0, and returns the
    ''' sum rounded to two decimals, e.g. 12.5 + 7.25 gives 19.75.
    ''' </summary>
    Private Function GetGridColTotals(ByVal ColNumber As Integer) As Decimal
        Dim strtotal As Decimal
        Try
            For i As Integer = 1 To grdRemmits.Rows.Count - 1
                ' A cell that cannot be converted throws, a message is shown and the function
                ' returns 0.
                strtotal = strtotal + grdRemmits(i, ColNumber)
            Next

            GetGridColTotals = Format(strtotal, "0.00")
        Catch ex As Exception
            MsgBox("Error in Getting the Totals", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
        End Try
    End Function

    Private Sub frmPurchaseRemmitsorAdjustments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        prcSetColours(Me)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps the amount column and the to-pay label consistent after each cell edit.
    ''' </summary>
    Private Sub grdRemmits_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdRemmits.AfterEdit
        Dim i As Integer = Me.grdRemmits.RowSel
        ' Ticking a row fills its amount with the full balance, and unticking sets the amount to
        ' 0.
        If Me.grdRemmits.ColSel = 10 Then
            If grdRemmits(i, 10) = True Then
                grdRemmits(i, 11) = grdRemmits(i, 9)
            Else
                grdRemmits(i, 11) = 0
            End If
            ' The label always holds the sum of column 11 over all rows; unticked rows add 0.
            Me.lblToPay.Text = GetGridColTotals(11)
        End If
        If Me.grdRemmits.ColSel = 11 Then
            ' A typed amount larger in size than the row balance, or of the opposite sign, is reset
            ' to 0. On a refund row the balance is negative, so with a balance of -20 an entry of
            ' -10 or -20 is kept and -30 is reset.
            If Math.Abs(CDec(grdRemmits(Me.grdRemmits.Row, 11))) > Math.Abs(CDec(grdRemmits(Me.grdRemmits.Row, 9))) Or Math.Sign(CDec(grdRemmits(Me.grdRemmits.Row, 11))) * Math.Sign(CDec(grdRemmits(Me.grdRemmits.Row, 9))) < 0 Then
                MsgBox("Payment Amount Cannot be greater than Balance Amount", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                grdRemmits(Me.grdRemmits.Row, 11) = "0.00"
            End If
            Me.lblToPay.Text = Format(GetGridColTotals(11), "0.00")
        End If
    End Sub

    ''' <summary>
    ''' Returns False with a message unless a customer is entered and at least one row is ticked.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Dim IsValid As Boolean = True
        Dim IsAnyPaymentSelected As Boolean = False
        If Vldn_CheckNotNull(txtCustomerRef, "Customer") = False Then
            IsValid = False
        Else
            ' The loop stops at the first ticked row; a ticked row with an amount of 0 still
            ' passes, but posting skips it.
            For i As Integer = 1 To grdRemmits.Rows.Count - 1
                If grdRemmits(i, 10) = True Then
                    IsAnyPaymentSelected = True
                    Exit For
                End If
            Next
            If IsAnyPaymentSelected = False Then
                MsgBox("Please select atleast one payment", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, AppTitle)
                IsValid = False
            Else

            End If
        End If
        ValidateForm = IsValid
    End Function


    ''' <summary>
    ''' Posts the payment: takes the tender from a payment dialog, then writes all payment records
    ''' and updates the paid figures of the settled items.
    ''' </summary>
    Private Sub cmdPaymentDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPaymentDetails.Click
        If ValidateForm() = False Then
            Exit Sub
        End If
        Dim gPaymentRecNumber As Decimal
        Dim gTotalPaidAmt As Decimal = 0
        Dim gPaymentDetails As String = ""
        Dim gChange, gGratuity As Decimal
        gChange = 0
        gGratuity = 0

        ' EnableDhs selects the multi-tender dialog; both dialogs get the same inputs and return
        ' the same fields.
        If EnableDhs = True Then
            Dim f As New frmPaymentForm_1_Multi

            f.gPaymentCalledFrom = "Customer Payments"
            f.gTotalBillAmt = Me.lblToPay.Text
            f.gCustomerAccNo = txtCustomerRef.Tag
            f.ShowDialog()
            ' An empty payment details string means the dialog was cancelled, so nothing is
            ' written.
            If Len(f.gPaymentDetails) = 0 Then
                Exit Sub
            Else
                gTotalPaidAmt = f.gTotalPaidAmt
                gPaymentDetails = f.gPaymentDetails
                gChange = f.gChange
                gGratuity = f.gGratuity
            End If
        Else
            Dim f As New frmPaymentForm_1

            f.gPaymentCalledFrom = "Customer Payments"
            f.gTotalBillAmt = Me.lblToPay.Text
            f.gCustomerAccNo = txtCustomerRef.Tag
            f.ShowDialog()
            If Len(f.gPaymentDetails) = 0 Then
                Exit Sub
            Else
                gTotalPaidAmt = f.gTotalPaidAmt
                gPaymentDetails = f.gPaymentDetails
                gChange = f.gChange
                gGratuity = f.gGratuity
            End If
        End If
        ' The form stays disabled while records are written, so the grid cannot change mid-post.
        Me.Enabled = False

        Dim rs As New ADODB.Recordset
        Dim rsIssueDetails As ADODB.Recordset
        ' Tracks whether BeginTrans ran, so commit and rollback happen only while a transaction is
        ' open.
        Dim inTrans As Boolean = False
        Try
        ' This one-row recordset is used only to add tender lines to Payment_Details.
        rs.Open("Select Top 1 * from Payment_Details", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Dim i As Integer
        rsIssueDetails = New ADODB.Recordset

        If Len(txtCustomerRef.Text) > 0 Then
            Dim rsPaymentSales_Master, rsPaymentSales_Details As New ADODB.Recordset
            rsPaymentSales_Master.Open("Select Top 1 * from Sales_Payment_Master", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsPaymentSales_Details.Open("Select Top 1 * from Sales_Payment_Details", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsPaymentSales_Master.AddNew()
            ' The new payment id is read before the transaction and keys the master, detail rows,
            ' tender lines and receipt queries.
            gPaymentRecNumber = GetMaxID("Sales_Payment_Master")
            ' From here the master, its detail rows, the sales they pay and the tender lines are
            ' saved together or not at all.
            Conn.BeginTrans()
            inTrans = True
            rsPaymentSales_Master.Fields("Payment_Id").Value = gPaymentRecNumber
            rsPaymentSales_Master.Fields("PaymentType").Value = "Customer Payment"
            rsPaymentSales_Master.Fields("Payment_Amount").Value = gTotalPaidAmt
            ' Appinfo(4) is used as the till number here, on tender lines and for the receipt
            ' lookup.
            rsPaymentSales_Master.Fields("TillNo").Value = Appinfo(4)
            rsPaymentSales_Master.Fields("Payment_Date").Value = Date.Now
            rsPaymentSales_Master.Fields("Payment_UserId").Value = gUserID
            rsPaymentSales_Master.Fields("Notes").Value = ""
            rsPaymentSales_Master.Fields("DiscountPayment_ID").Value = 0
            rsPaymentSales_Master.Fields("Customer_AccNo").Value = txtCustomerRef.Tag
            rsPaymentSales_Master.Fields("Br_Code").Value = gBranchCode
            rsPaymentSales_Master.Update()
            For i = 1 To grdRemmits.Rows.Count - 1
                ' Only ticked rows with a non-zero amount create a detail row and change a source
                ' record.
                If grdRemmits(i, 10) = True And grdRemmits(i, 11) <> 0 Then
                    ' The source record comes from the table and key column in grid columns 12 and
                    ' 13, using the key in column 0.
                    rsIssueDetails = FetchRs("Select * from " & grdRemmits(i, 12) & " where " & grdRemmits(i, 13) & "=" & grdRemmits(i, 0))
                    rsPaymentSales_Details.AddNew()
                    rsPaymentSales_Details.Fields("Sales_Payment_MasterID").Value = gPaymentRecNumber
                    If grdRemmits(i, 12) = "Refund_Mst" Then
                        ' Refund rows carry negative amounts, so subtracting an amount of -20
                        ' raises both refund paid fields by 20.
                        rsIssueDetails.Fields("RefundActuallyPaidExcludingCredit").Value = rsIssueDetails.Fields("RefundActuallyPaidExcludingCredit").Value - grdRemmits(i, 11)
                        rsIssueDetails.Fields("RefundPaidAmt").Value = rsIssueDetails.Fields("RefundPaidAmt").Value - grdRemmits(i, 11)

                        rsPaymentSales_Details.Fields("RefundRef").Value = grdRemmits(i, 0)
                        rsPaymentSales_Details.Fields("SalesType").Value = "Customer Credit Payment"
                    End If
                    If grdRemmits(i, 12) = "Appointments_Master" Then
                        rsIssueDetails.Fields("ActuallyPaidExcludingCredit").Value = rsIssueDetails.Fields("ActuallyPaidExcludingCredit").Value + grdRemmits(i, 11)
                        ' PaidAmount is changed only while it is still 0; otherwise only
                        ' ActuallyPaidExcludingCredit grows.
                        If rsIssueDetails.Fields("PaidAmount").Value = 0 Then
                            rsIssueDetails.Fields("PaidAmount").Value = rsIssueDetails.Fields("PaidAmount").Value + grdRemmits(i, 11)
                        End If
                        rsPaymentSales_Details.Fields("Appointment_Ref").Value = grdRemmits(i, 0)
                        rsPaymentSales_Details.Fields("SalesType").Value = "Customer Invoice Payment"
                    End If
                    If grdRemmits(i, 12) = "Sales_Mst" Then
                        rsIssueDetails.Fields("ActuallyPaidExcludingCredit").Value = rsIssueDetails.Fields("ActuallyPaidExcludingCredit").Value + grdRemmits(i, 11)
                        If rsIssueDetails.Fields("AppointmentID").Value > 0 Then
                            ' A sale linked to an appointment also raises that appointment's paid
                            ' figure; the invariant culture keeps a decimal point in the SQL, e.g.
                            ' 12.50 and never 12,50.
                            Conn.Execute("Update Appointments_Master set ActuallyPaidExcludingCredit=ActuallyPaidExcludingCredit+ " & CDec(grdRemmits(i, 11)).ToString(System.Globalization.CultureInfo.InvariantCulture) & " where AppointmentID=" & rsIssueDetails.Fields("AppointmentID").Value)
                        End If
                        rsPaymentSales_Details.Fields("Appointment_Ref").Value = rsIssueDetails.Fields("AppointmentID").Value
                        rsPaymentSales_Details.Fields("Sales_Ref").Value = grdRemmits(i, 0)
                        rsPaymentSales_Details.Fields("SalesType").Value = "Customer Invoice Payment"
                    End If
                    ' The source record is saved before the detail row, inside the same
                    ' transaction.
                    rsIssueDetails.Update()
                    rsIssueDetails.Close()

                    rsPaymentSales_Details.Fields("Payment_Amount").Value = grdRemmits(i, 11)
                    rsPaymentSales_Details.Fields("InvoiceAmount").Value = grdRemmits(i, 7)
                    rsPaymentSales_Details.Fields("InvoicedDate").Value = grdRemmits(i, 3)
                    rsPaymentSales_Details.Fields("Br_Code").Value = gBranchCode
                    rsPaymentSales_Details.Update()
                End If
            Next
            rsPaymentSales_Master.Close()
            rsPaymentSales_Details.Close()
        End If


        Dim getStr, strPaymentDetials As Object
        ' Tender entries are split by one marker and their fields by another: 0 type, 1 details, 2
        ' amount, 3 exchange type, 4 rate, 5 total exchange amount.
        getStr = Split(gPaymentDetails, "~~~```")
        For i = 0 To UBound(getStr)
            ' Empty entries, such as one after a trailing separator, are skipped.
            If Len(getStr(i)) > 0 Then
            strPaymentDetials = Split(getStr(i), "¬¬¬```")

            rs.AddNew()
            rs.Fields("CustRefPaymentID").Value = gPaymentRecNumber
            rs.Fields("PaymentType").Value = strPaymentDetials(0)
            rs.Fields("Payment_Amount").Value = strPaymentDetials(2)
            rs.Fields("PaymentDetails").Value = strPaymentDetials(1)
            rs.Fields("Payment_Date").Value = Date.Now
            rs.Fields("TillNo").Value = Appinfo(4)
            rs.Fields("Payment_UserId").Value = gUserID
            rs.Fields("PaymentFor").Value = "Customer Payments"
            rs.Fields("Br_Code").Value = gBranchCode
            ' The same gratuity is written on every tender line of this payment.
            rs.Fields("Gratutity").Value = gGratuity

            ' Change is recorded only on Cash lines.
            If strPaymentDetials(0) = "Cash" Then rs.Fields("Change").Value = gChange
            rs.Fields("ExchageType").Value = strPaymentDetials(3)
            rs.Fields("ExchangeRate").Value = strPaymentDetials(4)
            rs.Fields("TotalExchange_PaymentAmount").Value = strPaymentDetials(5)
            rs.Fields("Customer_AccNo").Value = txtCustomerRef.Tag
            rs.Update()
            End If
        Next
        rs.Close()
        ' Everything written since BeginTrans is committed together here.
        If inTrans Then Conn.CommitTrans()
        inTrans = False
        Catch ex As Exception
            ' On any error the transaction is rolled back, the form is re-enabled and the screen
            ' is not reloaded.
            If inTrans Then Conn.RollbackTrans()
            Me.Enabled = True
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Me.Enabled = True
        MsgBox("Payments Successfully Posted", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
        ' Clearing the grid and the to-pay label before the reload leaves nothing from the posted
        ' selection behind.
        Me.grdRemmits.Rows.Count = 1
        Me.lblToPay.Text = "0.00"
        FillCustomerDetails(txtCustomerRef.Tag)
        FillPaymentDetails()
        UpdateTotals()
        ' A receipt is printed only when the till has a settings row; its Sales value is passed to
        ' the print routine with the payment id queries.
        rs = FetchRs("Select Sales from TillSettings where TillNo='" & Appinfo(4) & "'")
        If rs.EOF = False Then
            PrintReporttoPrinterSubReport("Select * from View_Customer_InvoicePayments where Payment_Id=" & gPaymentRecNumber, "..\crptOutstanding_Invoices.rpt", rs.Fields(0).Value, 1, "BranchDetails", "Select * from Branch_Information", "PaymentDetails", "Select * from View_SalesPayments where CustRefPaymentID=" & gPaymentRecNumber)
        End If

        rs.Close()
    End Sub


    ''' <summary>
    ''' Shows the chosen customer's transaction history; nothing happens when no customer is
    ''' entered.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Len(txtCustomerRef.Text) = 0 Then Exit Sub
        Dim f As New frm_Customer_Transactions_History
        f.CustomerAccNo = txtCustomerRef.Tag
        f.ShowDialog()
    End Sub
    ''' <summary>
    ''' Sets columns 1 to 8 as fractions of the grid width, e.g. on a 1000-wide grid column 3 gets
    ''' 201.7, stored as 202. Other columns keep their widths.
    ''' </summary>
    Private Sub ResizeColumnsWidth()
        Me.grdRemmits.Cols(1).Width = Me.grdRemmits.Width * 0.0739
        Me.grdRemmits.Cols(2).Width = Me.grdRemmits.Width * 0.1416
        Me.grdRemmits.Cols(3).Width = Me.grdRemmits.Width * 0.2017
        Me.grdRemmits.Cols(4).Width = Me.grdRemmits.Width * 0.1478
        Me.grdRemmits.Cols(5).Width = Me.grdRemmits.Width * 0.0939
        Me.grdRemmits.Cols(6).Width = Me.grdRemmits.Width * 0.0839
        Me.grdRemmits.Cols(7).Width = Me.grdRemmits.Width * 0.0839
        Me.grdRemmits.Cols(8).Width = Me.grdRemmits.Width * 0.0401
    End Sub

    ''' <summary>
    ''' The form is fitted again every time it becomes active.
    ''' </summary>
    Private Sub frmEmployeesList_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Enter
        Call resizerefresh()
    End Sub

    ''' <summary>
    ''' This fits the form to the main screen's client area and then resizes the controls and grid
    ''' columns.
    ''' </summary>
    Private Sub resizerefresh()

        KeyPreview = True
        Width = NewMainScreen.ClientSize.Width
        ' For example, a client height of 768 with an admin menu height of 40 gives a form height
        ' of 728.
        Height = NewMainScreen.ClientSize.Height - AdminMenuHeight

        ' The form is placed at the top-left corner, with no offset for any panel.
        Top = 0
        Left = 0

        Me.NetResize1.Refresh()
        Call ResizeColumnsWidth()
    End Sub
End Class
