' Loads one branch's settings and a large set of feature switches from the database into
' module-level variables that the rest of the program reads. GetBranchCodeDefined first makes sure
' a key counter row exists, then reads the branch row; if there is none it warns the user and
' returns False without loading anything else. On success it resets the OnlyTill switch and loads
' the printer list. It then fetches all General_ReasonList switches in one query, then email
' settings and, when enabled, the language control conversions. Results go into shared variables,
' so a switch missing from the table keeps whatever value it held before the call.
Imports ADODB
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports CommediaServer
Imports C1.Win.C1FlexGrid


Partial Module modTeldeNia

    ''' <summary>
    ''' Returns True only when Branch_Information has a row, after refreshing every global below
    ''' from it. When the table is empty it shows a message and returns False, and nothing after the
    ''' branch read runs, so reason flags, printers and email settings keep their earlier values.
    ''' </summary>
    Public Function GetBranchCodeDefined() As Boolean
        Dim DTADD As DataTable
        ' Runs before any setting is read, so on a first call it sees none of the values this
        ' method loads, including ColorSchemeID, which is assigned from the reason list further
        ' down.
        Call PrcModeSetcolours()

        ' Ensures the key counter row for CustomerMagazinesLink_Detail exists. Only the row count
        ' is checked, so an existing row keeps its current maximum and is never reset.
        DTADD = LoadDataTable("select * from PrimaryKeyMax_IDS where UniqueTableName='CustomerMagazinesLink_Detail'")
        If DTADD.Rows.Count = 0 Then
            ' Seeds the counter at 20000 when the row is absent, so a second call finds the row
            ' and inserts nothing; the insert goes through the scalar executor and its return
            ' value is ignored.
            ExcuteQry_SqlConn_Scalar("Insert into PrimaryKeyMax_IDS (UniqueTableName,UniqueColumnMaxValue) Values ('CustomerMagazinesLink_Detail',20000)")
        End If
        ' Only the row count of this lookup was needed, so the table is released straight away.
        DTADD.Dispose()

        ' The result is set to True before the branch query, so only the empty-table branch below
        ' can turn it to False.
        GetBranchCodeDefined = True
        Dim rs As New ADODB.Recordset

        ' Only the first row returned is read, so a table with several branch rows yields
        ' whichever row the server returns first. The isNull wrappers turn NULL into '' or 0 for
        ' ReceiptPaperSize, CheckForDuplicateDescription and ShowPayOutButton. The company name
        ' comes from a scalar subquery on syskeys, which SQL Server rejects with an error if
        ' syskeys has more than one row.
        rs = FetchRs("Select Br_Code,HasSwipeFeature,Br_Name,MultiCurrency,isNull(ReceiptPaperSize,'') as ReceiptPaperSize,isNull(CheckForDuplicateDescription,0) as CheckForDuplicateDescription,ShowPricesinProductsList,isNull(ShowPayOutButton,0) as ShowPayOutButton,CashnCarryIpAddress,CashnCarryDbName,CashnCarryusercode" & _
                     ",CashnCarrypassword,HOSupplierCode,DisplaysupplierNumberofitems,ForeignLang,ExportExcelPrice,CurrencySymbol,EnableDhs,DisableCashRegister,ChipandPinActivated,MultiCurrency,EnableMiscCommission,HasBestOne,ProductsQuickEntryonAdmin,BrandsConcession,HasResilience,vn,Br_PostCode,(Select C2 from syskeys) as syskeyscompanyname from Branch_Information")
        ' EOF straight after opening means Branch_Information returned no rows.
        If Not rs.EOF Then
            ' Code and name are taken as stored, without the getStringValue conversion applied to
            ' the other text fields below.
            gBranchCode = rs.Fields("Br_Code").Value
            gBranchName = rs.Fields("Br_Name").Value
            gBrPostCode = getStringValue(rs.Fields("Br_PostCode").Value, True)
            ' HasSwipeFeature is assigned only when the column is not NULL; a NULL leaves the
            ' previous value of gHasSwipeFeature in place rather than setting a default.
            If Not rs.Fields("HasSwipeFeature").Value Is System.DBNull.Value Then gHasSwipeFeature = rs.Fields("HasSwipeFeature").Value
            ' Same NULL guard for MultiCurrency: gMultiCurrency and IsMultiCurrency get the same
            ' converted value, and both keep their earlier values when the column is NULL.
            If Not rs.Fields("MultiCurrency").Value Is System.DBNull.Value Then
                gMultiCurrency = getBooleanValue(rs.Fields("MultiCurrency").Value)
                IsMultiCurrency = getBooleanValue(rs.Fields("MultiCurrency").Value)
            End If
            ' From here on the fields go through getBooleanValue or getStringValue with no NULL
            ' check of their own, so any NULL handling rests on those helpers.
            ShowPayOutButton = getBooleanValue(rs.Fields("ShowPayOutButton").Value)
            ' ReceiptPaperSize already arrives as '' rather than NULL because of the isNull in the
            ' query.
            gReceiptPaperSize = getStringValue(rs.Fields("ReceiptPaperSize").Value, True)
            gCheckForDuplicateDescription = getBooleanValue(rs.Fields("CheckForDuplicateDescription").Value)
            ShowPricesinProductsList = getBooleanValue(rs.Fields("ShowPricesinProductsList").Value)
            ' The four Cash and Carry values must be assigned before the connection string below,
            ' which reads them.
            CashnCarryIpAddress = getStringValue(rs.Fields("CashnCarryIpAddress").Value, True)
            CashnCarryDbName = getStringValue(rs.Fields("CashnCarryDbName").Value, True)
            CashnCarryusercode = getStringValue(rs.Fields("CashnCarryusercode").Value, True)
            CashnCarrypassword = getStringValue(rs.Fields("CashnCarrypassword").Value, True)
            ForeignLang = getBooleanValue(rs.Fields("ForeignLang").Value)
            ' Joins the four values into one connection string; for example server S, database D,
            ' user U and password P give "server=S;database=D;Uid=U;Pwd=P". Empty values still
            ' produce each key, with nothing after its equals sign.
            CASHNCARRYCONNECTIONSTR = "server=" & CashnCarryIpAddress & ";database=" & CashnCarryDbName & ";Uid=" & CashnCarryusercode & ";Pwd=" & CashnCarrypassword
            HOSupplierCode = getStringValue(rs.Fields("HOSupplierCode").Value, True)
            DisplaysupplierNumberofitems = getBooleanValue(rs.Fields("DisplaysupplierNumberofitems").Value)
            ChipandPinActivated = getBooleanValue(rs.Fields("ChipandPinActivated").Value)
            ExportExcelPrice = getBooleanValue(rs.Fields("ExportExcelPrice").Value)
            ' ADO looks fields up by name without regard to case, so "currencySymbol" matches the
            ' CurrencySymbol column in the select list; "VN" below matches vn the same way.
            currencySymbol = getStringValue(rs.Fields("currencySymbol").Value, True)
            EnableDhs = getBooleanValue(rs.Fields("EnableDhs").Value)
            DisableCashRegister = getBooleanValue(rs.Fields("DisableCashRegister").Value)
            EnableMiscCommission = getBooleanValue(rs.Fields("EnableMiscCommission").Value)
            HasBestOne = getBooleanValue(rs.Fields("HasBestOne").Value)
            ProductsQuickEntryonAdmin = getBooleanValue(rs.Fields("ProductsQuickEntryonAdmin").Value)
            BrandsConcession = getBooleanValue(rs.Fields("BrandsConcession").Value)
            HasResilience = getBooleanValue(rs.Fields("HasResilience").Value)
            VN = getStringValue(rs.Fields("VN").Value, True)
            ' Read from the alias of the syskeys subquery, not from a Branch_Information column.
            gsyskeyscompanyname = getStringValue(rs.Fields("syskeyscompanyname").Value, True)
        Else
            ' No branch row: the user is warned, False is reported and the method leaves before
            ' any reason-list or email setting is loaded.
            MsgBox("Please define the Branch Code Information", vbInformation, AppTitle)
            GetBranchCodeDefined = False
            ' The recordset is closed on this path as well, before the early exit.
            rs.Close()
            Exit Function
        End If
        ' The recordset is closed here on the path where a branch row was found.
        rs.Close()

        ' The printer list stays in dteposPrinters as a live DataTable for later use and is not
        ' disposed here, unlike the working tables in this method.
        dteposPrinters = LoadDataTable("Select * from General_ReasonList where TableLinkedto='printernamewithsize'")

        ' Every call sets all OnlyTill reasons to 'N' in the database, whatever they held, before
        ' the other switches are loaded.
        ExcuteQry_SqlConn_Scalar("Update General_ReasonList set Reason='N' where TableLinkedTo='OnlyTill'")

        ' Default menu height, used when no AdminMenuHeight row exists. It must be set before the
        ' loop, which overwrites it when that row is present.
        AdminMenuHeight1 = 20

        Dim rsReasonList As DataTable
        ' All switches come from one query. The IN list and the If chain below must be kept in
        ' step: a key missing from the list is never fetched, and a fetched key without a matching
        ' If is never assigned. Because of the IN filter, every returned TableLinkedTo is one of
        ' the listed strings, never NULL.
        rsReasonList = LoadDataTable("Select * from General_ReasonList where TableLinkedTo in ('ExporttoWeighingScale','PriceControlledbyStore','POITEMS_SUPPLIERONLY','CashingUpfromBO','Add0infrontofBarcode','DisplayLinkedProductsonGRN','POReport_Sorting','Sub Tax Levels','CAPTUREITEMFAULTY','ALLOW0QTYSINPO','Product Stock Levels by date','Magazine_InvoicePrinting_Off','ExcludePayPointPayZonePayOut_SalesCategoriesSummary','AskatGRNtoCancelOrder'" & _
        ",'HasBiometric','DonotDisplaySwipeButtononHasBiometric','AllowExcessQtysonGRN','Activate_Dateon_CustomerOutstandingInvoicesReport','ShowNonWeightBarcode','SALESSUMMARYCSV','ProductMasterBranchwise','CustomerStatementIncVAT','ActivateReconciliation','DoNotGetPreviousPOValues','ActivateGRNWithoutPO','Activate Stock Valuation CSV','DisableProductPopUp','HasSuggestedOrder','CustomersCSVExport','Activate Transfer on PDA','VNO','ManageExpiryDates','ProductsListwithBarcodesandPromotions','GetExistingExpiryDateLines','DisplayNewStockIn','salessummaryLookUp_SP','Display_Suppliercostprice_Productscreen','SHOWMULTILANGUAGECTRLS','SHOWMULTILANGUAGECTRLS_LANG','ShowInstratCodeReport','HasLoyalty','THYRGON','HasGRNRETURNS','UPDATE_RECONCILIATION_RESILIENCE_TILLS','SHOWMODIFIEDPRICECHECKBOX','DisplayVAT_Reconciliation','HasZeroOutStock','CLOUD SPA SALES REPORT','SHOW_AVGCOST_PRODUCTSCREEN','CAPTURELOG_AGERESTRICTION','ExcludePayOut_SalesSummary','ProductReportsExporttocsv','Delete_Products_on_Family_Grouping','ISHO','HASSTOCKTAKEV2','HASBLUETOOTHONSTOCKLINE','STOCKTAKEUPLOADTTOHO','STOCKTAKEADJUSTMENTFROMHO','HASSTOCKTAKEV2_ShowAllLines','HasStockRequestsPickup','SHOWRECOMMENDEDRETAILPRICE','eanbarcode','UpdateCostPriceattimeofGRN'" & _
        ",'StockValuationReportbyExpiryDate','NonSellingwithLastSold','DisplayMarkuponProductScreen','RestrictCategoriesfromDiscounting','HasProductGroupingDisc','HasMultiUpdatefromPromoDateRange','CataloguePgno_Mandatory','CreateCreditNoteonPOVariance','ProductsListwithBarcodes','ApplyWeightedAvgCostPriceatGRN','HASINVOICEEMAIL','Web_Stock_Pickup_Management','ExpensiveorCheapOption','SalesV1','HitParadesIncStocks','AdminMenuHeight','AccessRightsbyGroup','HasMandatoryUnitofMeasure','HOPromotionByStoreMgmt','ColorSchemeID','HODB','Hasstocktakebysupplier','PriceType','TAXTerminology','CataloguePageNo_Aisle','WEIGHTSTOCKINPRODUCTSLIST','CatalogueusedasRecipe','ManageBatchNo','BatchNoMandatory','HasQuickMenus','ProductionScreen','GenerateBatchNoProductionScreen','DisplayVATBreakDownOnReceipt')")
        ' Each row is tested against every key, and at most one test matches. If the table holds
        ' two rows with the same key, the later one overwrites the earlier, and with no ORDER BY
        ' that order is up to the server. A key with no row leaves its global unchanged from
        ' before the call.
        For i As Integer = 0 To rsReasonList.Rows.Count - 1
            ' The first eight checks pass the key through getStringValue before comparing; the
            ' rest compare the raw column value, which the IN filter keeps non-NULL.
            If getStringValue(rsReasonList.Rows(i)("TableLinkedTo"), True) = "ExporttoWeighingScale" Then ExporttoWeighingScale = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If getStringValue(rsReasonList.Rows(i)("TableLinkedTo"), True) = "PriceControlledbyStore" Then PriceControlledbyStore = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If getStringValue(rsReasonList.Rows(i)("TableLinkedTo"), True) = "POITEMS_SUPPLIERONLY" Then POITEMS_SUPPLIERONLY = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If getStringValue(rsReasonList.Rows(i)("TableLinkedTo"), True) = "CashingUpfromBO" Then CashingUpfromBO = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If getStringValue(rsReasonList.Rows(i)("TableLinkedTo"), True) = "Add0infrontofBarcode" Then Add0infrontofBarcode = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If getStringValue(rsReasonList.Rows(i)("TableLinkedTo"), True) = "DisplayLinkedProductsonGRN" Then DisplayLinkedProductsonGRN = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If getStringValue(rsReasonList.Rows(i)("TableLinkedTo"), True) = "POReport_Sorting" Then POReport_Sorting = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            ' Keys such as "Sub Tax Levels", "Activate Stock Valuation CSV", "Activate Transfer on
            ' PDA" and "CLOUD SPA SALES REPORT" contain spaces that their variable names drop; the
            ' string must match the stored value and the IN list exactly, spaces included.
            If getStringValue(rsReasonList.Rows(i)("TableLinkedTo"), True) = "Sub Tax Levels" Then SubTaxLevels = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            ' These two switches take the Reason column exactly as returned, without
            ' getStringValue, so whatever the column holds, NULL included, is assigned to
            ' CAPTUREITEMFAULTY and ALLOW0QTYSINPO.
            If rsReasonList.Rows(i)("TableLinkedTo") = "CAPTUREITEMFAULTY" Then CAPTUREITEMFAULTY = rsReasonList.Rows(i)("Reason")
            If rsReasonList.Rows(i)("TableLinkedTo") = "ALLOW0QTYSINPO" Then ALLOW0QTYSINPO = rsReasonList.Rows(i)("Reason")
            If rsReasonList.Rows(i)("TableLinkedTo") = "Product Stock Levels by date" Then Product_Stock_Levels_by_date = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "Magazine_InvoicePrinting_Off" Then Magazine_InvoicePrinting_Off = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "ExcludePayPointPayZonePayOut_SalesCategoriesSummary" Then ExcludePayPointPayZonePayOut_SalesCategoriesSummary = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "AskatGRNtoCancelOrder" Then AskatGRNtoCancelOrder = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HasBiometric" Then HasBiometric = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "DonotDisplaySwipeButtononHasBiometric" Then DonotDisplaySwipeButtononHasBiometric = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "AllowExcessQtysonGRN" Then AllowExcessQtysonGRN = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "Activate_Dateon_CustomerOutstandingInvoicesReport" Then Activate_Dateon_CustomerOutstandingInvoicesReport = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "ShowNonWeightBarcode" Then ShowNonWeightBarcode = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "SALESSUMMARYCSV" Then SALESSUMMARYCSV = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "ProductMasterBranchwise" Then ProductMasterBranchwise = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "CustomerStatementIncVAT" Then CustomerStatementIncVAT = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "ActivateReconciliation" Then ActivateReconciliation = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "DoNotGetPreviousPOValues" Then DoNotGetPreviousPOValues = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "ActivateGRNWithoutPO" Then ActivateGRNWithoutPO = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "Activate Stock Valuation CSV" Then ActivateStockValuationCSV = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "DisableProductPopUp" Then DisableProductPopUp = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HasSuggestedOrder" Then HasSuggestedOrder = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "CustomersCSVExport" Then CustomersCSVExport = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "Activate Transfer on PDA" Then ActivateTransferonPDA = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "VNO" Then VNO = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "ManageExpiryDates" Then ManageExpiryDates = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "ProductsListwithBarcodesandPromotions" Then ProductsListwithBarcodesandPromotions = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "GetExistingExpiryDateLines" Then GetExistingExpiryDateLines = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "DisplayNewStockIn" Then DisplayNewStockIn = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "salessummaryLookUp_SP" Then salessummaryLookUp_SP = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "Display_Suppliercostprice_Productscreen" Then Display_Suppliercostprice_Productscreen = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            ' The language code is stored here and used at the end of the method to choose the
            ' conversion rows. Both language keys are set inside the loop before that use, so
            ' their order here does not matter.
            If rsReasonList.Rows(i)("TableLinkedTo") = "SHOWMULTILANGUAGECTRLS_LANG" Then SHOWMULTILANGUAGECTRLS_LANG = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "SHOWMULTILANGUAGECTRLS" Then SHOWMULTILANGUAGECTRLS = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "ShowInstratCodeReport" Then ShowInstratCodeReport = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HasLoyalty" Then HasLoyalty = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "THYRGON" Then THYRGON = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HasGRNRETURNS" Then HasGRNRETURNS = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "UPDATE_RECONCILIATION_RESILIENCE_TILLS" Then UPDATE_RECONCILIATION_RESILIENCE_TILLS = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "SHOWMODIFIEDPRICECHECKBOX" Then SHOWMODIFIEDPRICECHECKBOX = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "DisplayVAT_Reconciliation" Then DisplayVAT_Reconciliation = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HasZeroOutStock" Then HasZeroOutStock = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "CLOUD SPA SALES REPORT" Then CLOUDSPASALESREPORT = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "SHOW_AVGCOST_PRODUCTSCREEN" Then SHOW_AVGCOST_PRODUCTSCREEN = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "CAPTURELOG_AGERESTRICTION" Then CAPTURELOG_AGERESTRICTION = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "ExcludePayOut_SalesSummary" Then ExcludePayOut_SalesSummary = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "ProductReportsExporttocsv" Then ProductReportsExporttocsv = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "Delete_Products_on_Family_Grouping" Then Delete_Products_on_Family_Grouping = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "ISHO" Then ISHO = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HASSTOCKTAKEV2" Then HASSTOCKTAKEV2 = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HASBLUETOOTHONSTOCKLINE" Then HASBLUETOOTHONSTOCKLINE = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HASSTOCKTAKEV2_ShowAllLines" Then HASSTOCKTAKEV2_ShowAllLines = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "STOCKTAKEADJUSTMENTFROMHO" Then STOCKTAKEADJUSTMENTFROMHO = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HasStockRequestsPickup" Then HasStockRequestsPickup = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "SHOWRECOMMENDEDRETAILPRICE" Then SHOWRECOMMENDEDRETAILPRICE = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "eanbarcode" Then eanbarcode = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "UpdateCostPriceattimeofGRN" Then UpdateCostPriceattimeofGRN = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "StockValuationReportbyExpiryDate" Then StockValuationReportbyExpiryDate = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "NonSellingwithLastSold" Then NonSellingwithLastSold = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "DisplayMarkuponProductScreen" Then DisplayMarkuponProductScreen = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "RestrictCategoriesfromDiscounting" Then RestrictCategoriesfromDiscounting = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HasProductGroupingDisc" Then HasProductGroupingDisc = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HasMultiUpdatefromPromoDateRange" Then HasMultiUpdatefromPromoDateRange = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "CataloguePgno_Mandatory" Then CataloguePgno_Mandatory = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "CreateCreditNoteonPOVariance" Then CreateCreditNoteonPOVariance = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "ProductsListwithBarcodes" Then ProductsListwithBarcodes = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "ApplyWeightedAvgCostPriceatGRN" Then ApplyWeightedAvgCostPriceatGRN = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HASINVOICEEMAIL" Then HASINVOICEEMAIL = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "Web_Stock_Pickup_Management" Then Web_Stock_Pickup_Management = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "ExpensiveorCheapOption" Then ExpensiveorCheapOption = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "SalesV1" Then SalesV1 = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HitParadesIncStocks" Then HitParadesIncStocks = getStringValue(rsReasonList.Rows(i)("Reason"), True)

            ' The only numeric switch: getDecimalValue converts the Reason text, replacing the
            ' default of 20 set before the loop.
            If rsReasonList.Rows(i)("TableLinkedTo") = "AdminMenuHeight" Then AdminMenuHeight1 = getDecimalValue(rsReasonList.Rows(i)("Reason"))
            If rsReasonList.Rows(i)("TableLinkedTo") = "AccessRightsbyGroup" Then AccessRightsbyGroup = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HasMandatoryUnitofMeasure" Then HasMandatoryUnitofMeasure = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HOPromotionByStoreMgmt" Then HOPromotionByStoreMgmt = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            ' ColorSchemeID is set here, after PrcModeSetcolours has already run at the top of the
            ' method.
            If rsReasonList.Rows(i)("TableLinkedTo") = "ColorSchemeID" Then ColorSchemeID = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HODB" Then HODB = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "Hasstocktakebysupplier" Then Hasstocktakebysupplier = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "PriceType" Then PriceType = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "TAXTerminology" Then TAXTerminology = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "CataloguePageNo_Aisle" Then CataloguePageNo_Aisle = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "WEIGHTSTOCKINPRODUCTSLIST" Then WEIGHTSTOCKINPRODUCTSLIST = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "CatalogueusedasRecipe" Then CatalogueusedasRecipe = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "ManageBatchNo" Then ManageBatchNo = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "BatchNoMandatory" Then BatchNoMandatory = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "HasQuickMenus" Then HasQuickMenus = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "ProductionScreen" Then ProductionScreen = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            If rsReasonList.Rows(i)("TableLinkedTo") = "GenerateBatchNoProductionScreen" Then GenerateBatchNoProductionScreen = getStringValue(rsReasonList.Rows(i)("Reason"), True)
            ' Last key in the chain; a new switch needs both an If here and its name in the IN
            ' list of the query above.
            If rsReasonList.Rows(i)("TableLinkedTo") = "DisplayVATBreakDownOnReceipt" Then DisplayVATBreakDownOnReceipt = getStringValue(rsReasonList.Rows(i)("Reason"), True)
        Next
        ' Only this working table is disposed; the printer table loaded earlier is kept.
        rsReasonList.Dispose()

        ' Email settings load only on the success path, after the branch values and switches are
        ' in place.
        MODEMAIL.GetEmailSettings()

        ' Conversion rows load only when the switch is exactly "Yes"; any other value, including
        ' an empty one, skips the load and leaves DTMULTLANGCTRLS as it was.
        If SHOWMULTILANGUAGECTRLS = "Yes" Then
            ' Apostrophes in the language value are doubled so it stays a single SQL literal; for
            ' example A'B is sent as 'A''B'.
            DTMULTLANGCTRLS = LoadDataTable("Select * from LanguageControlsConversion where LanguageType='" & Replace(SHOWMULTILANGUAGECTRLS_LANG, "'", "''") & "'")
        End If
    End Function

End Module
