Imports System.Data.SqlClient

''' <summary>
''' The back office sales screen's buttons and the sale's write-out, after the till's frmSales (037): the sale goes to
''' Sales_Mst, each line through UpdateSalesDetail (which also takes the stock down), each payment row to
''' Payment_Details, and the credit part of an account customer's sale to Sales_Payment_Master/Details.
''' </summary>
Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    Private Sub AddSalesItemsDb(ByVal PayDeliveryToTitle As String, ByVal PayDeliveryFirstName As String, ByVal PayDeliveryLastName As String, ByVal PayDeliveryCompany As String, ByVal PayDeliveryAddress As String, ByVal PayDeliveryTown As String, ByVal PayDeliveryCounty As String, ByVal PayDeliveryPostCode As String, ByVal gPaymentDetails As String, ByVal PaymentChange As Decimal, ByVal PaymentDeliveryCharges As Decimal, ByVal DeliveryAddressSameAsCustomerAddress As String, ByVal PayTotalBillAmt As Decimal, ByVal PayPaidAmt As Decimal, ByVal DeliveryType As String, ByVal DeliveryDate As Date, ByVal Gratuity As Decimal, ByVal gTotalExcludingCredit As Decimal)
        Try
            If gPaymentDetails = "" Or grdSales.Rows.Count = 1 Then
                IntialiseNewOrder()
                Return
            End If

            Dim SalesOrderId As Decimal = GetMaxID("Sales_Mst")
            Dim CustomerAccNo As String = getStringValue(lblAddress.Tag, True)
            Dim II As Integer

            Using con As New SqlConnection(sqlstr)
                con.Open()
                Dim cmd As New SqlCommand("Insert into Sales_Mst(Sales_OrderID,Sales_OrderDate,TillNo,UserID,DeliveryAmount,DeliveryAddressSameAsCustomerAddress," & _
                    "Delivery_Title,Delivery_FirstName,Delivery_LastName,Delivery_CompanyName,Delivery_AddressLine1,Delivery_Town,Delivery_County,Delivery_Postcode," & _
                    "Sales_Type,Cust_Id,DeliveryType,DeliveryDate,TotalBillAmount,PaidAmount,Change,AppointmentID,Products_OverallDiscountPercentage," & _
                    "Products_ReasonForOverallDiscount,NumberOfItems,Gratuity,ActuallyPaidExcludingCredit,EmployeeLinkedToSales,Deposit,Br_Code) values (@ID,getdate(),@TillNo,@UserID,@Delivery,@SameAddress," & _
                    "@Title,@FirstName,@LastName,@Company,@Address,@Town,@County,@PostCode,@SalesType,@CustId,@DeliveryType,@DeliveryDate,@Total,@Paid,@Change,@AppointmentID,@ProdDisc," & _
                    "@ProdDiscReason,@Items,@Gratuity,@ExclCredit,@Employee,@Deposit,@BrCode)", con)
                With cmd.Parameters
                    .AddWithValue("@ID", SalesOrderId)
                    .AddWithValue("@TillNo", lblTillNo.Text)
                    .AddWithValue("@UserID", getStringValue(gUserID, True))
                    .AddWithValue("@Delivery", PaymentDeliveryCharges)
                    .AddWithValue("@SameAddress", getStringValue(DeliveryAddressSameAsCustomerAddress, True))
                    .AddWithValue("@Title", getStringValue(PayDeliveryToTitle, True))
                    .AddWithValue("@FirstName", getStringValue(PayDeliveryFirstName, True))
                    .AddWithValue("@LastName", getStringValue(PayDeliveryLastName, True))
                    .AddWithValue("@Company", getStringValue(PayDeliveryCompany, True))
                    .AddWithValue("@Address", getStringValue(PayDeliveryAddress, True))
                    .AddWithValue("@Town", getStringValue(PayDeliveryTown, True))
                    .AddWithValue("@County", getStringValue(PayDeliveryCounty, True))
                    .AddWithValue("@PostCode", getStringValue(PayDeliveryPostCode, True))
                    .AddWithValue("@SalesType", getStringValue(TypeOfCustomer, True))
                    .AddWithValue("@CustId", CustomerAccNo)
                    .AddWithValue("@DeliveryType", getStringValue(DeliveryType, True))
                    .AddWithValue("@DeliveryDate", If(DeliveryDate = Date.MinValue, CObj(DBNull.Value), DeliveryDate))
                    .AddWithValue("@Total", PayTotalBillAmt + getDecimalValue(lblDeposit.Text))
                    .AddWithValue("@Paid", PayPaidAmt + getDecimalValue(lblDeposit.Text))
                    .AddWithValue("@Change", PaymentChange)
                    .AddWithValue("@AppointmentID", AppointmentID)
                    .AddWithValue("@ProdDisc", getDecimalValue(lblProducts_OverallDiscount.Text))
                    .AddWithValue("@ProdDiscReason", getStringValue(lblProducts_OverallDiscount.Tag, True))
                    .AddWithValue("@Items", getDecimalValue(lblNumberOfItems.Text))
                    .AddWithValue("@Gratuity", PreviousGratuity + Gratuity)
                    .AddWithValue("@ExclCredit", getDecimalValue(lblDeposit.Text) + gTotalExcludingCredit)
                    .AddWithValue("@Employee", cmbTherapistLinkedToSales.Text)
                    .AddWithValue("@Deposit", getDecimalValue(lblDeposit.Text))
                    .AddWithValue("@BrCode", getStringValue(gBranchCode, True))
                End With
                cmd.ExecuteNonQuery()

                ' One UpdateSalesDetail call a line: it writes Sales_Dtl and takes the stock down. As the till's save, the line's
                ' VAT is at the product's rate on its total less the overall discount, and its cost and weight are the product's.
                Dim VatTotal As Decimal
                For II = 1 To grdSales.Rows.Count - 1
                    If Len(getStringValue(grdSales.Item(II, 0), True)) > 0 Then
                        Dim Product As DataRow = ParamTable("Select isNull(max(Vat_Percentage),0),isNull(max(Cost_Price),0),isNull(max(Weight),0) from Product_Master where Central_Product_Code=@p0", getStringValue(grdSales.Item(II, 0), True)).Rows(0)
                        Dim LineTotal As Decimal = getDecimalValue(grdSales.Item(II, 9)) - getDecimalValue(grdSales.Item(II, 9)) * getDecimalValue(lblProducts_OverallDiscount.Text) / 100
                        Dim VatAmount As Decimal = CDec(FormatNumber(LineTotal - LineTotal * 100 / (100 + Product(0)), 2))
                        VatTotal = VatTotal + VatAmount
                        cmd = New SqlCommand("UpdateSalesDetail", con)
                        cmd.CommandType = CommandType.StoredProcedure
                        With cmd.Parameters
                            .AddWithValue("@CentralProductCode", getStringValue(grdSales.Item(II, 0), True))
                            .AddWithValue("@Qty", getDecimalValue(grdSales.Item(II, 5)))
                            .AddWithValue("@UserID", getStringValue(gUserID, True))
                            .AddWithValue("@Location", getStringValue(ShopLocation, True))
                            .AddWithValue("@Sales_OrderID", SalesOrderId)
                            .AddWithValue("@SupplierCode", getStringValue(grdSales.Item(II, 2), True))
                            .AddWithValue("@ProductDescription", getStringValue(grdSales.Item(II, 3), True))
                            .AddWithValue("@UnitOfSale", getStringValue(grdSales.Item(II, 4), True))
                            .AddWithValue("@UnitPrice", getDecimalValue(grdSales.Item(II, 6)))
                            .AddWithValue("@OverallDiscountType", "%")
                            .AddWithValue("@OverallDiscount", getDecimalValue(lblProducts_OverallDiscount.Text))
                            .AddWithValue("@ReasonForDiscount", getStringValue(grdSales.Item(II, 12), True))
                            .AddWithValue("@Selling_Price", getDecimalValue(grdSales.Item(II, 9)))
                            .AddWithValue("@LineDiscountText", getStringValue(grdSales.Item(II, 7), True))
                            .AddWithValue("@LineDiscount", getDecimalValue(grdSales.Item(II, 8)))
                            .AddWithValue("@DeliveryQty", 0)
                            .AddWithValue("@VatAmount", VatAmount)
                            .AddWithValue("@NonStockableItem", "")
                            .AddWithValue("@CostPrice", Product(1))
                            .AddWithValue("@Weight", getDecimalValue(grdSales.Item(II, 5)) * Product(2))
                            .AddWithValue("@Vat_Percentage", Product(0))
                            .AddWithValue("@OverallDiscountPercentage", getDecimalValue(lblProducts_OverallDiscount.Text))
                            .AddWithValue("@CostPriceFromMaster", getDecimalValue(grdSales.Item(II, 5)) * Product(1))
                            .AddWithValue("@Blank", "")
                            .AddWithValue("@Br_Code", getStringValue(gBranchCode, True))
                        End With
                        cmd.ExecuteNonQuery()
                    End If
                Next
                cmd = New SqlCommand("Update Sales_Mst set VatTotal=@Vat where Sales_OrderID=@ID", con)
                cmd.Parameters.AddWithValue("@Vat", VatTotal)
                cmd.Parameters.AddWithValue("@ID", SalesOrderId)
                cmd.ExecuteNonQuery()

                ' gPaymentDetails: rows joined by "~~~```", each row's cells (type, details, amount...) by "¬¬¬```".
                Dim PaymentLines() As String = Split(gPaymentDetails, "~~~```")
                For II = 0 To UBound(PaymentLines)
                    If Len(PaymentLines(II)) > 0 Then
                        Dim TempArrayPay() As String = Split(PaymentLines(II), "¬¬¬```")
                        cmd = New SqlCommand("Insert into Payment_Details(AppointmentID,Sales_OrderID,PaymentType,Payment_Amount,PaymentDetails,Payment_Date,TillNo," & _
                            "Payment_UserId,PaymentFor,Customer_PaymentId,Br_Code,Change,Customer_AccNo) values (@AppointmentID,@ID,@Type,@Amount,@Details,getdate(),@TillNo," & _
                            "@UserID,'Sales Payment',@AccNo,@BrCode,@Change,@AccNo)", con)
                        With cmd.Parameters
                            .AddWithValue("@AppointmentID", AppointmentID)
                            .AddWithValue("@ID", SalesOrderId)
                            .AddWithValue("@Type", getStringValue(TempArrayPay(0), True))
                            .AddWithValue("@Amount", getDecimalValue(If(UBound(TempArrayPay) >= 2, TempArrayPay(2), "0")))
                            .AddWithValue("@Details", getStringValue(If(UBound(TempArrayPay) >= 1, TempArrayPay(1), ""), True))
                            .AddWithValue("@TillNo", lblTillNo.Text)
                            .AddWithValue("@UserID", getStringValue(gUserID, True))
                            .AddWithValue("@AccNo", CustomerAccNo)
                            .AddWithValue("@BrCode", getStringValue(gBranchCode, True))
                            .AddWithValue("@Change", IIf(getStringValue(TempArrayPay(0), True) = "Cash", PaymentChange, 0))
                        End With
                        cmd.ExecuteNonQuery()
                    End If
                Next

                ' An account customer's sale is an invoice on the account; what was paid at once (not on credit) is recorded
                ' against it, the rest is paid off later in Customer Payments.
                If Len(CustomerAccNo) > 0 And gTotalExcludingCredit > 0 Then
                    Dim PaymentMasterID As Decimal = GetMaxID("Sales_Payment_Master")
                    cmd = New SqlCommand("Insert into Sales_Payment_Master(Payment_Id,PaymentType,Payment_Amount,TillNo,Payment_Date,Payment_UserId,Notes,DiscountPayment_ID,Customer_AccNo,Br_Code) " & _
                        "values (@ID,'Invoice',@Amount,@TillNo,getdate(),@UserID,'',0,@AccNo,@BrCode)", con)
                    cmd.Parameters.AddWithValue("@ID", PaymentMasterID)
                    cmd.Parameters.AddWithValue("@Amount", gTotalExcludingCredit)
                    cmd.Parameters.AddWithValue("@TillNo", lblTillNo.Text)
                    cmd.Parameters.AddWithValue("@UserID", getStringValue(gUserID, True))
                    cmd.Parameters.AddWithValue("@AccNo", CustomerAccNo)
                    cmd.Parameters.AddWithValue("@BrCode", getStringValue(gBranchCode, True))
                    cmd.ExecuteNonQuery()
                    cmd = New SqlCommand("Insert into Sales_Payment_Details(Sales_Payment_MasterID,Payment_Amount,SalesType,Sales_Ref,Appointment_Ref,InvoiceAmount,Already_PaidAmount,InvoicedDate) " & _
                        "values (@ID,@Amount,'Invoice Payment',@SalesRef,@AppointmentID,@Invoice,@Deposit,getdate())", con)
                    cmd.Parameters.AddWithValue("@ID", PaymentMasterID)
                    cmd.Parameters.AddWithValue("@Amount", gTotalExcludingCredit)
                    cmd.Parameters.AddWithValue("@SalesRef", SalesOrderId)
                    cmd.Parameters.AddWithValue("@AppointmentID", AppointmentID)
                    cmd.Parameters.AddWithValue("@Invoice", PayTotalBillAmt)
                    cmd.Parameters.AddWithValue("@Deposit", getDecimalValue(lblDeposit.Text))
                    cmd.ExecuteNonQuery()
                End If
            End Using

            MsgBox("Sales Order Reference is " & SalesOrderId & IIf(PaymentChange > 0, vbCrLf & "Change: " & Format(PaymentChange, "0.00"), ""), MsgBoxStyle.Information, AppTitle)
            IntialiseNewOrder()
            Intailise_AppointmentDetails()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            IntialiseNewOrder()
        End Try
    End Sub

    Private Sub cmdUnHoldSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnHoldSales.Click
        ' Row 0 is the header: more rows mean the current order has lines.
        If grdSales.Rows.Count > 1 Then
            MsgBox("Please confirm the current Order before Unholding any order", MsgBoxStyle.Information, AppTitle)
            txtProductCode.Focus()
            Exit Sub
        End If
        If LoadDataTable("Select Sales_OrderID from HoldSales_Mst").Rows.Count = 0 Then
            MsgBox("No Orders to Unhold", MsgBoxStyle.Information, AppTitle)
            txtProductCode.Focus()
            Exit Sub
        End If

        Dim frm As New frmUnHoldSalesForm
        frm.CallingForm = "Till Order"
        frm.ShowDialog()
        If frm.SalesOrderRef <= 0 Then
            txtProductCode.Focus()
            Exit Sub
        End If

        Dim rs As DataTable = LoadDataTable("Select * from HoldSales_Mst where Sales_OrderID=" & CLng(frm.SalesOrderRef))
        If rs.Rows.Count = 0 Then Exit Sub
        With rs.Rows(0)
            TypeOfCustomer = getStringValue(.Item("Sales_Type"), True)
            gAppointmentSubDtlID = getDecimalValue(.Item("AppointmentSubDtlID"))
            gAppointmentSubDtlID_Status = getStringValue(.Item("AppointmentSubDtlID_Status"), True)
            lblServices_OverallDiscount.Text = Format(getDecimalValue(.Item("Services_OverallDiscount")), "0.00")
            lblServices_OverallDiscount.Tag = getStringValue(.Item("Services_OverallDiscount_Reason"), True)
            lblProducts_OverallDiscount.Text = Format(getDecimalValue(.Item("Products_OverallDiscount")), "0.00")
            lblProducts_OverallDiscount.Tag = getStringValue(.Item("Products_OverallDiscount_Reason"), True)
            UserEntered_Services_OverallDisc = (getStringValue(.Item("UserEntered_Services_OverallDisc"), True) = "1" Or getStringValue(.Item("UserEntered_Services_OverallDisc"), True) = "True")
            UserEntered_Products_OverallDisc = (getStringValue(.Item("UserEntered_Products_OverallDisc"), True) = "1" Or getStringValue(.Item("UserEntered_Products_OverallDisc"), True) = "True")
            cmbTherapistLinkedToSales.Text = getStringValue(.Item("EmployeeLinkedToSales"), True)
            If getStringValue(.Item("Cust_Id"), True) <> "" Then GetCustomerDetails(getStringValue(.Item("Cust_Id"), True))
        End With

        ' The same columns, in the grid's order, that Hold wrote from it.
        FillGridFirstEmptyRow("Select CentralProductCode as Code,'' AS SrNo,SupplierCode,ProductDescription,UnitOfSale,Qty,UnitPrice," & _
                              "PromotionColumn,DiscountValue,TotalPrice,'',TempQty,ReasonForDiscount from HoldSales_Dtl where Sales_OrderID=" & CLng(frm.SalesOrderRef), grdSales)

        ' A recalled order is loaded once and leaves the hold list.
        ExcuteQry_SqlConn_Scalar("Delete from HoldSales_Dtl where Sales_OrderID=" & CLng(frm.SalesOrderRef))
        ExcuteQry_SqlConn_Scalar("Delete from HoldSales_Mst where Sales_OrderID=" & CLng(frm.SalesOrderRef))

        FillTotals(False)
        LineDisplay(grdSales.Rows.Count - 1)
        UpdateRowColors()
        txtProductCode.Focus()
    End Sub

    Private Sub cmdNewSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewSales.Click
        If grdSales.Rows.Count > 1 Then
            If MsgBox("Are you sure you want to exit the Current Order without saving?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.No Then
                txtProductCode.Focus()
                Exit Sub
            End If
        End If
        IntialiseNewOrder()
        Intailise_AppointmentDetails()
    End Sub

    Private Sub cmdRefund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefund.Click
        If gSalesModule_Refunds = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Exit Sub
        End If
        Dim frm As New frmSalesReturns
        frm.ShowDialog()
        txtProductCode.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If gSalesModule_SalesEnquiry = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Exit Sub
        End If
        Dim frm As New frmSalesEnquiry
        frm.ShowDialog()
        txtProductCode.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If gSalesModule_PettyCash = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Exit Sub
        End If
        Dim frm As New frmPettyCash
        frm.ShowDialog()
        txtProductCode.Focus()
    End Sub

    Private Sub cmdDeactivateDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeactivateDiscount.Click
        ' Discount stays off until activated again, for every sale that follows.
        gSalesModule_Discount = False
        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' A user holding the Discount right enters their code; discounts are then allowed on this screen.
    ''' </summary>
    Private Sub cmdActivateDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivateDiscount.Click
        Dim frm As New frmAlphaNumericPad
        frm.CallingForm = "User Code"
        frm.ShowDialog()
        If Trim(frm.gEnteredText) = "" Then Exit Sub
        Dim cmd As New SqlCommand("Select AccessTrue from AccessRights_Employees where User_Code=@Code and AccessRightScreen='Discount' and AccessTrue=1")
        cmd.Parameters.AddWithValue("@Code", Trim(frm.gEnteredText))
        Using con As New SqlConnection(sqlstr)
            con.Open()
            cmd.Connection = con
            gSalesModule_Discount = (cmd.ExecuteScalar() IsNot Nothing)
        End Using
        If gSalesModule_Discount = False Then MsgBox(gAccessRights_Command, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
        txtProductCode.Focus()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If MsgBox("Are you sure you want to logout?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
            Close()
            NewMainScreen.mnuLogOut_Click(Nothing, Nothing)
        Else
            txtProductCode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Miscellaneous item: product 9999 added at the price keyed in.
    ''' </summary>
    Private Sub cmdMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMisc.Click
        If LoadDataTable("Select CentralProductCode from Product_Supplier_BarCodes where Is_Deleted='N' and CentralProductCode='9999'").Rows.Count = 0 Then
            MsgBox("Please enter the Product 9999 as VAT Miscellaneous Item into the System", MsgBoxStyle.Information, AppTitle)
            txtProductCode.Focus()
            Exit Sub
        End If
        Dim frmNumPadObj As New frmNumPad
        frmNumPadObj.CallingForm = "Miscellaneous Price"
        frmNumPadObj.DisplayDiscountType = False
        frmNumPadObj.ShowDialog()
        If frmNumPadObj.ClickedClose = True Or frmNumPadObj.EnteredDiscount <= 0 Then Exit Sub
        txtProductCode.Text = "9999"
        txtQty.Text = 1
        GetProductDetails()
        For r As Integer = 1 To grdSales.Rows.Count - 1
            If grdSales(r, 0) = "9999" Then grdSales(r, 6) = frmNumPadObj.EnteredDiscount
        Next
        RefreshGrid()
        FillTotals(False)
    End Sub

End Class
