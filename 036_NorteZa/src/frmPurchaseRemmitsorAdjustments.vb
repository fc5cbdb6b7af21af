' Pays off or adjusts a supplier's outstanding purchase invoices. Choosing a supplier loads that
' supplier's unsettled invoices and credits into grdRemmits, and every other method relies on that
' grid's column layout: 0 invoice id, 8 signed gross, 9 paid, 10 balance, 11 pay tick, 12 amount
' to pay. Ticking rows or editing amounts and the discount keeps lblToPay current. Saving
' validates the form, then writes one master payment row, an optional linked discount row, one
' detail row per ticked invoice, and raises each invoice's Paid_Amount. It then shows the
' remittance advice report and closes the form.
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports C1.Win.C1FlexGrid

Public Class frmPurchaseRemmitsorAdjustments
    Dim Scode As Object

    ''' <summary>
    ''' Runs whenever rdPayment's checked state changes, but the colour follows rdAdjustment, so
    ''' lblToPay is highlighted only while adjustment mode is selected.
    ''' </summary>
    Private Sub rdPayment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdPayment.CheckedChanged
        If rdAdjustment.Checked = True Then
            lblToPay.BackColor = Color.CornflowerBlue
        Else
            lblToPay.BackColor = Color.White
        End If
    End Sub

    Private Sub txtDiscount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiscount.KeyPress
        onlyNumbers(txtDiscount, e, False, True)
    End Sub

    Private Sub cmdSelectSupplier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelectSupplier.Click
        Try
            Dim ComboString, SearchString
            ComboString = "Select Supplier_Code as Code,Supplier_Name as Name,AddressLine1 as Address,Town,County,PostCode,ContactPerson from Supplier_Details where IS_Deleted='N'"
            ' The first column carries the supplier code as the returned id, and the blank Sr.No
            ' column is filled by the search form. Both queries hide suppliers flagged as deleted.
            SearchString = "Select Supplier_Code as Code ,'' as [Sr.No],Supplier_Code as Code,Supplier_Name as Name,AddressLine1 as Address,Town,County,PostCode,ContactPerson as Contact from Supplier_Details where IS_Deleted='N'"
            Dim List As New frmSearchList
            List.ComboQuery = ComboString
            List.TableLink1 = "Suppliers"
            List.SearchQuery = SearchString
            List.DisplayColumn = 3
            List.NewButtonDisplay = False
            List.NewButtonForm = "Suppliers"
            List.WhereExists = True
            List.ShowDialog()
            ' SelectedID stays empty when the dialog closes without a choice, and then the current
            ' supplier and grid are left as they were.
            If Len(List.SelectedID) > 0 Then
                Me.Cursor = Cursors.WaitCursor
                ' Shrinking to the header row discards the previous supplier's invoices before one
                ' blank row is restored.
                grdRemmits.Rows.Count = 1
                grdRemmits.Rows.Count = 2
                Me.txtSupplierRef.Text = List.SelectedString
                ' Text holds the display string, while Tag holds the supplier code used by every
                ' later query, the save and the history button.
                Me.txtSupplierRef.Tag = List.SelectedID
                Dim rs As New Recordset
                rs = FetchRs("Select * from Supplier_Details where Supplier_Code='" & FixQuotes(txtSupplierRef.Tag) & "'")
                If Not rs.EOF Then
                    Dim addressstr As String
                    ' Address lines are joined with line feeds, and AddressLine2 is included only
                    ' when it is non-empty; the same variable is then reused for the bank block.
                    addressstr = rs.Fields("AddressLine1").Value
                    If Len(rs.Fields("AddressLine2").Value) > 0 Then
                        addressstr = addressstr & vbLf & rs.Fields("AddressLine2").Value
                    End If
                    addressstr = addressstr & vbLf & rs.Fields("Town").Value
                    addressstr = addressstr & vbLf & rs.Fields("PostCode").Value
                    lbladdressDetails.Text = addressstr
                    addressstr = rs.Fields("BankName").Value
                    addressstr = addressstr & vbLf & rs.Fields("SortCode").Value
                    addressstr = addressstr & vbLf & rs.Fields("AccountNumber").Value
                    lblBankDetails.Text = addressstr
                    lblCreditLimit.Text = Format(rs.Fields("CreditLimit").Value, "0.00")

                    ' Credits are negated so that column totals net against invoices, and Balance
                    ' is the signed gross minus Paid_Amount. Example: an invoice with gross 100
                    ' and paid 40 shows balance 60 and is listed. A credit of 50 shows -50 until
                    ' it is settled by a -50 payment; then the filter gives 50-50=0 and the credit
                    ' drops out.
                    FillGrid("SELECT     PurchaseRefID, '' AS SrNo, Supp_InvoiceRef, InvoicedDate, PurchaseType, case when PurchaseType='Credit' then -(Nett_Total) else Nett_Total end ,case when PurchaseType='Credit' then -(DeliveryCharges) else DeliveryCharges end,case when PurchaseType='Credit' then -(VAT_Total) else VAT_Total end ,case when PurchaseType='Credit' then -(Gross_Total) else Gross_Total end ,case when PurchaseType='Credit' then (Paid_Amount) else Paid_Amount end ,case when PurchaseType='Credit' then -(Gross_Total) else Gross_Total end - Paid_Amount  AS Balance FROM Purchase_Inv_Entry_Master where Supplier_Code='" & FixQuotes(txtSupplierRef.Tag) & "' and Gross_Total- case when PurchaseType='Credit' then -Paid_Amount else Paid_Amount end >0", grdRemmits, True, False)

                    ' Totals are recomputed only after the grid is refilled; if the supplier row
                    ' is missing, the grid keeps just its blank row.
                    UpdateTotals()
                End If
                rs.Close()
                Me.Cursor = Cursors.Default
            End If

        Catch ex As Exception
            ' The wait cursor is reset here as well, since the failure may come after it was set.
            Me.Cursor = Cursors.Default

            MsgBox("Error in Getting the Suppliers Transactions", MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Columns 5–10 follow the order of the supplier query: nett, delivery, tax, gross, paid,
    ''' balance.
    ''' </summary>
    Private Sub UpdateTotals()
        Try
            lblTotalExcVAT.Text = GetGridColTotals(5)
            lblDeliveryTotal.Text = GetGridColTotals(6)
            lblVATTotal.Text = GetGridColTotals(7)
            lblTotalIncVAT.Text = GetGridColTotals(8)
            lblPaidTotal.Text = GetGridColTotals(9)
            lblBalance.Text = GetGridColTotals(10)

        Catch ex As Exception
            MsgBox("Error in Updating the Totals", MsgBoxStyle.Information, AppTitle)

        End Try
    End Sub
    ''' <summary>
    ''' Sums one column over rows 1 to the last, skipping header row 0. Passing the sum through a
    ''' two-decimal format rounds it to cents. If an error occurs, 0 is returned.
    ''' </summary>
    Private Function GetGridColTotals(ByVal ColNumber As Integer) As Decimal
        Dim ValTotal As Decimal
        Dim GridValTotal As Decimal
        Try
            Dim i As Integer
            For i = 1 To grdRemmits.Rows.Count - 1
                GridValTotal = GridValTotal + grdRemmits(i, ColNumber)
            Next
            ValTotal = Format(GridValTotal, "0.00")
        Catch ex As Exception
            MsgBox("Error in Getting the Totals", MsgBoxStyle.Information, AppTitle)
        End Try
        Return ValTotal
    End Function

    Private Sub frmPurchaseRemmitsorAdjustments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without a defined branch code, the form opens without colours or a bank list.
        If GetBranchCodeDefined() = False Then Exit Sub
        Call SetFormColors(Me)
        ' Filling the bank list lets cmbBank_SelectedIndexChanged look up the sort code and
        ' account number.
        FillCombo1(cmbBank, "Select BankName from BankDetails")
        ' For wholesale pricing, "VAT" in the tax and gross captions is replaced by the configured
        ' tax term.
        If PriceType = "Wholesale" Then
            grdRemmits.Cols(7).Caption = Replace(grdRemmits.Cols(7).Caption, "VAT", TAXTerminology)
            grdRemmits.Cols(8).Caption = Replace(grdRemmits.Cols(8).Caption, "VAT", TAXTerminology)
        End If

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The edited cell is taken from RowSel/ColSel. Ticking column 11 copies that row's balance
    ''' into column 12, and unticking sets it to 0. Example: ticking balances 60 and 40 shows 100.00
    ''' to pay.
    ''' </summary>
    Private Sub grdRemmits_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdRemmits.AfterEdit
        Dim CurrentRow As Integer
        CurrentRow = Me.grdRemmits.RowSel
        If Me.grdRemmits.ColSel = 11 Then
            If Me.grdRemmits(CurrentRow, 11) = True Then
                Me.grdRemmits(CurrentRow, 12) = Me.grdRemmits(CurrentRow, 10)
            Else
                Me.grdRemmits(CurrentRow, 12) = 0
            End If
            ' The tick path shows the raw column 12 total. The discount is subtracted only after a
            ' column 12 edit or when the discount box loses focus.
            lblToPay.Text = GetGridColTotals(12)
        End If
        If Me.grdRemmits.ColSel = 12 Then
            ' Example: a column 12 total of 100 with discount 5 shows 95.00.
            lblToPay.Text = Format(GetGridColTotals(12) - IIf(Len(txtDiscount.Text) > 0, txtDiscount.Text, 0), "0.00")
        End If

    End Sub

    Private Sub cmbBank_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBank.SelectedIndexChanged
        Try
            ' A blank bank name skips the lookup and leaves the previous sort code and account
            ' shown.
            If Len(cmbBank.Text) = 0 Then Exit Sub
            Dim rs As New Recordset
            rs = FetchRs("Select SortCode,AccountNumber from BankDetails where BankName='" & FixQuotes(cmbBank.Text) & "'")
            If Not rs.EOF Then
                lblSortCode.Text = rs.Fields("SortCode").Value
                lblAccountNumber.Text = rs.Fields("AccountNumber").Value
            End If
            rs.Close()

        Catch ex As Exception
            MsgBox("Error in getting the Bank Details " & Err.Description, MsgBoxStyle.Information, AppTitle)

        End Try
    End Sub

    Private Sub txtDiscount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscount.LostFocus
        If Len(txtDiscount.Text) > 0 Then
            Dim DiscountAmount As Decimal
            DiscountAmount = CDec(txtDiscount.Text)
            ' The discount is rewritten with two decimals before lblToPay is recalculated from
            ' column 12 minus the discount.
            txtDiscount.Text = Format(DiscountAmount, "0.00")
            lblToPay.Text = Format(GetGridColTotals(12) - IIf(Len(txtDiscount.Text) > 0, txtDiscount.Text, 0), "0.00")
        End If

    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' Nothing is written unless validation passes; the branch code comes from the first
            ' Branch_Information row.
            If ValidateForm() = False Then Exit Sub
            Dim BranchCode As String
            Dim rs As New Recordset
            rs = FetchRs("Select Br_Code from Branch_Information")
            If rs.EOF = False Then
                BranchCode = rs.Fields("Br_Code").Value
            Else
                MsgBox("Please enter the Branch Information", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            rs.Close()

            Dim i As Integer

            Dim rsPaymentMaster As New Recordset
            Dim rsPaymentedDetails As New Recordset
            ' The whole tables are opened with updatable cursors only so that new rows can be
            ' appended with AddNew.
            rsPaymentMaster.Open("Select * from Purchase_Payment_Master", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsPaymentedDetails.Open("Select * from Purchase_Payment_Details", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsPaymentMaster.AddNew()
            Dim MaxPaymentID As Decimal
            ' This id links the main payment, the discount row and every detail row.
            MaxPaymentID = GetMaxID("Purchase_Payment_Master")

            rsPaymentMaster.Fields("Payment_Id").Value = MaxPaymentID
            rsPaymentMaster.Fields("PaymentBy").Value = cmbPaymentType.Text
            ' The stored amount is lblToPay's text, so it is net of the discount when the discount
            ' has been applied.
            rsPaymentMaster.Fields("Payment_Amount").Value = lblToPay.Text
            rsPaymentMaster.Fields("BankPaidBy").Value = cmbBank.Text
            rsPaymentMaster.Fields("SortCode").Value = lblSortCode.Text
            rsPaymentMaster.Fields("AccountNumber").Value = lblAccountNumber.Text
            rsPaymentMaster.Fields("TillNo").Value = Appinfo(4)
            rsPaymentMaster.Fields("Payment_UserId").Value = gUserID
            rsPaymentMaster.Fields("Notes").Value = txtNotes.Text
            rsPaymentMaster.Fields("PaymentRef").Value = txtPaymentRef.Text
            rsPaymentMaster.Fields("PaymentType").Value = IIf(rdAdjustment.Checked = True, "Adjustment", "Remit")
            rsPaymentMaster.Fields("Supplier_Code").Value = txtSupplierRef.Tag
            rsPaymentMaster.Fields("Br_Code").Value = BranchCode
            rsPaymentMaster.Update()
            ' A positive discount becomes its own master row of type Discount. It gets a fresh id
            ' from GetMaxID, called again after the first row is saved, and points back to the
            ' main payment through DiscountPayment_ID.
            If Len(txtDiscount.Text) > 0 Then
                If CDbl(txtDiscount.Text) > 0 Then
                    rsPaymentMaster.AddNew()
                    rsPaymentMaster.Fields("Payment_Id").Value = CDec(GetMaxID("Purchase_Payment_Master"))
                    rsPaymentMaster.Fields("Payment_Amount").Value = txtDiscount.Text
                    rsPaymentMaster.Fields("TillNo").Value = Appinfo(4)
                    rsPaymentMaster.Fields("Payment_UserId").Value = gUserID
                    rsPaymentMaster.Fields("Notes").Value = txtNotes.Text
                    rsPaymentMaster.Fields("PaymentType").Value = "Discount"
                    rsPaymentMaster.Fields("DiscountPayment_ID").Value = MaxPaymentID
                    rsPaymentMaster.Fields("Supplier_Code").Value = txtSupplierRef.Tag
                    rsPaymentMaster.Fields("Br_Code").Value = BranchCode
                    rsPaymentMaster.Update()
                End If
            End If
            rsPaymentMaster.Close()


            ' Only ticked rows with an invoice id in column 0 are posted, so the blank row is
            ' skipped.
            For i = 1 To grdRemmits.Rows.Count - 1
                If Len(grdRemmits(i, 0)) > 0 And grdRemmits(i, 11) = True Then
                    rsPaymentedDetails.AddNew()
                    rsPaymentedDetails.Fields("Purchase_Payment_MasterID").Value = MaxPaymentID
                    rsPaymentedDetails.Fields("PurchaseRefID").Value = grdRemmits(i, 0)
                    rsPaymentedDetails.Fields("Supp_Inv_Ref").Value = grdRemmits(i, 2)
                    rsPaymentedDetails.Fields("InvoicedDate").Value = grdRemmits(i, 3)
                    rsPaymentedDetails.Fields("PurchaseType").Value = grdRemmits(i, 4)
                    rsPaymentedDetails.Fields("InvoiceAmount").Value = grdRemmits(i, 8)
                    rsPaymentedDetails.Fields("PaidAmount").Value = grdRemmits(i, 9)
                    rsPaymentedDetails.Fields("Payment_Amount").Value = grdRemmits(i, 12)
                    rsPaymentedDetails.Fields("Br_Code").Value = BranchCode
                    rsPaymentedDetails.Update()
                    ' The amount and id are formatted with the invariant culture so the SQL always
                    ' uses a point as the decimal separator. Example: paid 40 plus 60 becomes 100,
                    ' which leaves a balance of 0, so the invoice no longer appears next time.
                    Conn.Execute("Update Purchase_Inv_Entry_Master set Paid_Amount=Paid_Amount+" & CDec(grdRemmits(i, 12)).ToString(System.Globalization.CultureInfo.InvariantCulture) & " where PurchaseRefID=" & CDec(grdRemmits(i, 0)).ToString(System.Globalization.CultureInfo.InvariantCulture))
                End If
            Next
            rsPaymentedDetails.Close()
            MsgBox("Posted the Payments Successfully", MsgBoxStyle.Information, AppTitle)
            ' The OR brings both the main payment and its linked discount row into the remittance
            ' advice.
            DisplayReport("Select * from View_rpt_Purchase_RemmittanceAdvice where Payment_Id=" & MaxPaymentID & " or  DiscountPayment_ID=" & MaxPaymentID & " Order by SortCode desc", "..\crptRemittanceAdvice.rpt", False, 60, "Remittance Advice")
            Me.Close()


        Catch ex As Exception
            MsgBox("Error in Saving the Remits/Adjustments " & Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True unless a check fails. The order is supplier, then at least one ticked row, then
    ''' the payment details.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        ValidateForm = True
        Dim FoundaPayment As Boolean = False
        If Vldn_CheckNotNull(txtSupplierRef, "Supplier") = False Then
            ValidateForm = False
            Exit Function
        End If


        Dim i As Integer
        For i = 1 To grdRemmits.Rows.Count - 1
            If grdRemmits.Item(i, 11) = True Then
                FoundaPayment = True
                Exit For
            End If
        Next
        If FoundaPayment = False Then
            MsgBox("Please select atleast one payment", MsgBoxStyle.Information, AppTitle)
            ValidateForm = False
            Exit Function
        End If
        ' Payment type, bank and payment reference are required only for payments; adjustments
        ' skip these checks.
        If rdPayment.Checked = True Then

            If Vldn_CheckNotNull(cmbPaymentType, "Payment Type") = False Then
                cmbPaymentType.Focus()
                ValidateForm = False
                Exit Function
            End If

            If Vldn_CheckNotNull(cmbBank, "Bank") = False Then
                cmbBank.Focus()
                ValidateForm = False
                Exit Function
            End If


            If Vldn_CheckNotNull(txtPaymentRef, "Payment Ref") = False Then
                txtPaymentRef.Focus()
                ValidateForm = False
                Exit Function
            End If

        End If
    End Function

    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDeliveryTotal.Click

    End Sub

    ''' <summary>
    ''' The history form receives the supplier code from the Tag, not the displayed text.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Supp_Trans As New frm_Supplier_Transactions_History
        If Len(Me.txtSupplierRef.Text) = 0 Then
            MsgBox("Please select the Supplier", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Supp_Trans.SupplierCode = Me.txtSupplierRef.Tag
        Supp_Trans.ShowDialog()
    End Sub

    Private Sub frmEmployeesList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        Call resizerefresh()
    End Sub
    ''' <summary>
    ''' Fits the form into the main screen below Panel1, using Panel1's width and left edge. The
    ''' height also subtracts AdminMenuHeight.
    ''' </summary>
    Private Sub resizerefresh()
        KeyPreview = True ' This is necessary for the KeyPress bits of this form to function.
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
        Call ResizeGrids()
    End Sub

    ''' <summary>
    ''' Widths are fixed fractions of the grid width. Columns 1–11 take about 93%, and columns 0 and
    ''' 12 keep their own widths. Example: in a 1000-pixel grid, column 2 gets CInt(133.7) = 134
    ''' pixels.
    ''' </summary>
    Private Sub ResizeGrids()
        grdRemmits.Cols(1).Width = CInt(0.0689 * grdRemmits.Width)
        grdRemmits.Cols(2).Width = CInt(0.1337 * grdRemmits.Width)
        grdRemmits.Cols(3).Width = CInt(0.0887 * grdRemmits.Width)
        grdRemmits.Cols(4).Width = CInt(0.0686 * grdRemmits.Width)
        grdRemmits.Cols(5).Width = CInt(0.0792 * grdRemmits.Width)
        grdRemmits.Cols(6).Width = CInt(0.1029 * grdRemmits.Width)
        grdRemmits.Cols(7).Width = CInt(0.0698 * grdRemmits.Width)
        grdRemmits.Cols(8).Width = CInt(0.0828 * grdRemmits.Width)
        grdRemmits.Cols(9).Width = CInt(0.0792 * grdRemmits.Width)
        grdRemmits.Cols(10).Width = CInt(0.0792 * grdRemmits.Width)
        grdRemmits.Cols(11).Width = CInt(0.0792 * grdRemmits.Width)
    End Sub
End Class
