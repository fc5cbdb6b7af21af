Imports ADODB

Partial Public Class frmSales_V1
    Inherits System.Windows.Forms.Form

#Region "Veriables"

    Private Sub AddSalesItemsDb(ByVal PayDeliveryToTitle As String, ByVal PayDeliveryFirstName As String, ByVal PayDeliveryLastName As String, ByVal PayDeliveryCompany As String, ByVal PayDeliveryAddress As String, ByVal PayDeliveryTown As String, ByVal PayDeliveryCounty As String, ByVal PayDeliveryPostCode As String, ByVal gPaymentDetails As String, ByVal PaymentChange As Decimal, ByVal PaymentDeliveryCharges As Decimal, ByVal DeliveryAddressSameAsCustomerAddress As String, ByVal PayTotalBillAmt As Decimal, ByVal PayPaidAmt As Decimal, ByVal DeliveryType As String, ByVal DeliveryDate As Date, ByVal Gratuity As Decimal, ByVal gTotalExcludingCredit As Decimal)
        Dim LastTranTotalID As Decimal
        Dim u, f As Integer
        Static str As String
        Dim rs As ADODB.Recordset
        Dim ProductVatValue As Decimal
        Dim SellingPrice As Decimal
        Dim ArrayOfQty, ArrayOfCentral_Code
        Dim PromoType As String
        Dim Line_Discount As Decimal
        Dim PrevLoyalty, qty As Decimal
        Dim TotalLineDiscount As Decimal
        Dim ServicesPrice, VatAmount As Decimal
        Dim ServicesVatTotal As Decimal
        Dim NonStockableitem As String
        Dim VatTotal As Decimal
        Dim OverallDiscount As Decimal
        Dim OverallDiscountPercentage As Decimal
        Dim CostPrice As Decimal
        Dim CurrentPoints As Decimal
        Dim sql As String
        Dim rstax As ADODB.Recordset
        Dim TherapistAssigned As Object
        Try

            Dim Weight As Decimal
            Dim CostPriceFromMaster As Decimal
            Dim dt As DataTable
            Dim ProductsOverallDiscountAmount As Decimal
            Dim PreviousPointsBeforeInvoice As Decimal
            rs = New ADODB.Recordset
            PrevLoyalty = 0

            rstax = New ADODB.Recordset


            If gPaymentDetails = "" Then
                IntialiseNewOrder()
                Exit Sub
            End If


            If grdSales.Rows.Count = 1 Then
                IntialiseNewOrder()
                Exit Sub
            End If
            If OpenCashDrawerForCashOnly = False Then
                OpenCashDrawerNew("Sales", "SALE", False)
            Else
                If InStr(UCase(gPaymentDetails), "CASH", CompareMethod.Text) > 0 Then OpenCashDrawerNew("Sales", "SALE", False)
            End If

            LastTranTotalID = TillID & GetMaxID("Sales_Mst")
            gLastTransactionId = LastTranTotalID
            TherapistAssigned = Split(cmbTherapistLinkedToSales.Text, "-")
            Try
                '>>>>>========Adding Master Info 
                ProductsOverallDiscountAmount = 0
                ProductsOverallDiscountAmount = ((CDec(lblProductsTotal.Text) - CDec(lblProducts_LineDiscount.Text)) * CDec(lblProducts_OverallDiscount.Text)) / 100
                ProductsOverallDiscountAmount = getDecimalValue(lblProductsTotal.Text) - CDec(lblProducts_LineDiscount.Text) - getDecimalValue(lblProductsNett.Text)
                If Not ExcuteQry_SqlConn_Scalar("Insert into Sales_mst(Sales_OrderID,Sales_OrderDate,TillNo,UserID,DeliveryAmount,DeliveryAddressSameAsCustomerAddress,Delivery_Title,Delivery_FirstName,Delivery_LastName,Delivery_CompanyName,Delivery_AddressLine1,Delivery_Town,Delivery_County,Delivery_Postcode,Sales_Type,vat_Percentage,Cust_Id,DeliveryType,DeliveryDate,ReceiptDisplay,TotalBillAmount,PaidAmount,Change,AppointmentID,Products_OverallDiscountAmount,Products_OverallDiscountPercentage,Products_ReasonForOverallDiscount,Products_OverallUserLineDiscountAmt,Services_OverallDiscountAmount,Services_ReasonForOverallDiscount,Services_OverallUserLineDiscountAmt,NumberOfItems,Br_Code,ZeroRatedVat,DeliveryPhoneNo,Gratuity,ActuallyPaidExcludingCredit,gratuity_To_Employee,isgiftcard) values (" & getDecimalValue(LastTranTotalID) & ",getdate(),'" & lblTillNo.Text & "','" & gUserID & "'," & PaymentDeliveryCharges & ",'" & DeliveryAddressSameAsCustomerAddress & _
                "','" & FixQuotes(PayDeliveryToTitle) & "','" & FixQuotes(PayDeliveryFirstName) & "','" & FixQuotes(PayDeliveryLastName) & _
                "','" & FixQuotes(PayDeliveryCompany) & "','" & FixQuotes(PayDeliveryAddress) & "','" & FixQuotes(PayDeliveryTown) & "','" & FixQuotes(PayDeliveryCounty) & "','" & FixQuotes(PayDeliveryPostCode) & "','" & FixQuotes(TypeOfCustomer) & "'," & StandardVATPercentage & ",'" & FixQuotes(IIf(lblAddress.Tag <> "", lblAddress.Tag, "")) & "','" & FixQuotes(DeliveryType) & "',getdate(),'" & FixQuotes(gReceiptText) & "'," & PayTotalBillAmt + CDec(lblDeposit.Text) & "," & CDec(lblDeposit.Text) + PayPaidAmt & "," & PaymentChange & _
                "," & AppointmentID & "," & ProductsOverallDiscountAmount & "," & lblProducts_OverallDiscount.Text & ",'" & FixQuotes(lblProducts_OverallDiscount.Tag) & "'," & lblProducts_LineDiscount.Text & "," & (CDec(lblServicesTotal.Text) - CDec(lblServices_LineDiscountTotal.Text)) * CDec(lblServices_OverallDiscount.Text) / 100 & ",'" & FixQuotes(lblServices_OverallDiscount.Tag) & "'," & lblServices_LineDiscountTotal.Text & "," & (getDecimalValue(lblNumberOfItems.Text)) & ",'" & gBranchCode & "','" & IIf(ZeroRatedVAT = True, "Y", "0") & "','" & FixQuotes(gDeliveryPhoneNumber) & "'," & PreviousGratuity + Gratuity & "," & getDecimalValue(lblDeposit.Text) + gTotalExcludingCredit & ",'" & gUserID & "'," & chkIsGiftCard.CheckState & ")") Then Throw New Exception("The sale could not be saved")
                If InvEmailaddr <> "" Then
                    ExcuteQry_SqlConn_Scalar("Insert into InvoiceRefEmail(InvoiceOrRefund,InvoiceRefundRef,EmailAddress,Createddatetime,CreatedBy) values ('Invoice'," & LastTranTotalID & ",'" & FixQuotes(InvEmailaddr) & "',getdate(),'" & gUserID & "')")
                End If
            Catch ex As Exception
                If Err.Number = -2147217873 Then
                    AddSalesItemsDb(PayDeliveryToTitle, PayDeliveryFirstName, PayDeliveryLastName, PayDeliveryCompany, PayDeliveryAddress, PayDeliveryTown, PayDeliveryCounty, PayDeliveryPostCode, gPaymentDetails, PaymentChange, PaymentDeliveryCharges, DeliveryAddressSameAsCustomerAddress, PayTotalBillAmt, PayPaidAmt, DeliveryType, DeliveryDate, Gratuity, gTotalExcludingCredit)
                    Exit Sub
                End If
                Throw
            End Try


            '>>>>>========Adding Detail Info 
            For f = 1 To grdSales.Rows.Count - 1
                CostPrice = 0
                qty = 0
                OverallDiscount = 0
                PromoType = ""
                Line_Discount = 0
                VatAmount = 0
                NonStockableitem = ""
                Weight = 0
                ProductVatValue = 0
                ServicesPrice = 0
                CostPriceFromMaster = 0
                CostPrice = 0

                If gDeliveryQty <> "" Then
                    ArrayOfQty = Split(gDeliveryQty, "¬~")
                    ArrayOfCentral_Code = Split(gSalesCentralCode, "¬~")

                    For u = 0 To UBound(ArrayOfCentral_Code)
                        If ArrayOfCentral_Code(u) = grdSales.Item(f, 0) Then
                            qty = (ArrayOfQty(u))
                        End If
                    Next
                End If

                If Len(Trim(getStringValue(grdSales.Item(f, 7), True))) > 0 Then
                    Line_Discount = Trim(Mid(grdSales.Item(f, 7), 1, InStr(grdSales.Item(f, 7), "@", CompareMethod.Text) - 1))
                    TotalLineDiscount = TotalLineDiscount + Line_Discount
                End If
                If InStr(grdSales.Item(f, 8), "V") > 0 Or InStr(grdSales.Item(f, 8), "%") > 0 Then
                    If InStr(grdSales.Item(f, 8), "V") > 0 Then
                        OverallDiscount = Replace(grdSales.Item(f, 8), "V", "")
                        PromoType = "V"
                    End If
                    If InStr(grdSales.Item(f, 8), "%") > 0 Then
                        OverallDiscount = Replace(grdSales.Item(f, 8), "%", "")
                        PromoType = "P"
                    End If
                End If


                If InStr(grdSales.Item(f, 0), "SERVICEcd212") > 0 Then
                    rs = FetchRs("Select Vat_Percentage from Services_Master where Service_Code='" & FixQuotes(grdSales.Item(f, 2)) & "'")
                    If rs.EOF = False Then
                        SellingPrice = grdSales.Item(f, 9)
                        SellingPrice = FormatNumber(grdSales.Item(f, 9) - FormatNumber((grdSales.Item(f, 9) * CDec(lblServices_OverallDiscount.Text) / 100), 2), 2)
                        OverallDiscountPercentage = (lblServices_OverallDiscount.Text)
                        ProductVatValue = (rs.Fields("Vat_Percentage").Value)
                        ServicesPrice = FormatNumber((SellingPrice * 100 / (100 + ProductVatValue)), 2)
                        VatAmount = FormatNumber((SellingPrice - ServicesPrice), 2)
                        VatTotal = VatTotal + VatAmount
                        ServicesVatTotal = ServicesVatTotal + VatAmount
                        CostPriceFromMaster = 0
                        NonStockableitem = 0
                        Weight = 0
                    End If
                    rs.Close()
                Else
                    dt = LoadDataTable("Select (Select Count(*) from Products_mixedProducts where MainCode='" & FixQuotes(grdSales.Item(f, 0)) & "') as Multipleproducts, Vat_Percentage,NonStockableItem,isNull(Weight,0) as Weight,Cost_Price from Product_Master where Central_Product_Code='" & FixQuotes(grdSales.Item(f, 0)) & "'")
                    If (dt.Rows.Count > 0) Then

                        SellingPrice = getDecimalValue(grdSales.Item(f, 9))
                        If GetBooleanValue(grdSales.Item(f, 22)) = False Then
                            SellingPrice = FormatNumber(getDecimalValue(grdSales.Item(f, 9)) - FormatNumber(getDecimalValue(grdSales.Item(f, 9) * CDec(lblProducts_OverallDiscount.Text) / 100), 2), 2)
                        End If

                        OverallDiscountPercentage = (lblProducts_OverallDiscount.Text)
                        ProductVatValue = getDecimalValue(dt.Rows(0).Item("Vat_Percentage"))

                        If grdSales.Item(f, 21) = True Then
                            ProductVatValue = 0
                        End If
                        If InStr(LoyalPtsExcludeCodes, getStringValue(grdSales.Item(f, 0), True), CompareMethod.Text) > 0 Then
                            PrevLoyalty = PrevLoyalty + (Math.Abs(SellingPrice))
                        End If
                        If USE_STANDARDVAT_PRODUCTVAT = "Yes" And ProductVatValue > 0 Then
                            ProductVatValue = StandardVATPerc
                        End If
                        If ZeroRatedVAT Then
                            ProductVatValue = 0
                        End If
                        If grdSales.Item(f, 21) = True Then
                            HASVATRELIEFITEMS = True
                        End If
                        ServicesPrice = FormatNumber((SellingPrice * 100 / (100 + ProductVatValue)), 2)
                        VatAmount = FormatNumber((SellingPrice - ServicesPrice), 2)
                        VatTotal = VatTotal + VatAmount

                        CostPriceFromMaster = grdSales.Item(f, 5) * getDecimalValue(dt.Rows(0).Item("Cost_Price"))
                        NonStockableitem = getStringValue(dt.Rows(0).Item("NonStockableItem"), True)
                        Weight = grdSales.Item(f, 5) * getDecimalValue(dt.Rows(0).Item("Weight"))
                        If (dt.Rows(0).Item("Multipleproducts") > 0) Then
                            UpdateMultipleProducts(getStringValue(grdSales.Item(f, 0), True), getDecimalValue(grdSales.Item(f, 5)), LastTranTotalID)
                        End If
                    End If
                    dt.Dispose()
                End If
                If EnableMiscCommission = True Then
                    sql = "UpdateSalesDetail_MiscCommission '" & FixQuotes(grdSales.Item(f, 0)) & "'," & grdSales.Item(f, 5) & ",'" & gUserID & "','" & FixQuotes(ShopLocation) & "'," & "" & LastTranTotalID & ",'" & FixQuotes(grdSales.Item(f, 2)) & "','" & FixQuotes(getStringValue(grdSales.Item(f, 3), True)) & "','" & FixQuotes(grdSales.Item(f, 4)) & "'," & grdSales.Item(f, 6) & ",'" & FixQuotes(PromoType) & "'," & Format(OverallDiscount, "0.0000") & ",'" & FixQuotes(grdSales.Item(f, 12)) & "'," & Format(SellingPrice, "0.00") & ",'" & FixQuotes(grdSales.Item(f, 7)) & "'," & Format((Line_Discount), "0.0000") & "," & qty & " ," & VatAmount & ",'" & FixQuotes(NonStockableitem) & "'," & CostPrice & "," & Weight & "," & ProductVatValue & "," & OverallDiscountPercentage & "," & CostPriceFromMaster & ",'','" & gBranchCode & "'"

                Else
                    If ManageExpiryDates = "Yes" Then
                        sql = "UpdateSalesDetail_ExpiryDate '" & FixQuotes_getstingval(grdSales.Item(f, 0)) & "'," & getDecimalValue(grdSales.Item(f, 5)) & ",'" & gUserID & "','" & FixQuotes(ShopLocation) & "'," & "" & LastTranTotalID & ",'" & FixQuotes_getstingval(grdSales.Item(f, 2)) & "','" & FixQuotes_getstingval(grdSales.Item(f, 3)) & "','" & FixQuotes_getstingval(grdSales.Item(f, 4)) & "'," & grdSales.Item(f, 6) & ",'" & FixQuotes_getstingval(PromoType) & "'," & Format(OverallDiscount, "0.0000") & ",'" & FixQuotes_getstingval(grdSales.Item(f, 12)) & "'," & Format(SellingPrice, "0.00") & ",'" & FixQuotes_getstingval(grdSales.Item(f, 7)) & "'," & Format((Line_Discount), "0.0000") & "," & qty & " ," & VatAmount & ",'" & FixQuotes_getstingval(NonStockableitem) & "'," & CostPrice & "," & Weight & "," & ProductVatValue & "," & OverallDiscountPercentage & "," & CostPriceFromMaster & ",'','" & gBranchCode & "'," & IIf(grdSales.Item(f, 18) = True, 1, 0) & "," & getDecimalValue(grdSales.Item(f, 19))
                    ElseIf VATRELIEFOPTION = "Yes" Then
                        sql = "UpdateSalesDetail_VATRelief '" & FixQuotes_getstingval(grdSales.Item(f, 0)) & "'," & getDecimalValue(grdSales.Item(f, 5)) & ",'" & gUserID & "','" & FixQuotes(ShopLocation) & "'," & "" & LastTranTotalID & ",'" & FixQuotes_getstingval(grdSales.Item(f, 2)) & "','" & FixQuotes_getstingval(grdSales.Item(f, 3)) & "','" & FixQuotes_getstingval(grdSales.Item(f, 4)) & "'," & grdSales.Item(f, 6) & ",'" & FixQuotes_getstingval(PromoType) & "'," & Format(OverallDiscount, "0.0000") & ",'" & FixQuotes_getstingval(grdSales.Item(f, 12)) & "'," & Format(SellingPrice, "0.00") & ",'" & FixQuotes_getstingval(grdSales.Item(f, 7)) & "'," & Format((Line_Discount), "0.0000") & "," & qty & " ," & VatAmount & ",'" & FixQuotes_getstingval(NonStockableitem) & "'," & CostPrice & "," & Weight & "," & ProductVatValue & "," & OverallDiscountPercentage & "," & CostPriceFromMaster & ",'','" & gBranchCode & "'," & IIf(grdSales.Item(f, 18) = True, 1, 0) & "," & getDecimalValue(grdSales.Item(f, 19)) & "," & IIf(grdSales.Item(f, 21) = True, 1, 0)
                    Else
                        sql = "UpdateSalesDetail '" & FixQuotes_getstingval(grdSales.Item(f, 0)) & "'," & getDecimalValue(grdSales.Item(f, 5)) & ",'" & gUserID & "','" & FixQuotes(ShopLocation) & "'," & "" & LastTranTotalID & ",'" & FixQuotes_getstingval(grdSales.Item(f, 2)) & "','" & FixQuotes_getstingval(grdSales.Item(f, 3)) & "','" & FixQuotes_getstingval(grdSales.Item(f, 4)) & "'," & grdSales.Item(f, 6) & ",'" & FixQuotes_getstingval(PromoType) & "'," & Format(OverallDiscount, "0.0000") & ",'" & FixQuotes_getstingval(grdSales.Item(f, 12)) & "'," & Format(SellingPrice, "0.00") & ",'" & FixQuotes_getstingval(grdSales.Item(f, 7)) & "'," & Format((Line_Discount), "0.0000") & "," & qty & " ," & VatAmount & ",'" & FixQuotes_getstingval(NonStockableitem) & "'," & CostPrice & "," & Weight & "," & ProductVatValue & "," & OverallDiscountPercentage & "," & CostPriceFromMaster & ",'','" & gBranchCode & "'," & IIf(grdSales.Item(f, 18) = True, 1, 0) & "," & getDecimalValue(grdSales.Item(f, 19))
                    End If

                End If
                ExcuteQry_SqlConn_Scalar(sql)
                If grdSales.Item(f, 0) = "111111" And HASVOUCHERS = "Yes" Then
                    Dim VoucherCode As String
                    If getStringValue(grdSales.Item(f, 2), True) <> grdSales.Item(f, 0) Then
                        VoucherCode = getStringValue(grdSales.Item(f, 2), True)
                    Else
                        VoucherCode = gBranchCode & "VOU" & GetMaxID("Voucher")
                    End If
                    If HASGIFTCARDS = "Yes" Then
                        If (Postgiftcard(VoucherCode, getDecimalValue(grdSales.Item(f, 9)), Convert.ToInt32(LastTranTotalID), "Buying") <> "") Then
                            DialogScreen("Error posting Gift Card details")
                        End If

                    End If
                End If
            Next
            PreviousPointsBeforeInvoice = 0


            If HasLoyalty = "Yes" Then
                If grdSales.Rows.Count > 1 And ValueFor1Point > 0 Then
                    If lblAddress.Tag <> "" Then
                        CurrentPoints = Math.Floor(((PayTotalBillAmt + CDec(lblDeposit.Text)) + PrevLoyalty) / ValueFor1Point)
                        PreviousPointsBeforeInvoice = GetLoyaltyPts(lblAddress.Tag)
                    Else
                        CurrentPoints = 0
                    End If

                End If

            End If

            ExcuteQry_SqlConn_Scalar("Update sales_mst set OverallPromotionsDiscAmt=isNull(OverallPromotionsDiscAmt,0)+" & TotalLineDiscount & ",VatTotal=" & VatTotal & ",customerpoints=" & CurrentPoints & ",TotalLoyaltyPointsbeforeSale=" & PreviousPointsBeforeInvoice & " ,RedeemedLoyaltyPoints=" & CurrentlyUnderUse_LoyaltyPoints & " where Sales_OrderID=" & LastTranTotalID)
            If LastTranTotalID = 0 Then
                IntialiseNewOrder()
                Exit Sub
            End If


            '>>>>>========Adding Payment Info 
            If gPaymentDetails = "" Then
                IntialiseNewOrder()
                Exit Sub
            End If
            Dim PayArray
            Dim GiftCardArray
            PayArray = Split(gPaymentDetails, "~~~```")
            For f = 0 To UBound(PayArray)
                If Len(PayArray(f)) > 0 Then
                    GiftCardArray = Split(PayArray(f), "¬¬¬```")
                    ExcuteQry_SqlConn_Scalar("Insert into Payment_Details(AppointmentID,Sales_OrderID,PaymentType,Payment_Amount,PaymentDetails,Payment_Date,TillNo,Payment_UserId,PaymentFor,Customer_PaymentId,Br_Code,Gratutity,Change,ExchageType,ExchangeRate,TotalExchange_PaymentAmount,Customer_AccNo) values (" & getDecimalValue(AppointmentID) & "," & getDecimalValue(LastTranTotalID) & ",'" & FixQuotes(getStringValue(GiftCardArray(0), True)) & "'," & getDecimalValue(GiftCardArray(2)) & ",'" & FixQuotes(getStringValue(GiftCardArray(1), True)) & "',getdate(),'" & Appinfo(4) & "','" & gUserID & "','" & "Sales Payment" & "','" & FixQuotes(lblAddress.Tag) & "','" & gBranchCode & "'," & IIf(f = 1, Gratuity, 0) & "," & IIf(GiftCardArray(0) = "Cash", PaymentChange, 0) & ",'" & FixQuotes(getStringValue(GiftCardArray(3), True)) & "','" & FixQuotes(getStringValue(GiftCardArray(4), True)) & "'," & getDecimalValue(GiftCardArray(5)) & ",'" & FixQuotes(lblAddress.Tag) & "')")
                    If HASGIFTCARDS = "Yes" And HASVOUCHERS = "Yes" And (GiftCardArray(0) = "Voucher") Then
                        If (Postgiftcard(GiftCardArray(1), -getDecimalValue(GiftCardArray(2)), Convert.ToInt32(LastTranTotalID), "Redemption") <> "") Then
                            DialogScreen("Error posting Gift Card details")
                        End If
                    End If
                End If
            Next

            If gCashBackValue > 0 Then
                ExcuteQry_SqlConn_Scalar("Insert into Payment_Details(Sales_OrderID,PaymentType,Payment_Amount,PaymentDetails,Payment_Date,TillNo,Payment_UserId,PaymentFor,Customer_PaymentId,Br_Code,Customer_AccNo) values (" & getDecimalValue(LastTranTotalID) & ",'Cash'," & -getDecimalValue(gCashBackValue) & ",'Cashback',getdate(),'" & Appinfo(4) & "','" & gUserID & "','" & "Sales Payment" & "','" & FixQuotes(lblAddress.Tag) & "','" & gBranchCode & "','" & FixQuotes(lblAddress.Tag) & "')")
            End If
            '=============================
            ' Adding payment for Sales invoice
            If Len(lblAddress.Tag) > 0 And gTotalExcludingCredit > 0 Then
                Dim recPayMaster As New ADODB.Recordset
                Dim recPayDetail As New Recordset
                recPayMaster.Open("Select top 1 * from Sales_Payment_Master", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                recPayDetail.Open("Select top 1 * from Sales_Payment_Details", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                recPayMaster.AddNew()
                Dim Sales_PaymentID As Decimal = GetMaxID("Sales_Payment_Master")
                recPayMaster.Fields("Payment_Id").Value = Sales_PaymentID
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
                recPayDetail.Fields("Sales_Payment_MasterID").Value = Sales_PaymentID
                recPayDetail.Fields("Payment_Amount").Value = gTotalExcludingCredit
                recPayDetail.Fields("SalesType").Value = "Invoice Payment"
                recPayDetail.Fields("Sales_Ref").Value = LastTranTotalID
                recPayDetail.Fields("Appointment_Ref").Value = AppointmentID
                recPayDetail.Fields("InvoiceAmount").Value = PayTotalBillAmt
                recPayDetail.Fields("Already_PaidAmount").Value = CDec(lblDeposit.Text)
                recPayDetail.Fields("InvoicedDate").Value = Date.Now
                recPayDetail.Update()

                recPayDetail.Close()
                recPayMaster.Close()
                recPayDetail = Nothing
                recPayMaster = Nothing

            End If


            '=================================
            If HasLoyalty = "Yes" Then
                If PayTotalBillAmt + CDec(lblDeposit.Text) > 0 And ValueFor1Point > 0 Then
                    If lblAddress.Tag <> "" Then
                        CurrentPoints = Math.Floor((PayTotalBillAmt + CDec(lblDeposit.Text)) / ValueFor1Point)
                    Else
                        CurrentPoints = 0
                    End If

                End If
                If Len(lblAddress.Tag) > 0 And Val(CurrentPoints) >= 0 Then
                    If HasResilience Then
                        ExcuteQry_SqlConn_Scalar_otherdb("Exec AddEditCustomerLoyalty " & Convert.ToInt32(CurrentPoints) & " ," & ValueFor1Money & " ,'" & FixQuotes(lblAddress.Tag) & "'," & CurrentlyUnderUse_LoyaltyPoints & ",'Sales'," & LastTranTotalID, HODBSETTINGS)
                    Else
                        ExcuteQry_SqlConn_Scalar("Exec AddEditCustomerLoyalty " & Convert.ToInt32(CurrentPoints) & " ," & ValueFor1Money & " ,'" & FixQuotes(lblAddress.Tag) & "'," & CurrentlyUnderUse_LoyaltyPoints & ",'Sales'," & LastTranTotalID)
                    End If

                End If
            End If


            If HasStop = True Or StopNotes <> "" Then
                CallWarningScreen()
            End If

            If SalesPrinter = "" Then
                MsgBox("Please Set the Printer for the Sales Order", MsgBoxStyle.Information, AppTitle)
                IntialiseNewOrder()
                Intailise_AppointmentDetails()
                Exit Sub
            Else
                If PrintTo Then
                    PrintSalesRceipt(Convert.ToInt32(LastTranTotalID), SalesPrinter, A4SalesPrinter)
                Else
                    If gPrintedReceipt = False Then
                        cmdOpenCashDrawer_Click(Me, Nothing)
                    End If
                End If

                If HASVOUCHERS = "Yes" Then
                    CheckandPrintVouchers(LastTranTotalID, SalesPrinter)
                End If
            End If

            Dim salescashback As Decimal
            salescashback = gCashBackValue
            IntialiseNewOrder()
            Intailise_AppointmentDetails()
            '--OPOS part start here
            LineDisplayText("Paid Total" & Chr(156) & PayPaidAmt + PaymentChange, "Change " & Chr(156) & FormatNumber(PaymentChange, 2), False)
            Dim ps1 As New frmPaymentSummary
            ps1.lblChange.Text = PaymentChange
            ps1.lblTotalBill.Text = PayTotalBillAmt
            ps1.lblPaid.Text = PayPaidAmt + PaymentChange
            ps1.hascashbackvalue = salescashback
            ps1.Left = pnl_Products1.Left
            ps1.ShowDialog()

            '=========================================================
            'Display END OF MESSAGE

            LineDisplayText(Appinfo(11), "", False)
            '=========================================================

            gPaymentDetails = ""
            If gLogOutAfterTransaction = True Then
                Button5_Click(Nothing, Nothing)
            End If
            If ps1.txt <> "" Then
                txtProductCode.Text = ps1.txt
                CALLWEIGHINGCODE()
                GetProductDetails()
            End If
            ps1.Dispose()
        Catch ex As Exception
            CaptureFailedLog(str, "AddSalesItemsdb" & "-" & Me.Name)
            CaptureFailedLog(Err.Description, "AddSalesItemsdb" & "-" & Me.Name)
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            IntialiseNewOrder()
            Intailise_AppointmentDetails()
        End Try
    End Sub

#End Region

End Class
