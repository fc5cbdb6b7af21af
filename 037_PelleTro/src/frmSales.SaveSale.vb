Partial Public Class frmSales
    Inherits Form

    Private Sub AddSalesItemsDb(ByVal PayDeliveryToTitle As String, ByVal PayDeliveryFirstName As String, ByVal PayDeliveryLastName As String, ByVal PayDeliveryCompany As String, ByVal PayDeliveryAddress As String, ByVal PayDeliveryTown As String, ByVal PayDeliveryCounty As String, ByVal PayDeliveryPostCode As String, ByVal gPaymentDetails As String, ByVal PaymentChange As Decimal, ByVal PaymentDeliveryCharges As Decimal, ByVal DeliveryAddressSameAsCustomerAddress As String, ByVal PayTotalBillAmt As Decimal, ByVal PayPaidAmt As Decimal, ByVal DeliveryType As String, ByVal DeliveryDate As Date, ByVal Gratuity As Decimal, ByVal gTotalExcludingCredit As Decimal)

        Try
            Dim II As Integer
            Dim SalesOrderId As Decimal
            Dim InsertingProductsString As String
            Dim recordset As New ADODB.Recordset
            Dim OverallDiscount As Decimal
            Dim NonStockableItem As String
            Dim OverallDiscountType As String
            Dim LineDiscount, OverallPromotionsDiscAmt, LoyalityPoints As Decimal
            Dim numlist As Object
            Dim splitstring As Object
            Dim QtySold, VatAmount As Decimal
            Dim Weight, OverallDiscountPercentage As Decimal
            Dim VatCodeValue As Decimal
            Dim SellingPrice, CostPriceFromMaster, ServiceTotalVatExcluded As Decimal
            Dim vatExcludedValue As Decimal
            Dim CostPrice As Decimal
            Dim VatTotal As Decimal
            Dim CustomerPointsMaxId As Decimal
            Dim VatcodeFilter As Object
            Dim RecordSetProducts1 As DataTable

            LoyalityPoints = CDec(0)
            If gPaymentDetails = "" Then
                Call IntialiseNewOrder()
                Return
            End If

            If grdSales.Rows.Count = 1 Then
                Call IntialiseNewOrder()
                Return
            End If

            If OpenCashDrawerForCashOnly = False Then
                OpenCashDrawerNew("Sales", "SALE", False)

            Else
                If InStr(UCase(gPaymentDetails), "CASH", CompareMethod.Text) > 0 Then
                    OpenCashDrawerNew("Sales", "SALE", False)
                End If
            End If

            SalesOrderId = CDec(TillID & GetMaxID("Sales_Mst"))

            gLastTransactionId = SalesOrderId

            VatcodeFilter = Split(cmbTherapistLinkedToSales.Text, "-")


            Try
                Dim ProductsOverallDiscountAmount As Decimal = 0
                ProductsOverallDiscountAmount = ((((CDec(lblProductsTotal.Text) - CDec(lblProducts_LineDiscount.Text)) * CDec(lblProducts_OverallDiscount.Text)) / 100))
                ProductsOverallDiscountAmount = ((getDecimalValue((lblProductsTotal.Text)) - CDec(lblProducts_LineDiscount.Text)) - getDecimalValue(lblProductsNett.Text))

                If Not ExcuteQry_SqlConn_Scalar("Insert into Sales_mst(Sales_OrderID,Sales_OrderDate,TillNo,UserID,DeliveryAmount," &
                                         "DeliveryAddressSameAsCustomerAddress,Delivery_Title,Delivery_FirstName," &
                                         "Delivery_LastName,Delivery_CompanyName,Delivery_AddressLine1,Delivery_Town," &
                                         "Delivery_County,Delivery_Postcode,Sales_Type,vat_Percentage,Cust_Id," &
                                         "DeliveryType,DeliveryDate,ReceiptDisplay,TotalBillAmount,PaidAmount," &
                                         "Change,AppointmentID,Products_OverallDiscountAmount,Products_OverallDiscountPercentage,Products_ReasonForOverallDiscount,Products_OverallUserLineDiscountAmt,Services_OverallDiscountAmount," &
                                         "Services_ReasonForOverallDiscount,Services_OverallUserLineDiscountAmt,NumberOfItems,Br_Code,ZeroRatedVat,DeliveryPhoneNo,Gratuity,ActuallyPaidExcludingCredit,gratuity_To_Employee,isgiftcard) values (" & getDecimalValue(SalesOrderId) & ",getdate(),'" & lblTillNo.Text & "','" & _
                                         gUserID & "'," & _
                                         PaymentDeliveryCharges & "," & _
                                         "'" & _
                                         DeliveryAddressSameAsCustomerAddress & "','" & FixQuotes(PayDeliveryToTitle) & "','" & _
                                         FixQuotes(PayDeliveryFirstName) & "','" & _
                                         FixQuotes(PayDeliveryLastName) & "','" & _
                                         FixQuotes(PayDeliveryCompany) & "','" & _
                                         FixQuotes(PayDeliveryAddress) & "','" & _
                                         FixQuotes(PayDeliveryTown) & "','" & _
                                         FixQuotes(PayDeliveryCounty) & "','" & _
                                         FixQuotes(PayDeliveryPostCode) & "','" & FixQuotes(TypeOfCustomer) & "'," & _
                                            StandardVATPercentage & ",'" & _
                                                               FixQuotes_getstingval(IIf(lblAddress.Tag <> "", lblAddress.Tag, "")) & "','" & FixQuotes(DeliveryType) & "',getdate(),'" & FixQuotes(gReceiptText) & "'," & _
                                         PayTotalBillAmt + CDec(lblDeposit.Text) & "," & _
                                         CDec(lblDeposit.Text) + PayPaidAmt & "," & _
                                         PaymentChange & "," & AppointmentID & "," & _
                                         ProductsOverallDiscountAmount & "," & _
                                         lblProducts_OverallDiscount.Text & ",'" & _
                                         FixQuotes(lblProducts_OverallDiscount.Tag) & "'," & _
                                         lblProducts_LineDiscount.Text & "," & _
                                         CDec((((CDec(lblServicesTotal.Text) - CDec(lblServices_LineDiscountTotal.Text)) * CDec(lblServices_OverallDiscount.Text)) / 100)) & ",'" &
                                         FixQuotes_getstingval(lblServices_OverallDiscount.Tag) & "'," & _
                                         lblServices_LineDiscountTotal.Text & "," & _
                                         getDecimalValue(lblNumberOfItems.Text) & ",'" & gBranchCode & "','" & _
                                          IIf(ZeroRatedVAT, "Y", "0") & "','" & _
                                             FixQuotes_getstingval(gDeliveryPhoneNumber) & "'," & _
                                             PreviousGratuity + Gratuity & "," & _
                                         getDecimalValue(lblDeposit.Text) + gTotalExcludingCredit & ",'" & gUserID & "'," & chkIsGiftCard.CheckState & ")") Then Throw New Exception("The sale could not be saved")


                If InvEmailaddr <> "" Then
                    ExcuteQry_SqlConn_Scalar("Insert into InvoiceRefEmail(InvoiceOrRefund,InvoiceRefundRef,EmailAddress,Createddatetime,CreatedBy) values ('Invoice'," & SalesOrderId & ",'" & _
                                                       FixQuotes(InvEmailaddr) & "',getdate(),'" & _
                                                       gUserID & "')")

                End If


            Catch ex As System.Exception

                If Err.Number = -2147217873 Then
                    Call AddSalesItemsDb(PayDeliveryToTitle, PayDeliveryFirstName, PayDeliveryLastName, PayDeliveryCompany, PayDeliveryAddress, PayDeliveryTown, PayDeliveryCounty, PayDeliveryPostCode, gPaymentDetails, PaymentChange, PaymentDeliveryCharges, DeliveryAddressSameAsCustomerAddress, PayTotalBillAmt, PayPaidAmt, DeliveryType, DeliveryDate, Gratuity, gTotalExcludingCredit)
                    Return
                End If
                Throw

            End Try

            For II = 1 To grdSales.Rows.Count - 1

                CostPrice = CDec(0)
                QtySold = CDec(0)
                OverallDiscount = CDec(0)
                OverallDiscountType = ""
                LineDiscount = CDec(0)
                VatAmount = CDec(0)
                NonStockableItem = ""
                Weight = CDec(0)
                VatCodeValue = CDec(0)
                vatExcludedValue = CDec(0)
                CostPriceFromMaster = CDec(0)
                CostPrice = CDec(0)

                If gDeliveryQty <> "" Then
                    numlist = Split(gDeliveryQty, "¬~")
                    splitstring = Split(gSalesCentralCode, "¬~")
                    For i As Integer = 0 To UBound(splitstring)
                        If splitstring(i) = grdSales.Item(II, 0) Then
                            QtySold = numlist(i)

                        End If
                    Next
                End If

                If Len(Trim(grdSales.Item(II, 7))) > 0 Then
                    LineDiscount = CDec(Trim(Mid(grdSales.Item(II, 7), 1, InStr(grdSales.Item(II, 7), "@", CompareMethod.Text) - 1)))
                    OverallPromotionsDiscAmt = OverallPromotionsDiscAmt + LineDiscount
                End If

                If InStr(grdSales.Item(II, 8), "V") > 0 Or InStr(grdSales.Item(II, 8), "%") > 0 Then

                    If InStr(grdSales.Item(II, 8), "V") > 0 Then
                        OverallDiscount = CDec(Replace(grdSales.Item(II, 8), "V", ""))
                        OverallDiscountType = "V"
                    End If

                    If InStr(grdSales.Item(II, 8), "%") > 0 Then
                        OverallDiscount = CDec(Replace(grdSales.Item(II, 8), "%", ""))
                        OverallDiscountType = "P"
                    End If

                End If


                If InStr(grdSales.Item(II, 0), "SERVICEcd212") > 0 Then

                    recordset = FetchRs("Select Vat_Percentage from Services_Master where Service_Code='" & FixQuotes_getstingval(grdSales.Item(II, 2)) & "'")

                    If Not recordset.EOF Then
                        SellingPrice = CDec(grdSales.Item(II, 9))

                        SellingPrice = CDec(grdSales.Item(II, 9) - ((grdSales.Item(II, 9) * CDec(lblServices_OverallDiscount.Text)) / 100))

                        OverallDiscountPercentage = CDec(lblServices_OverallDiscount.Text)

                        VatCodeValue = CDec(recordset.Fields("Vat_Percentage").Value)

                        vatExcludedValue = SellingPrice * 100 / (100 + VatCodeValue)
                        VatAmount = CDec(FormatNumber((SellingPrice - vatExcludedValue), 2))
                        ServiceTotalVatExcluded = ServiceTotalVatExcluded + VatAmount

                        VatTotal = VatTotal + VatAmount

                        CostPriceFromMaster = 0

                        NonStockableItem = CStr(0)
                        Weight = CDec(0)


                    End If

                    recordset.Close()


                Else


                    RecordSetProducts1 = LoadDataTable("Select (Select Count(*) from Products_mixedProducts where MainCode='" + FixQuotes(grdSales.Item(II, 0)) + "') as Multipleproducts, Vat_Percentage,NonStockableItem,isNull(Weight,0) as Weight,Cost_Price from Product_Master where Central_Product_Code='" + FixQuotes(grdSales.Item(II, 0)) + "'")
                    If RecordSetProducts1.Rows.Count > 0 Then


                        SellingPrice = getDecimalValue(grdSales.Item(II, 9))

                        If GetBooleanValue(grdSales.Item(II, 22)) = False Then

                            SellingPrice = getDecimalValue(grdSales.Item(II, 9)) - getDecimalValue((grdSales.Item(II, 9) * CDec(lblProducts_OverallDiscount.Text)) / 100)

                        End If

                        OverallDiscountPercentage = CDec(lblProducts_OverallDiscount.Text)

                        VatCodeValue = getDecimalValue(RecordSetProducts1.Rows(0)("Vat_Percentage"))

                        If grdSales.Item(II, 21) = True Then

                            VatCodeValue = CDec(0)

                        End If

                        If InStr(LoyalPtsExcludeCodes, getStringValue(grdSales.Item(II, 0), True), CompareMethod.Text) > 0 Then


                            LoyalityPoints = LoyalityPoints + Math.Abs(SellingPrice)

                        End If


                        If USE_STANDARDVAT_PRODUCTVAT = "Yes" And VatCodeValue > 0 Then

                            VatCodeValue = StandardVATPerc

                        End If

                        If ZeroRatedVAT = True Then

                            VatCodeValue = CDec(0)

                        End If

                        If grdSales.Item(II, 21) = True Then
                            HASVATRELIEFITEMS = True

                        End If


                        vatExcludedValue = SellingPrice * 100 / (100 + VatCodeValue)

                        VatAmount = CDec(FormatNumber((SellingPrice - vatExcludedValue), 2))
                        VatTotal = VatTotal + VatAmount

                        CostPriceFromMaster = CDec(grdSales.Item(II, 5) * getDecimalValue(RecordSetProducts1.Rows(0)("Cost_Price")))

                        NonStockableItem = getStringValue(RecordSetProducts1.Rows(0)("NonStockableItem"), True)

                        Weight = CDec((grdSales.Item(II, 5) * getDecimalValue(RecordSetProducts1.Rows(0)("Weight"))))

                        If RecordSetProducts1.Rows(0)("Multipleproducts") > 0 Then

                            UpdateMultipleProducts(getStringValue(grdSales.Item(II, 0), True), getDecimalValue(grdSales.Item(II, 5)), SalesOrderId)


                        End If
                    End If

                    RecordSetProducts1.Dispose()

                End If

                If EnableMiscCommission = True Then

                    InsertingProductsString = "UpdateSalesDetail_MiscCommission '" & FixQuotes(grdSales.Item(II, 0)) & "'," & grdSales.Item(II, 5) & ",'" & _
                        gUserID & "','" & _
                        FixQuotes(ShopLocation) & "'," & _
                        "" & _
                        SalesOrderId & _
                        ",'" & FixQuotes_getstingval(grdSales.Item(II, 2)) & "','" & FixQuotes(getStringValue(grdSales.Item(II, 3), True)) & "','" & FixQuotes(grdSales.Item(II, 4)) & "'," & _
                        grdSales.Item(II, 6) & ",'" & _
                        FixQuotes(OverallDiscountType) & "'," & Format(OverallDiscount, "0.0000") & _
                        ",'" & FixQuotes(grdSales.Item(II, 12)) & "'," & _
                        Format(SellingPrice, "0.00") & ",'" & FixQuotes(grdSales.Item(II, 7)) & "'," & Format(LineDiscount, "0.0000") & "," & _
                                    QtySold & " ," & VatAmount & ",'" & FixQuotes(NonStockableItem) & "'," & CostPrice & "," & _
                                    Weight & "," & VatCodeValue & "," & OverallDiscountPercentage & "," & CostPriceFromMaster & ",'','" & gBranchCode & "'"


                ElseIf ManageExpiryDates = "Yes" Then

                    InsertingProductsString = "UpdateSalesDetail_ExpiryDate '" & FixQuotes_getstingval(grdSales.Item(II, 0)) & "'," & getDecimalValue(grdSales.Item(II, 5)) & ",'" & _
                        gUserID & "','" & _
                        FixQuotes(ShopLocation) & "'," & _
                        "" & _
                        SalesOrderId & _
                        ",'" & FixQuotes_getstingval(grdSales.Item(II, 2)) & "','" & FixQuotes_getstingval(grdSales.Item(II, 3)) & "','" & FixQuotes_getstingval(grdSales.Item(II, 4)) & "'," & _
                        grdSales.Item(II, 6) & ",'" & _
                        FixQuotes_getstingval(OverallDiscountType) & "'," & Format(OverallDiscount, "0.0000") & _
                        ",'" & FixQuotes_getstingval(grdSales.Item(II, 12)) & "'," & _
                        Format(SellingPrice, "0.00") & ",'" & FixQuotes_getstingval(grdSales.Item(II, 7)) & "'," & Format(LineDiscount, "0.0000") & "," & _
                                    QtySold & " ," & VatAmount & ",'" & FixQuotes_getstingval(NonStockableItem) & "'," & CostPrice & "," & _
                                    Weight & "," & VatCodeValue & "," & OverallDiscountPercentage & "," & CostPriceFromMaster & ",'','" & gBranchCode & "'," & _
                                     IIf(grdSales.Item(II, 18) = True, 1, 0) & "," & getDecimalValue(grdSales.Item(II, 19))


                ElseIf VATRELIEFOPTION = "Yes" Then
                    InsertingProductsString = "UpdateSalesDetail_VATRelief '" & FixQuotes_getstingval(grdSales.Item(II, 0)) & "'," & getDecimalValue(grdSales.Item(II, 5)) & ",'" & _
                       gUserID & "','" & _
                       FixQuotes(ShopLocation) & "'," & _
                       "" & _
                       SalesOrderId & _
                       ",'" & FixQuotes_getstingval(grdSales.Item(II, 2)) & "','" & FixQuotes_getstingval(grdSales.Item(II, 3)) & "','" & FixQuotes_getstingval(grdSales.Item(II, 4)) & "'," & _
                       grdSales.Item(II, 6) & ",'" & _
                       FixQuotes_getstingval(OverallDiscountType) & "'," & Format(OverallDiscount, "0.0000") & _
                       ",'" & FixQuotes_getstingval(grdSales.Item(II, 12)) & "'," & _
                       Format(SellingPrice, "0.00") & ",'" & FixQuotes_getstingval(grdSales.Item(II, 7)) & "'," & Format(LineDiscount, "0.0000") & "," & _
                                   QtySold & " ," & VatAmount & ",'" & FixQuotes_getstingval(NonStockableItem) & "'," & CostPrice & "," & _
                                   Weight & "," & VatCodeValue & "," & OverallDiscountPercentage & "," & CostPriceFromMaster & ",'','" & gBranchCode & "'," & _
                                    IIf(grdSales.Item(II, 18) = True, 1, 0) & "," & getDecimalValue(grdSales.Item(II, 19)) & "," & _
                                    IIf(grdSales.Item(II, 21) = True, 1, 0)

                Else
                    InsertingProductsString = "UpdateSalesDetail '" & FixQuotes_getstingval(grdSales.Item(II, 0)) & "'," & getDecimalValue(grdSales.Item(II, 5)) & ",'" & _
                        gUserID & "','" & _
                        FixQuotes(ShopLocation) & "'," & _
                        "" & _
                        SalesOrderId & _
                        ",'" & FixQuotes_getstingval(grdSales.Item(II, 2)) & "','" & FixQuotes_getstingval(grdSales.Item(II, 3)) & "','" & FixQuotes_getstingval(grdSales.Item(II, 4)) & "'," & _
                        grdSales.Item(II, 6) & ",'" & _
                        FixQuotes_getstingval(OverallDiscountType) & "'," & Format(OverallDiscount, "0.0000") & _
                        ",'" & FixQuotes_getstingval(grdSales.Item(II, 12)) & "'," & _
                        Format(SellingPrice, "0.00") & ",'" & FixQuotes_getstingval(grdSales.Item(II, 7)) & "'," & Format(LineDiscount, "0.0000") & "," & _
                                    QtySold & " ," & VatAmount & ",'" & FixQuotes_getstingval(NonStockableItem) & "'," & CostPrice & "," & _
                                    Weight & "," & VatCodeValue & "," & OverallDiscountPercentage & "," & CostPriceFromMaster & ",'','" & gBranchCode & "'," & _
                                     IIf(grdSales.Item(II, 18) = True, 1, 0) & "," & getDecimalValue(grdSales.Item(II, 19))

                End If

                Call ExcuteQry_SqlConn_Scalar(InsertingProductsString)




            Next

            'Calculation of loyality Points

            Dim LoyalityPointsMaxId As Decimal = CDec(0)

            If HasLoyalty = "Yes" Then

                If grdSales.Rows.Count > 1 And ValueFor1Point > 0 Then
                    If lblAddress.Tag <> "" Then
                        CustomerPointsMaxId = Math.Floor((PayTotalBillAmt + CDec(lblDeposit.Text) + LoyalityPoints) / ValueFor1Point)
                        LoyalityPointsMaxId = GetLoyaltyPts(lblAddress.Tag)


                    Else
                        CustomerPointsMaxId = CDec(0)

                    End If

                End If
            End If

            ExcuteQry_SqlConn_Scalar("Update sales_mst set OverallPromotionsDiscAmt=isNull(OverallPromotionsDiscAmt,0)+" & OverallPromotionsDiscAmt & ",VatTotal=" & VatTotal & ",customerpoints=" & CustomerPointsMaxId & ",TotalLoyaltyPointsbeforeSale=" & LoyalityPointsMaxId & " ,RedeemedLoyaltyPoints=" & CurrentlyUnderUse_LoyaltyPoints & " where Sales_OrderID=" & SalesOrderId)
            If AppointmentID > 0 Then


                UpdateLogMaster("Modified", "Appointments_Master", "AppointmentID", AppointmentID)
                UpdateLogChanges()

                recordset = FetchRs("Select * from Appointments_Master where AppointmentID=" & AppointmentID)

                recordset.Fields("TotalAmount").Value = lblNettAmounttoPay.Text + CDec(lblDeposit.Text) + Gratuity
                recordset.Fields("ServicesTotal").Value = lblServicesNett.Text
                recordset.Fields("ProductsTotal").Value = lblProductsNett.Text
                recordset.Fields("Appointments_TotalOveralllDiscount").Value = lblServices_OverallDiscount.Text
                recordset.Fields("Appointments_LineDiscountValue").Value = lblServices_LineDiscountTotal.Text
                recordset.Fields("Appointments_OverallDiscountValue").Value = ((CDbl(lblServicesTotal.Text) - CDbl(lblServices_LineDiscountTotal.Text)) * CDbl(lblServices_OverallDiscount.Text)) / 100
                recordset.Fields("PaidAmount").Value = recordset.Fields("PaidAmount").Value + PayPaidAmt
                recordset.Fields("AppointmentsVAT").Value = ServiceTotalVatExcluded

                recordset.Fields("SalesID").Value = SalesOrderId


                recordset.Fields("ActuallyPaidExcludingCredit").Value = recordset.Fields("ActuallyPaidExcludingCredit").Value + gTotalExcludingCredit
                recordset.Fields("Appointments_GratuityTotal").Value = recordset.Fields("Appointments_GratuityTotal").Value + Gratuity

                recordset.Update()
                recordset.Close()

            End If
            If gAppointmentSubDtlID_Status <> "" Then
                Conn.Execute("Update Appointments_Sub_Detail set ActullayServedBy='" & FixQuotes_getstingval(gAppointmentSubDtl_ServedBy) & "',ServiceStatus='" & FixQuotes_getstingval(gAppointmentSubDtlID_Status) & "' where Appointment_SubDtlID=" & getDecimalValue(gAppointmentSubDtlID))

            End If
            If SalesOrderId = 0 Then

                Call IntialiseNewOrder()
                Return

            End If

            If gPaymentDetails = "" Then

                Call IntialiseNewOrder()
                Return

            End If

            Dim PaymentLines As Object
            PaymentLines = Split(gPaymentDetails, "~~~```")
            For II = 0 To UBound(PaymentLines)
                If Len(PaymentLines(II)) > 0 Then
                    Dim TempArrayPay As Object
                    TempArrayPay = Split(PaymentLines(II), "¬¬¬```")

                    ExcuteQry_SqlConn_Scalar("Insert into Payment_Details(AppointmentID,Sales_OrderID,PaymentType," &
                         "Payment_Amount,PaymentDetails,Payment_Date,TillNo,Payment_UserId," &
                         "PaymentFor,Customer_PaymentId,Br_Code,Gratutity,Change,ExchageType," &
                         "ExchangeRate,TotalExchange_PaymentAmount,Customer_AccNo) values (" & getDecimalValue(AppointmentID) & "," & getDecimalValue(SalesOrderId) & ",'" &
                         FixQuotes(getStringValue(TempArrayPay(0), True)) & "'," &
                         getDecimalValue(TempArrayPay(2)) & ",'" &
                         FixQuotes(getStringValue(TempArrayPay(1), True)) & "',getdate(),'" &
                         Appinfo(4) & "','" & gUserID & "','" & "Sales Payment" & "','" & FixQuotes_getstingval(lblAddress.Tag) & "','" & gBranchCode & "'," & IIf((II = 1), Gratuity, 0) & "," & IIf(TempArrayPay(0) = "Cash", PaymentChange, 0) & ",'" &
                         FixQuotes(getStringValue(TempArrayPay(3), True)) & "','" & FixQuotes(getStringValue(TempArrayPay(4), True)) & "'," &
                         getDecimalValue(TempArrayPay(5)) & ",'" & FixQuotes_getstingval(lblAddress.Tag) & "')")

                End If

            Next

            If gCashBackValue > 0 Then
                ExcuteQry_SqlConn_Scalar("Insert into Payment_Details(Sales_OrderID,PaymentType," &
            "Payment_Amount,PaymentDetails,Payment_Date,TillNo,Payment_UserId," &
            "PaymentFor,Customer_PaymentId,Br_Code,Customer_AccNo) values (" & getDecimalValue(SalesOrderId) & ",'" &
            "Cash" & "'," &
            -getDecimalValue(gCashBackValue) & ",'" &
            "Cashback" & "',getdate(),'" &
            Appinfo(4) & "','" & gUserID & "','" & "Sales Payment" & "','" & FixQuotes_getstingval(lblAddress.Tag) & "','" & gBranchCode & "','" & FixQuotes_getstingval(lblAddress.Tag) & "')")
            End If

            If Len(lblAddress.Tag) > 0 And gTotalExcludingCredit > 0 Then
                Dim recPayMaster, recPayDetail As New ADODB.Recordset
                recPayMaster.Open("Select top 1 * from Sales_Payment_Master", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                recPayDetail.Open("Select top 1 * from Sales_Payment_Details", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                recPayMaster.AddNew()
                Dim Sales_Payment_MasterID As Decimal = CDec(GetMaxID("Sales_Payment_Master"))
                recPayMaster.Fields("Payment_Id").Value = Sales_Payment_MasterID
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
                recPayDetail.Fields("Sales_Payment_MasterID").Value = Sales_Payment_MasterID
                recPayDetail.Fields("Payment_Amount").Value = gTotalExcludingCredit
                recPayDetail.Fields("SalesType").Value = "Invoice Payment"
                recPayDetail.Fields("Sales_Ref").Value = SalesOrderId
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

            If HasLoyalty = "Yes" Then

                If PayTotalBillAmt + CDec(lblDeposit.Text) > 0 And ValueFor1Point > 0 Then
                    If lblAddress.Tag <> "" Then
                        CustomerPointsMaxId = Math.Floor(((PayTotalBillAmt) + CDec(lblDeposit.Text)) / ValueFor1Point)
                    Else
                        CustomerPointsMaxId = CDec(0)
                    End If
                End If


                If Len(lblAddress.Tag) > 0 And Val(CustomerPointsMaxId) >= 0 Then
                    If HasResilience Then
                        ExcuteQry_SqlConn_Scalar_otherdb("Exec AddEditCustomerLoyalty " & Convert.ToInt32(CustomerPointsMaxId) & " ," & ValueFor1Money & " ,'" & FixQuotes_getstingval(lblAddress.Tag) & "'," & CurrentlyUnderUse_LoyaltyPoints & ",'Sales'," & SalesOrderId, HODBSETTINGS)


                    Else
                        ExcuteQry_SqlConn_Scalar("Exec AddEditCustomerLoyalty " & Convert.ToInt32(CustomerPointsMaxId) & " ," & ValueFor1Money & " ,'" & FixQuotes_getstingval(lblAddress.Tag) & "'," & CurrentlyUnderUse_LoyaltyPoints & ",'Sales'," & SalesOrderId)

                    End If
                End If
            End If

            If HasStop = True Or StopNotes <> "" Then
                Call CallWarningScreen()
            End If

            If SalesPrinter <> "" Then
                If PrintTo = True Then
                    PrintSalesRceipt(CInt(SalesOrderId), SalesPrinter, A4SalesPrinter)
                Else
                    If gPrintedReceipt = False Then

                        Call cmdOpenCashDrawer_Click(Me, Nothing)

                    End If
                End If

            Else
                MsgBox("Please Set the Printer for the Sales Order", MsgBoxStyle.Information, AppTitle)
                Call IntialiseNewOrder()
                Call Intailise_AppointmentDetails()
                Return
            End If


            Dim CashBackAvailable As Decimal = gCashBackValue
            Call IntialiseNewOrder()
            Call Intailise_AppointmentDetails()
            LineDisplayText("Paid Total" & Chr(156) & PayPaidAmt + PaymentChange, "Change " & Chr(156) & FormatNumber(PaymentChange, 2), False)
            Dim ss As New frmPaymentSummary
            ss.lblChange.Text = PaymentChange
            ss.lblTotalBill.Text = PayTotalBillAmt
            ss.lblPaid.Text = PayPaidAmt + PaymentChange
            ss.hascashbackvalue = CashBackAvailable
            ss.Left = pnl_Products1.Left
            ss.ShowDialog()
            LineDisplayText(Appinfo(11), "", False)

            gPaymentDetails = ""

            If gLogOutAfterTransaction Then
                Button5_Click(Nothing, Nothing)
            End If

            If ss.txt <> "" Then
                txtProductCode.Text = ss.txt
                CALLWEIGHINGCODE()
                GetProductDetails()
            End If
            ss.Dispose()
        Catch ex As System.Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            Call IntialiseNewOrder()
            Call Intailise_AppointmentDetails()
        End Try

    End Sub
End Class
