Imports System.Data.SqlClient
Imports ADODB

''' <summary>
''' Selling core of the screen: product lookup, grid lines, delete, hold, customer and the grid
''' refresh that re-applies promotions and line discounts.
''' Grid columns: 0 code, 1 line no, 2 supplier code, 3 description, 4 unit, 5 qty, 6 unit price,
''' 7 promotion text ("amount @ reason"), 8 line discount ("V amount" or "amount %"), 9 line total,
''' 11 qty already promoted, 12 discount reason, 15-17 buy X for Y, 18 price override, 19 weight,
''' 20 original price, 21 VAT relief, 22 no overall discount.
''' </summary>
Partial Public Class frmSales_V1_EV
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Named grid columns (see the column list above).
    ''' </summary>
    Private Enum GRDSALES_COLS
        CENTRAL_PRDCODE = 0
        QTY = 5
        PROD_PRICE = 6
        DISCOUNT = 7
        REASON_REF = 8
        DISC_AMT = 9
        PROMO_QTY = 11
        RowPromoQty = 26
    End Enum

#Region "Selling core"
    Private Sub GetProductDetails()
        Dim dt As DataTable
        Dim ExistingRowNum As Integer, AddNewQty As Boolean
        Dim r As Integer
        Try
            ' Supplier barcode or central code; Top 1 keeps a single match.
            dt = LoadSalesTable("Select Top 1 CentralProductCode,(Select PopUpNotes from Product_Master where Central_Product_Code=CentralProductCode) AS PopUp " & _
                                " from Product_Supplier_BarCodes where Is_Deleted='N' and (Supplier_Product_Code=@p0 or CentralProductCode=@p0)", Trim(txtProductCode.Text))
            If dt.Rows.Count = 0 Then
                ProductNotFound(Trim(txtProductCode.Text))
                txtProductCode.Text = ""
                txtProductCode.Focus()
                Exit Sub
            End If
            Dim CentralCode As String = dt.Rows(0)(0)
            If getStringValue(dt.Rows(0)(1), True) <> "" Then
                DialogScreen("Message for Selected Product is " & dt.Rows(0)(1))
            End If
            dt.Dispose()

            If weighingItems Then
                ' A product picked from the weighing categories goes to the scale panel; its line is
                ' added with the scale's weight when the weight is confirmed (AddWeightItemLine).
                lblWeightItemProductDescription.Text = getStringValue(LoadSalesTable("Select Product_Description from Product_Master where Central_Product_Code=@p0", CentralCode).Rows(0)(0), True)
                lblWeightItemProductDescription.Tag = CentralCode
                GetItemPriceDtls(CentralCode)
                grpWeighingScale.BringToFront()
                txtProductCode.Text = ""
                Exit Sub
            End If

            Quantity = IIf(getDecimalValue(txtQty.Text) = 0, 1, getDecimalValue(txtQty.Text))
            ' A product already on the sale gets its quantity added to its line (refund lines
            ' always get a line of their own).
            If chkSalesRefund.Checked = False Then
                For r = 1 To grdSales.Rows.Count - 1
                    If grdSales(r, 0) = CentralCode And getDecimalValue(grdSales(r, 5)) > 0 And getDecimalValue(grdSales(r, 19)) = 0 Then
                        ExistingRowNum = r
                        AddNewQty = True
                        Quantity = grdSales(r, 5) + Quantity
                        Exit For
                    End If
                Next
            End If
            If Checkfor_HALO_QtyPrice(Quantity, "Qty") Then
                txtProductCode.Text = ""
                txtProductCode.Focus()
                Exit Sub
            End If

            str = "Sp_GetProductDetails_ProductCode @p0,@p1,''"
            If AddNewQty = False Then
                ExistingRowNum = GetEmptyRowNumber()
            End If
            FillSalesGridFromRow(str, ExistingRowNum, grdSales, AddNewQty, CentralCode, Math.Abs(Quantity))
            RowNum = ExistingRowNum
            ' The line's VAT rate goes in column 27, as the weighed-item line's does (AddWeightItemLine).
            dt = LoadSalesTable("Select Vat_Percentage from Product_Master where Central_Product_Code=@p0", CentralCode)
            If dt.Rows.Count > 0 And grdSales.Rows.Count > RowNum Then grdSales(RowNum, 27) = getDecimalValue(dt.Rows(0)(0))
            AddRow()
            chkSalesRefund.Checked = False
        Catch Ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Function GetEmptyRowNumber() As Integer
        Return grdSales.Rows.Count
    End Function

    Private Sub AddRow()
        Try
            ' Runs only when the fill found the product (the row has a code).
            If grdSales.Rows.Count >= 2 And getStringValue(grdSales(RowNum, 0), True) <> "" Then
                ' A refund line carries a negative quantity.
                If chkSalesRefund.Checked Then Quantity = -Math.Abs(Quantity)
                grdSales(RowNum, 5) = Quantity
                grdSales(RowNum, 9) = getDecimalValue(grdSales(RowNum, 6)) * Quantity
                txtProductCode.Text = ""
                txtQty.Text = 1
                RefreshGrid()
                FillTotals(False)
                grdSales.Row = RowNum
                LineDisplay(RowNum)
                DisplayImage(RowNum)
                UpdateRowColors()
                txtProductCode.Focus()
            End If
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub RefreshGrid()
        Dim I As Integer
        Dim AmountDisc As Decimal
        Dim DiscType As String
        ' Line totals go back to price times quantity and promotions are rebuilt from scratch.
        For I = 1 To grdSales.Rows.Count - 1
            grdSales(I, 1) = I
            grdSales(I, 9) = getDecimalValue(grdSales(I, 6)) * getDecimalValue(grdSales(I, 5))
            grdSales(I, 7) = ""
            grdSales(I, 11) = 0
        Next
        For I = 1 To grdSales.Rows.Count - 1
            Dim Code As String = getStringValue(grdSales(I, 0), True)
            If Code <> "9999" And Code <> "0000" And Code <> "1111" And Code <> "22222222" And Code <> "33333333" _
               And getDecimalValue(grdSales(I, 5)) > 0 And getDecimalValue(grdSales(I, 19)) = 0 Then
                CheckForFreeProductPromotionNew(I, Code, grdSales(I, 5), getStringValue(grdSales(I, 8), True))
                CheckForPriceReductionPromotion1(I, Code, grdSales(I, 5), getStringValue(grdSales(I, 8), True))
                CheckForFamilyGroup(I, Code, grdSales(I, 5), getStringValue(grdSales(I, 8), True))
                If TypeOfCustomer <> "" Then
                    CheckForCustomerTypePriceReduction(I, Code, grdSales(I, 5), getStringValue(grdSales(I, 8), True))
                End If
                If BuyXForY And getDecimalValue(grdSales(I, 15)) > 0 Then
                    CheckForXforY(I)
                End If
            End If
            ' The line discount (col 8) goes on top of any promotion.
            DiscType = ""
            If InStr(getStringValue(grdSales(I, 8), True), "V") > 0 Then
                DiscType = "V"
                AmountDisc = getDecimalValue(Trim(Replace(grdSales(I, 8), "V", "")))
            ElseIf InStr(getStringValue(grdSales(I, 8), True), "%") > 0 Then
                DiscType = "P"
                AmountDisc = getDecimalValue(Trim(Replace(grdSales(I, 8), "%", "")))
            End If
            If DiscType <> "" Then
                UpdateRowAfterDiscount(AmountDisc, DiscType, I, 8)
            End If
        Next
        txtProductCode.Focus()
    End Sub

    Private Sub DeletedLines(ByVal RowNumber As Integer)
        modSalesScreenSteps.DeletedLines(grdSales, RowNumber, lblTillNo.Text, Me.Name)
    End Sub

    Private Sub IntialiseNewOrder()
        LineDisplayText(Appinfo(11), "")
        grdSales.Rows.Count = 1
        txtProductCode.Enabled = True
        cmbTypeOfCustomer.Enabled = True
        cmdCustomer.Enabled = True

        lblServices_LineDiscountTotal.Text = "0.00"
        lblServices_OverallDiscount.Text = "0.00"
        lblServices_OverallDiscount.Tag = ""
        lblServicesNett.Text = "0.00"
        lblServicesTotal.Text = "0.00"
        lblProducts_LineDiscount.Text = "0.00"
        lblProducts_OverallDiscount.Text = "0.00"
        lblProducts_OverallDiscount.Tag = ""
        lblProductsNett.Text = "0.00"
        lblProductsTotal.Text = "0.00"
        lblDeposit.Text = "0.00"
        lblNettAmounttoPay.Text = "0.00"

        txtProductCode.Text = ""
        txtQty.Text = 1
        chkSalesRefund.Checked = False
        cmbTypeOfCustomer.Items.Clear()
        ' "None" is added before the fill so it stays the first choice.
        cmbTypeOfCustomer.Items.Add("None")
        FillCombo1(cmbTypeOfCustomer, "Select Distinct(Customer_Type) from Customer_Types where Is_Deleted='N' and RegistrationRequired='N'")
        UserEntered_Services_OverallDisc = False
        UserEntered_Products_OverallDisc = False
        LoyaltyDiscVal = 0
        lblNumberOfItems.Text = ""
        ClearCustomerDetails()
        FillTotals(False)
        txtProductCode.Focus()
    End Sub

    Private Sub Intailise_AppointmentDetails()
        ' These globals are shared beyond this form, so a new sale starts from these defaults.
        gAppointmentPaid = True
        gAppointmentSubDtlID = 0
        gAppointmentSubDtlID_Status = ""
        PreviousGratuity = 0.0
        AppointmentID = 0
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
        TypeOfCustomer = ""
    End Sub

    Private Sub GetCustomerDetails(ByVal CustomerAccNo As String)
        ClearCustomerDetails()
        If CustomerAccNo = "" Then Exit Sub
        Dim dt As DataTable = LoadSalesTable("Select CompanyName,CUSTOMER_ADDRESS,Customer_AddressLine2,Customer_Town,CUSTOMER_POSTCODE,CREDIT_LIMIT,Customer_Type," & _
            "(Select isNull(Sum(TotalBillAmount-ActuallyPaidExcludingCredit),0) from Sales_Mst where Cust_Id=Customer_AcNo) as SalesDueAmount," & _
            "(Select isNull(Sum(RefundAmount-RefundActuallyPaidExcludingCredit),0) from Refund_Mst where CustomerID=Customer_AcNo) as RefundAmt from Customers where Customer_AcNo=@p0", CustomerAccNo)
        If dt.Rows.Count > 0 Then
            Dim rw As DataRow = dt.Rows(0)
            lblCustomerName.Text = getStringValue(rw("CompanyName"), True)
            lblAddress.Text = getStringValue(rw("CUSTOMER_ADDRESS"), True) & ControlChars.Lf & getStringValue(rw("Customer_AddressLine2"), True)
            ' Tag holds the account number of the customer shown.
            lblAddress.Tag = CustomerAccNo
            lblTown.Text = getStringValue(rw("Customer_Town"), True)
            lblPostCode.Text = getStringValue(rw("CUSTOMER_POSTCODE"), True)
            lblCreditLimitValue.Text = Format(getDecimalValue(rw("CREDIT_LIMIT")), "0.00")
            lblCreditAvailable.Text = Format(getDecimalValue(rw("CREDIT_LIMIT")) - (getDecimalValue(rw("SalesDueAmount")) - getDecimalValue(rw("RefundAmt"))), "0.00")
            ' A customer of a priced type gets that type's reductions on the lines.
            TypeOfCustomer = getStringValue(rw("Customer_Type"), True)
        End If
        dt.Dispose()
        RefreshGrid()
        FillTotals(False)
    End Sub

    Private Sub cmdCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCustomer.Click
        Dim frmSearch As New frmSalesCustomerSearch
        frmSearch.ShowDialog()
        ' A cancelled search leaves the current customer as it was.
        If Len(frmSearch.SearchStr) > 0 Then
            GetCustomerDetails(frmSearch.SearchStr)
        End If
        txtProductCode.Focus()
    End Sub

    Private Sub cmbTypeOfCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTypeOfCustomer.SelectedIndexChanged
        ' Choosing a type drops any looked-up customer; "None" clears the type.
        ClearCustomerDetails()
        If cmbTypeOfCustomer.Text <> "None" Then
            TypeOfCustomer = cmbTypeOfCustomer.Text
        End If
        RefreshGrid()
        FillTotals(False)
    End Sub

    Private Sub cmdDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteItem.Click
        ' Row 0 is the header; service lines belong to their appointment and stay.
        If grdSales.Row > 0 Then
            If IsAService(grdSales.Row) Then Exit Sub
            DeletedLines(grdSales.Row)
            grdSales.RemoveItem(grdSales.Row)
        End If
        RefreshGrid()
        FillTotals(False)
        LineDisplay(grdSales.Rows.Count - 1)
        UpdateRowColors()
        txtProductCode.Focus()
    End Sub

    Private Sub cmdSearchProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearchProducts.Click
        Dim frm As New frmProductSalesSearch
        frm.ShowDialog()
        If getStringValue(frm.searchstr, True) <> "" Then
            ' The search hands back the product code first.
            txtProductCode.Text = Split(frm.searchstr, "¬~")(0)
            GetProductDetails()
        End If
        txtProductCode.Focus()
    End Sub

    Private Sub cmdHoldSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHoldSales.Click
        Dim lTransStarted As Boolean
        Try
            If grdSales.Rows.Count = 1 Then
                OkMsg("Add Items to Hold the sales Order")
                txtProductCode.Focus()
                Exit Sub
            End If
            ' One transaction, with the table locked, so two tills holding at once cannot take the same number.
            Conn.BeginTrans()
            lTransStarted = True
            Dim rsMax As ADODB.Recordset = Conn.Execute("Select isNull(max(Sales_OrderID)+1,1) from HoldSales_Mst with (updlock, holdlock)")
            Dim lSalesOrderId As Long = CLng(rsMax.Fields(0).Value)
            rsMax.Close()
            Dim rs As New ADODB.Recordset
            With rs
                .Open("Select * from HoldSales_Mst", Conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                .AddNew()
                .Fields("Sales_OrderID").Value = lSalesOrderId
                .Fields("Sales_OrderDate").Value = Now
                .Fields("TillNo").Value = lblTillNo.Text
                .Fields("User_ID").Value = gUserID
                ' Tag holds the customer's account number when one is attached.
                If getStringValue(lblAddress.Tag, True) <> "" Then .Fields("Cust_Id").Value = lblAddress.Tag
                If TypeOfCustomer <> "" Then .Fields("Sales_Type").Value = TypeOfCustomer
                .Fields("OrderType").Value = "Till Order"
                .Fields("AppointmentSubDtlID").Value = CDec(gAppointmentSubDtlID)
                .Fields("AppointmentSubDtlID_Status").Value = getStringValue(gAppointmentSubDtlID_Status, True)
                .Fields("AppointmentSubDtl_ServedBy").Value = getStringValue(gAppointmentSubDtl_ServedBy, True)
                If cmbTables.Text <> "" Then .Fields("TableNo").Value = cmbTables.Text
                .Fields("UserEntered_Services_OverallDisc").Value = IIf(UserEntered_Services_OverallDisc, 1, 0)
                .Fields("UserEntered_Products_OverallDisc").Value = IIf(UserEntered_Products_OverallDisc, 1, 0)
                .Fields("Services_OverallDiscount").Value = getDecimalValue(lblServices_OverallDiscount.Text)
                .Fields("Services_OverallDiscount_Reason").Value = getStringValue(lblServices_OverallDiscount.Tag, True)
                .Fields("Products_OverallDiscount").Value = getDecimalValue(lblProducts_OverallDiscount.Text)
                .Fields("Products_OverallDiscount_Reason").Value = getStringValue(lblProducts_OverallDiscount.Tag, True)
                .Fields("Deposit").Value = getDecimalValue(lblDeposit.Text)
                .Update()
                .Close()
            End With
            SaveHoldSalesLines(grdSales, lSalesOrderId)
            Conn.CommitTrans()
            lTransStarted = False
            OkMsg("Your Holding Sales Order Reference is " & lSalesOrderId)
            IntialiseNewOrder()
            Intailise_AppointmentDetails()
        Catch ex As Exception
            If lTransStarted Then Conn.RollbackTrans()
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Function Checkfor_HALO() As Boolean
        Checkfor_HALO = modSalesScreenSteps.Checkfor_HALO(grdSales, getDecimalValue(lblNettAmounttoPay.Text))
        If Checkfor_HALO Then txtProductCode.Focus()
    End Function
#End Region
End Class
