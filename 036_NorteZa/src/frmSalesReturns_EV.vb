Option Strict Off
Option Explicit On
Imports ADODB
Partial Public Class frmSalesReturns_EV
    Inherits System.Windows.Forms.Form
    Dim rs As Recordset
    Dim CustID As String
    Dim OrderType As String
    Dim AppointmentRef As Decimal
    Dim SalesRef As Decimal
    Dim differentstoreid As Integer
    Dim foundreconserver As Boolean

    Friend WithEvents grdSales As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents lblNumberOfItems As System.Windows.Forms.Label
    Friend WithEvents lblRefund As System.Windows.Forms.Label
    Friend WithEvents txtSalesRef As System.Windows.Forms.TextBox
    Friend WithEvents lblTypeOfCustomer As System.Windows.Forms.Label
    Friend WithEvents lblsubtotal As System.Windows.Forms.Label
    Friend WithEvents lblOrderDateTime As System.Windows.Forms.Label
    Friend WithEvents lblCreditAvailable As System.Windows.Forms.Label
    Friend WithEvents lblTown As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblCreditLimitValue As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents lblPostCode As System.Windows.Forms.Label
    Friend WithEvents lblCustomerName As System.Windows.Forms.Label
    Friend WithEvents lblPaidTotal As System.Windows.Forms.Label
    Friend WithEvents lblDeposit As System.Windows.Forms.Label
    Friend WithEvents lblAlreadyRefundedDeposit As System.Windows.Forms.Label

    Private Sub txtSalesRef_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSalesRef.KeyPress
        onlyNumbers(txtSalesRef, e, False, False)
        Try
            ' Enter (character 13), as sent by a scanner, triggers the lookup.
            If Asc(e.KeyChar) = 13 Then
                'To check whether the sales belongs to the same store. 
                If Mid(Removenewline(txtSalesRef.Text), 1, 1) <> gBranchID Then
                    DialogScreen("Order not from this store,please scan the items")
                    differentstoreid = Mid(Removenewline(txtSalesRef.Text), 1, 1)
                    Exit Sub
                End If
                'end of checking
                txtSalesRef.Text = Mid(Removenewline(txtSalesRef.Text), 2, Len(txtSalesRef.Text))
                GetOrderDetails()
            End If
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    Private Sub GetOrderDetails1()
        Dim sSQL As String
        Dim rs As ADODB.Recordset

        ClearCustomerDetails()
        lblRefund.Visible = False
        lblOrderDateTime.Text = ""
        lblTotalAmount.Text = "0.00"
        lblNumberOfItems.Text = ""
        lblTypeOfCustomer.Visible = False
        lblsubtotal.Text = "0.00"
        CustID = ""

        grdSales.Rows.Count = 1
        grdSales.Rows.Count = 2

        rs = New ADODB.Recordset
        ' This variant reads Sales_Mst directly using the SalesRef already held by the form. A
        ' zero SalesRef is rejected before any query runs.
        If SalesRef = 0 Then
            MsgBox("Not a valid reference", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        Else
            sSQL = "Select *,(Select Refund_Days from Branch_Information) as RefundDays  from Sales_Mst where Sales_OrderID=" & SalesRef
            txtSalesRef.Text = SalesRef
        End If

        rs = FetchRs(sSQL)
        If SalesRef > 0 Then
            If rs.EOF = False Then
                lblTotalAmount.Text = Format(rs.Fields("TotalBillAmount").Value, "0.00")
                lblDeposit.Text = Format(rs.Fields("Deposit").Value, "0.00")
                lblAlreadyRefundedDeposit.Text = "0.00"
                lblPaidTotal.Text = Format(rs.Fields("PaidAmount").Value, "0.00")

                lblRefund.Visible = IIf(DateDiff(DateInterval.Day, CDate(rs.Fields("Sales_OrderDate").Value), Today.Date) <= rs.Fields("RefundDays").Value, True, False)
                lblOrderDateTime.Text = rs.Fields("Sales_OrderDate").Value
                CustID = IIf(IsDBNull(rs.Fields("Cust_ID").Value), "", rs.Fields("Cust_ID").Value)
            End If
            rs.Close()
        End If
        If SalesRef = 0 Then
            If rs.EOF = False Then
                lblTotalAmount.Text = Format(rs.Fields("TotalAmount").Value, "0.00")
                lblDeposit.Text = Format(rs.Fields("Deposit").Value, "0.00")
                lblAlreadyRefundedDeposit.Text = Format(rs.Fields("Deposit_Refund").Value, "0.00")
                lblPaidTotal.Text = Format(rs.Fields("PaidAmount").Value, "0.00")
                lblRefund.Visible = IIf(DateDiff(DateInterval.Day, CDate(rs.Fields("CreatedDateTime").Value), Today.Date) <= rs.Fields("RefundDays").Value, True, False)
                lblOrderDateTime.Text = rs.Fields("CreatedDateTime").Value
                CustID = IIf(IsDBNull(rs.Fields("CustomerAccNo").Value), "", rs.Fields("CustomerAccNo").Value)
            End If
            rs.Close()
        End If

        If Len(CustID) > 0 Then
            GetCustomerDetails(CustID)
        End If
        FillSalesDetail(AppointmentRef, SalesRef, OrderType)
    End Sub
    Private Sub GetOrderDetails()
        Dim sSQL As String = ""
        Dim rsOrder As ADODB.Recordset

        ClearCustomerDetails()
        lblRefund.Visible = False
        lblOrderDateTime.Text = ""
        lblTotalAmount.Text = "0.00"
        lblNumberOfItems.Text = ""
        lblTypeOfCustomer.Visible = False
        lblsubtotal.Text = "0.00"
        CustID = ""

        ' Dropping to one row clears every line of the previous order, then one empty row is added
        ' back.
        grdSales.Rows.Count = 1
        grdSales.Rows.Count = 2

        rsOrder = New ADODB.Recordset

        ' Reset before every lookup so the order, customer and grid queries for this reference all
        ' read from the same database as the payment row.
        foundreconserver = False
        ' Val then CLng turns a non-numeric reference into 0. isNull maps a missing sales or
        ' appointment id to 0.
        rs = FetchRs("Select PaymentFor,isNull(AppointmentID,0) as AppointmentID,isNull(Sales_OrderID,0) as Sales_OrderID,Payment_Date,Customer_AccNo,(Select Refund_Days from Branch_Information) as RefundDays from Payment_Details where Sales_OrderID =" & CLng(Val(txtSalesRef.Text)) & "")
        ' When resilience is on and the local database has no payment row, the same query runs
        ' against HODBSETTINGS, and foundreconserver sends the later reads there too.
        If HasResilience = True And rs.EOF = True Then
            rs.Close()
            rs = FetchRs_otherdb("Select PaymentFor,isNull(AppointmentID,0) as AppointmentID,isNull(Sales_OrderID,0) as Sales_OrderID,Payment_Date,Customer_AccNo,(Select Refund_Days from Branch_Information) as RefundDays from Payment_Details where Sales_OrderID =" & CLng(Val(txtSalesRef.Text)) & "", HODBSETTINGS)
            If rs.EOF = False Then
                foundreconserver = True
            End If
        End If

        If rs.EOF = False Then
            SalesRef = rs.Fields("Sales_OrderID").Value
            AppointmentRef = rs.Fields("AppointmentID").Value
            ' A zero sales id means the payment row is not tied to a sales order, so it is
            ' rejected.
            If SalesRef > 0 Then
                txtSalesRef.Text = SalesRef
            Else
                MsgBox("Not a valid reference", MsgBoxStyle.Information, AppTitle)
                rs.Close()
                Exit Sub
            End If
            Select Case rs.Fields("PaymentFor").Value
                Case "Sales Payment"
                    OrderType = "Sales"
                    sSQL = "Select * from Sales_Mst where Sales_OrderID=" & rs.Fields("Sales_OrderID").Value
                Case "Service Payments"
                    sSQL = "Select * from Appointments_Master where AppointmentID=" & rs.Fields("AppointmentID").Value
                    OrderType = "Services"
                Case "Recurring Deposit"
                    sSQL = "Select * from Sales_Mst where Sales_OrderID=" & rs.Fields("Sales_OrderID").Value
                    OrderType = "Recurring"
                Case "Appointment Deposit"
                    sSQL = "Select * from Appointments_Master where AppointmentID=" & rs.Fields("AppointmentID").Value
                    OrderType = "Appointment Deposit"
            End Select

            If foundreconserver = True Then
                rsOrder = FetchRs_otherdb(sSQL, HODBSETTINGS)
            Else
                rsOrder = FetchRs(sSQL)
            End If

            ' Sales rows carry TotalBillAmount and have no Deposit_Refund column, so the
            ' already-refunded deposit shows 0.00.
            If OrderType = "Sales" Or OrderType = "Recurring" Then
                If rsOrder.EOF = False Then
                    lblTotalAmount.Text = Format(rsOrder.Fields("TotalBillAmount").Value, "0.00")
                    lblDeposit.Text = Format(rsOrder.Fields("Deposit").Value, "0.00")
                    lblAlreadyRefundedDeposit.Text = "0.00"
                    lblPaidTotal.Text = Format(rsOrder.Fields("PaidAmount").Value, "0.00")
                End If
                rsOrder.Close()
            End If
            ' Appointment rows use TotalAmount and carry their own Deposit_Refund.
            If OrderType = "Services" Or OrderType = "Appointment Deposit" Then
                If rsOrder.EOF = False Then
                    lblTotalAmount.Text = Format(rsOrder.Fields("TotalAmount").Value, "0.00")
                    lblDeposit.Text = Format(rsOrder.Fields("Deposit").Value, "0.00")
                    lblAlreadyRefundedDeposit.Text = Format(rsOrder.Fields("Deposit_Refund").Value, "0.00")
                    lblPaidTotal.Text = Format(rsOrder.Fields("PaidAmount").Value, "0.00")
                End If
                rsOrder.Close()
            End If

            ' The refund label shows while the payment is within the branch refund period, counted
            ' in calendar days. With RefundDays 14, a payment 14 days ago shows it and one 15 days
            ' ago hides it.
            lblRefund.Visible = IIf(DateDiff(DateInterval.Day, CDate(rs.Fields("Payment_Date").Value), Today.Date) <= rs.Fields("RefundDays").Value, True, False)
            lblOrderDateTime.Text = rs.Fields("Payment_Date").Value
            CustID = IIf(IsDBNull(rs.Fields("Customer_AccNo").Value), "", rs.Fields("Customer_AccNo").Value)

            If Len(CustID) > 0 Then
                GetCustomerDetails(CustID)
            End If
            FillSalesDetail(rs.Fields("AppointmentID").Value, rs.Fields("Sales_OrderID").Value, OrderType)
            rs.Close()
        Else
            ' With resilience on, a reference found in neither database shows no message.
            If HasResilience = False Then
                MsgBox("Please recheck the Order Reference", MsgBoxStyle.Information, AppTitle)
            End If
            rs.Close()
        End If

    End Sub

    ''' <summary>
    ''' The SELECT column order fixes the grid positions used elsewhere: 5 is sold quantity, 9 is
    ''' line price, 10 is return quantity, 11 is return unit price, 12 is return line total and 13
    ''' is quantity already refunded. The query is only built when TransactionType does not contain
    ''' "Refund" (case-insensitive).
    ''' </summary>
    Private Sub FillSalesDetail(ByVal AppointmentOrderRef As Integer, ByVal SalesOrderRef As Integer, ByVal TransactionType As String)
        Dim strsql As String = ""

        grdSales.Rows.Count = 1
        If InStr(TransactionType, "Refund", CompareMethod.Text) = 0 Then
            ' The cost column is per unit of weight when WeightofItem > 0 and per item otherwise.
            ' Cost 12, weight 0.5 and quantity 4 give 6.000. Without weight, cost 12 and quantity
            ' 4 give 3.000.
            strsql = "SELECT Appointment_dtlID,'' as srno, Main_Service_Code, Main_Service_Name," & _
            "UnitOfSale,Quantity, TotalCourseValue, PromtionalDisc, LineDiscTotal, LinePrice,0,round(LinePrice/quantity,3),0,RefundedQty,VATPERCENTAGE,case when WeightofItem>0 then round(CostPrice/(WeightofItem* quantity),3) else round(CostPrice/quantity,3) end ,WeightofItem FROM ViewSalesEnquiry where AppointmentID=" & SalesOrderRef
        End If
        If foundreconserver = True Then
            FillGridAddFromRow(strsql, 1, grdSales, False, False)
        Else
            FillGridAddFromRow(strsql, 1, grdSales, False, False)
        End If
    End Sub

    Private Sub GetCustomerDetails(ByVal CustomerAccNo As String)
        Dim sSQL As String
        Dim rs As ADODB.Recordset

        ClearCustomerDetails()
        If CustomerAccNo = "" Then Exit Sub

        rs = New ADODB.Recordset
        ' FixQuotes is applied because the account number goes inside a quoted SQL literal.
        sSQL = gCustomer_DetailsQuery & " where Customer_AcNo='" & FixQuotes(CustomerAccNo) & "'"
        If foundreconserver = True Then
            rs = FetchRs_otherdb(sSQL, HODBSETTINGS)
        Else
            rs = FetchRs(sSQL)
        End If
        If rs.EOF = False Then
            lblCustomerName.Text = rs.Fields("companyname").Value
            lblAddress.Text = rs.Fields("Customer_Address").Value + vbLf + rs.Fields("Customer_AddressLine2").Value
            ' The Tag keeps the account number for the customer now on screen.
            ' ClearCustomerDetails empties it.
            lblAddress.Tag = CustomerAccNo
            lblTown.Text = rs.Fields("Customer_Town").Value
            lblPostCode.Text = rs.Fields("Customer_PostCode").Value
            lblCreditLimitValue.Text = Format(rs.Fields("Credit_Limit").Value, "0.00")
            ' Available credit = limit − (sales due + services due − refunds). For example, 500 −
            ' (120 + 80 − 50) gives 350.00.
            lblCreditAvailable.Text = Format(rs.Fields("Credit_Limit").Value - (rs.Fields("SalesDueAmount").Value + rs.Fields("ServicesDueAmount").Value - rs.Fields("RefundAmt").Value), "0.00")
            ' With the hide setting on, the address fields show "." instead of the real values.
            If HIDE_Customeraddrdtls_sales = "Yes" Then
                lblAddress.Text = "."
                lblTown.Text = "."
                lblPostCode.Text = "."
            End If
            ' Accounts flagged DoNotDisplayOnReceipt show 0 for both credit figures.
            If GetBooleanValue(rs.Fields("DoNotDisplayOnReceipt").Value) = True Then
                lblCreditLimitValue.Text = 0
                lblCreditAvailable.Text = 0
            End If
        End If
        rs.Close()
    End Sub

    Private Sub ClearCustomerDetails()
        lblCreditLimitValue.Text = ""
        lblCreditAvailable.Text = ""
        lblCustomerName.Text = ""
        lblCompanyName.Text = ""
        lblAddress.Text = ""
        lblAddress.Tag = ""
        lblTown.Text = ""
        lblPostCode.Text = ""
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub grdSales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSales.Click
        Try
            If grdSales.Col = 10 Or grdSales.Col = 11 Then
                Dim frmNumPadObj As New frmNumPad
                If grdSales.Col = 10 Then
                    frmNumPadObj.CallingForm = "Return Quantity"
                Else
                    frmNumPadObj.CallingForm = "Return Unit Price"
                End If
                frmNumPadObj.DisplayDiscountType = False
                frmNumPadObj.ShowDialog()
                ' Closing the keypad leaves the row unchanged.
                If frmNumPadObj.ClickedClose Then Exit Sub

                If grdSales.Col = 10 Then
                    If frmNumPadObj.EnteredDiscount >= 0 Then
                        ' The return quantity is capped at sold minus already refunded. For
                        ' example, sold 5 with 2 refunded allows at most 3.
                        If (frmNumPadObj.EnteredDiscount > (grdSales.Item(grdSales.Row, 5) - grdSales.Item(grdSales.Row, 13))) Then
                            MsgBox("Return Quantity is greater than the sold Quantity", MsgBoxStyle.Information, AppTitle)
                            Exit Sub
                        End If
                        grdSales.Item(grdSales.Row, 10) = frmNumPadObj.EnteredDiscount
                        UpdateRowValue(grdSales.Row, grdSales.Col, frmNumPadObj.EnteredDiscount)
                    End If
                End If

                If grdSales.Col = 11 Then
                    If frmNumPadObj.EnteredDiscount >= 0 Then

                        ' A price above LinePrice / Quantity is allowed, but only after the user
                        ' confirms. It is not blocked.
                        If (frmNumPadObj.EnteredDiscount > (grdSales.Item(grdSales.Row, 9) / grdSales.Item(grdSales.Row, 5))) Then
                            If MsgBox("Are you sure you want to put this price as return Unit Price is greater than the Sales Unit Price", MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.No Then
                                Exit Sub
                            End If
                        End If

                        grdSales.Item(grdSales.Row, 11) = frmNumPadObj.EnteredDiscount
                        UpdateRowValue(grdSales.Row, grdSales.Col, frmNumPadObj.EnteredDiscount)
                    End If
                End If
            End If
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    Private Sub UpdateRowValue(ByVal RowNum As Integer, ByVal ColNumber As Integer, ByVal EnteredValue As Decimal)
        ' Return total = return quantity × return unit price, so 3 × 4.50 gives 13.50. It and the
        ' form totals are only refreshed when both inputs are non-negative.
        If grdSales.Item(RowNum, 10) >= 0 And grdSales.Item(RowNum, 11) >= 0 Then
            grdSales.Item(RowNum, 12) = Format(grdSales.Item(RowNum, 10) * grdSales.Item(RowNum, 11), "0.00")
            FillTotals()
        End If
    End Sub

End Class
