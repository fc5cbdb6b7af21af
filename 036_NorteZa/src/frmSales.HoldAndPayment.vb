' Handles the sale form's hold and payment actions through ADODB against the shared connection
' Conn. Holding writes a header row and one row per grid line into the held-sales tables inside a
' single transaction, then resets the form for a new order. Payment opens a modal payment dialog
' and passes what it returns to AddSalesItemsDb, after locking the form's buttons. Grid row 0 is
' treated as the header, so every loop starts at row 1. A helper joins grid columns into
' "¬~"-separated strings held in shared g-prefixed fields.
Imports ADODB

Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

#Region "Hold Sales"
    Private Sub cmdHoldSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHoldSales.Click
        ' Set once BeginTrans succeeds and cleared after CommitTrans, so the Catch block only
        ' rolls back a transaction that is still open.
        Dim lTransStarted As Boolean
        Try

            ' Rows.Count includes the header row, so a value above 1 means at least one item line
            ' exists.
            If grdSales.Rows.Count > 1 Then
                If Trim(cmbTherapistLinkedToSales.SelectedItem) = "" Then
                    MsgBox("Please select the Therapist linked to this Product Sales ", MsgBoxStyle.Information, AppTitle)
                    cmbTherapistLinkedToSales.Focus()
                    Exit Sub
                End If
                Dim lrsTillSales As New Recordset
                Conn.BeginTrans()
                lTransStarted = True
                ' The update and hold locks keep the max row locked until the transaction ends, so
                ' two tills holding at once cannot read the same max and share an id. If the max
                ' is 41 the new id is 42; on an empty table max is NULL and isNull gives 1.
                lrsTillSales = Conn.Execute("Select isNull(max(Sales_OrderID)+1,1) from HoldSales_Mst with (updlock, holdlock)")
                Dim lSalesOrderId As Decimal
                Dim lCount As Integer
                Dim lProductVatCode As Decimal
                Dim lProductVatCodeType As String

                With lrsTillSales
                    If Not .EOF Then lSalesOrderId = CLng(.Fields(0).Value) Else Conn.RollbackTrans() : Exit Sub
                    .Close()

                    ' The header row is written first, so detail rows saved later in the same
                    ' transaction refer to an existing Sales_OrderID.
                    .Open("Select * from HoldSales_Mst", Conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                    .AddNew()
                    .Fields("Sales_OrderID").Value = lSalesOrderId
                    .Fields("TillNo").Value = lblTillNo.Text
                    .Fields("User_ID").Value = gUserID
                    If lblAddress.Text <> "" Then .Fields("Cust_Id").Value = lblAddress.Tag
                    If TypeOfCustomer <> "" Then .Fields("Sales_Type").Value = TypeOfCustomer
                    .Fields("OrderType").Value = "Till Order"
                    .Fields("AppointmentSubDtlID").Value = CDec(gAppointmentSubDtlID)
                    .Fields("AppointmentSubDtlID_Status").Value = gAppointmentSubDtlID_Status
                    .Fields("UserEntered_Services_OverallDisc").Value = Me.UserEntered_Services_OverallDisc
                    .Fields("UserEntered_Products_OverallDisc").Value = Me.UserEntered_Products_OverallDisc
                    .Fields("Services_OverallDiscount").Value = Me.lblServices_OverallDiscount.Text
                    .Fields("Services_OverallDiscount_Reason").Value = Me.lblServices_OverallDiscount.Tag
                    .Fields("Products_OverallDiscount").Value = Me.lblProducts_OverallDiscount.Text
                    .Fields("Products_OverallDiscount_Reason").Value = Me.lblProducts_OverallDiscount.Tag
                    .Fields("EmployeeLinkedToSales").Value = Me.cmbTherapistLinkedToSales.Text
                    .Update()
                    .Close()

                    .Open("Select * from HoldSales_Dtl", Conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                    Try
                    ' Each grid row becomes one detail row under the same order id; rows with an
                    ' empty product code in column 0 are skipped.
                    For lCount = 1 To grdSales.Rows.Count - 1
                        lProductVatCode = 0
                        lProductVatCodeType = ""
                        If Len(grdSales.Item(lCount, 0)) > 0 Then
                            .AddNew()
                            .Fields("Sales_OrderID").Value = lSalesOrderId
                            .Fields("CentralProductCode").Value = grdSales.Item(lCount, 0)
                            ' A DBNull or empty supplier cell is stored as an empty string rather
                            ' than as NULL.
                            If Not IsDBNull(grdSales.Item(lCount, 2)) Then
                                .Fields("SupplierCode").Value = IIf(Len(grdSales.Item(lCount, 2)) = 0, "", grdSales.Item(lCount, 2))
                            Else
                                .Fields("SupplierCode").Value = ""
                            End If
                            .Fields("ProductDescription").Value = grdSales.Item(lCount, 3)
                            .Fields("UnitOfSale").Value = grdSales.Item(lCount, 4)
                            .Fields("Qty").Value = grdSales.Item(lCount, 5)
                            .Fields("UnitPrice").Value = grdSales.Item(lCount, 6)
                            .Fields("ReasonForDiscount").Value = grdSales.Item(lCount, 12)
                            .Fields("TotalPrice").Value = grdSales.Item(lCount, 9)
                            .Fields("TempQty").Value = grdSales.Item(lCount, 11)
                            ' DiscountValue is written only when the grid cell has text, otherwise
                            ' the column keeps its database default.
                            If grdSales.Item(lCount, 8) <> "" Then .Fields("DiscountValue").Value = grdSales.Item(lCount, 8)
                            .Fields("PromotionColumn").Value = grdSales.Item(lCount, 7)
                            .Update()
                        End If
                    Next
                    Finally
                        ' The detail recordset is closed even when a write fails; the exception
                        ' then reaches the outer Catch, which rolls back the header row too.
                        .Close()
                    End Try
                    Conn.CommitTrans()
                    lTransStarted = False

                    ' The id is shown to the user, as it is the only reference for finding this
                    ' held order later.
                    MsgBox("Your Holding Sales Order Reference is " & lSalesOrderId, MsgBoxStyle.Information, AppTitle)

                    ' The form is cleared only after the commit, so a failed hold leaves the lines
                    ' on screen to retry.
                    IntialiseNewOrder()
                    Intailise_AppointmentDetails()

                End With
            Else
                MsgBox("Add Items to Hold the sales Order")
                txtProductCode.Focus()
                Exit Sub
            End If

        Catch ex As Exception
            If lTransStarted Then Conn.RollbackTrans()
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
#End Region

#Region "Take Payment Button Click "
    Private Sub cmdTakePayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTakePayment.Click
        Dim lfrmPaymentForm As frmPaymentForm
        Dim lrsTillSales As Recordset
        Dim lCount As Integer
        Dim lProductVatCode As Decimal
        Dim lProductsVatAmt As Decimal
        Dim lRoundedProductsVatAmt As Decimal
        Dim lAppointmentsVatRate As Decimal
        Dim lSalesVatRate As Decimal

        ' Payment has the same rule as holding: a therapist must be chosen before anything else
        ' happens.
        If Trim(cmbTherapistLinkedToSales.SelectedItem) = "" Then
            MsgBox("Please select the Therapist linked to this Product Sales ", MsgBoxStyle.Information, AppTitle)
            cmbTherapistLinkedToSales.Focus()
            Exit Sub
        End If

        lfrmPaymentForm = New frmPaymentForm

        lrsTillSales = New Recordset

        lfrmPaymentForm.gProductsVatAmt = lProductsVatAmt
        lRoundedProductsVatAmt = CDec(Format(lProductsVatAmt, "0.00"))
        lfrmPaymentForm.gProductsVatAmt = 0
        lfrmPaymentForm.gPaymentCalledFrom = "Sales Payment"
        ' The customer account and net amount are passed only when present; an empty net amount
        ' label leaves gTotalBillAmt unset.
        If Len(lblAddress.Tag) > 0 Then lfrmPaymentForm.gCustomerAccNo = lblAddress.Tag

        If lblNettAmounttoPay.Text <> "" Then
            lfrmPaymentForm.gTotalBillAmt = CDec(lblNettAmounttoPay.Text)
        End If

        ' The dialog is modal, so the lines below run only after it closes; gDone tells whether
        ' payment was completed or cancelled.
        lfrmPaymentForm.ShowDialog()

        If lfrmPaymentForm.gDone = True Then
            ' Buttons are disabled before the sale is written, so the same order cannot be held or
            ' paid again while or after it is saved.
            DeactivateButtons()
            ' Delivery details, payment details, change, gratuity and totals all come from the
            ' closed dialog's public fields.
            AddSalesItemsDb(lfrmPaymentForm.PayDeliveryToTitle, lfrmPaymentForm.PayDeliveryFirstName, lfrmPaymentForm.PayDeliveryLastName,
                 lfrmPaymentForm.PayDeliveryCompany, lfrmPaymentForm.PayDeliveryAddress, lfrmPaymentForm.PayDeliveryTown, lfrmPaymentForm.PayDeliveryCounty,
                    lfrmPaymentForm.PayDeliveryPostCode, lfrmPaymentForm.gPaymentDetails, lfrmPaymentForm.gChange, lfrmPaymentForm.gDeliveryCharges, lfrmPaymentForm.PayDeliveryAddressSameAsCustomerAddress,
                     lfrmPaymentForm.gTotalBillAmt, lfrmPaymentForm.gTotalPaidAmt, lfrmPaymentForm.PayDeliveryType, lfrmPaymentForm.PayDeliveryDate, lfrmPaymentForm.gGratuity, lfrmPaymentForm.gTotalExcludingCredit)
        End If
        lfrmPaymentForm.Dispose()
    End Sub
#End Region

#Region "Get Sales Products from Grid"
    ''' <summary>
    ''' Builds one string per column by joining each item row's values with "¬~" and stores them in
    ''' shared fields. For two rows with codes A1 and B2, gSalesCentralCode becomes "A1¬~B2"; the
    ''' four strings stay aligned by position.
    ''' </summary>
    Private Sub GetSalesProducts()
        gSalesCentralCode = ""
        gSalesProductCode = ""
        gSalesDescription = ""
        gSalesQty = ""
        gDeliveryQty = ""

        Dim lCentralCode As String
        Dim lSupplierCode As String
        Dim lProduct As String
        Dim lQty As String
        Dim lCount As Integer

        For lCount = 1 To grdSales.Rows.Count - 1
            If lCount = 1 Then
                lCentralCode = grdSales.Item(lCount, 0)
                ' A DBNull supplier code becomes an empty string, so the joined list keeps one
                ' entry per row.
                lSupplierCode = IIf(IsDBNull(grdSales.Item(lCount, 2)), "", grdSales.Item(lCount, 2))
                lProduct = grdSales.Item(lCount, 3)
                lQty = grdSales.Item(lCount, 5)
            Else
                lCentralCode = lCentralCode & "¬~" & grdSales.Item(lCount, 0)
                lSupplierCode = lSupplierCode & "¬~" & IIf(IsDBNull(grdSales.Item(lCount, 2)), "", grdSales.Item(lCount, 2))
                lProduct = lProduct & "¬~" & grdSales.Item(lCount, 3)
                lQty = lQty & "¬~" & grdSales.Item(lCount, 5)
            End If
        Next
        gSalesCentralCode = lCentralCode
        gSalesProductCode = lSupplierCode
        gSalesDescription = lProduct
        gSalesQty = lQty
    End Sub
#End Region

    ''' <summary>
    ''' Only buttons directly on the form, Panel1 or Panel2 are disabled; buttons nested deeper in
    ''' other containers stay enabled.
    ''' </summary>
    Private Sub DeactivateButtons()
        Dim lCtrl As Control

        For Each lCtrl In Me.Controls
            If TypeOf lCtrl Is Button Then
                lCtrl.Enabled = False
            End If
        Next

        For Each lCtrl In Panel2.Controls
            If TypeOf lCtrl Is Button Then
                lCtrl.Enabled = False
            End If
        Next

        For Each lCtrl In Panel1.Controls
            If TypeOf lCtrl Is Button Then
                lCtrl.Enabled = False
            End If
        Next
        ' Product entry and customer type are also locked, so the grid cannot change after
        ' payment.
        txtProductCode.Enabled = False
        cmbTypeOfCustomer.Enabled = False
    End Sub

End Class
