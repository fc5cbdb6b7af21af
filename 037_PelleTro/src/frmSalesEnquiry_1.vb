' Lets a till operator find sales on one till by payment type and date range, view the lines of a
' chosen sale, reprint its receipts, print end-of-day balancing slips and delete ticked sales. A
' search builds a SQL string whose column order sets the grid layout that every other handler
' relies on: column 10 holds the appointment reference, 11 the sales order id, 12 the PaymentFor
' text and 13 the tick box. Moving between header rows refills the detail grid, and ticking column
' 13 drives the running totals, the multi-row selection and the deletion. When another form opens
' this one, CallingForm decides how the chosen row is handed back through the public fields before
' the form closes.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient

Public Class frmSalesEnquiry_1
    ''' <summary>
    ''' Query text built by cmdSearch_Click; it is kept at form level and rebuilt from scratch on
    ''' every search.
    ''' </summary>
    Dim str As String
    Dim SalesOrderID As String
    ''' <summary>
    ''' Set by the opening form before Load; any non-empty value shows cmdSelectOrder, and "Enquiry"
    ''' or "Returns" decide how cmdSelectOrder_Click fills the fields below.
    ''' </summary>
    Public CallingForm As String
    ''' <summary>
    ''' Output read by the opening form after this one closes: a comma-separated list of appointment
    ''' ids in "Enquiry" mode, or one row's appointment id, sales order id and PaymentFor in
    ''' "Returns" mode.
    ''' </summary>
    Public SelectedOrderID As String
    Public SelectedOrderID1 As String
    Public SalesType As String
    ''' <summary>
    ''' Last header row whose details were loaded, so RowColChange refills the detail grid only when
    ''' the row changes, not when just the column does.
    ''' </summary>
    Private PrevRow As Integer
    ''' <summary>
    ''' These flags make the VAT-mode width cut happen once per form instance; without them each
    ''' search or row click would take another 50 or 70 units off column 2 or column 3.
    ''' </summary>
    Private VatColsNarrowed As Boolean
    Private VatDtlColsNarrowed As Boolean

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click

        ' The till is required because the payment subquery filters Payment_Details on it; the
        ' dates and the payment type always take part as well.
        If ComboBox1.Text = "" Then
            MsgBox("Please select the Till Number", MsgBoxStyle.Critical, AppTitle)
            Exit Sub
        End If
        ' Need to assign an arbitary value here, otherwise the fillgrid method crashes
        grdSales.Rows.Count = 2
        grdSales.Rows.Count = 1
        grdSales.Rows.Count = 2
        ' Emptying the detail grid stops the lines of a previously clicked sale from showing
        ' beside the new results.
        grdSalesDtl.Rows.Count = 1

        Dim rsOrders As New ADODB.Recordset
        ' In VAT mode the query reads the _V view and puts VATTOTAL into column 7; otherwise
        ' column 7 is a constant 0. The select list order is the grid layout: 5 total, 6 paid, 8
        ' customer id and company name, 10 appointment id, 11 sales order id, 12 PaymentFor, 13 a
        ' 0 tick value.
        If DisplayVAT_Reconciliation = "Yes" Then
            grdSales.Cols(7).Width = 50
            grdSales.Cols(7).Caption = "VAT Total"
            If Not VatColsNarrowed Then
                grdSales.Cols(2).Width = grdSales.Cols(2).Width - 50
                VatColsNarrowed = True
            End If
            str = "SELECT AppointmentID,'' as SrNo,Sales_OrderDate,PaymentFor,'',TotalBillAmount,PaidAmount,VATTOTAL ,Cust_ID + '-' + " & _
                                                              "(Select CompanyName from Customers where Customer_AcNo=View_Sales_Enquiry_New_V.Cust_ID),'' as ServedBy,AppointmentID,Sales_OrderID, PaymentFor,0 as update1 " & _
                  "FROM View_Sales_Enquiry_New_V where PaymentFor='Sales' "
        Else
            str = "SELECT AppointmentID,'' as SrNo,Sales_OrderDate,PaymentFor,'',TotalBillAmount,PaidAmount,0 as Change,Cust_ID + '-' + " & _
                                                              "(Select CompanyName from Customers where Customer_AcNo=View_Sales_Enquiry_New.Cust_ID),'' as ServedBy,AppointmentID,Sales_OrderID, PaymentFor,0 as update1 " & _
                  "FROM View_Sales_Enquiry_New where PaymentFor='Sales' "
        End If
        ' Keeps orders that have a Payment_Details row of the chosen type and exactly one payment
        ' row on the chosen till inside the date window. The window runs from the from-date
        ' inclusive to the day after the to-date exclusive, so with both pickers on the same day
        ' at midnight it covers that whole day.
        Dim strqry As String
        If cmbPaymentType.Text <> "Cash" Then
            strqry = " and sales_orderid in (Select Sales_Orderid from Payment_Details where PaymentType='" & FixQuotes(cmbPaymentType.Text) & "' and sales_orderid in (select Sales_OrderId from Payment_Details where TillNo='" & FixQuotes(ComboBox1.Text) & "' and (Payment_Date>='" & FormatDate(dtpOrderFromDate.Value) & "' and Payment_Date<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtOrderToDate1.Value)) & "') " & _
                " group by sales_orderID having count(sales_orderID)=1))"
        Else
            strqry = " and sales_orderid in (Select Sales_Orderid from Payment_Details where PaymentType='" & FixQuotes(cmbPaymentType.Text) & "' and sales_orderid in (select Sales_OrderId from Payment_Details where TillNo='" & FixQuotes(ComboBox1.Text) & "' and (Payment_Date>='" & FormatDate(dtpOrderFromDate.Value) & "' and Payment_Date<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtOrderToDate1.Value)) & "') " & _
                                   " group by sales_orderID having count(sales_orderID)=1))"
        End If

        str = str + strqry

        ' Val turns the reference text into a number before it is joined into the SQL; text
        ' without leading digits becomes 0.
        If txtOrderRef.Text <> "" Then
            str = str & " and Sales_OrderID=" & Val(txtOrderRef.Text)
        End If
        If txtServicesRef.Text <> "" Then
            str = str & " and AppointmentID=" & Val(txtServicesRef.Text)
        End If
        ' The filter uses the account code held in the text box's Tag; the visible text only
        ' decides whether the filter applies.
        If txtAccountRef.Text <> "" Then
            str = str & " and Cust_ID='" & FixQuotes(txtAccountRef.Tag) & "'"
        End If

        ' Newest orders come first. Totals are recomputed at once because any earlier ticks went
        ' away with the old rows.
        FillGrid(str & " Order by Sales_OrderDate Desc", grdSales)
        UpdateTotals()
        ' The Order Detail Grid is filled from the Grid's click event

    End Sub

    Private Sub cmdClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmSalesEnquiry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' IntialValues runs first, so the from-date and the detail column count set at the end of
        ' Load overwrite its values. On open the range therefore starts today with 9 detail
        ' columns, while Clear later resets it to a seven-day range with 10 columns.
        IntialValues()

        FillCombo(cmbServedBy, "Select distinct  Usr_FName + '-' + Usr_Code from User_Logins  where Is_Deleted='N' Order by Usr_FName + '-' + Usr_Code")
        FillCombo(cmbPaymentType, "Select distinct PaymentType from Payment_Details  where payment_date>dateadd(mm,-6,getdate()) order by paymenttype")
        ' Cash is the default payment-type filter; the Try keeps an error from this assignment
        ' from stopping the load.
        Try
            cmbPaymentType.Text = "Cash"
        Catch ex As Exception

        End Try
        FillCombo(ComboBox1, "Select distinct(TillNo) from TillSettings order by TillNo")

        If CallingForm <> "" Then
            cmdSelectOrder.Visible = True
        End If
        ' The till-linking table is loaded only when mirrored deletion is switched on;
        ' cmdPrint_Click reads it under the same setting.
        If UPDATE_RECONCILIATION_RESILIENCE_TILLS = "Yes" Then
            dttills = LoadDataTable("Select * from GMSBTillLinking")
        End If
        dtpOrderFromDate.Value = Today.Date
        grdSalesDtl.Cols.Count = 9
    End Sub
    ''' <summary>
    ''' Resets the filters and both grids, and is also called by Clear. The from-date becomes seven
    ''' days before today, the to-date becomes today and each grid keeps only its header row;
    ''' txtServicesRef is left unchanged.
    ''' </summary>
    Private Sub IntialValues()
        FillCombo(cmbTillNo, "Select distinct(TillNo) from Sales_Mst order by TillNo")
        dtpOrderDate.Value = Today.Date
        dtpOrderFromDate.Value = DateAdd(DateInterval.Day, -7, Date.Now.Date)
        dtOrderToDate1.Value = Date.Now.Date
        dtpOrderToDate.Value = Date.Now.Date
        dtpOrderDate.Checked = True
        dtpOrderFromDate.Checked = False
        dtpOrderToDate.Checked = False
        txtOrderRef.Text = ""
        txtAccountRef.Text = ""
        cmbTillNo.SelectedIndex = -1
        grdSales.Rows.Count = 1
        grdSalesDtl.Rows.Count = 1
        grdSalesDtl.Cols.Count = 10

    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        IntialValues()
    End Sub

    Private Sub grdSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdSales.Click
        ' Clicking the tick column (13) recalculates the totals, since the tick may just have
        ' changed.
        If grdSales.Col = 13 Then
            UpdateTotals()

        End If

        If grdSales.RowSel > 0 Then
            ' Fill the Sales Detail as per the header grid's selected row
            FillSalesDetail(grdSales.Item(grdSales.Row, 10), grdSales.Item(grdSales.Row, 11), grdSales.Item(grdSales.Row, 12))

        End If

    End Sub
    ''' <summary>
    ''' Loads the detail grid for one header row. Non-refund rows read ViewSalesEnquiry by both
    ''' sales id and appointment id, and refund rows read Refund_Detail by the value in header
    ''' column 10. Both queries return nine columns in the same positions so one grid layout serves
    ''' both, with blanks in the refund query's columns 6 and 7.
    ''' </summary>
    Private Sub FillSalesDetail(ByVal AppointmentOrderRef As Integer, ByVal SalesOrderRef As Integer, ByVal TransactionType As String)


        grdSalesDtl.Rows.Count = 1
        ' The match ignores case, so a PaymentFor of "refund" or "Sales Refund" takes the
        ' Refund_Detail path.
        If InStr(TransactionType, "Refund", CompareMethod.Text) = 0 Then

            Dim str As String
            ' In VAT mode detail column 7 is set to 70 wide, and column 3 gives up 70 only the
            ' first time.
            If DisplayVAT_Reconciliation = "Yes" Then
                grdSalesDtl.Cols(7).Width = 70
                If Not VatDtlColsNarrowed Then
                    grdSalesDtl.Cols(3).Width = grdSalesDtl.Cols(3).Width - 70
                    VatDtlColsNarrowed = True
                End If

                str = "SELECT Appointment_DtlID,'' as srno, Main_Service_Code, Main_Service_Name,Quantity, TotalCourseValue, VATPERCENTAGE, " & _
                "LineDiscTotal, LinePrice FROM ViewSalesEnquiry where SalesID=" & SalesOrderRef & " and AppointmentID=" & AppointmentOrderRef
            Else
                str = "SELECT Appointment_DtlID,'' as srno, Main_Service_Code, Main_Service_Name,Quantity, TotalCourseValue, PromtionalDisc, " & _
                                "LineDiscTotal, LinePrice FROM ViewSalesEnquiry where SalesID=" & SalesOrderRef & " and AppointmentID=" & AppointmentOrderRef
            End If
            FillGridAddFromRow(str, 1, grdSalesDtl, False)
        Else
            Dim rsRefunding As New ADODB.Recordset
            Dim str As String

            str = "SELECT Refund_MstId ,'' as srno, RefundSupplierCode, RefundProductDescription," & _
                  "RefundQty, RefundUnitPrice, '',   '' as Disc, RefundLinePrice FROM Refund_Detail where Refund_MstId=" & grdSales.Item(grdSales.Row, 10)


            FillGridAddFromRow(str, 1, grdSalesDtl, False)
        End If

    End Sub

    Private Sub txtOrderRef_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOrderRef.KeyPress
        onlyNumbers(txtOrderRef, e, False, False)
    End Sub


    Private Sub txtCustomerRef_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    ''' <summary>
    ''' In "Enquiry" mode, every row that is both highlighted and ticked adds its column 0
    ''' appointment id to SelectedOrderID, after any value it already holds. Ticking rows with ids
    ''' 12 and 15 gives "12,15". In "Returns" mode only the current row counts and refund rows are
    ''' refused. The form closes once the values are set, and the caller reads them from the public
    ''' fields.
    ''' </summary>
    Private Sub cmdSelectOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectOrder.Click
        If grdSales.RowSel > 0 Then
            If CallingForm = "Enquiry" Then
                Dim i As Integer
                For i = 1 To grdSales.Rows.Count - 1
                    If grdSales.Rows(i).Selected = True And grdSales.Item(i, 13) = True Then
                        If SelectedOrderID = "" Then
                            SelectedOrderID = grdSales.Item(i, 0)
                        Else
                            SelectedOrderID = SelectedOrderID + "," + grdSales.Item(i, 0)
                        End If
                    End If
                Next
            ElseIf CallingForm = "Returns" Then
                ' This check is case-sensitive, unlike the one in FillSalesDetail.
                If InStr(grdSales.Item(grdSales.Row, 12), "Refund") > 0 Then
                    MsgBox("The Selected Order is related to Refund", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                Else
                    SelectedOrderID = grdSales.Item(grdSales.RowSel, 10)
                    SelectedOrderID1 = grdSales.Item(grdSales.RowSel, 11)
                    SalesType = grdSales.Item(grdSales.RowSel, 12)
                End If

            End If

            Me.Close()
        Else
            MsgBox("Please select a row to search", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
    End Sub

    Private Sub txtOrderRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOrderRef.Click
        ' Number-pad dialog. Only a value above 0 replaces the text, so entering 0 keeps the
        ' previous reference.
        Dim frm As New frmNumPad
        frm.DiscType = False
        frm.CallingForm = "Enter Sales Ref Number"
        frm.ShowDialog()
        If frm.EnteredDiscount > 0 Then
            txtOrderRef.Text = frm.EnteredDiscount
        End If
    End Sub

    ''' <summary>
    ''' Reprints the selected row's receipt on the printer set for the till in Appinfo(4), not the
    ''' till chosen in ComboBox1, and only after GetBranchCodeDefined has produced a branch code.
    ''' </summary>
    Private Sub cmdPrintOrderReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintOrderReceipt.Click
        If grdSales.RowSel = 0 Then
            Exit Sub
        End If
        GetBranchCodeDefined()
        If gBranchCode = "" Then
            Exit Sub
        End If

        Dim rsPrinterName As New ADODB.Recordset
        Dim rsCheck As New ADODB.Recordset
        'Handle the Printing Selection as per the Parameter Defined over there 
        If grdSales.Item(grdSales.Row, 12) = "Sales" Then
            rsPrinterName = FetchRs("Select Sales from TillSettings where TillNo='" & Appinfo(4) & "'")
            If rsPrinterName.EOF = True Then
                MsgBox("Please Set the Printer for the Sales Order", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            Else
                ' A sales order id of 0 marks a services row, which is printed by appointment id.
                ' If the bill total exceeds the amount paid, the deposit payments are shown: a
                ' total of 100 with 40 paid (difference 60) prints the deposit receipt, while 100
                ' with 100 paid prints service payments.
                If grdSales.Item(grdSales.Row, 11) = 0 Then
                    If grdSales.Item(grdSales.Row, 5) - grdSales.Item(grdSales.Row, 6) > 0 Then
                        PrintReporttoPrinterSubReport("Select * from View_rpt_ServicesReceipt where AppointmentID=" & grdSales.Item(grdSales.Row, 10), "..\crpt_ReceiptSize_ServicesReceipt.rpt", rsPrinterName.Fields(0).Value, 1, "BranchDetails", "Select * from Branch_Information", "PaymentDetails", "Select * from View_ServicesPayment where PaymentFor='Appointment Deposit' and AppointmentID=" & grdSales.Item(grdSales.Row, 10))
                    Else
                        PrintReporttoPrinterSubReport("Select * from View_rpt_ServicesReceipt where AppointmentID=" & grdSales.Item(grdSales.Row, 10), "..\crpt_ReceiptSize_ServicesReceipt.rpt", rsPrinterName.Fields(0).Value, 1, "BranchDetails", "Select * from Branch_Information", "PaymentDetails", "Select * from View_ServicesPayment where PaymentFor='Service Payments' and AppointmentID=" & grdSales.Item(grdSales.Row, 10))
                    End If
                Else
                    ' Orders flagged RecurringInvoice go to the A4 report through
                    ' DisplayReportwithParameters instead of the receipt printer.
                    rsCheck = FetchRs("Select RecurringInvoice from Sales_Mst where Sales_OrderID=" & grdSales.Item(grdSales.Row, 11))
                    If rsCheck.Fields(0).Value = 0 Then
                        PrintReporttoPrinterSubReport("Select * from View_SalesOrderReceipt where Sales_OrderID=" & grdSales.Item(grdSales.Row, 11), "..\crpt_ReceiptSize_ProductsReceipt.rpt", rsPrinterName.Fields(0).Value, 1, "BranchDetails", "Select * from Branch_Information", "PaymentDetails", "Select * from View_SalesPayments where Sales_OrderID=" & grdSales.Item(grdSales.Row, 11))
                    Else
                        DisplayReportwithParameters("Select * from View_SalesOrderBranchInformation where OrderID IN (" & grdSales.Item(grdSales.Row, 11) & ")", "..\crptA4SalesReceipt.rpt", False, 60, "Recurring Orders", "")
                    End If
                    rsCheck.Close()
                End If
            End If
            rsPrinterName.Close()
        Else
            ' Every row whose PaymentFor is not exactly "Sales" is handled as a refund, with
            ' column 10 used as the RefundID.
            rsPrinterName = FetchRs("Select Refund from TillSettings where TillNo='" & Appinfo(4) & "'")
            If rsPrinterName.EOF = True Then
                MsgBox("Please Set the Printer for the Refund Order", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            Else
                ' A zero RecursiveFeeIncVAT prints the small refund receipt; any other value opens
                ' the A4 refund report together with its payment rows.
                rsCheck = FetchRs("Select RecursiveFeeIncVAT from Refund_Mst where RefundID=" & grdSales.Item(grdSales.Row, 10))
                If rsCheck.Fields(0).Value = 0 Then
                    PrintReporttoPrinterSubReport("Select * from View_RefundReceipt where Refund_MstID=" & grdSales.Item(grdSales.Row, 10), "..\crpt_ReceiptSize_RefundReceipt.rpt", rsPrinterName.Fields(0).Value, 1, "BranchDetails", "Select * from Branch_Information", "PaymentDetails", "Select * from View_RefundPaymentDetails where RefundID=" & grdSales.Item(grdSales.Row, 10))
                Else
                    DisplayReportwithSubReport("Select * from View_RefundBranchInformation where RefundID=" & grdSales.Item(grdSales.Row, 10), "..\crptA4RefundReceipt.rpt", "", "Select * from Payment_Details where RefundID=" & grdSales.Item(grdSales.Row, 10), "", "", "", 0, False)
                End If
                rsCheck.Close()
                rsPrinterName.Close()
            End If

        End If

        ' Reached by every branch that does not exit early.
        MsgBox("Printed Receipt Successfully ", MsgBoxStyle.Information, AppTitle)

    End Sub


    ''' <summary>
    ''' Prints a delivery note for the selected sales order id, but only when column 15 has text.
    ''' The paper size is read from the first Branch_Information row; A5 and A4 both send the same
    ''' report to the till's Sales printer.
    ''' </summary>
    Private Sub cmdPrintDeliverynote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintDeliverynote.Click
        If grdSales.RowSel = 0 Then
            Exit Sub
        End If

        If Len(grdSales.Item(grdSales.RowSel, 15)) > 0 Then
            If grdSales.RowSel = 0 Then
                Exit Sub
            End If
            Dim ReportPaperSize As String
            Dim rsBranchDetails As New ADODB.Recordset
            rsBranchDetails = FetchRs("Select Br_code,ReceiptPaperSize from Branch_Information")
            If Not rsBranchDetails.EOF = True Then
                ReportPaperSize = rsBranchDetails("ReceiptPaperSize").Value
            Else
                MsgBox("Please specify the Branch Details", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            rsBranchDetails.Close()

            rsBranchDetails = FetchRs("Select Sales from TillSettings where TillNo='" & Appinfo(4) & "'")
            If Not rsBranchDetails.EOF = True Then
                If ReportPaperSize = "A5" Then
                    PrintReporttoPrinter("Select * from View_DeliveryNote where Sales_OrderID=" & grdSales.Item(grdSales.RowSel, 11), "..\crptDeliveryNote.rpt", rsBranchDetails.Fields(0).Value, 1)
                ElseIf ReportPaperSize = "A4" Then
                    PrintReporttoPrinter("Select * from View_DeliveryNote where Sales_OrderID=" & grdSales.Item(grdSales.RowSel, 11), "..\crptDeliveryNote.rpt", rsBranchDetails.Fields(0).Value, 1)
                End If
                MsgBox("Report Printed", MsgBoxStyle.Information, AppTitle)
            Else
                MsgBox("Please Set the Printer for the Sales Order", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
        Else
        End If
    End Sub

    Private Sub cmdCustomerSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCustomerSearch.Click
    End Sub


    ''' <summary>
    ''' Prints a delivery address label only for a ticked row, using the column 0 value as
    ''' Sales_OrderID and the till's Card printer.
    ''' </summary>
    Private Sub cmdPrintCustomerLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If grdSales.Item(grdSales.RowSel, 13) = True Then
            Dim rs As New ADODB.Recordset
            rs = FetchRs("Select Card from TillSettings where TillNo='" & Appinfo(4) & "'")
            If Not rs.EOF = True Then
                PrintReporttoPrinter("Select * from sALES_mST where Sales_OrderID=" & grdSales.Item(grdSales.RowSel, 0), "..\crptSales_DeliveryAddressLabel.rpt", rs.Fields(0).Value, 1)
            Else
                MsgBox("Please set the customer Label Printer", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            rs.Close()
        End If

    End Sub
    ''' <summary>
    ''' Sends the picking list for the selected row's column 0 value to the Picking printer of the
    ''' till in Appinfo(4).
    ''' </summary>
    Private Sub cmdPrintPickingList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rs As New ADODB.Recordset
        rs = FetchRs("Select Picking from TillSettings where TillNo='" & FixQuotes(Appinfo(4)) & "'")
        If Not rs.EOF = True Then
            PrintReporttoPrinter("Select * from View_PickingList where SalesOrderID=" & grdSales.Item(grdSales.RowSel, 0), "..\crpt_PickingList.rpt", rs.Fields(0).Value, 1)
        Else
            MsgBox("Please Set the Printer for the Mail Order Picking", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        rs.Close()
    End Sub

    Private Sub txtServicesRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServicesRef.Click
        Dim frm As New frmNumPad
        frm.DiscType = False
        frm.CallingForm = "Enter Service Ref Number"
        frm.ShowDialog()
        ' The entered number is written to txtServicesRef, so it filters on AppointmentID.
        If frm.EnteredDiscount > 0 Then
            txtServicesRef.Text = frm.EnteredDiscount
        End If

    End Sub

    Private Sub cmdDepositReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDepositReceipt.Click

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Comparing against PrevRow skips the refill when only the column moved. Going through
    ''' grdSales_Click also recalculates totals if the current column is 13.
    ''' </summary>
    Private Sub grdSales_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSales.RowColChange

        If PrevRow <> grdSales.RowSel Then
            grdSales_Click(Me, e)
            PrevRow = grdSales.RowSel
        End If

    End Sub

    ''' <summary>
    ''' Deletes each ticked sale from the local database and, when mirroring is on, from the linked
    ''' till database as well, then reruns the search.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim rs As New ADODB.Recordset
        Dim i As Integer

        Dim conncnt As SqlConnection
        ' Each ticked sale is deleted outright. A refund row, a row with a non-empty column 8 or
        ' an outstanding invoice stops the whole loop, and rows already processed above it stay
        ' deleted.
        For i = 1 To grdSales.Rows.Count - 1
            'Update the Database With Updated Values

            If grdSales.Item(i, 13) = True Then 'Update Value Processing Code

                ' A refund row ends the whole run without a message.
                If InStr(grdSales.Item(i, 12), "Refund", CompareMethod.Text) > 0 Then
                    Exit Sub
                End If

                ' Column 8 holds the customer id and name, so a sale with any text there is
                ' refused.
                If Len(grdSales.Item(i, 8)) > 0 Then
                    MsgBox("Cannot Update sales with customer details", MsgBoxStyle.Information)
                    Exit Sub
                End If
                ''''''''''''checking total amt,paid amt
                If grdSales.Item(i, 11) > 0 Then
                    ' Only rows with a sales order id reach this check. A bill total of 50 with 30
                    ' actually paid leaves 20 outstanding and stops the run; an id with no
                    ' Sales_Mst row passes.
                    rs = FetchRs("Select TotalBillAmount,ActuallyPaidExcludingCredit from Sales_Mst where Sales_OrderID=" & grdSales.Item(i, 11))
                    If rs.EOF = False Then
                        If rs.Fields("TotalBillAmount").Value - rs.Fields("ActuallyPaidExcludingCredit").Value > 0 Then
                            MsgBox("This is a outstanding Invoice", MsgBoxStyle.Information, AppTitle)
                            Exit Sub
                        End If
                    End If
                    rs.Close()
                    rs = Nothing
                End If

                Dim iSalesRef As Decimal = CType(grdSales.Item(i, 11), Decimal)
                Dim inTrans As Boolean = False
                Try
                    ' The form is disabled while the deletes run, so a second click cannot start
                    ' another pass.
                    Me.Enabled = False
                    ' Child rows go first (payments, payment details, lines, stock movements) and
                    ' the Sales_Mst header goes last, so no step leaves rows pointing at a missing
                    ' master. The five are deleted together or not at all.
                    Conn.BeginTrans()
                    ' While inTrans is True, a failure in the deletes rolls back everything
                    ' deleted for this row.
                    inTrans = True
                    Conn.Execute("Delete from Sales_Payment_Details where Sales_Ref=" & grdSales.Item(i, 11))
                    Conn.Execute("Delete from Payment_Details where Sales_OrderID=" & grdSales.Item(i, 11))


                    Conn.Execute("Delete from  sales_dtl where Sales_OrderID=" & grdSales.Item(i, 11))

                    Conn.Execute("Delete from  Stock_Transactions where (TransactionType='Sales' or TransactionType='SalesAdjustedQty') and   SalesRef=" & grdSales.Item(i, 11))
                    Conn.Execute("Delete from  sales_mst where Sales_OrderID=" & grdSales.Item(i, 11))
                    ' Clearing inTrans after the commit stops the catch block from rolling back a
                    ' transaction that has already finished.
                    Conn.CommitTrans()
                    inTrans = False

                    ' After the local commit, the same five deletes are repeated on the database
                    ' linked to the till chosen in ComboBox1. The connection string comes from the
                    ' IPAddress, DbName, UserID and PWD columns of the first matching
                    ' GMSBTillLinking row, and no match skips this step. These deletes run outside
                    ' the local transaction, so a failure here is shown but the local rows stay
                    ' deleted.
                    If UPDATE_RECONCILIATION_RESILIENCE_TILLS = "Yes" Then

                        Dim drr() As DataRow
                        drr = dttills.Select(" TillNo='" & ComboBox1.Text & "'")
                        If drr.Length > 0 Then
                            Dim constr As String
                            constr = "server=" & drr(0)("IPAddress") & ";database=" & drr(0)("DbName") & ";Uid=" & drr(0)("UserID") & ";Pwd=" & drr(0)("PWD")
                            ' A connection opened for an earlier ticked row is disposed before a
                            ' new one is opened for this row.
                            If conncnt IsNot Nothing Then conncnt.Dispose()
                            conncnt = New SqlConnection(constr)
                            conncnt.Open()

                            ' Each mirrored delete gets the connection string and returns a
                            ' Boolean, in the same child-first order as the local deletes. A False
                            ' result becomes an exception naming the till, which stops the
                            ' remaining deletes for this row. The catch below shows it, and the
                            ' loop then moves on to the next ticked row.
                            If Not ExcuteQry_SqlConn_Scalar_OtherDb("Delete from Sales_Payment_Details where Sales_Ref=" & grdSales.Item(i, 11), constr) Then Throw New Exception("The sale could not be deleted on till " & ComboBox1.Text)
                            If Not ExcuteQry_SqlConn_Scalar_OtherDb("Delete from Payment_Details where Sales_OrderID=" & grdSales.Item(i, 11), constr) Then Throw New Exception("The sale could not be deleted on till " & ComboBox1.Text)


                            If Not ExcuteQry_SqlConn_Scalar_OtherDb("Delete from  sales_dtl where Sales_OrderID=" & grdSales.Item(i, 11), constr) Then Throw New Exception("The sale could not be deleted on till " & ComboBox1.Text)

                            If Not ExcuteQry_SqlConn_Scalar_OtherDb("Delete from  Stock_Transactions where (TransactionType='Sales' or TransactionType='SalesAdjustedQty') and   SalesRef=" & grdSales.Item(i, 11), constr) Then Throw New Exception("The sale could not be deleted on till " & ComboBox1.Text)
                            If Not ExcuteQry_SqlConn_Scalar_OtherDb("Delete from  sales_mst where Sales_OrderID=" & grdSales.Item(i, 11), constr) Then Throw New Exception("The sale could not be deleted on till " & ComboBox1.Text)

                        End If
                    End If
                    Me.Enabled = True
                Catch ex As Exception
                    If inTrans Then Conn.RollbackTrans()
                    Me.Enabled = True
                    MsgBox(ex.Message, MsgBoxStyle.Critical, AppTitle)

                End Try

            End If

        Next

        ' Disposes the last linked-till connection. When no row reached that step, conncnt is
        ' Nothing and the exception this raises is swallowed.
        If UPDATE_RECONCILIATION_RESILIENCE_TILLS = "Yes" Then
            Try
                conncnt.Dispose()
                conncnt = Nothing
            Catch ex As Exception
            End Try
        End If

        ' Rerunning the search reloads the grid without the deleted sales; it needs the till to
        ' still be selected.
        cmdSearch_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Sums column 5 over all rows into the order value, and over ticked rows into the paid value.
    ''' Both are rounded to two places before the balance is taken: 120.00 in total with 45.50
    ''' ticked gives a balance of 74.50.
    ''' </summary>
    Private Sub UpdateTotals()
        Dim i As Integer
        Dim Total As Decimal
        Dim paid As Decimal
        For i = 1 To grdSales.Rows.Count - 1
            Total = Total + grdSales.Item(i, 5)
            If grdSales.Item(i, 13) = True Then
                paid = paid + grdSales.Item(i, 5)
            End If
        Next
        lblOrderValue.Text = FormatNumber(Total, 2)
        lblpaidvalue.Text = FormatNumber(paid, 2)
        lblBalance.Text = FormatNumber(FormatNumber(Total, 2) - FormatNumber(paid, 2), 2)
    End Sub

    Private Sub grdSales_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdSales.AfterEdit

    End Sub

    ''' <summary>
    ''' Blinks Label8 by clock second: hidden on even seconds, shown on odd ones.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Select Case (Date.Now.Second Mod 2)
            Case 0
                Label8.Visible = False
            Case Else
                Label8.Visible = True
        End Select
    End Sub
    ''' <summary>
    ''' Prints one balancing slip for each EndDay_BalancingMst record of the chosen till timed after
    ''' the from-date's midnight and before the midnight after the to-date. If no record matches,
    ''' nothing is printed and no message appears. The printer is the Sales printer of the till in
    ''' Appinfo(4), and it is checked for a blank value before the records are queried.
    ''' </summary>
    Private Sub cmdPrintEOD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintEOD.Click

        If getStringValue(ComboBox1.Text, True) = "" Then
            MsgBox("Till Number needs to be selected", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Dim rsPrinterName As DataTable
        rsPrinterName = LoadDataTable("Select Sales from TillSettings where TillNo='" & Appinfo(4) & "'")
        If rsPrinterName.Rows.Count = 0 OrElse getStringValue(rsPrinterName.Rows(0).Item(0), True) = "" Then
            MsgBox("Please set the sales printer", MsgBoxStyle.Information, AppTitle)
            rsPrinterName.Dispose()
            Exit Sub
        End If
        Dim rs As DataTable
        Dim i As Integer
        rs = LoadDataTable("Select DailyBalancingId from dbo.EndDay_BalancingMst where TillNo='" & FixQuotes(ComboBox1.Text) & "' and DailyBalancingDateTime>'" & FormatDate(dtpOrderFromDate.Value.Date) & "' and  DailyBalancingDateTime<'" & FormatDate(dtOrderToDate1.Value.Date.AddDays(1)) & "'")
        For i = 0 To rs.Rows.Count - 1
            PrintReporttoPrinterSubReport("Select * from View_EndOfDayBalancingReport where EndOfDay_MstID=" & rs.Rows(i).Item(0), "..\crptEndOfDayBalancingDenominations_Receipt.rpt", rsPrinterName.Rows(0).Item(0), 1, "BranchDetails", "Select * From Branch_Information", "", "")
        Next

        rs.Dispose()

        rsPrinterName.Dispose()

    End Sub


    ''' <summary>
    ''' Lists the local printers through WMI and shows the status of the one whose name equals the
    ''' fixed string, mapping its status code through PrinterStatusToString.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim sComputer As String
        Dim objWMIService As Object
        Dim objItems As Object
        Dim objItem As Object

        sComputer = "localhost"
        objWMIService = GetObject("winmgmts://" & sComputer)
        objItems = objWMIService.InstancesOf("win32_Printer")

        For Each objItem In objItems
            If objItem.Name = "\\tillpc.example\EPSON TM-T88IV ReceiptE4" Then
                MsgBox(objItem.Name & ": " & PrinterStatusToString(objItem.PrinterStatus))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Win32_Printer PrinterStatus codes 3, 4 and 5; the function below maps any other code to
    ''' "unknown".
    ''' </summary>
    Private Enum PrinterStatus
        PrinterIdle = 3
        PrinterPrinting = 4
        PrinterWarmingUp = 5
    End Enum

    Private Function PrinterStatusToString(ByVal ps As PrinterStatus) As String
        Select Case ps
            Case PrinterStatus.PrinterIdle : Return "idle"
            Case PrinterStatus.PrinterPrinting : Return "printing"
            Case PrinterStatus.PrinterWarmingUp : Return "warmup"
            Case Else : Return "unknown"
        End Select

    End Function

    ''' <summary>
    ''' Till-linking rows, filled by Load only when UPDATE_RECONCILIATION_RESILIENCE_TILLS is "Yes"
    ''' and queried by till number in cmdPrint_Click.
    ''' </summary>
    Private dttills As DataTable
End Class
