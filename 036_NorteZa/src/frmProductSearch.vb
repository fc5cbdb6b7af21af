' Product lookup dialog: the user fills filter boxes and cascading category lists, a search builds
' a SQL query over ViewProductsSummaryQuery, and the result is loaded into an 11-column
' C1FlexGrid. Chosen rows go back to the caller as a comma-separated list of quoted product codes
' in SearchStr. The caller sets CallingForm and SelectSingleValue before showing the form, because
' the search and select handlers branch on them, and reads SearchStr after the form closes. When
' ExportExcelPrice is True, extra buttons queue grid rows in the ExcelQueue table, mark the queue
' cleared, and pass the queued products to InsertIntoExcel.
Imports ADODB
Imports C1.Win.C1FlexGrid

Public Class frmProductSearch

    ''' <summary>
    ''' Result for the caller: quoted codes joined by commas, for example 'P01','P07', a form that
    ''' fits inside a SQL IN list. The select handlers append to its current value rather than
    ''' resetting it.
    ''' </summary>
    Public SearchStr As String
    ''' <summary>
    ''' Working search query, rebuilt from the base SELECT on every Search or Export click.
    ''' </summary>
    Dim str As String
    ''' <summary>
    ''' When True, the Select button returns only the first selected product and closes, instead of
    ''' collecting every selected row.
    ''' </summary>
    Public SelectSingleValue As Boolean

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the grid to two rows and 11 columns whose order matches the 11 fields of the search
    ''' query. Column 0 gets no caption, and the select and queue handlers read each row's product
    ''' code from it. The query lists Central_Product_Code first for that slot.
    ''' </summary>
    Private Sub IntializeGrids()

        grdProductsList.Clear()
        grdProductsList.Cols.Count = 11
        grdProductsList.Rows.Count = 2

        grdProductsList.Cols(1).Caption = "Sr.No."
        grdProductsList.Cols(1).Width = 50
        grdProductsList.Cols(1).AllowEditing = False
        grdProductsList.Cols(1).TextAlign = TextAlignEnum.CenterCenter

        Dim intLoop As Integer
        ' Numbers each non-fixed row of the freshly sized grid with its own row index.
        For intLoop = grdProductsList.Rows.Fixed To grdProductsList.Rows.Count - 1
            grdProductsList(intLoop, 1) = intLoop
        Next

        grdProductsList.Cols(2).Caption = "Product Code"
        grdProductsList.Cols(2).Width = 100
        grdProductsList.Cols(2).AllowEditing = False
        grdProductsList.Cols(2).TextAlign = TextAlignEnum.LeftCenter

        grdProductsList.Cols(3).Caption = "Name"
        grdProductsList.Cols(3).Width = 175
        grdProductsList.Cols(3).AllowEditing = False
        grdProductsList.Cols(3).TextAlign = TextAlignEnum.LeftCenter

        grdProductsList.Cols(4).Caption = "Description"
        grdProductsList.Cols(4).Width = 230
        grdProductsList.Cols(4).AllowEditing = False
        grdProductsList.Cols(4).TextAlign = TextAlignEnum.LeftCenter


        grdProductsList.Cols(5).Caption = "Vat"
        ' Wholesale pricing shows the configured tax term in place of the Vat caption, and the
        ' column keeps the same data.
        If PriceType = "Wholesale" Then grdProductsList.Cols(5).Caption = TAXTerminology
        grdProductsList.Cols(5).Width = 52
        grdProductsList.Cols(5).DataType = GetType(System.Decimal)
        ' The format pads to two integer digits, so a rate of 5 shows as 05.00.
        grdProductsList.Cols(5).Format = "00.00"
        grdProductsList.Cols(5).AllowEditing = False
        grdProductsList.Cols(5).TextAlign = TextAlignEnum.LeftCenter

        grdProductsList.Cols(6).Caption = "Max. Level"
        grdProductsList.Cols(6).Width = 75
        grdProductsList.Cols(6).AllowEditing = False
        grdProductsList.Cols(6).TextAlign = TextAlignEnum.LeftCenter

        grdProductsList.Cols(7).Caption = "Min. Level"
        grdProductsList.Cols(7).Width = 75
        grdProductsList.Cols(7).AllowEditing = False
        grdProductsList.Cols(7).TextAlign = TextAlignEnum.LeftCenter

        grdProductsList.Cols(8).Caption = "Unit Of Sale"
        grdProductsList.Cols(8).Width = 70
        grdProductsList.Cols(8).AllowEditing = False
        grdProductsList.Cols(8).TextAlign = TextAlignEnum.LeftCenter


        grdProductsList.Cols(9).Caption = "Stockable Item"
        grdProductsList.Cols(9).Width = 85
        ' Boolean column for the query's 0/1 NonStockable field, which is 1 (checked) unless
        ' NonStockableItem is 'Y'.
        grdProductsList.Cols(9).DataType = GetType(System.Boolean)
        grdProductsList.Cols(9).AllowEditing = False
        grdProductsList.Cols(9).TextAlign = TextAlignEnum.LeftCenter

        grdProductsList.Cols(10).Caption = "Main Category"
        grdProductsList.Cols(10).Width = 140
        grdProductsList.Cols(10).AllowEditing = False
        grdProductsList.Cols(10).TextAlign = TextAlignEnum.LeftCenter


    End Sub
    ''' <summary>
    ''' Set by the caller. The search opens a different WHERE clause for an empty value, for
    ''' Clothing, and for Retail or Products_Main, and Select refuses mixed products only for
    ''' Products_Main.
    ''' </summary>
    Public CallingForm As String

    ''' <summary>
    ''' The grid layout is built before FillDefaults loads the lists, and the three Excel queue
    ''' buttons are shown only when ExportExcelPrice is True.
    ''' </summary>
    Private Sub frmProductSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        prcSetColours(Me)


        txtCentralProductCode.Select()


        IntializeGrids()
        If ExportExcelPrice = True Then
            cmdExport.Visible = True
            cmdClearExcelQueue.Visible = True
            cmdAddtoexcelQueue.Visible = True
        End If
        FillDefaults()
    End Sub

    ''' <summary>
    ''' Loads the filter lists from non-deleted master rows. The level 2–4 category lists start
    ''' empty because only the category change handlers fill them.
    ''' </summary>
    Private Sub FillDefaults()

        cmbCategoryLevel2.Items.Clear()
        cmbCategoryLevel3.Items.Clear()
        cmbCategoryLevel4.Items.Clear()

        FillCombo(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N'")
        FillCombo(cmbUnitOfSale, "Select Distinct(Unit_Name) from Unit_Of_Measure where Is_Deleted='N'")
        FillCombo(cmbSupplierName, "Select distinct(Supplier_Name) from Supplier_Details where Is_Deleted='N'")
        FillCombo(cmbVat, "Select distinct(Vat_Percentage) from Vat_Master where Is_Deleted='N'")

        ' The aisle filter lists distinct non-empty Catalogue_PageNumber values and appears only
        ' when WEIGHTSTOCKINPRODUCTSLIST is Yes. Otherwise it is hidden and the unit-of-sale list
        ' takes the product name box's width.
        If WEIGHTSTOCKINPRODUCTSLIST = "Yes" Then
            FillCombo(cmbAisle, "Select distinct(Catalogue_PageNumber) from Product_Master where Is_Deleted='N' and isnull(Catalogue_PageNumber,'')<>'' order by Catalogue_PageNumber")
        Else
            lblAisle.Visible = False : cmbAisle.Visible = False
            cmbUnitOfSale.Width = txtProductName.Width
        End If

        txtCentralProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Blanks every TextBox inside GroupBox1, deselects each list and empties the grid; SearchStr
    ''' is left as it is.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        For Each ctl As Control In GroupBox1.Controls
            If TypeOf ctl Is TextBox Then ctl.Text = ""
        Next
        cmbVat.SelectedIndex = -1
        ' If level 1 had a selection, resetting it fires its change handler, which also empties
        ' the level 2–4 lists.
        cmbCategoryLevel1.SelectedIndex = -1
        cmbCategoryLevel2.SelectedIndex = -1
        cmbCategoryLevel3.SelectedIndex = -1
        cmbCategoryLevel4.SelectedIndex = -1
        cmbSupplierName.SelectedIndex = -1
        cmbUnitOfSale.SelectedIndex = -1
        cmbAisle.SelectedIndex = -1
        IntializeGrids()
    End Sub

    ''' <summary>
    ''' Start of the category cascade: any level 1 change wipes levels 2–4 so no lower choice from
    ''' the previous branch survives, then level 2 is refilled with the subcategories of the chosen
    ''' name.
    ''' </summary>
    Private Sub cmbCategoryLevel1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategoryLevel1.SelectedIndexChanged
        cmbCategoryLevel2.Items.Clear()
        cmbCategoryLevel3.Items.Clear()
        cmbCategoryLevel4.Items.Clear()
        'Retrieve Category summary as per selected Category1 
        If cmbCategoryLevel1.Text <> "" Then
            FillCombo(cmbCategoryLevel2, "SELECT   SubCategories.Category_Name2 FROM  SubCategories INNER JOIN Product_Categories_Level1 ON dbo.SubCategories.Category_ID1 = Product_Categories_Level1.Category_Id1 where Product_Categories_Level1.is_deleted='n' and SubCategories.is_deleted='n' and Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' order by Category_Name2")
        End If
    End Sub

    Private Sub cmbCategoryLevel2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategoryLevel2.SelectedIndexChanged
        cmbCategoryLevel3.Items.Clear()
        cmbCategoryLevel4.Items.Clear()
        'Retrieve Category summary as per selected Category2/1 
        If cmbCategoryLevel2.Text <> "" Then
            ' Both names are matched, so a level 2 name that also appears under another level 1
            ' category still yields only the chosen branch's level 3 entries.
            FillCombo(cmbCategoryLevel3, "Select Category_Name3 from ViewCategories123 where Category_Name2='" & FixQuotes(cmbCategoryLevel2.Text) & "' and Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' order by Category_Name3")
        End If
    End Sub
    ''' <summary>
    ''' Same pattern one level down: level 4 is filtered on all three chosen names at once.
    ''' </summary>
    Private Sub cmbCategoryLevel3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cmbCategoryLevel4.Items.Clear()
        If cmbCategoryLevel3.Text <> "" Then
            FillCombo(cmbCategoryLevel4, "Select Category_Name4 from ViewCategories1234 where Category_Name3='" & FixQuotes(cmbCategoryLevel3.Text) & "'  and Category_Name2='" & FixQuotes(cmbCategoryLevel2.Text) & "' and Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' order by Category_Name4")
        End If
    End Sub
    ''' <summary>
    ''' Shared by Search and Export, which are told apart by the sender's Name. The key handlers
    ''' pass cmdSearch as the sender, and the CType to Button means any sender must be a Button.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click, cmdExport.Click
        Dim Cl As Control = CType(sender, Button)
        ' Only a real search clears the grid first; an export leaves the current results on
        ' screen.
        If Cl.Name = "cmdSearch" Then IntializeGrids()

        ' Eleven fields in grid column order. DISTINCT collapses repeated rows from the view, and
        ' SrNo is an empty placeholder for column 1.
        str = "SELECT DISTINCT Central_Product_Code,'' as SrNo,Central_Product_Code as Code, Product_Name, Product_Description,Vat_Percentage, Stock_Max_Level, ReOrder_Level,(SELECT Unit_Name FROM Unit_Of_Measure WHERE Unit_Id = UnitOfSale) AS ProductUnitOfSale,  case when NonStockableItem='Y' then 0 else 1 end as NonStockable, Category_Name1 FROM ViewProductsSummaryQuery  "
        Dim strQueryForPriceChange As String
        strQueryForPriceChange = "SELECT DISTINCT Central_Product_Code FROM ViewProductsSummaryQuery  "


        ' Each recognised CallingForm starts the WHERE clause here, and every filter below is
        ' appended to it as ' and ...'. Clothing keeps products with a MainProductCode, while
        ' Retail and Products_Main keep those without one.
        If CallingForm = "" Then str = str & " Where 1=1"
        If CallingForm = "" Then strQueryForPriceChange = strQueryForPriceChange & " where 1=1"

        If CallingForm = "Clothing" Then str = str & " Where MainProductCode<>''"
        If CallingForm = "Clothing" Then strQueryForPriceChange = strQueryForPriceChange & " Where MainProductCode<>''"

        If CallingForm = "Retail" Or CallingForm = "Products_Main" Then str = str & " Where (MainProductCode is Null or MainProductCode='') "
        If CallingForm = "Retail" Or CallingForm = "Products_Main" Then strQueryForPriceChange = strQueryForPriceChange & " Where (MainProductCode is Null or MainProductCode='') "

        Dim rstBarcode As New ADODB.Recordset
        ' A barcode is first resolved to a product code through Product_Supplier_BarCodes, and
        ' that code is then matched exactly.
        If Trim(txtBarCode.Text) <> "" Then
            rstBarcode = FetchRs("Select CentralProductCode from Product_Supplier_BarCodes where Supplier_Product_Code='" & FixQuotes(txtBarCode.Text) & "' and is_Deleted='N'")

            ' Fallback for a miss: when Add0infrontofBarcode is Yes and the entry is under 13
            ' characters, the first character is dropped and the lookup retried, so 0501234 is
            ' retried as 501234. The shortened value also replaces the box's text.
            If rstBarcode.EOF And Add0infrontofBarcode = "Yes" And Len(txtBarCode.Text) < 13 Then
                txtBarCode.Text = txtBarCode.Text.Substring(1)
                rstBarcode.Close()
                rstBarcode = FetchRs("Select CentralProductCode from Product_Supplier_BarCodes where Supplier_Product_Code='" & FixQuotes(txtBarCode.Text) & "' and is_Deleted='N'")
            End If

            ' If the barcode is still unmatched, the search stops here. On the Search path the
            ' grid was already cleared, so the user sees no rows.
            If Not rstBarcode.EOF Then
                str = str & " and Central_Product_Code = '" & FixQuotes(rstBarcode.Fields(0).Value) & "' "
                strQueryForPriceChange = strQueryForPriceChange & " and Central_Product_Code = '" & FixQuotes(rstBarcode.Fields(0).Value) & "' "
            Else : rstBarcode.Close() : Exit Sub
            End If
            rstBarcode.Close()
        End If
        'Search criteria added to Query depending on value provided by user.
        If txtCentralProductCode.Text <> "" Then str = str & " and Central_Product_Code like '%" & FixQuotes(txtCentralProductCode.Text) & "%' " : strQueryForPriceChange = strQueryForPriceChange & " and Central_Product_Code like '%" & FixQuotes(txtCentralProductCode.Text) & "%' "
        If txtProductName.Text <> "" Then str = str & " and Product_Name like '%" & FixQuotes(txtProductName.Text) & "%' " : strQueryForPriceChange = strQueryForPriceChange & " and Product_Name like '%" & FixQuotes(txtProductName.Text) & "%' "
        If txtDescription.Text <> "" Then str = str & " and Product_Description like '%" & FixQuotes(txtDescription.Text) & "%' " : strQueryForPriceChange = strQueryForPriceChange & " and Product_Description like '%" & FixQuotes(txtDescription.Text) & "%' "
        If cmbUnitOfSale.Text <> "" Then str = str & " and UnitOfProduct= '" & FixQuotes(cmbUnitOfSale.Text) & "' " : strQueryForPriceChange = strQueryForPriceChange & " and UnitOfProduct= '" & FixQuotes(cmbUnitOfSale.Text) & "' "
        ' VAT is compared as a number without quotes; choosing 20 appends ' and Vat_Percentage
        ' =20'.
        If cmbVat.Text <> "" Then str = str & " and Vat_Percentage =" & cmbVat.Text : strQueryForPriceChange = strQueryForPriceChange & " and Vat_Percentage =" & cmbVat.Text

        ' The supplier match goes through the barcode table: it keeps products that have a
        ' non-deleted barcode row whose Supplier_code belongs to a non-deleted supplier of that
        ' name.
        If cmbSupplierName.Text <> "" Then str = str & " and   central_product_code in " & _
                " (Select CentralProductCode from Product_Supplier_BarCodes where Supplier_code in (select supplier_code from Supplier_Details where is_deleted='N' and supplier_Name ='" & FixQuotes(cmbSupplierName.Text) & "') and is_Deleted='N')" : strQueryForPriceChange = strQueryForPriceChange & " and  SupplierName='" & FixQuotes(cmbSupplierName.Text) & "'"

        If cmbCategoryLevel1.Text <> "" Then str = str & " and  Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "'" : strQueryForPriceChange = strQueryForPriceChange & " and  Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "'"
        ' Level 2 is matched through Product_master.subcategoryid against the subcategory ids
        ' found from the level 1 and level 2 names, not through a name column of the view.
        If cmbCategoryLevel2.Text <> "" Then
            Dim prdcodequery As String = "Select central_product_code from Product_master where Is_Deleted='N' and  subcategoryid in (SELECT   SubCategories.Category_ID2 FROM  SubCategories INNER JOIN Product_Categories_Level1 ON dbo.SubCategories.Category_ID1 = Product_Categories_Level1.Category_Id1 where Product_Categories_Level1.is_deleted='n' and SubCategories.is_deleted='n' and  Category_Name2='" & FixQuotes(cmbCategoryLevel2.Text) & "' and Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "')"
            str = str & " and  central_product_code in (" & prdcodequery & ")" : strQueryForPriceChange = strQueryForPriceChange & " and  central_product_code in (" & prdcodequery & ")"
        End If
        If cmbCategoryLevel3.Text <> "" Then str = str & " and  Category_Name3='" & FixQuotes(cmbCategoryLevel3.Text) & "'" : strQueryForPriceChange = strQueryForPriceChange & " and  Category_Name3='" & FixQuotes(cmbCategoryLevel3.Text) & "'"
        If cmbCategoryLevel4.Text <> "" Then str = str & " and  Category_Name4='" & FixQuotes(cmbCategoryLevel4.Text) & "'" : strQueryForPriceChange = strQueryForPriceChange & " and  Category_Name3='" & FixQuotes(cmbCategoryLevel3.Text) & "'"
        If cmbAisle.Text <> "" Then str = str & " and  Catalogue_PageNumber='" & FixQuotes(cmbAisle.Text) & "'" : strQueryForPriceChange = strQueryForPriceChange & " and  Catalogue_PageNumber='" & FixQuotes(cmbAisle.Text) & "'"

        str = str & " Order by Central_Product_Code "
        strQueryForPriceChange = strQueryForPriceChange & ""
        ' The grid is loaded only on the Search path. Export runs its own query over ExcelQueue
        ' codes not yet marked cleared and does not use the filters built above.
        If Cl.Name = "cmdSearch" Then FillGrid(str, grdProductsList, True, False)
        If Cl.Name = "cmdExport" Then
            InsertIntoExcel("Products", "Select  * from Excel_ProductsTemplate where [Product Code **] in (Select distinct Productcode from ExcelQueue where isNull(clearedfromqueue,0)=0) order by [Product Code **]", "")
        End If

    End Sub

    ''' <summary>
    ''' Walks the data rows from row 1 and appends each selected row's column-0 code, quoted and
    ''' passed through FixQuotes, to SearchStr. Rows with an empty code are skipped, and the form
    ''' closes at the end, so an empty selection returns SearchStr unchanged.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Dim intloop As Integer
        For intloop = 1 To grdProductsList.Rows.Count - 1
            If grdProductsList.Rows(intloop).Selected = True And Len(grdProductsList(intloop, 0)) > 0 Then
                If SearchStr = "" Then
                    SearchStr = "'" & FixQuotes(grdProductsList(intloop, 0)) & "'"
                Else : SearchStr = SearchStr & ",'" & FixQuotes(grdProductsList(intloop, 0)) & "'"
                End If
                ' Single-value mode stops at the first selected row that has a code and closes,
                ' once the Products_Main check below passes.
                If SelectSingleValue = True Then
                    If SearchStr <> "" Then

                        If CallingForm = "Products_Main" Then
                            Dim rstProductsMixed As New ADODB.Recordset
                            ' A product that appears as a MainCode in Products_mixedProducts is a
                            ' mixed product and is refused when picking for Products_Main.
                            rstProductsMixed = FetchRs("Select * from Products_mixedProducts where MainCode='" & FixQuotes(grdProductsList(intloop, 0)) & "'")
                            If Not rstProductsMixed.EOF Then
                                MsgBox("Cannot have a Mixed Product under Mixed Products,Please add a single Product", MsgBoxStyle.Information, _
                            AppTitle)
                                rstProductsMixed.Close()
                                ' Leaves the dialog open so another product can be chosen; the
                                ' rejected code is dropped so it is not returned with that one.
                                SearchStr = ""
                                Exit Sub
                            Else : rstProductsMixed.Close()
                            End If

                        End If

                        Me.Close()
                        Exit Sub
                    End If
                End If

            End If
        Next
        Me.Close()
    End Sub


    ''' <summary>
    ''' Adds every data row that has a non-empty code, whether selected or not, ignores
    ''' SelectSingleValue, and then closes.
    ''' </summary>
    Private Sub cmdSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectAll.Click
        Dim intloop As Integer
        For intloop = 1 To grdProductsList.Rows.Count - 1
            If Len(grdProductsList(intloop, 0)) > 0 Then
                If SearchStr = "" Then
                    SearchStr = "'" & FixQuotes(grdProductsList(intloop, 0)) & "'"
                Else : SearchStr = SearchStr & ",'" & FixQuotes(grdProductsList(intloop, 0)) & "'"
                End If
            End If
        Next
        Me.Close()
    End Sub

    Private Sub cmbCategoryLevel1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCategoryLevel1.KeyPress
        ' Enter (character 13) in a filter box runs a search as if Search were clicked; the other
        ' KeyPress handlers below repeat this.
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(cmdSearch, e)
    End Sub

    Private Sub cmbCategoryLevel2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCategoryLevel2.KeyPress
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(cmdSearch, e)
    End Sub

    Private Sub cmbCategoryLevel3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(cmdSearch, e)
    End Sub
    Private Sub cmbCategoryLevel4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(cmdSearch, e)
    End Sub

    Private Sub txtCentralProductCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCentralProductCode.KeyPress
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(cmdSearch, e)
    End Sub
    Private Sub txtDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescription.KeyPress
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(cmdSearch, e)
    End Sub
    Private Sub txtProductName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductName.KeyPress
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(cmdSearch, e)
    End Sub
    Private Sub cmbSupplierName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbSupplierName.KeyPress
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(cmdSearch, e)
    End Sub

    Private Sub cmbUnitOfSale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbUnitOfSale.KeyPress
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(cmdSearch, e)
    End Sub

    Private Sub txtBarCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBarCode.KeyPress
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(cmdSearch, e)
    End Sub
    Private Sub txtBarCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBarCode.TextChanged

    End Sub

    ''' <summary>
    ''' Queue rows are marked cleared with a timestamp rather than deleted, which drops them out of
    ''' the export query's isNull(clearedfromqueue,0)=0 filter.
    ''' </summary>
    Private Sub cmdClearExcelQueue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearExcelQueue.Click
        If MsgBox("Are you sure you want to clear excel queue?", vbQuestion + vbYesNo, AppTitle) = vbNo Then Exit Sub
        ExcuteQry_SqlConn_Scalar("Update ExcelQueue set clearedfromqueue=1,ClearedDateTime=getdate() where isNull(clearedfromqueue,0)=0")
    End Sub

    ''' <summary>
    ''' Adds one ExcelQueue row for each selected grid row that has a code. Queuing the same code
    ''' again adds another row, but the export's IN filter still returns each template row once.
    ''' </summary>
    Private Sub cmdExporttoexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddtoexcelQueue.Click
        Dim intloop As Integer
        For intloop = 1 To grdProductsList.Rows.Count - 1
            If grdProductsList.Rows(intloop).Selected = True And Len(grdProductsList(intloop, 0)) > 0 Then
                ExcuteQry_SqlConn_Scalar("Insert INTO ExcelQueue (Productcode,AddedDateTime) VALUES ('" & FixQuotes(grdProductsList(intloop, 0)) & "',getdate())")
            End If
        Next
    End Sub

    Private Sub txtProductName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProductName.TextChanged

    End Sub
End Class
