' Sets up the product maintenance form when it loads. The load handler stops early if no branch
' code is defined. Otherwise it builds the grids, fills lookup combos and shows or hides controls
' according to global settings. It then branches on Mode: "Add" clears the entry fields, rebuilds
' the supplier, price and customer-type grids and fills in defaults. "Modify" fills the combos and
' loads the existing record through FillProdDetails. The supplier-codes grid must be rebuilt
' before the new barcode is written into its first data row.
Imports ADODB
Imports C1.Win.C1FlexGrid

Partial Public Class frmProducts
    Inherits System.Windows.Forms.Form

    Private Sub frmProducts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If no branch code is defined, none of the setup below runs and the form keeps its
        ' designer state.
        If GetBranchCodeDefined() = False Then Exit Sub

        ' The grids are sized before any mode-specific code writes into their cells.
        IntialiseMixedProducts()
        IntialiseBranchDetailsGrid()
        TabProducts.Left = 0

        ' Size, colour and sub-tax lookups all come from General_ReasonList, picked by
        ' TableLinkedTo and sorted alphabetically.
        FillCombo(Me.cmbSize, "Select Reason from General_ReasonList where TableLinkedTo='Products Sizes List' order by Reason")
        FillCombo(Me.cmbColor, "Select Reason from General_ReasonList where TableLinkedTo='Products Colors List' order by Reason")
        FillCombo(Me.cmbSubVATLevels, "Select Reason from General_ReasonList where TableLinkedTo='SubTaxLevels' order by Reason")
        cmdImport.Visible = False

        cmdCreateCode.Enabled = False
        ' The branch-price tab is always taken out here, so it appears only when the branchwise
        ' setting below adds it back at the end of the tab collection.
        TabProducts.TabPages.Remove(Me.TabPage3)

        If SHOW_AVGCOST_PRODUCTSCREEN = "Yes" Then
            SetControlVisibility(lblAvgCostPrice, True)
            SetControlVisibility(txtAvgCostPrice, True)
        Else
            SetControlVisibility(lblAvgCostPrice, False)
            SetControlVisibility(txtAvgCostPrice, False)
        End If

        ' The expiry checkbox and its label are shown or hidden together, and only the exact text
        ' "Yes" shows them.
        If ManageExpiryDates = "Yes" Then
            DisplayCtrl(lblExpiry, True)
            DisplayCtrl(chkHasExpiry, True)
        Else
            DisplayCtrl(lblExpiry, False)
            DisplayCtrl(chkHasExpiry, False)
        End If

        If RestrictCategoriesfromDiscounting = "Yes" Then
            DisplayCtrl(lbldonotapplyoveralldiscount, True)
            DisplayCtrl(chkDoNotApplyOverallDiscount, True)
        Else
            DisplayCtrl(lbldonotapplyoveralldiscount, False)
            DisplayCtrl(chkDoNotApplyOverallDiscount, False)
        End If

        If ProductMasterBranchwise = "Yes" Then
            TabProducts.TabPages.Add(Me.TabPage3)
            TabPage3.Visible = True
            chkBrPrice.Visible = True
            ' Branch pricing starts ticked for new products only; Modify mode ticks it again
            ' further down.
            If Mode = "Add" Then chkBrPrice.Checked = True
        Else
            TabProducts.TabPages.Remove(Me.TabPage3)
            chkBrPrice.Visible = False
        End If

        ' This setting is compared with "Y", not "Yes", so it must be stored in that form.
        If ExporttoWeighingScale = "Y" Then
            pnlWeighingScale.Visible = True
            ' Scale departments are listed in ReasonID order rather than alphabetically.
            FillCombo1(cmbWeighingScaleDepartments, "Select Reason from  General_ReasonList where TableLinkedTo='Meat Scale Departments' order by ReasonID")
        End If

        If SubTaxLevels = "Yes" Then
            cmbSubVATLevels.Visible = True
        End If
        If ShowNonWeightBarcode = "Yes" Then
            Label55.Visible = True
            Chknotaweighingproduct.Visible = True
        Else
            Label55.Visible = False
            Chknotaweighingproduct.Visible = False
        End If

        If gDisableViewingCurrentstocks = True Then
            ' Setting the fore colour to match the back colour hides the stock figure but keeps
            ' the label in the layout.
            lblCurrentStock.ForeColor = lblCurrentStock.BackColor
            cmdProductHistory.Visible = False
        End If

        If HasSuggestedOrder = "Yes" Then grpOrdering.Visible = True

        If CataloguePageNo_Aisle = "Yes" Then
            Label23.Text = "Aisle"
            cmbAisleLocation.Visible = True
            txtCataloguePageNo.Visible = False
            ' The aisle list offers the page numbers already used in Product_Master, with NULL and
            ' empty values merged into one blank entry by isnull.
            Call FillCombo1(cmbAisleLocation, "Select distinct isnull(Catalogue_PageNumber,'') from Product_Master order by  isnull(Catalogue_PageNumber,'')")
        Else
            cmbAisleLocation.Visible = False
            txtCataloguePageNo.Visible = True
        End If

        If Mode = "Add" Then
            ' intialiseAdd must run first because it recreates grdSupplierCodes with one data row,
            ' which the barcode assignment below writes into.
            Call intialiseAdd()

            cmdBackOrders.Enabled = False
            Dim oRS As New ADODB.Recordset
            ' The standard VAT rate is the one non-deleted row flagged Standard=1; if none exists,
            ' the combo text is left unchanged.
            oRS = FetchRs("Select Vat_Percentage FROM Vat_Master Where Is_Deleted='N' and Standard=1")
            If oRS.EOF = False Then cmbVatPercentage.Text = oRS(0).Value
            oRS.Close()
            ' Defaults for a new product are unit "Each", reorder level 1 and maximum level 5.
            cmbUnitOfSale.Text = "Each"
            txtReorderLevel.Text = "1"
            txtMaxLevel.Text = "5"

            ' Row 1, column 2 is the "Bar Code" cell of the first supplier row.
            grdSupplierCodes(1, 2) = newbarcode
            cmdUpdateStock.Enabled = False
            cmdProductHistory.Enabled = False

            cmdCreateCode.Enabled = True
        ElseIf Mode = "Modify" Then
            chkBrPrice.Checked = True
            FillCombo1(cmbSupplier, "Select distinct(supplier_name) from Supplier_Details where Is_Deleted='N'")
            FillCombo1(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N' and IsProduct=1")
            FillCombo1(cmbUnitOfSale, "Select Distinct(Unit_Name) from Unit_Of_Measure where Is_Deleted='N'")
            FillCombo1(cmbVatPercentage, "Select distinct(Vat_Percentage) from Vat_Master where Is_Deleted='N'")
            ' The lookup combos are filled above before the stored product is loaded.
            FillProdDetails()
        End If
        ' For wholesale pricing the tax label takes the configured terminology and the
        ' cost-including-VAT field and its label are hidden.
        If PriceType = "Wholesale" Then
            Label33.Text = TAXTerminology
            txtCostPriceIncVAT.Visible = False
            Label50.Visible = False
        End If
        If CatalogueusedasRecipe = "Yes" Then Label22.Text = "Recipe"

        ' The import button is shown only when a cash-and-carry address is configured.
        If CashnCarryIpAddress <> "" Then
            cmdImport.Visible = True
        Else
            cmdImport.Visible = False
        End If
        If HasSuggestedOrder = "Yes" Then grpOrdering.Visible = True

        TabProducts.SelectedIndex = 0

        ' Colours are applied after every visibility change above.
        SetFormColors(Me)
        txtProductName.Focus()
    End Sub
    ''' <summary>
    ''' Loads the product for Modify mode: stock update and history are enabled, the code creation
    ''' button and the central code box are locked, and FillRecord fills the fields.
    ''' </summary>
    Private Sub FillProdDetails()
        cmdUpdateStock.Enabled = True
        cmdProductHistory.Enabled = True

        cmdCreateCode.Enabled = False
        txtCentralProductCode.Enabled = False

        Call FillRecord()
    End Sub
    ''' <summary>
    ''' Resets the form for a new product. Only TextBoxes placed directly in GroupBox1 are cleared,
    ''' because For Each covers direct children and not nested containers.
    ''' </summary>
    Private Sub intialiseAdd()
        Dim ctrl As Control

        For Each ctrl In GroupBox1.Controls
            If TypeOf ctrl Is TextBox Then ctrl.Text = ""
        Next

        ' Levels 2 to 4 start empty, while level 1 is refilled with product categories only
        ' (IsProduct=1).
        cmbCategoryLevel2.Items.Clear()
        cmbCategoryLevel3.Items.Clear()
        cmbCategoryLevel4.Items.Clear()
        FillCombo1(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N' and IsProduct=1")
        FillCombo1(cmbUnitOfSale, "Select Distinct(Unit_Name) from Unit_Of_Measure where Is_Deleted='N'")
        FillCombo1(cmbVatPercentage, "Select distinct(Vat_Percentage) from Vat_Master where Is_Deleted='N'")
        FillCombo1(cmbSupplier, "Select distinct(supplier_name) from Supplier_Details where Is_Deleted='N'")
        txtCentralProductCode.Focus()


        IntialiseSupplierCodesGrid()
        IntialisePriceGrid()
        IntialiseGrid(grdCustomerTypes)
        ' Each active customer type becomes one row: its ID, a blank serial number, the type name
        ' and two zero columns.
        FillGrid("Select Customer_TypeID,'' as srno,Customer_Type,0,0 from Customer_Types where Is_Deleted='N'", grdCustomerTypes, True, False)
    End Sub
    ''' <summary>
    ''' Sets the mixed-products grid to two rows and numbers the data rows from Rows.Fixed; with one
    ''' fixed row, only row 1 is numbered and gets 1.
    ''' </summary>
    Private Sub IntialiseMixedProducts()

        grdMultipleProducts.Rows.Count = 2
        Dim iRow As Integer
        For iRow = grdMultipleProducts.Rows.Fixed To grdMultipleProducts.Rows.Count - 1
            grdMultipleProducts(iRow, 1) = iRow
        Next iRow

    End Sub
    ''' <summary>
    ''' Rebuilds the supplier-codes grid from scratch with 16 columns. Column 0 is not set up here,
    ''' and columns 1 to 15 get their caption, width, editing rule, type and format. With one fixed
    ''' row, the single data row is numbered 1 by the loop below.
    ''' </summary>
    Private Sub IntialiseSupplierCodesGrid()

        grdSupplierCodes.Clear()
        grdSupplierCodes.Cols.Count = 16
        grdSupplierCodes.Rows.Count = 2

        grdSupplierCodes.Cols(1).Caption = "Sr.No."
        grdSupplierCodes.Cols(1).Width = 40
        grdSupplierCodes.Cols(1).AllowEditing = False
        grdSupplierCodes.Cols(1).TextAlign = TextAlignEnum.CenterCenter

        Dim iRow As Integer
        For iRow = grdSupplierCodes.Rows.Fixed To grdSupplierCodes.Rows.Count - 1
            grdSupplierCodes(iRow, 1) = iRow
        Next iRow

        grdSupplierCodes.Cols(2).Caption = "Bar Code"
        grdSupplierCodes.Cols(2).Width = 85
        grdSupplierCodes.Cols(2).AllowEditing = True
        grdSupplierCodes.Cols(2).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(3).Caption = "Supp. Name"
        grdSupplierCodes.Cols(3).Width = 130
        grdSupplierCodes.Cols(3).AllowEditing = True
        grdSupplierCodes.Cols(3).TextAlign = TextAlignEnum.LeftCenter
        ' The supplier column gets a drop-down list of active supplier names.
        grdSupplierCodes.Cols(3).ComboList = FetchColumnValue("Select distinct(Supplier_Name) FROM Supplier_Details where Is_Deleted='N' ORDER BY Supplier_Name", False)

        grdSupplierCodes.Cols(4).Caption = "Supp. Code"
        grdSupplierCodes.Cols(4).Width = 60
        grdSupplierCodes.Cols(4).AllowEditing = False
        grdSupplierCodes.Cols(4).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(5).Caption = "Description"
        grdSupplierCodes.Cols(5).Width = 65
        grdSupplierCodes.Cols(5).AllowEditing = True
        grdSupplierCodes.Cols(5).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(6).Caption = "Purchase Price"
        grdSupplierCodes.Cols(6).Width = 80
        grdSupplierCodes.Cols(6).AllowEditing = True
        ' Purchase prices show three decimals, so 12.5 displays as 12.500.
        grdSupplierCodes.Cols(6).DataType = GetType(System.Decimal)
        grdSupplierCodes.Cols(6).Format = "0.000"
        grdSupplierCodes.Cols(6).TextAlign = TextAlignEnum.LeftCenter

        If PriceType = "Wholesale" Then
            ' The tax column caption follows the same wholesale rule as the form's tax label.
            grdSupplierCodes.Cols(7).Caption = TAXTerminology
        Else
            grdSupplierCodes.Cols(7).Caption = "VAT(%)"
        End If
        grdSupplierCodes.Cols(7).Width = 40
        grdSupplierCodes.Cols(7).AllowEditing = True
        grdSupplierCodes.Cols(7).DataType = GetType(System.Decimal)
        grdSupplierCodes.Cols(7).Format = "0.00"
        grdSupplierCodes.Cols(7).TextAlign = TextAlignEnum.CenterCenter
        grdSupplierCodes.Cols(7).ComboList = FetchColumnValue("Select distinct(Vat_Percentage) FROM VAT_MASTER where Is_Deleted='N'", True)

        grdSupplierCodes.Cols(8).Caption = "Lead Time"
        ' Lead time is kept as a hidden zero-width column, so the columns after it keep their
        ' numbers.
        grdSupplierCodes.Cols(8).Width = 0
        grdSupplierCodes.Cols(8).Visible = False
        grdSupplierCodes.Cols(8).AllowEditing = True
        grdSupplierCodes.Cols(8).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(9).Caption = "Unit Of Purchase"
        grdSupplierCodes.Cols(9).Width = 95
        grdSupplierCodes.Cols(9).AllowEditing = True
        grdSupplierCodes.Cols(9).TextAlign = TextAlignEnum.LeftCenter
        grdSupplierCodes.Cols(9).ComboList = FetchColumnValue("Select distinct(Unit_Name) FROM Unit_Of_Measure where Is_Deleted='N' ORDER BY Unit_Name", True)

        grdSupplierCodes.Cols(10).Caption = "Equivalent UOS"
        grdSupplierCodes.Cols(10).Width = 85
        grdSupplierCodes.Cols(10).AllowEditing = True
        ' The "##" format shows 12 as "12" but shows 0 as an empty cell.
        grdSupplierCodes.Cols(10).DataType = GetType(System.Int64)
        grdSupplierCodes.Cols(10).Format = "##"
        grdSupplierCodes.Cols(10).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(11).Caption = "Not Available"
        grdSupplierCodes.Cols(11).Width = 35
        grdSupplierCodes.Cols(11).DataType = GetType(System.Boolean)
        grdSupplierCodes.Cols(11).AllowEditing = True
        grdSupplierCodes.Cols(11).TextAlign = TextAlignEnum.LeftCenter

        ' Both branches give column 12 the same caption, type and format; only width and
        ' visibility differ, so code reading the column works either way.
        If Display_Suppliercostprice_Productscreen = "Yes" Then
            grdSupplierCodes.Cols(12).Caption = "Supplier Exchange Cost Price"
            grdSupplierCodes.Cols(12).DataType = GetType(System.Decimal)
            grdSupplierCodes.Cols(12).Width = 75
            grdSupplierCodes.Cols(12).Format = "0.00"
            grdSupplierCodes.Cols(12).Visible = True
            grdSupplierCodes.Cols(12).AllowEditing = True
            grdSupplierCodes.Cols(12).TextAlign = TextAlignEnum.LeftCenter
        Else
            grdSupplierCodes.Cols(12).Caption = "Supplier Exchange Cost Price"
            grdSupplierCodes.Cols(12).DataType = GetType(System.Decimal)
            grdSupplierCodes.Cols(12).Width = 0
            grdSupplierCodes.Cols(12).Format = "0.00"
            grdSupplierCodes.Cols(12).Visible = False
            grdSupplierCodes.Cols(12).AllowEditing = True
            grdSupplierCodes.Cols(12).TextAlign = TextAlignEnum.LeftCenter
        End If

        ' Column 13 changes meaning with this setting: an editable two-decimal recommended retail
        ' price, or a read-only three-decimal cost per unit. Any code reading column 13 must check
        ' the same setting.
        If SHOWRECOMMENDEDRETAILPRICE = "Yes" Then
            grdSupplierCodes.Cols(13).Caption = "Recommended Retail Price"
            grdSupplierCodes.Cols(13).Width = 150
            grdSupplierCodes.Cols(13).AllowEditing = True
            grdSupplierCodes.Cols(13).DataType = GetType(System.Decimal)
            grdSupplierCodes.Cols(13).Format = "0.00"
            grdSupplierCodes.Cols(13).TextAlign = TextAlignEnum.LeftCenter
        Else
            grdSupplierCodes.Cols(13).Caption = "Cost/Unit"
            grdSupplierCodes.Cols(13).Width = 52
            grdSupplierCodes.Cols(13).Visible = True
            grdSupplierCodes.Cols(13).AllowEditing = False
            grdSupplierCodes.Cols(13).DataType = GetType(System.Decimal)
            grdSupplierCodes.Cols(13).Format = "0.000"
            grdSupplierCodes.Cols(13).TextAlign = TextAlignEnum.LeftCenter

        End If

        ' RowSummary is a hidden, read-only column.
        grdSupplierCodes.Cols(14).Caption = "RowSummary"
        grdSupplierCodes.Cols(14).Width = 0
        grdSupplierCodes.Cols(14).Visible = False
        grdSupplierCodes.Cols(14).AllowEditing = False
        grdSupplierCodes.Cols(14).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(15).Caption = "Barcode qty"
        ' This setting is tested as a Boolean, unlike the "Yes" text settings elsewhere.
        If DisplaysupplierNumberofitems = True Then
            grdSupplierCodes.Cols(15).Width = 52
            grdSupplierCodes.Cols(15).Visible = True
        Else
            grdSupplierCodes.Cols(15).Width = 0
            grdSupplierCodes.Cols(15).Visible = False
        End If
        grdSupplierCodes.Cols(15).AllowEditing = True
        grdSupplierCodes.Cols(15).DataType = GetType(System.Decimal)
        ' The "0" format rounds for display, so 2.6 shows as 3 while the cell keeps the decimal
        ' value.
        grdSupplierCodes.Cols(15).Format = "0"
        grdSupplierCodes.Cols(15).TextAlign = TextAlignEnum.LeftCenter

    End Sub

End Class
