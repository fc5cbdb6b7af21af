' Loads the till's configuration from the database into module-level globals the first time it
' runs, and then treats that configuration as cached for the rest of the process. The data comes
' from four places, read in order. The first row of Branch_Information supplies the branch-wide
' flags. The TillSettings row for this till then sets the screen size and payment-terminal values.
' Rows of General_ReasonList act as key/value pairs, with TableLinkedTo as the key and Reason as
' the value, and fill many more switches. Last, the printer list, the standard VAT rate and, when
' enabled, the multi-language control table are loaded. Later steps read globals set by earlier
' ones, so the order of these steps must be kept.
#Region "Imports"

Imports System.Drawing.Graphics

Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing
Imports JalvaTro
Imports PrivaVia
Imports GCV2
Imports System.Windows.Forms
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports EposHelper
Imports System.Management

#End Region

Partial Module modTeldeNia

#Region "Sales Screen Settings"

    ''' <summary>
    ''' Returns True when the branch settings were already loaded or were loaded by this call.
    ''' Returns False only when Branch_Information has no rows. gBranchCode is set only from a
    ''' successful branch read. So after a successful load, later calls skip every query. After a
    ''' failure gBranchCode stays empty, and the next call tries the whole load again.
    ''' </summary>
    Public Function GetBranchCodeDefined() As Boolean
        ' Starts as True so that the cached path, where nothing is queried, reports success.
        Dim ret As Boolean = True

        ' An empty gBranchCode is the only "not loaded yet" marker. If the stored Br_Code is
        ' itself an empty string, this block runs again on every call.
        If gBranchCode = "" Then
            ' The isnull defaults make missing flags read as 0 or '' rather than NULL, and
            ' ScreenResolution defaults to 1. LicenseCompany comes from a subquery on syskeys, and
            ' noofsales is a literal 0. Only row 0 of the result is used below, so any further
            ' branch rows are ignored.
            Dim Dt As DataTable = LoadDataTable("Select Br_Id, BR_Code,BR_Name,ReceiptText,LogOutAfterTransaction,HasSwipeFeature," & _
            "isnull(HasWeight,'') as HasWeight,isnull(HasTables,0) as HasTables,isNull(AddProductFromSalesScreen,0) as AddProductFromSalesScreen," & _
            "isNull(OnlyPaneer,0) as OnlyPaneer,isNull(WeighingcodeCharacters,0) as WeighingcodeCharacters,BR_Address,Br_PostCode,0 as noofsales,MultiCurrency,PrintBothReceipts," & _
            "DefaultPrintType,isNull((Select C2 from syskeys),'') as LicenseCompany,isNull(PopUpMsgonScreen,0) as PopUpMsgonScreen ," & _
            "isNull(Secs_toDisplayPopUp,0) as Secs_toDisplayPopUp,isNull(ScanfromPaymentConfirmation,0) as ScanfromPaymentConfirmation," & _
            "isNull(ShowPayOutButton,0) as ShowPayOutButton,isNull(ChipandPinActivated,0) as ChipandPinActivated,isNull(ScreenResolution,1) as ScreenResolution,DoNotDisplayEOD,PayPoint,PayZone,DisplaysupplierNumberofitems,EnableDhs,DisableCashRegister,EnableMiscCommission,HasScaleWeight,HotKeysByBrand,OpticalCustomer,ProductsButtonsize,AutoPickWt,ApplyNewSize,BrandsConcession,AddProductsFromRefundScreen,OpenCashDrawerForCashOnly,HasResilience,AddNewLineforSameItem,CurrencySymbol  " & _
            " from Branch_Information")
            ' With no branch row at all, control goes to the Else part, which shows a message and
            ' returns False before any other table is read.
            If Dt.Rows.Count > 0 Then
                ' The branch id goes through getDecimalValue, while Br_Code on the next line is
                ' assigned straight from the cell.
                gBranchID = getDecimalValue(Dt.Rows(0)("Br_Id"))
                ' This assignment is what marks the settings as loaded for later calls, because of
                ' the check on gBranchCode above.
                gBranchCode = Dt.Rows(0)("Br_Code")
                gReceiptText = getStringValue(Dt.Rows(0)("ReceiptText"), True)
                gLogOutAfterTransaction = GetBooleanValue(Dt.Rows(0)("LogOutAfterTransaction"))
                gHasSwipeFeature = GetBooleanValue(Dt.Rows(0)("HasSwipeFeature"))
                ' HasWeight is kept as text rather than a Boolean. The query turns NULL into ''
                ' before it reaches here.
                gHasWeight = getStringValue(Dt.Rows(0)("HasWeight"), True)
                gHasTables = GetBooleanValue(Dt.Rows(0)("HasTables"))
                ' This value can still be forced to False further down when HasResilience is set,
                ' so this assignment is not final.
                gAddProductFromSalesScreen = GetBooleanValue(Dt.Rows(0)("AddProductFromSalesScreen"))
                gbranchname = getStringValue(Dt.Rows(0)("Br_Name"), True)
                gOnlyPaneer = GetBooleanValue(Dt.Rows(0)("OnlyPaneer"))
                ' The weighing code character count is kept as a string, even though the query
                ' defaults it to the number 0.
                gWeighingcodeCharacters = getStringValue(Dt.Rows(0)("WeighingcodeCharacters"), True)
                IsMultiCurrency = GetBooleanValue(Dt.Rows(0)("MultiCurrency"))
                PrintBothReceipts = GetBooleanValue(Dt.Rows(0)("PrintBothReceipts"))
                DefaultPrintType = getStringValue(Dt.Rows(0)("DefaultPrintType"), True)
                PopUpMsgonScreen = GetBooleanValue(Dt.Rows(0)("PopUpMsgonScreen"))
                ScanfromPaymentConfirmation = GetBooleanValue(Dt.Rows(0)("ScanfromPaymentConfirmation"))
                ' The number of seconds arrives as a decimal, and is 0 when the column is NULL
                ' because of isnull in the query.
                Secs_toDisplayPopUp = getDecimalValue(Dt.Rows(0)("Secs_toDisplayPopUp"))
                ShowPayOutButton = GetBooleanValue(Dt.Rows(0)("ShowPayOutButton"))
                ' This is the branch-level resolution. The till query below replaces it whenever a
                ' TillSettings row exists for this till.
                ScreenResolution = getDecimalValue(Dt.Rows(0)("ScreenResolution"))
                ' HasScaleWeight is kept as text, like HasWeight above, not as a flag.
                gHasScaleWeight = getStringValue(Dt.Rows(0)("HasScaleWeight"), True)
                DoNotDisplayEOD = GetBooleanValue(Dt.Rows(0)("DoNotDisplayEOD"))
                ' The column is read as "Paypoint" although the query selects it as PayPoint.
                ' DataRow column lookup ignores case when the names are unique, so both spellings
                ' resolve to the same column.
                Paypoint = GetBooleanValue(Dt.Rows(0)("Paypoint"))
                PayZone = GetBooleanValue(Dt.Rows(0)("PayZone"))
                DisplaysupplierNumberofitems = GetBooleanValue(Dt.Rows(0)("DisplaysupplierNumberofitems"))
                EnableDhs = GetBooleanValue(Dt.Rows(0)("EnableDhs"))
                DisableCashRegister = GetBooleanValue(Dt.Rows(0)("DisableCashRegister"))
                EnableMiscCommission = GetBooleanValue(Dt.Rows(0)("EnableMiscCommission"))
                HotKeysByBrand = GetBooleanValue(Dt.Rows(0)("HotKeysByBrand"))
                OpticalCustomer = GetBooleanValue(Dt.Rows(0)("OpticalCustomer"))
                AutoPickWt = GetBooleanValue(Dt.Rows(0)("AutoPickWt"))
                ApplyNewSize = GetBooleanValue(Dt.Rows(0)("ApplyNewSize"))

                ' Selects the till row whose TillNo equals Appinfo(4). Each single quote is
                ' doubled so the value stays one SQL literal; for example A'1 becomes A''1. In
                ' this query, isnull gives ScreenResolution a default of 1 and gives the login and
                ' pin ids a default of ''.
                Dim Dt2 As DataTable = LoadDataTable("Select " & _
                "isNull(ScreenResolution,1) as screenresolution," & _
                "ChipandPinActive,PaymentGateway,TerminalIP,ISVX510,CommideaAccountID,HasBiometricOnTill, isnull(Commidealoginid,'') as CommideaLoginid, isnull(commideapinid, '') as CommideaPinId,ScreenResolutionheight,ScreenResolutionwidth from TillSettings where TillNo='" & Replace(Appinfo(4), "'", "''") & "'")
                ' When this till has no row, every till-level global keeps whatever value it
                ' already held. ScreenResolution then keeps the branch value read above.
                If Dt2.Rows.Count > 0 Then
                    ' This overrides the branch value. For example, branch 1 with a till row
                    ' holding 2 gives 2. Branch 3 with a till row holding NULL gives 1, because
                    ' the isnull default here wins over the branch value.
                    ScreenResolution = getDecimalValue(Dt2.Rows(0)("screenresolution"))
                    ' ChipandPinActivated is set only here, from the till's ChipandPinActive
                    ' column. The branch query also selects a ChipandPinActivated column, but it
                    ' is never read.
                    ChipandPinActivated = GetBooleanValue(Dt2.Rows(0)("ChipandPinActive"))
                    PaymentGateway = getStringValue(Dt2.Rows(0)("PaymentGateway"), True)
                    TerminalIP = getStringValue(Dt2.Rows(0)("TerminalIP"), True)
                    ISVX510 = getStringValue(Dt2.Rows(0)("ISVX510"), True)
                    CommideaAccountID = getStringValue(Dt2.Rows(0)("CommideaAccountID"), True)
                    HasBiometricOnTill = GetBooleanValue(Dt2.Rows(0)("HasBiometricOnTill"))
                    GCommidealoginid = getStringValue(Dt2.Rows(0)("CommideaLoginid"), True)
                    GCommideapinid = getStringValue(Dt2.Rows(0)("CommideaPinId"), True)
                    ' Height and width are read as decimals, on top of the single ScreenResolution
                    ' value above.
                    ScreenResolutionheight = getDecimalValue(Dt2.Rows(0)("ScreenResolutionheight"))
                    ScreenResolutionwidth = getDecimalValue(Dt2.Rows(0)("ScreenResolutionwidth"))
                End If
                ' The till table is released before reading resumes from the branch row, which is
                ' still held in Dt.
                Dt2.Dispose()
                ' Reading of the branch row resumes here; Dt stays valid until it is disposed
                ' further down.
                ProductsButtonsize = getStringValue(Dt.Rows(0)("ProductsButtonsize"), True)
                BrandsConcession = GetBooleanValue(Dt.Rows(0)("BrandsConcession"))
                AddProductsFromRefundScreen = GetBooleanValue(Dt.Rows(0)("AddProductsFromRefundScreen"))
                OpenCashDrawerForCashOnly = GetBooleanValue(Dt.Rows(0)("OpenCashDrawerForCashOnly"))
                HasResilience = GetBooleanValue(Dt.Rows(0)("HasResilience"))
                currencySymbol = getStringValue(Dt.Rows(0)("currencySymbol"), True)
                ' HasResilience turns off adding products from the sales screen, whatever the
                ' branch column said. This only works because it runs after the assignment of
                ' gAddProductFromSalesScreen above.
                If HasResilience Then
                    gAddProductFromSalesScreen = False
                End If
                ' The default "Black" is set before the reason-list loop so that an
                ' ArrowsBackGround row can override it. If this line moved below the loop, it
                ' would overwrite the configured value.
                ArrowsBackGround = "Black"
                AddNewLineforSameItem = GetBooleanValue(Dt.Rows(0)("AddNewLineforSameItem"))
                ' Only keys named in this IN list are returned, so a key checked in the loop below
                ' takes effect only if it also appears here. Keys must match exactly, including
                ' the spaces in "Customer Display Closing Message" and "Sub Tax Levels".
                Dim dtssettings As DataTable = LoadDataTable("Select * from General_ReasonList where TableLinkedTo in ('showStockOnSalesScreen','OnlyTill','CustomerDisplay','Customer Display Closing Message','WeightCharacters','weighingBarcodesHasZerosforprice','HASMANUALCASHBACK','HODBSETTINGS','ASKCONFIRMATIONATCASH','HideWeightButtononSales','DonotcalculateweightforEmbeddedbarcodes','CashingUpfromBO','EXCHANGEONSALESSCREEN','DisplayVATBreakDownOnReceipt','HASDUPLICATEREFUNDRECEIPTS','DisplayCustomisedSalesReceipt','NUMBEROFDIGITSFOREMBEDDEDBARCODE','Sub Tax Levels','combaudrate','CAPTUREITEMFAULTY','WritetotextfileDisplay','HasBiometric','DonotDisplaySwipeButtononHasBiometric','ExcludePayOut_SalesSummary','Morethen1_TillInstance','cmdpound5','cmdpound10','cmdpound20','cmdpound50','ProcessPaymentonPaymentTypeClick','AddCustomerFromTill','CheckCostOnSalesScreen','AfricanCurrency','A4ReceiptWithCurrentOS','AskForDeliveryCharges','  ','AskForCustomerDetails','HasBaseSalesPriceonProduct','DisplayIDonXreport','HOTKEYSFONTSIZE','ManageExpiryDates','HasSalesSummaryExcel','HasPaymentOptionOnSalesScreen','USE_STANDARDVAT_PRODUCTVAT','HASEXPORTCUSTOMER','HIDE_Customeraddrdtls_sales','SHOWMULTILANGUAGECTRLS','HideMiscVAT','HideNonMiscVAT','SHOWMULTILANGUAGECTRLS_LANG','DisplayCurrencyin2decimals_Sales','HasLoyalty','LoyalPtsExcludeCodes','ShowTillOption_SalesSummary','VATRELIEFOPTION','ExcludeCategories_SalesSummary','Calldelaybetweenreceipts','DONOTASKFORCUSTOMERPRESENTORNOT_YESPAY','FireExactValue_OnCash','CAPTURELOG_AGERESTRICTION','CHECKTOSHIBA_CASHDRAWERSTATUS','SECONDCUSTOMERDISPLAY','SECONDCUSTOMERDISPLAY_PORTNO','SECONDCUSTOMERDISPLAY_BAUDRATE','BarcodeasProductonQuickEntry','Reprint_EndofDay','LinkBarcodefromTill','TabletResolution','SecondMonitorPromoDelay','IntialiseReportsFirst','HASVATRELIEFRECEIPT','HAS_WHOLESALERECEIPTS','DisplayNewSalesReceipt','HASINVOICEEMAIL','HasMultiCurrency_CashPayment','ShowProductBreakdown_SalesSummary','HasUsersonSalesScreen','ResetXReadingbyDay','SalesV1','GenerateSalesRandomNo','PriceOverrideafteraddingline','TrainingMode','PriceCheckonLogin','GiftReceiptbyIndividualItem','ArrowsBackGround','ColorSchemeID','Price_MaxLength','Qty_MaxLength','WeightInputinGms','2EODRECEIPTS','DisableCheque','DisableAccount','DisableCreditNote','DisableBankTransfer','showonlyMiscDesc','TAXTerminology','PriceType','HasQuickMenus','HASVOUCHERS','HASGIFTCARDS','CustomerOwnVouchers','CUSTOMERDOESNOT_HASGIFTCARDS','GIFTCARDWEBSERVICE','GIFTCARDSWEBSERVICE_TILL','HasGiftCardModule')")
                If dtssettings.Rows.Count > 0 Then
                    ' Every returned row is compared against every key in turn. If the same key
                    ' appears in several rows, the last one processed wins, because later
                    ' assignments overwrite earlier ones. The query has no ORDER BY, so which row
                    ' is last is not fixed.
                    For salesscreenset = 0 To dtssettings.Rows.Count - 1
                        ' This key is stored as text in AskForCustomerDetailsAtTill, a name that
                        ' differs from the key.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "AskForCustomerDetails" Then
                            AskForCustomerDetailsAtTill = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        ' These flags are only ever set to True, and only when Reason is exactly
                        ' "Y". Any other value leaves the flag at its previous value rather than
                        ' clearing it. Because And is used rather than AndAlso, Reason is compared
                        ' on every row, even when the key does not match.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "showStockOnSalesScreen" And dtssettings.Rows(salesscreenset)("Reason") = "Y" Then
                            showStockOnSalesScreen = True
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "OnlyTill" And dtssettings.Rows(salesscreenset)("Reason") = "Y" Then
                            OnlyTill = True
                        End If
                        ' Branches like this one assign the raw cell object and leave the
                        ' conversion to the assignment itself. They do not go through
                        ' getStringValue or getDecimalValue like the later branches do.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "UpperCustomerDisplayLen" Then
                            UpperCustomerDisplayLen = dtssettings.Rows(salesscreenset)("Reason")
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "LowerCustomerDisplayLen" Then
                            LowerCustomerDisplayLen = dtssettings.Rows(salesscreenset)("Reason")
                        End If

                        ' The closing message text is copied as-is from the Reason cell.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "Customer Display Closing Message" Then
                            CustomerDisplayClosingMessage = dtssettings.Rows(salesscreenset)("Reason")
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "WeightCharacters" Then
                            WeightCharacters = dtssettings.Rows(salesscreenset)("Reason")
                        End If

                        ' This value is stored exactly as held in Reason. Any meaning given to it
                        ' is applied wherever the global is read.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "weighingBarcodesHasZerosforprice" Then
                            weighingBarcodesHasZerosforprice = dtssettings.Rows(salesscreenset)("Reason")
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HASMANUALCASHBACK" Then
                            HASMANUALCASHBACK = dtssettings.Rows(salesscreenset)("Reason")
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HODBSETTINGS" Then
                            HODBSETTINGS = dtssettings.Rows(salesscreenset)("Reason")
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "ASKCONFIRMATIONATCASH" Then
                            ASKCONFIRMATIONATCASH = dtssettings.Rows(salesscreenset)("Reason")
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HideWeightButtononSales" Then
                            HideWeightButtononSales = dtssettings.Rows(salesscreenset)("Reason")
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "DonotcalculateweightforEmbeddedbarcodes" Then
                            DonotcalculateweightforEmbeddedbarcodes = dtssettings.Rows(salesscreenset)("Reason")
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "CashingUpfromBO" Then
                            CashingUpfromBO = dtssettings.Rows(salesscreenset)("Reason")
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "DisplayIDonXreport" Then
                            DisplayIDonXreport = dtssettings.Rows(salesscreenset)("Reason")
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "EXCHANGEONSALESSCREEN" Then
                            EXCHANGEONSALESSCREEN = dtssettings.Rows(salesscreenset)("Reason")
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "DisplayVATBreakDownOnReceipt" Then
                            DisplayVATBreakDownOnReceipt = dtssettings.Rows(salesscreenset)("Reason")
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HASDUPLICATEREFUNDRECEIPTS" Then
                            HASDUPLICATEREFUNDRECEIPTS = dtssettings.Rows(salesscreenset)("Reason")
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "DisplayCustomisedSalesReceipt" Then
                            DisplayCustomisedSalesReceipt = dtssettings.Rows(salesscreenset)("Reason")
                        End If

                        ' The digit count is assigned without getDecimalValue, so any conversion
                        ' to a number happens only at the assignment.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "NUMBEROFDIGITSFOREMBEDDEDBARCODE" Then
                            NUMBEROFDIGITSFOREMBEDDEDBARCODE = dtssettings.Rows(salesscreenset)("Reason")
                        End If

                        ' This is the only comparison that passes the key through getStringValue
                        ' before matching it against the literal.
                        If getStringValue(dtssettings.Rows(salesscreenset)("TableLinkedTo"), True) = "Sub Tax Levels" Then
                            SubTaxLevels = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        ' The baud rate is kept as it comes from the Reason cell; nothing here
                        ' checks that it is numeric.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "combaudrate" Then
                            combaudrate = dtssettings.Rows(salesscreenset)("Reason")
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "CAPTUREITEMFAULTY" Then
                            CAPTUREITEMFAULTY = dtssettings.Rows(salesscreenset)("Reason")
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "WritetotextfileDisplay" Then
                            WritetotextfileDisplay = dtssettings.Rows(salesscreenset)("Reason")
                        End If


                        ' From here on, most values pass through getStringValue with True, rather
                        ' than being assigned as raw cell objects.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HasBiometric" Then
                            HasBiometric = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "DonotDisplaySwipeButtononHasBiometric" Then
                            DonotDisplaySwipeButtononHasBiometric = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "ExcludePayOut_SalesSummary" Then
                            ExcludePayOut_SalesSummary = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "Morethen1_TillInstance" Then
                            Morethen1_TillInstance = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        ' The four cmdpound keys fill globals with a g prefix. They are checked in
                        ' the order 50, 5, 10, 20, but each key is independent, so the order does
                        ' not matter.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "cmdpound50" Then
                            gcmdpound50 = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "cmdpound5" Then
                            gcmdpound5 = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "cmdpound10" Then
                            gcmdpound10 = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "cmdpound20" Then
                            gcmdpound20 = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "ProcessPaymentonPaymentTypeClick" Then
                            ProcessPaymentonPaymentTypeClick = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "AddCustomerFromTill" Then
                            AddCustomerFromTill = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "CheckCostOnSalesScreen" Then
                            CheckCostOnSalesScreen = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "AfricanCurrency" Then
                            AfricanCurrency = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "A4ReceiptWithCurrentOS" Then
                            A4ReceiptWithCurrentOS = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "AskForDeliveryCharges" Then
                            AskForDeliveryCharges = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        ' HasGiftCardModule is checked here, while the other gift card and voucher
                        ' keys are handled near the end of the loop.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HasGiftCardModule" Then
                            HasGiftCardModule = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HasBaseSalesPriceonProduct" Then
                            HasBaseSalesPriceonProduct = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HOTKEYSFONTSIZE" Then
                            HOTKEYSFONTSIZE = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "ManageExpiryDates" Then
                            ManageExpiryDates = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HasSalesSummaryExcel" Then
                            HasSalesSummaryExcel = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HasPaymentOptionOnSalesScreen" Then
                            HasPaymentOptionOnSalesScreen = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "USE_STANDARDVAT_PRODUCTVAT" Then
                            USE_STANDARDVAT_PRODUCTVAT = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HASEXPORTCUSTOMER" Then
                            HASEXPORTCUSTOMER = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HIDE_Customeraddrdtls_sales" Then
                            HIDE_Customeraddrdtls_sales = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        ' SHOWMULTILANGUAGECTRLS and SHOWMULTILANGUAGECTRLS_LANG set here decide
                        ' whether the language table is loaded after the loop, and for which
                        ' language.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "SHOWMULTILANGUAGECTRLS" Then
                            SHOWMULTILANGUAGECTRLS = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "SHOWMULTILANGUAGECTRLS_LANG" Then
                            SHOWMULTILANGUAGECTRLS_LANG = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HideNonMiscVAT" Then
                            HideNonMiscVAT = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "DisplayCurrencyin2decimals_Sales" Then
                            DisplayCurrencyin2decimals_Sales = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HasLoyalty" Then
                            HasLoyalty = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "LoyalPtsExcludeCodes" Then
                            LoyalPtsExcludeCodes = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "ShowTillOption_SalesSummary" Then
                            ShowTillOption_SalesSummary = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "VATRELIEFOPTION" Then
                            VATRELIEFOPTION = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "ExcludeCategories_SalesSummary" Then
                            ExcludeCategories_SalesSummary = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "Calldelaybetweenreceipts" Then
                            Calldelaybetweenreceipts = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "DONOTASKFORCUSTOMERPRESENTORNOT_YESPAY" Then
                            DONOTASKFORCUSTOMERPRESENTORNOT_YESPAY = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "FireExactValue_OnCash" Then
                            FireExactValue_OnCash = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "CAPTURELOG_AGERESTRICTION" Then
                            CAPTURELOG_AGERESTRICTION = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "CHECKTOSHIBA_CASHDRAWERSTATUS" Then
                            CHECKTOSHIBA_CASHDRAWERSTATUS = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "SECONDCUSTOMERDISPLAY" Then
                            SECONDCUSTOMERDISPLAY = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        ' The second customer display port and baud rate are stored as text, like
                        ' the flag that enables that display.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "SECONDCUSTOMERDISPLAY_PORTNO" Then
                            SECONDCUSTOMERDISPLAY_PORTNO = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "SECONDCUSTOMERDISPLAY_BAUDRATE" Then
                            SECONDCUSTOMERDISPLAY_BAUDRATE = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "Reprint_EndofDay" Then
                            Reprint_EndofDay = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "BarcodeasProductonQuickEntry" Then
                            BarcodeasProductonQuickEntry = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "LinkBarcodefromTill" Then
                            LinkBarcodefromTill = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        ' The promo delay is kept as text here, not converted to a number.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "SecondMonitorPromoDelay" Then
                            SecondMonitorPromoDelay = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "IntialiseReportsFirst" Then
                            IntialiseReportsFirst = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HASVATRELIEFRECEIPT" Then
                            HASVATRELIEFRECEIPT = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HAS_WHOLESALERECEIPTS" Then
                            HAS_WHOLESALERECEIPTS = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "DisplayNewSalesReceipt" Then
                            DisplayNewSalesReceipt = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HASINVOICEEMAIL" Then
                            HASINVOICEEMAIL = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HasMultiCurrency_CashPayment" Then
                            HasMultiCurrency_CashPayment = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "ShowProductBreakdown_SalesSummary" Then
                            ShowProductBreakdown_SalesSummary = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HasUsersonSalesScreen" Then
                            HasUsersonSalesScreen = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "ResetXReadingbyDay" Then
                            ResetXReadingbyDay = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "SalesV1" Then
                            SalesV1 = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "GenerateSalesRandomNo" Then
                            GenerateSalesRandomNo = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HideMiscVAT" Then
                            HideMiscVAT = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "PriceOverrideafteraddingline" Then
                            PriceOverrideafteraddingline = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "TrainingMode" Then
                            TrainingMode = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "PriceCheckonLogin" Then
                            PriceCheckonLogin = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "GiftReceiptbyIndividualItem" Then
                            GiftReceiptbyIndividualItem = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        ' Replaces the "Black" default set before the loop whenever this key is
                        ' present.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "ArrowsBackGround" Then
                            ArrowsBackGround = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "ColorSchemeID" Then
                            ColorSchemeID = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        ' The limit is read as a decimal and then rounded to an Integer with CInt,
                        ' which rounds halves to the nearest even number. For example, 7.5 gives
                        ' 8, 6.5 gives 6, and 5 stays 5.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "Price_MaxLength" Then
                            Price_MaxLength = getDecimalValue(dtssettings.Rows(salesscreenset)("Reason"))
                            MaxPriceVal = CInt(Price_MaxLength)
                        End If
                        ' The quantity limit follows the same path: CInt turns 3.5 into 4 and 2.5
                        ' into 2 for MaxQtyVal.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "Qty_MaxLength" Then
                            Qty_MaxLength = getDecimalValue(dtssettings.Rows(salesscreenset)("Reason"))
                            MaxQtyVal = CInt(Qty_MaxLength)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "WeightInputinGms" Then
                            WeightInputinGms = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        ' The key begins with a digit, "2EODRECEIPTS", so its value is held in the
                        ' global TWOEODRECEIPTS.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "2EODRECEIPTS" Then
                            TWOEODRECEIPTS = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        ' The Disable* keys, showonlyMiscDesc, PriceType and TAXTerminology assign
                        ' the raw Reason object directly, without a helper conversion.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "DisableCheque" Then
                            DisableCheque = dtssettings.Rows(salesscreenset)("Reason")
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "DisableAccount" Then
                            DisableAccount = dtssettings.Rows(salesscreenset)("Reason")
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "DisableCreditNote" Then
                            DisableCreditNote = dtssettings.Rows(salesscreenset)("Reason")
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "DisableBankTransfer" Then
                            DisableBankTransfer = dtssettings.Rows(salesscreenset)("Reason")
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "showonlyMiscDesc" Then
                            showonlyMiscDesc = dtssettings.Rows(salesscreenset)("Reason")
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "PriceType" Then
                            PriceType = dtssettings.Rows(salesscreenset)("Reason")
                        End If
                        ' The key is spelled TAXTerminology in the data, while the global is
                        ' TaxTerminology.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "TAXTerminology" Then
                            TaxTerminology = dtssettings.Rows(salesscreenset)("Reason")
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HasQuickMenus" Then
                            HasQuickMenus = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HASVOUCHERS" Then
                            HASVOUCHERS = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "HASGIFTCARDS" Then
                            HASGIFTCARDS = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "CustomerOwnVouchers" Then
                            CustomerOwnVouchers = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "CUSTOMERDOESNOT_HASGIFTCARDS" Then
                            CUSTOMERDOESNOT_HASGIFTCARDS = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        ' Two separate keys exist here. GIFTCARDWEBSERVICE and
                        ' GIFTCARDSWEBSERVICE_TILL fill two different globals.
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "GIFTCARDWEBSERVICE" Then
                            GIFTCARDWEBSERVICE = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If
                        If dtssettings.Rows(salesscreenset)("TableLinkedTo") = "GIFTCARDSWEBSERVICE_TILL" Then
                            GIFTCARDSWEBSERVICE_TILL = getStringValue(dtssettings.Rows(salesscreenset)("Reason"), True)
                        End If

                    Next
                End If
                ' The reason-list table is released once all its rows have been copied into
                ' globals.
                dtssettings.Dispose()


            Else
                ' The message is shown before returning, and none of the later loads run:
                ' printers, standard VAT and language controls stay unchanged for this call.
                MsgBox("Please define the Branch Code Information", MsgBoxStyle.Information, AppTitle)
                ' False tells the caller the branch is not set up. Because gBranchCode is still
                ' empty, the next call queries again.
                ret = False
                Exit Function
            End If
            ' The branch row is released only after the till and reason-list reads, which both ran
            ' while it was still needed.
            Dt.Dispose()

            ' The printer rows are kept as a whole table in dteposPrinters, not split into
            ' globals. Only rows whose key is printernamewithsize are loaded.
            dteposPrinters = LoadDataTable("Select * from General_ReasonList where TableLinkedto='printernamewithsize'")

            ' Takes one VAT row flagged as standard. A NULL flag counts as not standard because of
            ' isnull. Without an ORDER BY, which row is chosen when several are flagged is not
            ' fixed.
            Dim Dt1 As DataTable = LoadDataTable("Select Top 1 Vat_Percentage from VAT_MASTER where isnull(standard,0)=1")
            ' When no standard VAT row exists, StandardVATPerc keeps whatever value it held before
            ' this call.
            If Dt1.Rows.Count > 0 Then
                ' The percentage is assigned straight from the cell, with no helper conversion.
                StandardVATPerc = Dt1.Rows(0)("VAT_Percentage")
            End If
            Dt1.Dispose()

            ' This step must come after the reason-list loop, because that loop sets both values
            ' used here. Only the exact text "Yes" loads the table; any other value leaves
            ' DTMULTLANGCTRLS as it was.
            If SHOWMULTILANGUAGECTRLS = "Yes" Then
                ' The language name has its single quotes doubled, as in the till query, so it
                ' stays one SQL literal.
                DTMULTLANGCTRLS = LoadDataTable("Select * from LanguageControlsConversion where LanguageType='" & Replace(SHOWMULTILANGUAGECTRLS_LANG, "'", "''") & "'")
            End If
        End If
        ' Reached on the cached path and after a successful load; the failure path has already
        ' left through Exit Function.
        Return ret
    End Function
#End Region

End Module
