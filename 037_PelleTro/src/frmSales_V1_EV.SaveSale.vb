Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports ADODB
Imports JalvaTro
Imports Softgroup.NetResize.DotNetResize


Partial Public Class frmSales_V1_EV
    Inherits System.Windows.Forms.Form

#Region "Sales Insertion"

    Private Sub AddSalesItemsDb(ByVal PayDeliveryToTitle As String, ByVal PayDeliveryFirstName As String, ByVal PayDeliveryLastName As String, ByVal PayDeliveryCompany As String, ByVal PayDeliveryAddress As String, ByVal PayDeliveryTown As String, ByVal PayDeliveryCounty As String, ByVal PayDeliveryPostCode As String, ByVal gPaymentDetails As String, ByVal PaymentChange As Decimal, ByVal PaymentDeliveryCharges As Decimal, ByVal DeliveryAddressSameAsCustomerAddress As String, ByVal PayTotalBillAmt As Decimal, ByVal PayPaidAmt As Decimal, ByVal DeliveryType As String, ByVal DeliveryDate As Date, ByVal Gratuity As Decimal, ByVal gTotalExcludingCredit As Decimal)
        Try
            Dim rs As Recordset
            Dim i, QtySold As Decimal
            Dim x As Integer
            Dim str As String
            Dim MultipleP, MultiplePrice As Decimal
            Dim SalesDisType, NonStockable As String
            Dim DefaultVat As Decimal
            Dim CostPriceFromMaster As Decimal
            Dim di As Integer
            Dim DeliveryQ() As String
            Dim DeliveryC() As String
            Dim CostPrice, OverallDiscount As Decimal
            Dim TotalWeight, VatAmount, SellingPrice, PriceExVat As Decimal
            Dim PrevLoyalty As Decimal
            Dim ProductLoyalPts, ServicesVatTotal As Decimal
            rs = New ADODB.Recordset
            PrevLoyalty = 0
            Dim OverallDiscountPercentage, VatAmtTot As Decimal

            If gPaymentDetails = "" Then
                IntialiseNewOrder()
                Exit Sub
            End If

            If grdSales.Rows.Count = 1 Then
                IntialiseNewOrder()
                Exit Sub
            End If
            If OpenCashDrawerForCashOnly = False Then
                Call OpenCashDrawerNew("Sales", "SALE", False)
            Else
                If InStr(UCase(gPaymentDetails), "CASH", CompareMethod.Text) > 0 Then
                    Call OpenCashDrawerNew("Sales", "SALE", False)
                End If
            End If

            i = CDec(TillID & GetMaxID("Sales_Mst"))
            gLastTransactionId = i
            Dim ProductsOverallDiscountAmount As Decimal
            Try


                ProductsOverallDiscountAmount = 0
                ProductsOverallDiscountAmount = ((CDec(lblProductsTotal.Text) - CDec(lblProducts_LineDiscount.Text)) * CDec(lblProducts_OverallDiscount.Text)) / 100
                ProductsOverallDiscountAmount = (getDecimalValue(lblProductsTotal.Text) + getDecimalValue(lblVATTotal.Text) - CDec(lblProducts_LineDiscount.Text)) - getDecimalValue(lblProductsNett.Text)

                VatAmtTot = 0

                If Not ExcuteQry_SqlConn_Scalar("Insert into Sales_mst(Sales_OrderID,Sales_OrderDate,TillNo,UserID,DeliveryAmount,DeliveryAddressSameAsCustomerAddress,Delivery_Title,Delivery_FirstName,Delivery_LastName,Delivery_CompanyName,Delivery_AddressLine1,Delivery_Town,Delivery_County,Delivery_Postcode,Sales_Type,vat_Percentage,Cust_Id,DeliveryType,DeliveryDate,ReceiptDisplay,TotalBillAmount,PaidAmount,Change,AppointmentID,Products_OverallDiscountAmount,Products_OverallDiscountPercentage,Products_ReasonForOverallDiscount,Products_OverallUserLineDiscountAmt,Services_OverallDiscountAmount,Services_ReasonForOverallDiscount,Services_OverallUserLineDiscountAmt,NumberOfItems,Br_Code,ZeroRatedVat,DeliveryPhoneNo,Gratuity,ActuallyPaidExcludingCredit,gratuity_To_Employee,isgiftcard) values (" & getDecimalValue(i) & ",getdate(),'" & lblTillNo.Text & "','" & gUserID & "'," & PaymentDeliveryCharges & ",'" & DeliveryAddressSameAsCustomerAddress & "','" & FixQuotes(PayDeliveryToTitle) & "','" & FixQuotes(PayDeliveryFirstName) & "','" & FixQuotes(PayDeliveryLastName) & "','" & FixQuotes(PayDeliveryCompany) & "','" & FixQuotes(PayDeliveryAddress) & "','" & FixQuotes(PayDeliveryTown) & "','" & FixQuotes(PayDeliveryCounty) & "','" & FixQuotes(PayDeliveryPostCode) & "','" & FixQuotes(TypeOfCustomer) & "'," & StandardVATPercentage & ",'" & FixQuotes(IIf(lblAddress.Tag <> "", lblAddress.Tag, "")) & "','" & DeliveryType & "',getdate(),'" & FixQuotes(gReceiptText) & "'," & PayTotalBillAmt + CDec(lblDeposit.Text) & "," & CDec(lblDeposit.Text) + PayPaidAmt & "," & PaymentChange & "," & CDec(AppointmentID) & "," & ProductsOverallDiscountAmount & "," & lblProducts_OverallDiscount.Text & ",'" & FixQuotes(lblProducts_OverallDiscount.Tag) & "'," & lblProducts_LineDiscount.Text & "," & (((CDec(lblServicesTotal.Text) - CDec(lblServices_LineDiscountTotal.Text)) * CDec(lblServices_OverallDiscount.Text)) / 100) & ",'" & FixQuotes(lblServices_OverallDiscount.Tag) & "'," & lblServices_LineDiscountTotal.Text & "," & getDecimalValue(lblNumberOfItems.Text) & ",'" & gBranchCode & "','" & IIf(ZeroRatedVAT = True, "Y", "0") & "','" & gDeliveryPhoneNumber & "'," & PreviousGratuity + Gratuity & "," & getDecimalValue(lblDeposit.Text) + gTotalExcludingCredit & ",'" & gUserID & "'," & chkIsGiftCard.CheckState & ")") Then Throw New Exception("The sale could not be saved")
                If Not InvEmailaddr = "" Then
                    ExcuteQry_SqlConn_Scalar("Insert into InvoiceRefEmail(InvoiceOrRefund,InvoiceRefundRef,EmailAddress,Createddatetime,CreatedBy) values ('Invoice'," & i & ",'" & FixQuotes(InvEmailaddr) & "',getdate(),'" & gUserID & "')")
                End If


            Catch ex As Exception
                If (Err.Number = -2147217873) Then
                    AddSalesItemsDb(PayDeliveryToTitle, PayDeliveryFirstName, PayDeliveryLastName, PayDeliveryCompany, PayDeliveryAddress, PayDeliveryTown, PayDeliveryCounty, PayDeliveryPostCode, gPaymentDetails, PaymentChange, PaymentDeliveryCharges, DeliveryAddressSameAsCustomerAddress, PayTotalBillAmt, PayPaidAmt, DeliveryType, DeliveryDate, Gratuity, gTotalExcludingCredit)
                    Exit Sub
                End If
                Throw
            End Try
            For x = 1 To grdSales.Rows.Count - 1
                CostPrice = 0
                QtySold = 0
                OverallDiscount = 0
                SalesDisType = ""
                MultiplePrice = 0
                VatAmount = 0
                NonStockable = ""
                TotalWeight = 0
                DefaultVat = 0
                PriceExVat = 0
                CostPriceFromMaster = 0
                CostPrice = 0
                If gDeliveryQty <> "" Then
                    DeliveryQ = Split(gDeliveryQty, "¬~")
                    DeliveryC = Split(gSalesCentralCode, "¬~")
                    For di = 0 To UBound(DeliveryC)
                        If DeliveryC(di) = grdSales.Item(x, 0) Then
                            QtySold = DeliveryQ(di)
                        End If
                    Next
                End If
                If Len(Trim(getStringValue(grdSales.Item(x, 7), True))) > 0 Then
                    MultiplePrice = Trim(Mid(grdSales.Item(x, 7), 1, InStr(grdSales.Item(x, 7), "@", CompareMethod.Text) - 1))
                    MultipleP = MultipleP + MultiplePrice
                End If
                If InStr(grdSales.Item(x, 8), "V", CompareMethod.Binary) > 0 Or InStr(grdSales.Item(x, 8), "%", CompareMethod.Binary) > 0 Then
                    If InStr(grdSales.Item(x, 8), "V", CompareMethod.Binary) > 0 Then
                        OverallDiscount = Replace(grdSales.Item(x, 8), "V", "", , , CompareMethod.Binary)
                        SalesDisType = "V"
                    End If
                    If InStr(grdSales.Item(x, 8), "%", CompareMethod.Binary) > 0 Then
                        OverallDiscount = Replace(grdSales.Item(x, 8), "%", "", , , CompareMethod.Binary)
                        SalesDisType = "P"
                    End If
                End If

                Dim rsDetails As DataTable

                rsDetails = LoadDataTable("Select (Select Count(*) from Products_mixedProducts where MainCode='" & FixQuotes(grdSales.Item(x, 0)) & "') as Multipleproducts, Vat_Percentage,NonStockableItem,isNull(Weight,0) as Weight,Cost_Price from Product_Master where Central_Product_Code='" & FixQuotes(grdSales.Item(x, 0)) & "'")
                If rsDetails.Rows.Count > 0 Then

                    SellingPrice = getDecimalValue(grdSales.Item(x, 9))
                    If Not getBooleanValue(grdSales.Item(x, 22)) Then
                        SellingPrice = FormatNumber(CDbl(getDecimalValue(grdSales.Item(x, 9))) - FormatNumber(getDecimalValue((grdSales.Item(x, 9) * CDec(lblProducts_OverallDiscount.Text)) / 100), 2), 2)
                    End If
                    OverallDiscountPercentage = CDec(lblProducts_OverallDiscount.Text)

                    DefaultVat = getDecimalValue(rsDetails.Rows(0).Item("Vat_Percentage"))

                    ''added 09/01/2013
                    If grdSales.Item(x, 21) = True Then
                        DefaultVat = 0
                    End If


                    ''loyaty ponits on product to be excluded cpa samples,giftcards,consultation,hair extension fee
                    If InStr(LoyalPtsExcludeCodes, getStringValue(grdSales.Item(x, 0), True), CompareMethod.Text) > 0 Then
                        PrevLoyalty = PrevLoyalty + Math.Abs(SellingPrice)
                    End If
                    ''''

                    'Check For VAT
                    If USE_STANDARDVAT_PRODUCTVAT = "Yes" And DefaultVat > 0 Then
                        DefaultVat = StandardVATPerc
                    End If
                    If ZeroRatedVAT Then
                        DefaultVat = 0
                    End If
                    If grdSales.Item(x, 21) = True Then
                        HASVATRELIEFITEMS = True
                    End If
                    PriceExVat = FormatNumber(((SellingPrice * 100) / (100 + DefaultVat)), 2)
                    VatAmount = FormatNumber(SellingPrice * (getDecimalValue(grdSales.Item(x, 27)) / 100), 2)
                    VatAmtTot = VatAmtTot + VatAmount
                    CostPriceFromMaster = grdSales.Item(x, 5) * getDecimalValue(rsDetails.Rows(0).Item("Cost_Price"))
                    NonStockable = getStringValue(rsDetails.Rows(0).Item("NonStockableItem"), True)
                    TotalWeight = grdSales.Item(x, 5) * getDecimalValue(rsDetails.Rows(0).Item("Weight"))

                    If rsDetails.Rows(0).Item("Multipleproducts") > 0 Then
                        UpdateMultipleProducts(getStringValue(grdSales.Item(x, 0), True), getDecimalValue(grdSales.Item(x, 5)), i)
                    End If
                End If
                rsDetails.Dispose()
                If EnableMiscCommission = True Then
                    str = "UpdateSalesDetail_MiscCommission '" & FixQuotes(grdSales.Item(x, 0)) & "'," & grdSales.Item(x, 5) & ",'" & gUserID & "','" & FixQuotes(ShopLocation) & "'," & "" & i & ",'" & FixQuotes_getstingval(grdSales.Item(x, 2)) & "','" & FixQuotes(getStringValue(grdSales.Item(x, 3), True)) & "','" & FixQuotes(grdSales.Item(x, 4)) & "'," & grdSales.Item(x, 6) & ",'" & FixQuotes(SalesDisType) & "'," & Format(OverallDiscount, "0.0000") & ",'" & FixQuotes(grdSales.Item(x, 12)) & "'," & Format(SellingPrice, "0.00") & ",'" & FixQuotes(grdSales.Item(x, 7)) & "'," & Format(MultiplePrice, "0.0000") & "," & QtySold & " ," & VatAmount & ",'" & FixQuotes(NonStockable) & "'," & CostPrice & "," & TotalWeight & "," & DefaultVat & "," & OverallDiscountPercentage & "," & CostPriceFromMaster & ",'','" & gBranchCode & "'"
                ElseIf ManageExpiryDates = "Yes" Then
                    str = "UpdateSalesDetail_ExpiryDate '" & FixQuotes_getstingval(grdSales.Item(x, 0)) & "'," & getDecimalValue(grdSales.Item(x, 5)) & ",'" & gUserID & "','" & FixQuotes(ShopLocation) & "'," & "" & i & ",'" & FixQuotes_getstingval(grdSales.Item(x, 2)) & "','" & FixQuotes_getstingval(grdSales.Item(x, 3)) & "','" & FixQuotes_getstingval(grdSales.Item(x, 4)) & "'," & grdSales.Item(x, 6) & ",'" & FixQuotes_getstingval(SalesDisType) & "'," & Format(OverallDiscount, "0.0000") & ",'" & FixQuotes_getstingval(grdSales.Item(x, 12)) & "'," & Format(SellingPrice, "0.00") & ",'" & FixQuotes_getstingval(grdSales.Item(x, 7)) & "'," & Format(MultiplePrice, "0.0000") & "," & QtySold & " ," & VatAmount & ",'" & FixQuotes_getstingval(NonStockable) & "'," & CostPrice & "," & TotalWeight & "," & DefaultVat & "," & OverallDiscountPercentage & "," & CostPriceFromMaster & ",'','" & gBranchCode & "'," & IIf(grdSales.Item(x, 18) = True, 1, 0) & "," & getDecimalValue(grdSales.Item(x, 19))
                ElseIf VATRELIEFOPTION = "Yes" Then
                    str = "UpdateSalesDetail_VATRelief '" & FixQuotes_getstingval(grdSales.Item(x, 0)) & "'," & getDecimalValue(grdSales.Item(x, 5)) & ",'" & gUserID & "','" & FixQuotes(ShopLocation) & "'," & "" & i & ",'" & FixQuotes_getstingval(grdSales.Item(x, 2)) & "','" & FixQuotes_getstingval(grdSales.Item(x, 3)) & "','" & FixQuotes_getstingval(grdSales.Item(x, 4)) & "'," & grdSales.Item(x, 6) & ",'" & FixQuotes_getstingval(SalesDisType) & "'," & Format(OverallDiscount, "0.0000") & ",'" & FixQuotes_getstingval(grdSales.Item(x, 12)) & "'," & Format(SellingPrice, "0.00") & ",'" & FixQuotes_getstingval(grdSales.Item(x, 7)) & "'," & Format(MultiplePrice, "0.0000") & "," & QtySold & " ," & VatAmount & ",'" & FixQuotes_getstingval(NonStockable) & "'," & CostPrice & "," & TotalWeight & "," & DefaultVat & "," & OverallDiscountPercentage & "," & CostPriceFromMaster & ",'','" & gBranchCode & "'," & IIf(grdSales.Item(x, 18) = True, 1, 0) & "," & getDecimalValue(grdSales.Item(x, 19)) & "," & IIf(grdSales.Item(x, 21) = True, 1, 0)
                Else
                    ''item 21 is vat Relief column on grid
                    str = "UpdateSalesDetail '" & FixQuotes_getstingval(grdSales.Item(x, 0)) & "'," & getDecimalValue(grdSales.Item(x, 5)) & ",'" & gUserID & "','" & FixQuotes(ShopLocation) & "'," & "" & i & ",'" & FixQuotes_getstingval(grdSales.Item(x, 2)) & "','" & FixQuotes_getstingval(grdSales.Item(x, 3)) & "','" & FixQuotes_getstingval(grdSales.Item(x, 4)) & "'," & grdSales.Item(x, 6) & ",'" & FixQuotes_getstingval(SalesDisType) & "'," & Format(OverallDiscount, "0.0000") & ",'" & FixQuotes_getstingval(grdSales.Item(x, 12)) & "'," & Format(SellingPrice, "0.00") & ",'" & FixQuotes_getstingval(grdSales.Item(x, 7)) & "'," & Format(MultiplePrice, "0.0000") & "," & QtySold & " ," & VatAmount & ",'" & FixQuotes_getstingval(NonStockable) & "'," & CostPrice & "," & TotalWeight & "," & DefaultVat & "," & OverallDiscountPercentage & "," & CostPriceFromMaster & ",'','" & gBranchCode & "'," & IIf(grdSales.Item(x, 18) = True, 1, 0) & "," & getDecimalValue(grdSales.Item(x, 19))
                End If
                ExcuteQry_SqlConn_Scalar(str)
            Next


            Dim LoyalBeforeTran As Decimal = 0

            If HasLoyalty = "Yes" Then
                If (grdSales.Rows.Count > 1) And ValueFor1Point > 0 Then
                    If lblAddress.Tag <> "" Then
                        'loyal pts add on services more vat exclususive
                        ProductLoyalPts = System.Math.Floor((PayTotalBillAmt + CDec(lblDeposit.Text) + PrevLoyalty) / ValueFor1Point)
                        'Added 25-Aug-2013
                        LoyalBeforeTran = GetLoyaltyPts(lblAddress.Tag)
                    Else
                        ProductLoyalPts = 0
                    End If

                End If
            End If
            ExcuteQry_SqlConn_Scalar("Update sales_mst set OverallPromotionsDiscAmt=isNull(OverallPromotionsDiscAmt,0)+" & MultipleP & ",VatTotal=" & VatAmtTot & ",customerpoints=" & ProductLoyalPts & ",TotalLoyaltyPointsbeforeSale=" & LoyalBeforeTran & " ,RedeemedLoyaltyPoints=" & CurrentlyUnderUse_LoyaltyPoints & ",PricingType='Wholesale' where Sales_OrderID=" & i)

            If AppointmentID > 0 Then
                Call UpdateLogMaster("Modified", "Appointments_Master", "AppointmentID", AppointmentID)
                Call UpdateLogChanges()
                rs = FetchRs("Select * from Appointments_Master where AppointmentID=" & AppointmentID)
                rs.Fields("TotalAmount").Value = lblNettAmounttoPay.Text + CDec(lblDeposit.Text) + Gratuity
                rs.Fields("ServicesTotal").Value = lblServicesNett.Text
                rs.Fields("ProductsTotal").Value = lblProductsNett.Text
                rs.Fields("Appointments_TotalOveralllDiscount").Value = lblServices_OverallDiscount.Text
                rs.Fields("Appointments_LineDiscountValue").Value = lblServices_LineDiscountTotal.Text
                rs.Fields("Appointments_OverallDiscountValue").Value = (((CDbl(lblServicesTotal.Text) - CDbl(lblServices_LineDiscountTotal.Text)) * CDbl(lblServices_OverallDiscount.Text)) / 100)
                rs.Fields("PaidAmount").Value = rs.Fields("PaidAmount").Value + PayPaidAmt
                rs.Fields("AppointmentsVAT").Value = ServicesVatTotal
                rs.Fields("SalesID").Value = i
                'Added 03-Sep-2013
                rs.Fields("ActuallyPaidExcludingCredit").Value = rs.Fields("ActuallyPaidExcludingCredit").Value + gTotalExcludingCredit
                rs.Fields("Appointments_GratuityTotal").Value = rs.Fields("Appointments_GratuityTotal").Value + Gratuity
                rs.Update()
                rs.Close()
            End If
            If gAppointmentSubDtlID_Status <> "" Then
                Conn.Execute("Update Appointments_Sub_Detail set ActullayServedBy='" & gAppointmentSubDtl_ServedBy & "',ServiceStatus='" & gAppointmentSubDtlID_Status & "' where Appointment_SubDtlID=" & gAppointmentSubDtlID)
            End If


            If i = 0 Then 'SQL Insert is an issue hence should not continue to payment insert or anything
                IntialiseNewOrder()
                Exit Sub
            End If

            If gPaymentDetails = "" Then
                IntialiseNewOrder()
                Exit Sub
            End If
            Dim SplitAllPayments = Split(gPaymentDetails, "~~~```")
            For x = 0 To UBound(SplitAllPayments)
                If Len(SplitAllPayments(x)) > 0 Then
                    Dim SplitPayments = Split(SplitAllPayments(x), "¬¬¬```")
                    ExcuteQry_SqlConn_Scalar("Insert into Payment_Details(AppointmentID,Sales_OrderID,PaymentType,Payment_Amount,PaymentDetails,Payment_Date,TillNo,Payment_UserId,PaymentFor,Customer_PaymentId,Br_Code,Gratutity,Change,ExchageType,ExchangeRate,TotalExchange_PaymentAmount,Customer_AccNo) values (" & getDecimalValue(AppointmentID) & "," & getDecimalValue(i) & ",'" & FixQuotes(getStringValue(SplitPayments(0), True)) & "'," & getDecimalValue(SplitPayments(2)) & ",'" & FixQuotes(getStringValue(SplitPayments(1), True)) & "',getdate(),'" & Appinfo(4) & "','" & gUserID & "','Sales Payment','" & FixQuotes(lblAddress.Tag) & "','" & gBranchCode & "'," & IIf(x = 1, Gratuity, 0) & "," & IIf(SplitPayments(0) = "Cash", PaymentChange, 0) & ",'" & FixQuotes(getStringValue(SplitPayments(3), True)) & "','" & FixQuotes(getStringValue(SplitPayments(4), True)) & "'," & getDecimalValue(SplitPayments(5)) & ",'" & FixQuotes(lblAddress.Tag) & "')")

                End If
            Next

            '04-Dec-2014
            If gCashBackValue > 0 Then '23/6/17
                ExcuteQry_SqlConn_Scalar("Insert into Payment_Details(Sales_OrderID,PaymentType,Payment_Amount,PaymentDetails,Payment_Date,TillNo,Payment_UserId,PaymentFor,Customer_PaymentId,Br_Code,Customer_AccNo) values (" & getDecimalValue(i) & ",'" & "Cash" & "'," & -getDecimalValue(gCashBackValue) & ",'" & "Cashback" & "',getdate(),'" & Appinfo(4) & "','" & gUserID & "','Sales Payment','" & FixQuotes(lblAddress.Tag) & "','" & gBranchCode & "','" & FixQuotes(lblAddress.Tag) & "')")
            End If


            '03-Sep-2013
            If Len(lblAddress.Tag) > 0 And gTotalExcludingCredit > 0 Then
                Dim recPayMaster, recPayDetail As ADODB.Recordset
                recPayMaster = New ADODB.Recordset
                recPayDetail = New ADODB.Recordset
                recPayMaster.Open("Select top 1 * from Sales_Payment_Master", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                recPayDetail.Open("Select top 1 * from Sales_Payment_Details", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                recPayMaster.AddNew()
                Dim pay_id As Decimal = GetMaxID("Sales_Payment_Master")
                recPayMaster.Fields("Payment_Id").Value = pay_id
                recPayMaster.Fields("PaymentType").Value = "Invoice"
                recPayMaster.Fields("Payment_Amount").Value = gTotalExcludingCredit
                recPayMaster.Fields("TillNo").Value = Appinfo(4)
                recPayMaster.Fields("Payment_Date").Value = Date.Now
                recPayMaster.Fields("Payment_UserId").Value = gUserID
                recPayMaster.Fields("Notes").Value = ""
                recPayMaster.Fields("DiscountPayment_ID").Value = 0
                recPayMaster.Fields("Customer_AccNo").Value = lblAddress.Tag
                recPayMaster.Fields("Br_Code").Value = gBranchCode
                recPayMaster.Update()
                recPayDetail.AddNew()
                recPayDetail.Fields("Sales_Payment_MasterID").Value = pay_id
                recPayDetail.Fields("Payment_Amount").Value = gTotalExcludingCredit
                recPayDetail.Fields("SalesType").Value = "Invoice Payment"
                recPayDetail.Fields("Sales_Ref").Value = i
                recPayDetail.Fields("Appointment_Ref").Value = CDec(AppointmentID)
                recPayDetail.Fields("InvoiceAmount").Value = PayTotalBillAmt
                recPayDetail.Fields("Already_PaidAmount").Value = CDec(lblDeposit.Text)
                recPayDetail.Fields("InvoicedDate").Value = Date.Now
                recPayDetail.Update()
                recPayDetail.Close()
                recPayMaster.Close()
                recPayDetail = Nothing
                recPayMaster = Nothing
            End If


            'add to customer loyal points
            If HasLoyalty = "Yes" Then

                If ((PayTotalBillAmt + CDec(lblDeposit.Text)) > 0 And ValueFor1Point > 0) Then
                    If lblAddress.Tag <> "" Then
                        'loyal pts add on services more vat exclususive
                        ProductLoyalPts = System.Math.Floor((PayTotalBillAmt + CDec(lblDeposit.Text)) / ValueFor1Point)

                    Else
                        ProductLoyalPts = 0
                    End If
                End If
                If Len(lblAddress.Tag) > 0 And Val(ProductLoyalPts) >= 0 Then

                    If HasResilience Then  '26-08-2013
                        ExcuteQry_SqlConn_Scalar_otherdb("Exec AddEditCustomerLoyalty " & CInt(ProductLoyalPts) & " ," & ValueFor1Money & " ,'" & FixQuotes(lblAddress.Tag) & "'," & CurrentlyUnderUse_LoyaltyPoints & ",'Sales'," & i, HODBSETTINGS)
                    Else
                        ExcuteQry_SqlConn_Scalar("Exec AddEditCustomerLoyalty " & CInt(ProductLoyalPts) & " ," & ValueFor1Money & " ,'" & FixQuotes(lblAddress.Tag) & "'," & CurrentlyUnderUse_LoyaltyPoints & ",'Sales'," & i)
                    End If
                End If
            End If


            If HasStop Or StopNotes <> "" Then
                Call CallWarningScreen()
            End If


            Dim cashback As Decimal
            If SalesPrinter <> "" Then
                If PrintTo = True Then
                    Call PrintSalesRceipt(i, SalesPrinter, A4SalesPrinter)
                Else
                    If gPrintedReceipt = False Then
                        cmdOpenCashDrawer_Click(Me, Nothing)
                    End If

                End If
            Else
                MsgBox("Please Set the Printer for the Sales Order", MsgBoxStyle.Information, AppTitle)
                IntialiseNewOrder()
                Intailise_AppointmentDetails()

                Exit Sub
            End If
            cashback = gCashBackValue
            IntialiseNewOrder()
            Intailise_AppointmentDetails()
            LineDisplayText("Paid Total" & Chr(156) & PayPaidAmt + PaymentChange, "Change " & Chr(156) & FormatNumber(PaymentChange, 2), False)
            Dim f1 As New frmPaymentSummary
            f1.lblChange.Text = PaymentChange
            f1.lblTotalBill.Text = PayTotalBillAmt
            f1.lblPaid.Text = PayPaidAmt + PaymentChange
            f1.hascashbackvalue = cashback

            f1.Left = pnl_Products1.Left
            f1.ShowDialog()
            LineDisplayText(Appinfo(11), "", False)
            gPaymentDetails = ""
            If gLogOutAfterTransaction = True Then
                Call Button5_Click(Nothing, Nothing)
            End If
            If f1.txt <> "" Then
                txtProductCode.Text = f1.txt
                CALLWEIGHINGCODE()
                GetProductDetails()

            End If
            f1.Dispose()

        Catch ex As Exception
            CaptureFailedLog(str, "AddSalesItemsdb-" & Me.Name)
            CaptureFailedLog(Err.Description, "AddSalesItemsdb-" & Me.Name)
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            Call IntialiseNewOrder()
            Intailise_AppointmentDetails()
            Exit Sub
        End Try
    End Sub
#End Region


End Class
