' Builds a grid of products to label, one row per product with a label count, and adds promotion
' text for the Was/Now and MultiBuy roll formats. It then writes one TempBarCodes row per label
' copy and prints them through the report chosen by name in cmb_Products_Labels. Rows reach the
' grid either one at a time from a scanned barcode or in bulk from the unprinted entries of
' ShelfEdge_ProductsList. The grid keeps a header at row 0 and a blank entry row at the bottom;
' columns 0 and 2 hold the product code, 3 the description, 4 the quantity, 5 the barcode and 6 to
' 9 the offer text. Printing needs TempBarCodes rebuilt first, and the roll formats also need a
' barcode printer set for the current till.
Imports C1.Win.C1FlexGrid
Imports ADODB
Public Class frmShelfEdge

    ''' <summary>
    ''' Stores the chosen label format in the General_ReasonList row tagged DefaultPrintType. The
    ''' row is inserted when none exists and overwritten otherwise, so repeated clicks do not add
    ''' new rows.
    ''' </summary>
    Private Sub cmdProduct_setasdefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProduct_setasdefault.Click
        Dim rsTemp As DataTable
        rsTemp = LoadDataTable("Select * from General_ReasonList where TableLinkedTo='DefaultPrintType'")

        If rsTemp.Rows.Count = 0 Then
            ExcuteQry_SqlConn_Scalar("Insert into General_ReasonList(Reason,TableLinkedTo) values ('" & FixQuotes(cmb_Products_Labels.Text) & "','DefaultPrintType')")
        Else
            ExcuteQry_SqlConn_Scalar("Update General_ReasonList set Reason='" & FixQuotes(cmb_Products_Labels.Text) & "' where TableLinkedTo='DefaultPrintType'")
        End If
    End Sub


    ''' <summary>
    ''' Adds the product typed or scanned into txt_Products_Barcode as the bottom grid row. The text
    ''' is first looked up as a supplier barcode; if that maps to a central product code, that code
    ''' is used, otherwise the text itself is treated as a central product code.
    ''' </summary>
    Private Sub CMD_pRODUCTS_lABELS_aDD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_pRODUCTS_lABELS_aDD.Click
        Dim dtBarCodes As DataTable

        ' Only live (is_deleted='N') barcode rows count; when several match, the first returned
        ' row wins.
        dtBarCodes = LoadDataTable("Select CentralProductCode from Product_Supplier_BarCodes where is_deleted='N' and Supplier_Product_Code='" & FixQuotes(txt_Products_Barcode.Text) & "'")
        Dim centralcode As String
        If (dtBarCodes.Rows.Count > 0) Then
            centralcode = dtBarCodes.Rows(0)(0)
        End If
        dtBarCodes.Dispose()
        ' If no barcode matched, centralcode was never assigned and is Nothing, which VB string
        ' equality treats as equal to "", so this branch runs.
        If centralcode = "" Then

            ' Both queries fill the current blank entry row (the last row) with the same column
            ' layout: code in columns 0 and 2, description, the quantity from txt_Products_Qty,
            ' and the typed text as the barcode. In both cases the barcode column keeps the typed
            ' text, not the central code.
            FillGridAddFromRow("Select central_product_code,'' as srno,central_product_code,Product_Description," & getDecimalValue(txt_Products_Qty.Text) & ",'" & FixQuotes(txt_Products_Barcode.Text) & "' from Product_Master where Is_Deleted='N' and Central_Product_Code='" & FixQuotes(txt_Products_Barcode.Text) & "'", grd_Products_Labels.Rows.Count - 1, grd_Products_Labels, True, False)
        Else
            FillGridAddFromRow("Select central_product_code,'' as srno,central_product_code,Product_Description," & getDecimalValue(txt_Products_Qty.Text) & ",'" & FixQuotes(txt_Products_Barcode.Text) & "' from Product_Master where Is_Deleted='N' and Central_Product_Code='" & FixQuotes(centralcode) & "'", grd_Products_Labels.Rows.Count - 1, grd_Products_Labels, True, False)
        End If
        ' Column 2 stays empty when Product_Master has no live row for the code, so an unknown
        ' product leaves the entry row blank and no new row is added.
        If getStringValue(grd_Products_Labels.Item(grd_Products_Labels.Rows.Count - 1, 2), True) <> "" Then
            ' Only the two 55 * 36 promotion formats get offer text in columns 6 to 9; these
            ' comparisons must match the combo items exactly.
            If cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 Was/Now" Then
                If getStringValue(grd_Products_Labels.Item(grd_Products_Labels.Rows.Count - 1, 0), True) <> "" Then
                    getPromotionPrices(grd_Products_Labels.Rows.Count - 1, grd_Products_Labels.Item(grd_Products_Labels.Rows.Count - 1, 0), "Reduction")
                End If
            End If
            If cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 MultiBuy" Then
                If getStringValue(grd_Products_Labels.Item(grd_Products_Labels.Rows.Count - 1, 0), True) <> "" Then
                    getPromotionPrices(grd_Products_Labels.Rows.Count - 1, grd_Products_Labels.Item(grd_Products_Labels.Rows.Count - 1, 0), "Family")
                End If
            End If
            ' Appends a fresh blank row so the next scan has an entry row to fill.
            grd_Products_Labels.Rows.Add()
        End If

        ' Resets the inputs for the next scan, with quantity back to 1, then refreshes the label
        ' total.
        txt_Products_Barcode.Text = ""
        txt_Products_Qty.Text = 1

        txt_Products_Barcode.Focus()
        DisplayTotal()


    End Sub
    ''' <summary>
    ''' Sums column 4 over all data rows into lblTotalLabels. Row 0 (the header) is skipped, as are
    ''' rows with an empty quantity such as the trailing entry row. For example, quantities 2 and 3
    ''' plus an empty row give 5. The running total is held as an Integer.
    ''' </summary>
    Private Sub DisplayTotal()
        Dim inc As Integer
        lblTotalLabels.Text = 0
        Dim ttlqty As Integer

        For inc = 1 To grd_Products_Labels.Rows.Count - 1
            If Len(grd_Products_Labels.Item(inc, 4)) > 0 Then
                ttlqty = ttlqty + grd_Products_Labels.Item(inc, 4)
            End If

        Next
        lblTotalLabels.Text = ttlqty
    End Sub


    ''' <summary>
    ''' Enter in the barcode box moves focus to the quantity box, but only when some text was
    ''' entered; the add button does the actual lookup.
    ''' </summary>
    Private Sub txt_Products_Barcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Products_Barcode.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If getStringValue(txt_Products_Barcode.Text, True) <> "" Then
                txt_Products_Qty.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes promotion text into columns 6 to 9 of the given grid row; the print step later copies
    ''' these into OfferDesc1 to OfferDesc4. ptype "Reduction" gives Was/Now text and "Family" gives
    ''' a unit price plus a multibuy price; any other value leaves the row unchanged.
    ''' </summary>
    Public Sub getPromotionPrices(ByVal rownum As Integer, ByVal productcode As String, ByVal ptype As String)
        If ptype = "Reduction" Then
            Dim rsProdCode As DataTable
            ' Calls the stored procedure with the product code and 1; only its first row is used,
            ' and with no rows the columns stay as they were.
            rsProdCode = LoadDataTable("sp_GetFreeProductsPromotion '" & FixQuotes(productcode) & "',1")
            If rsProdCode.Rows.Count > 0 Then
                grd_Products_Labels.Item(rownum, 6) = "Was  "
                grd_Products_Labels.Item(rownum, 7) = currencySymbol & FormatNumber(getDecimalValue(rsProdCode.Rows(0)("ProductPrice")), 2)
                grd_Products_Labels.Item(rownum, 8) = "Now  "
                Dim discount As Decimal
                ' The Now price is the base price reduced by the percentage. A price of 10.00 with
                ' Discount_Percentage 25 gives 10.00 * (100 - 25) / 100 = 7.50, shown with the
                ' currency symbol and two decimals.
                discount = getDecimalValue(rsProdCode.Rows(0)("ProductPrice")) * ((100 - getDecimalValue(rsProdCode.Rows(0)("Discount_Percentage"))) / 100)
                grd_Products_Labels.Item(rownum, 9) = currencySymbol & FormatNumber(discount, 2)
            End If
            rsProdCode.Dispose()
        End If
        If ptype = "Family" Then
            ' Errors in the multibuy lookup are swallowed, leaving whatever offer text had already
            ' been written to the row.
            Try
                Dim rsGetPrices As DataTable
                ' Sorted by Number_Of_Items, so the first row is the smallest tier, shown as the
                ' single-item price, and the second row is the next tier.
                rsGetPrices = LoadDataTable("Select * from Product_qty_pricelist where IS_DELETED='N' and Centralproductcode='" & FixQuotes(productcode) & "' Order by Number_Of_Items")
                If rsGetPrices.Rows.Count > 0 Then
                    grd_Products_Labels.Item(rownum, 6) = currencySymbol & FormatNumber(getDecimalValue(rsGetPrices.Rows(0)("Price")), 2)
                    grd_Products_Labels.Item(rownum, 7) = "  Each"
                    If rsGetPrices.Rows.Count > 1 Then
                        ' The multibuy total is that tier's Price times its item count.
                        ' Number_Of_Items 3 with Price 0.80 shows "3 for " and 2.40. With only one
                        ' tier, columns 8 and 9 are left as they were.
                        grd_Products_Labels.Item(rownum, 8) = getDecimalValue(rsGetPrices.Rows(1)("Number_Of_Items")) & " for "
                        grd_Products_Labels.Item(rownum, 9) = currencySymbol & FormatNumber(getDecimalValue(rsGetPrices.Rows(1)("Price")) * getDecimalValue(rsGetPrices.Rows(1)("Number_Of_Items")), 2)
                    End If
                End If
                rsGetPrices.Dispose()
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Loads every product still waiting in the print queue (ShelfEdge_ProductsList rows with
    ''' printedref null or 0) into the grid, starting at the selected row. It then adds promotion
    ''' text when a promotion format is chosen.
    ''' </summary>
    Private Sub cmdImportfromPrintqueue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportfromPrintqueue.Click
        ' Quantity per product is 1 when chk_Products_Labels is ticked, otherwise the product's
        ' Physical_Qty. The barcode is the first live supplier barcode longer than five characters
        ' for a single-item pack (NumberOfItems null, 0 or 1), falling back to the central product
        ' code when none exists.
        FillGridFromRow("SELECT distinct(Central_Product_Code),'' as SrNo,Central_Product_Code,Product_Description," & IIf(chk_Products_Labels.Checked = True, "1", "(Select Top 1 Physical_Qty from Product_Master where Product_Master.Central_Product_Code=ViewProductsLinktoPricing.Central_Product_Code)") & " as Qty,isNull((Select Top 1 Supplier_Product_Code from Product_Supplier_BarCodes where Product_Supplier_BarCodes.CentralProductCode=Central_Product_Code and  (isNull(NumberOfItems,1)=1 or NumberOfItems=0)and Is_Deleted='N' and len(Supplier_Product_Code)>5),ViewProductsLinktoPricing.Central_Product_Code)  as BarCode from ViewProductsLinktoPricing where Central_Product_Code in ( Select distinct ProductCode from ShelfEdge_ProductsList where isNull(printedref,0)=0)", grd_Products_Labels.RowSel, grd_Products_Labels)
        ' Promotion text is fetched for every data row with a code in column 0, including rows
        ' that were in the grid before the import.
        If cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 Was/Now" Then
            Dim inc As Integer
            For inc = 1 To grd_Products_Labels.Rows.Count - 1
                If getStringValue(grd_Products_Labels.Item(inc, 0), True) <> "" Then
                    getPromotionPrices(inc, grd_Products_Labels.Item(inc, 0), "Reduction")
                End If
            Next
        End If
        If cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 MultiBuy" Then
            Dim inc As Integer
            For inc = 1 To grd_Products_Labels.Rows.Count - 1
                If getStringValue(grd_Products_Labels.Item(inc, 0), True) <> "" Then
                    getPromotionPrices(inc, grd_Products_Labels.Item(inc, 0), "Family")
                End If
            Next
        End If
        ' Restores the blank entry row at the bottom before recounting labels.
        grd_Products_Labels.Rows.Add()
        DisplayTotal()
    End Sub


    ''' <summary>
    ''' Asks for confirmation, then stamps all queued entries with one new reference so the import
    ''' no longer picks them up.
    ''' </summary>
    Private Sub cmdClearPrintQueue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearPrintQueue.Click
        If MsgBox("Are you sure you want to clear print queue", vbQuestion + vbYesNo, AppTitle) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' GetMaxID supplies the reference, and every entry still at null or 0 gets that same
        ' value; entries are marked rather than deleted.
        ExcuteQry_SqlConn_Scalar("Update ShelfEdge_ProductsList set printedref=" & GetMaxID("ServiceBarCode") & " where isNull(printedref,0)=0")
        MsgBox("Cleared print queue", MsgBoxStyle.Information, AppTitle)
    End Sub

    ''' <summary>
    ''' Dropping to one row keeps only the header, and going back to two adds a single empty entry
    ''' row; the format selection is also cleared.
    ''' </summary>
    Private Sub cmd_Products_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Products_Clear.Click
        grd_Products_Labels.Rows.Count = 1
        grd_Products_Labels.Rows.Count = 2
        cmb_Products_Labels.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Rebuilds TempBarCodes with one row per label, then sends it to the report matching the
    ''' chosen format. Sheet formats open through DisplayReport. Roll formats print straight to the
    ''' till's barcode printer, either as one job or as one job per label.
    ''' </summary>
    Private Sub cmdPrintProductReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintProductReports.Click
        Dim k, inc, j, st As Integer
        Dim rsBar, rsVerify As Recordset
        Dim sSQL As String
        Try
            Me.Cursor = Cursors.WaitCursor
            rsBar = New Recordset
            ' The table is emptied first, so each print run holds only this run's labels.
            ExcuteQry_SqlConn_Scalar("Delete from TempBarCodes")
            rsVerify = New Recordset
            rsBar.Open("Select * from TempBarcodes", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ' Inserts position - 1 placeholder rows with barcode '.', so printing on a partly used
            ' sheet starts at the chosen label position. Position 5 gives four placeholders, and
            ' position 1 gives none.
            For st = 1 To getDecimalValue(txt_Products_LabelPosition.Text) - 1
                ExcuteQry_SqlConn_Scalar("Insert into TempBarcodes(Barcode) values ('.')")
            Next

            ' Rows with no code in column 2 or a quantity of 0 or less are skipped, which leaves
            ' out the blank entry row.
            For inc = 1 To grd_Products_Labels.Rows.Count - 1
                If Len(grd_Products_Labels.Item(inc, 2)) > 0 And grd_Products_Labels.Item(inc, 4) > 0 Then
                    Dim createCnt As Integer
                    createCnt = grd_Products_Labels.Item(inc, 4)
                    ' One TempBarCodes record is added per copy, so a quantity of 3 makes three
                    ' identical label rows, each built from a fresh query.
                    For j = 1 To createCnt
                        ' The Option 2 ticket also needs the catalogue description as
                        ' CookDescription; all other formats use the same query without it.
                        If cmb_Products_Labels.Text <> "Shelf Edge Tickets 70 * 30 Option 2" Then
                            rsVerify = FetchRs("Select *,isNull((Select Top 1 Supplier_Product_Code from Product_Supplier_BarCodes where Product_Supplier_BarCodes.CentralProductCode=Central_Product_Code and Is_Deleted='N' and len(Supplier_Product_Code)>3),'') as BarCode,(Select Top 1 Br_Name from Branch_Information) as BranchName,(Select Top 1 BR_EMAIL from Branch_Information) as BranchEmail,isNull((Select Top 1 Supplier_Code from Product_Supplier_BarCodes where Product_Supplier_BarCodes.CentralProductCode=Central_Product_Code and Is_Deleted='N'),'') as SupplierCode,isNull((Select Category_Name2 from Product_Categories_Level2 where Category_Id2=(Select Category_ID2 from Product_Master where Central_Product_Code=ViewProductsLinktoPricing.Central_Product_Code )),'') as Brand,isNull((Select Top 1 Unit_Of_Sale_Equivalent from Product_Supplier_BarCodes where isNull(Supplier_Code,'')<>'' and Product_Supplier_BarCodes.CentralProductCode=Central_Product_Code and Is_Deleted='N'),'') as CaseQty" & _
                                           " from ViewProductsLinktoPricing where Central_Product_Code='" & FixQuotes(grd_Products_Labels.Item(inc, 2)) & "'")
                        Else
                            rsVerify = FetchRs("Select *,isNull((Select Top 1 Supplier_Product_Code from Product_Supplier_BarCodes where Product_Supplier_BarCodes.CentralProductCode=Central_Product_Code and Is_Deleted='N' and len(Supplier_Product_Code)>3),'') as BarCode,(Select Top 1 Br_Name from Branch_Information) as BranchName,(Select Top 1 BR_EMAIL from Branch_Information) as BranchEmail,isNull((Select Top 1 Supplier_Code from Product_Supplier_BarCodes where Product_Supplier_BarCodes.CentralProductCode=Central_Product_Code and Is_Deleted='N'),'') as SupplierCode,isNull((Select Category_Name2 from Product_Categories_Level2 where Category_Id2=(Select Category_ID2 from Product_Master where Central_Product_Code=ViewProductsLinktoPricing.Central_Product_Code )),'') as Brand,(Select isNull(Catalogue_Description,'') from Product_Master where Central_Product_Code=ViewProductsLinktoPricing.Central_Product_Code) as CookDescription,isNull((Select Top 1 Unit_Of_Sale_Equivalent from Product_Supplier_BarCodes where isNull(Supplier_Code,'')<>'' and Product_Supplier_BarCodes.CentralProductCode=Central_Product_Code and Is_Deleted='N'),'') as CaseQty" & _
                                                      " from ViewProductsLinktoPricing where Central_Product_Code='" & FixQuotes(grd_Products_Labels.Item(inc, 2)) & "'")
                        End If
                        ' Product details come from the first row of rsVerify, because the cursor
                        ' has not moved yet.
                        rsBar.AddNew()
                        rsBar.Fields("CentralCode").Value = rsVerify.Fields("Central_Product_Code").Value
                        If cmb_Products_Labels.Text <> "Shelf Edge Tickets 70 * 30 Option 2" Then
                            rsBar.Fields("Description").Value = grd_Products_Labels.Item(inc, 3)
                            rsBar.Fields("CompanyName").Value = rsVerify.Fields("BranchName").Value
                        Else
                            rsBar.Fields("Description").Value = grd_Products_Labels.Item(inc, 3) + "/*/*/" + rsVerify.Fields("CookDescription").Value
                            rsBar.Fields("CompanyName").Value = rsVerify.Fields("Product_Name").Value
                        End If

                        rsBar.Fields("VAT").Value = rsVerify.Fields("Vat_Percentage").Value

                        rsBar.Fields("Unit").Value = rsVerify.Fields("UnitName").Value
                        ' The barcode comes from grid column 5, the typed or imported barcode, not
                        ' from the BarCode column the query computes.
                        rsBar.Fields("BarCode").Value = getStringValue(grd_Products_Labels.Item(inc, 5), True)
                        ' SupressPrice is 0 only for the 24-per-sheet without-price format and 1
                        ' for every other format.
                        If cmb_Products_Labels.Text = "Bar Codes 24 Per Sheet without Price" Then
                            rsBar.Fields("SupressPrice").Value = 0
                        Else
                            rsBar.Fields("SupressPrice").Value = 1
                        End If

                        rsBar.Fields("Category").Value = rsVerify.Fields("Category_Name1").Value
                        rsBar.Fields("URL").Value = rsVerify.Fields("BranchEmail").Value
                        ' Gives "SupplierCode/CentralCode", or just the central code when the
                        ' product has no supplier code.
                        rsBar.Fields("Supplierproduct_Code").Value = IIf(Len(rsVerify.Fields("SupplierCode").Value) > 0, rsVerify.Fields("SupplierCode").Value & "/", "") & rsVerify.Fields("Central_Product_Code").Value
                        rsBar.Fields("Brand").Value = getStringValue(rsVerify.Fields("Brand").Value, True)
                        rsBar.Fields("OfferDesc1").Value = getStringValue(grd_Products_Labels.Item(inc, 6), False)
                        rsBar.Fields("OfferDesc2").Value = getStringValue(grd_Products_Labels.Item(inc, 7), False)
                        rsBar.Fields("OfferDesc3").Value = getStringValue(grd_Products_Labels.Item(inc, 8), False)
                        rsBar.Fields("OfferDesc4").Value = getStringValue(grd_Products_Labels.Item(inc, 9), False)
                        rsBar.Fields("PackQty").Value = getStringValue(rsVerify.Fields("CaseQty").Value, True)

                        ' Each row the view returns for the product fills the next of
                        ' Price1..Price5 and NumberOfItems1..NumberOfItems5; rows beyond the fifth
                        ' are read but not stored.
                        k = 1
                        Do While Not rsVerify.EOF
                            If k < 6 Then
                                rsBar.Fields("Price" & k).Value = rsVerify.Fields("Price").Value
                                rsBar.Fields("NumberOfItems" & k).Value = rsVerify.Fields("Number_Of_Items").Value
                                k = k + 1
                            End If

                            rsVerify.MoveNext()
                        Loop
                        ' The record is saved only after the price tiers are filled, and rsVerify
                        ' is closed before the next copy queries it again.
                        rsBar.Update()
                        rsVerify.Close()
                    Next
                End If
            Next
            rsBar.Close()

            ' The report file is chosen by exact comparison with the combo text; text that matches
            ' no branch still builds TempBarCodes but prints nothing.
            If cmb_Products_Labels.Text = "Shelf Edge Tickets" Then
                DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crptShelfEdgeTickets_Small.rpt", False, 55, "Shelf Edge Tickets ")
            ElseIf cmb_Products_Labels.Text = "Zone Bas Labels" Then
                DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crptShelfEdgeTickets_ZoneBas.rpt", False, 55, "Zone Bas Lbels")
            ElseIf cmb_Products_Labels.Text = "Bar Codes 27 Per Sheet" Then
                DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes.rpt", False, 55, "Bar Codes")
            ElseIf cmb_Products_Labels.Text = "Bar Codes 24 Per Sheet with Price 58 * 32" Then
                DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_24_Price_58_32.rpt", False, 55, "Bar Codes")
            ElseIf cmb_Products_Labels.Text = "Bar Codes 27 Per Sheet with Price" Then
                DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_BarCodes_27WithPrice.rpt", False, 55, "Bar Codes")
            ElseIf cmb_Products_Labels.Text = "Bar Codes 24 Per Sheet" Then
                DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_24.rpt", False, 55, "Bar Codes")
            ElseIf cmb_Products_Labels.Text = "Bar Codes 65 Per Sheet" Then
                DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_65.rpt", False, 55, "Bar Codes")
            ElseIf cmb_Products_Labels.Text = "Bar Codes 21 Per Sheet with Price" Then
                DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_21_Price.rpt", False, 55, "Bar Codes")
            ElseIf cmb_Products_Labels.Text = "Bar Codes 24 Per Sheet with Price" Or cmb_Products_Labels.Text = "Bar Codes 24 Per Sheet without Price" Then
                DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_24_Price.rpt", False, 55, "Bar Codes")
            ElseIf cmb_Products_Labels.Text = "Shelf Edge Tickets 70 * 30" Then
                DisplayReport("Select * from TempBarCodes", "..\Reports\Products\ShelfEdge7030.rpt", False, 55, "Bar Codes")
            ElseIf cmb_Products_Labels.Text = "Bar Codes 65 Per Sheet with Price" Then
                DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_65_withPrice.rpt", False, 55, "Bar Codes")
            ElseIf cmb_Products_Labels.Text = "Shelf Edge Tickets 70 * 30 Option 2" Then
                DisplayReport("Select * from TempBarCodes", "..\Reports\Products\ShelfEdge7cm3cm.rpt", False, 55, "Bar Codes")
            ElseIf cmb_Products_Labels.Text = "Bar Codes Label for Roll 50 * 25" Then
                Dim rsTillSetting As New Recordset
                ' The roll formats print to the printer named in TillSettings for the current
                ' till, Appinfo(4). rsBar is reused for this lookup because the TempBarCodes
                ' recordset is already closed. If no row exists, the user is told to set one and
                ' nothing prints.
                rsBar = FetchRs("Select BarCodePrinter from TillSettings where TillNo='" & FixQuotes(Appinfo(4)) & "'")
                If Not rsBar.EOF Then
                    ' Unticked prints all labels in one job; ticked sends one job per TempBarCodes
                    ' row.
                    If chk_Products_Individual.Checked = False Then
                        PrintReporttoPrinter("Select * from TempBarCodes ", "..\Reports\Products\crpt1.rpt", rsBar.Fields(0).Value, 1, "")
                    Else
                        PrintIndividualLabels(rsBar.Fields(0).Value, "..\Reports\Products\crpt1.rpt")
                    End If
                Else
                    MsgBox("Please select the Bar code Printer in Till Settings", MsgBoxStyle.Information, AppTitle)
                End If
                rsBar.Close()
            ElseIf cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36" Or cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 Format 2" Or cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 Was/Now" Or cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 MultiBuy" Or cmb_Products_Labels.Text = "Bar Codes Label for Roll 38 * 25 with price" Or cmb_Products_Labels.Text = "Bar Codes Label for Roll 38 * 25 without price" Or cmb_Products_Labels.Text = "Bar Codes Label Dumbell" Then
                Dim rsTillSetting As New Recordset
                rsBar = FetchRs("Select BarCodePrinter from TillSettings where TillNo='" & FixQuotes(Appinfo(4)) & "'")
                If Not rsBar.EOF Then
                    If cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36" Then
                        If chk_Products_Individual.Checked = False Then
                            PrintReporttoPrinter("Select * from TempBarCodes", "..\Reports\Products\crpt_BarCodes 55_36.rpt", rsBar.Fields(0).Value, 1, "")
                        Else
                            PrintIndividualLabels(rsBar.Fields(0).Value, "..\Reports\Products\crpt_BarCodes 55_36.rpt")
                        End If

                    ElseIf cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 Format 2" Then
                        If chk_Products_Individual.Checked = False Then
                            PrintReporttoPrinter("Select * from TempBarCodes", "..\Reports\Products\crpt_BarCodes 55_36_Format2.rpt", rsBar.Fields(0).Value, 1, "")
                        Else
                            PrintIndividualLabels(rsBar.Fields(0).Value, "..\Reports\Products\crpt_BarCodes 55_36_Format2.rpt")
                        End If

                    ElseIf cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 Was/Now" Then
                        If chk_Products_Individual.Checked = False Then
                            PrintReporttoPrinter("Select * from TempBarCodes", "..\Reports\Products\crpt_BarCodes 55_36_Format3.rpt", rsBar.Fields(0).Value, 1, "")
                        Else
                            PrintIndividualLabels(rsBar.Fields(0).Value, "..\Reports\Products\crpt_BarCodes 55_36_Format3.rpt")
                        End If

                    ElseIf cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 MultiBuy" Then
                        If chk_Products_Individual.Checked = False Then
                            PrintReporttoPrinter("Select * from TempBarCodes", "..\Reports\Products\crpt_BarCodes 55_36_Format4.rpt", rsBar.Fields(0).Value, 1, "")
                        Else
                            PrintIndividualLabels(rsBar.Fields(0).Value, "..\Reports\Products\crpt_BarCodes 55_36_Format4.rpt")
                        End If


                    ElseIf cmb_Products_Labels.Text = "Bar Codes Label for Roll 38 * 25 with price" Then
                        If chk_Products_Individual.Checked = False Then
                            PrintReporttoPrinter("Select * from TempBarCodes", "..\Reports\Products\crpt_BarCodes 38_25.rpt", rsBar.Fields(0).Value, 1, "")
                        Else
                            PrintIndividualLabels(rsBar.Fields(0).Value, "..\Reports\Products\crpt_BarCodes 38_25.rpt")
                        End If

                    ElseIf cmb_Products_Labels.Text = "Bar Codes Label for Roll 38 * 25 without price" Then
                        If chk_Products_Individual.Checked = False Then
                            PrintReporttoPrinter("Select * from TempBarCodes", "..\Reports\Products\crpt_BarCodes 38_25_withoutprice.rpt", rsBar.Fields(0).Value, 1, "")
                        Else
                            PrintIndividualLabels(rsBar.Fields(0).Value, "..\Reports\Products\crpt_BarCodes 38_25_withoutprice.rpt")
                        End If

                    ElseIf cmb_Products_Labels.Text = "Bar Codes Label Dumbell" Then
                        If chk_Products_Individual.Checked = False Then
                            PrintReporttoPrinter("Select * from TempBarCodes", "..\Reports\Products\crptJewelleryTag.rpt", rsBar.Fields(0).Value, 1, "")
                        Else
                            PrintIndividualLabels(rsBar.Fields(0).Value, "..\Reports\Products\crptJewelleryTag.rpt")
                        End If


                    End If
                Else
                    MsgBox("Please select the Bar code Printer in Till Settings", MsgBoxStyle.Information, AppTitle)
                End If
                rsBar.Close()
            End If
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' On any failure the cursor is restored and both recordsets are closed, rsVerify only
            ' while still open, before the error is shown. TempBarCodes keeps whatever rows were
            ' written.
            Me.Cursor = Cursors.Default
            If rsVerify IsNot Nothing AndAlso (rsVerify.State And ObjectStateEnum.adStateOpen) <> 0 Then
                rsVerify.Close()
            End If
            CloseRecordset(rsBar)
            MsgBox("Error in Printing Labels " & ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub
    ''' <summary>
    ''' Prints each TempBarCodes row as its own job by filtering the report query on TempID,
    ''' including any '.' placeholder rows from the label-position step.
    ''' </summary>
    Private Sub PrintIndividualLabels(ByVal printerName As String, ByVal reportname As String)
        Dim dt As DataTable
        Dim inc As Integer
        dt = LoadDataTable("Select * from TempBarcodes")
        For inc = 0 To dt.Rows.Count - 1
            PrintReporttoPrinter("Select * from TempBarCodes where TempID=" & dt.Rows(inc).Item("TempID"), reportname, printerName, 1, "")
        Next
        dt.Dispose()

    End Sub

End Class
