' Sets up the multi-currency product form when it loads and lays out its grids. The Load handler
' stops early if no branch code is defined. Otherwise it passes three table, column and type
' triples to CheckandAddDatabaseColumn, numbers the mixed-products grid, and branches on Mode: Add
' clears and refills the inputs and both editing grids, while Modify fills the combos and then
' calls FillRecord. The two margin routines are inverses over grdProductPricing, linking column 3
' (price including VAT) and column 5 (margin) through the VAT-inclusive cost.
Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Printing
Imports System.Management
Imports System.Text.RegularExpressions


Partial Public Class frmProducts_MultiCurrency
    Inherits System.Windows.Forms.Form

#Region "Form Load"

    Private Sub frmProducts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' When no branch code is defined, the handler leaves the form unprepared: no columns are
        ' checked, no grids are set up and no combos are filled.
        If GetBranchCodeDefined() = False Then
            Exit Sub
        End If

        ' These three calls run on every load, whatever the mode, before any query below reads
        ' Product_Master or the supplier bar code data.
        CheckandAddDatabaseColumn("Product_Master", "SubCategoryID", "Integer")
        CheckandAddDatabaseColumn("Product_Master", "HotProduct", "Bit")
        CheckandAddDatabaseColumn("Product_Supplier_BarCodes", "SupplierCostPrice", "money")

        'Intialise the mixed products grid
        IntialiseMixedProducts()

        TabProducts.Left = 0

        If Mode = "Add" Then

            ' intialiseAdd clears the text boxes and builds the supplier and price grids, so it
            ' must run before the VAT and stock-level defaults below are written.
            intialiseAdd()

            ' Stock update, history and back-order actions stay disabled for the whole Add
            ' session, because nothing later in this file re-enables them.
            cmdUpdateStock.Enabled = False
            cmdProductHistory.Enabled = False
            cmdBackOrders.Enabled = False

            Dim rsVatPercentage As New ADODB.Recordset

            ' Only the VAT row flagged Standard=1 is read. If no such row exists, the combo keeps
            ' whatever text FillCombo1 left in it.
            rsVatPercentage = FetchRs("Select Vat_Percentage FROM Vat_Master Where Is_Deleted='N' and Standard=1")

            If Not rsVatPercentage.EOF Then
                cmbVatPercentage.Text = rsVatPercentage.Fields(0).Value
            End If

            rsVatPercentage.Close()

            'Set the defaults of Re-Order Level and Maximum
            txtReorderLevel.Text = "1"
            txtMaxLevel.Text = "5"

        ElseIf Mode = "Modify" Then

            ' The combos are filled before FillRecord runs, so the values it loads can match their
            ' item lists. Modify does not call intialiseAdd, so text boxes are not cleared and the
            ' supplier and price grids are not rebuilt here.
            FillCombo1(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 " & _
                                                "where Is_Deleted='N' and IsProduct=1")

            FillCombo1(cmbUnitOfSale, "Select Distinct(Unit_Name) from Unit_Of_Measure where Is_Deleted='N'")

            FillCombo1(cmbVatPercentage, "Select distinct(Vat_Percentage) from Vat_Master where Is_Deleted='N'")

            FillRecord()

            ' The central product code is locked in Modify mode, so an existing product's key
            ' cannot be edited. Any Mode other than Add or Modify gets only the mixed-products
            ' grid and the tab position.
            txtCentralProductCode.Enabled = False

        End If

    End Sub

#End Region

#Region "Intialisation Methods"

    Private Sub intialiseAdd()

        'Clear the text boxes in the group.
        Dim ctrlCurrent As Control
        ' Only direct children of GroupBox1 are visited. Text boxes inside nested containers keep
        ' their text.
        For Each ctrlCurrent In GroupBox1.Controls

            If TypeOf ctrlCurrent Is TextBox Then
                ctrlCurrent.Text = ""
            End If

        Next

        ' Levels 2 to 4 are only emptied here. Level 1 is the only category combo that gets
        ' refilled.
        cmbCategoryLevel2.Items.Clear()
        cmbCategoryLevel3.Items.Clear()
        cmbCategoryLevel4.Items.Clear()


        FillCombo1(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 " & _
                                                "where Is_Deleted='N' and IsProduct=1")

        FillCombo1(cmbUnitOfSale, "Select Distinct(Unit_Name) from Unit_Of_Measure where Is_Deleted='N'")

        FillCombo1(cmbVatPercentage, "Select distinct(Vat_Percentage) from Vat_Master where Is_Deleted='N'")

        txtCentralProductCode.Focus()

        IntialiseSupplierCodesGrid()

        IntialisePriceGrid()

    End Sub

    Private Sub IntialiseMixedProducts()

        ' Resetting to two rows discards any existing data rows. The loop writes each non-fixed
        ' row's own index into column 1, so with one fixed row the single data row shows 1.
        grdMultipleProducts.Rows.Count = 2
        For lintCounter As Integer = grdMultipleProducts.Rows.Fixed To grdMultipleProducts.Rows.Count - 1
            grdMultipleProducts(lintCounter, 1) = lintCounter
        Next

    End Sub


    Private Sub IntialiseSupplierCodesGrid()

        ' Clear wipes the cell contents before the column count and captions are set again, so
        ' calling this twice leaves one fresh data row. Column 0 is not configured.
        grdSupplierCodes.Clear()

        grdSupplierCodes.Cols.Count = 17
        grdSupplierCodes.Rows.Count = 2

        'Set headings on the supplier bar codes grid (Variable Price Grid)
        grdSupplierCodes.Cols(1).Caption = "Sr.No."
        grdSupplierCodes.Cols(1).Width = 40
        grdSupplierCodes.Cols(1).AllowEditing = False
        grdSupplierCodes.Cols(1).TextAlign = TextAlignEnum.CenterCenter

        For lintCounter As Integer = grdSupplierCodes.Rows.Fixed To grdSupplierCodes.Rows.Count - 1
            grdSupplierCodes(lintCounter, 1) = lintCounter
        Next

        grdSupplierCodes.Cols(2).Caption = "Bar Code"
        grdSupplierCodes.Cols(2).Width = 100
        grdSupplierCodes.Cols(2).AllowEditing = True
        grdSupplierCodes.Cols(2).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(3).Caption = "Supp. Name"
        grdSupplierCodes.Cols(3).Width = 100
        grdSupplierCodes.Cols(3).AllowEditing = True
        grdSupplierCodes.Cols(3).TextAlign = TextAlignEnum.LeftCenter

        ' The supplier list comes from FetchColumnValue and becomes the column's drop-down. The
        ' list is built once per initialisation, so suppliers added later do not appear until this
        ' runs again.
        grdSupplierCodes.Cols(3).ComboList = FetchColumnValue("Select distinct(Supplier_Name) FROM Supplier_Details where Is_Deleted='N' ORDER BY Supplier_Name", True)

        grdSupplierCodes.Cols(4).Caption = "Supp. Code"
        grdSupplierCodes.Cols(4).Width = 60
        grdSupplierCodes.Cols(4).AllowEditing = False
        grdSupplierCodes.Cols(4).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(5).Caption = "Description"
        grdSupplierCodes.Cols(5).Width = 100
        grdSupplierCodes.Cols(5).AllowEditing = True
        grdSupplierCodes.Cols(5).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(6).Caption = "Purchase Price "
        grdSupplierCodes.Cols(6).Width = 100
        grdSupplierCodes.Cols(6).AllowEditing = True
        grdSupplierCodes.Cols(6).DataType = GetType(Decimal)
        grdSupplierCodes.Cols(6).Format = "0.000"
        grdSupplierCodes.Cols(6).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(7).Caption = "VAT (%)"
        grdSupplierCodes.Cols(7).Width = 50
        grdSupplierCodes.Cols(7).AllowEditing = True
        grdSupplierCodes.Cols(7).DataType = GetType(Decimal)
        grdSupplierCodes.Cols(7).Format = "0.00"

        grdSupplierCodes.Cols(7).TextAlign = TextAlignEnum.CenterCenter
        grdSupplierCodes.Cols(7).ComboList = FetchColumnValue("Select distinct(Vat_Percentage) FROM VAT_MASTER where Is_Deleted='N'", True)

        grdSupplierCodes.Cols(8).Caption = "Lead Time"
        grdSupplierCodes.Cols(8).Width = 90
        ' Lead Time (8), Recommended Retail Price (13) and RowSummary (14) are kept but hidden.
        ' RowSummary also has zero width and cannot be edited.
        grdSupplierCodes.Cols(8).Visible = False
        grdSupplierCodes.Cols(8).AllowEditing = True
        grdSupplierCodes.Cols(8).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(9).Caption = "Unit Of Purchase"
        grdSupplierCodes.Cols(9).Width = 100
        grdSupplierCodes.Cols(9).AllowEditing = True
        grdSupplierCodes.Cols(9).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(9).ComboList = FetchColumnValue("Select distinct(Unit_Name) FROM Unit_Of_Measure where Is_Deleted='N' ORDER BY Unit_Name", True)

        grdSupplierCodes.Cols(10).Caption = "Equivalent UOS"
        grdSupplierCodes.Cols(10).Width = 100
        grdSupplierCodes.Cols(10).AllowEditing = True
        ' Equivalent UOS is typed Int16, so the grid limits it to whole numbers within that type's
        ' range.
        grdSupplierCodes.Cols(10).DataType = GetType(Int16)
        grdSupplierCodes.Cols(10).Format = "##"
        grdSupplierCodes.Cols(10).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(11).Caption = "Not Available"
        grdSupplierCodes.Cols(11).Width = 70
        ' A Boolean column is shown by C1FlexGrid as a check box.
        grdSupplierCodes.Cols(11).DataType = GetType(Boolean)
        grdSupplierCodes.Cols(11).AllowEditing = True
        grdSupplierCodes.Cols(11).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(12).Caption = "Catalogue Pg No."
        grdSupplierCodes.Cols(12).Width = 90
        grdSupplierCodes.Cols(12).AllowEditing = True
        grdSupplierCodes.Cols(12).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(13).Caption = "Recommended Retail Price"
        grdSupplierCodes.Cols(13).Width = 150
        grdSupplierCodes.Cols(13).AllowEditing = True
        grdSupplierCodes.Cols(13).Visible = False
        grdSupplierCodes.Cols(13).DataType = GetType(Decimal)
        grdSupplierCodes.Cols(13).Format = "0.00"
        grdSupplierCodes.Cols(13).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(14).Caption = "RowSummary"
        grdSupplierCodes.Cols(14).Width = 0
        grdSupplierCodes.Cols(14).Visible = False
        grdSupplierCodes.Cols(14).AllowEditing = False
        grdSupplierCodes.Cols(14).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(15).Caption = "Currency Type"
        grdSupplierCodes.Cols(15).Width = 100
        ' Currency Type and Supp. Code (4) are read-only for the user, so their values must be
        ' written in code.
        grdSupplierCodes.Cols(15).AllowEditing = False
        grdSupplierCodes.Cols(15).TextAlign = TextAlignEnum.LeftCenter

        grdSupplierCodes.Cols(16).Caption = "Supplier Cost Price"
        grdSupplierCodes.Cols(16).Width = 100
        grdSupplierCodes.Cols(16).DataType = GetType(Decimal)
        grdSupplierCodes.Cols(16).AllowEditing = True
        grdSupplierCodes.Cols(16).TextAlign = TextAlignEnum.LeftCenter

    End Sub

    Private Sub IntialisePriceGrid()

        grdProductPricing.Clear()

        ' The 6 columns set up here are read by the margin routines below: column 3 is the
        ' VAT-inclusive price and column 5 is the margin percentage.
        grdProductPricing.Cols.Count = 6
        grdProductPricing.Rows.Count = 2
        grdProductPricing.Width = 270

        grdProductPricing.Cols(1).Caption = "Sr.No."
        grdProductPricing.Cols(1).Width = 40
        grdProductPricing.Cols(1).AllowEditing = False
        grdProductPricing.Cols(1).TextAlign = TextAlignEnum.CenterCenter

        For lintCounter As Integer = grdProductPricing.Rows.Fixed To grdProductPricing.Rows.Count - 1
            grdProductPricing(lintCounter, 1) = lintCounter
        Next

        grdProductPricing.Cols(2).Caption = "Quantity"
        grdProductPricing.Cols(2).Width = 50
        grdProductPricing.Cols(2).AllowEditing = True
        grdProductPricing.Cols(2).DataType = GetType(Integer)
        grdProductPricing.Cols(2).Format = "##"
        grdProductPricing.Cols(2).TextAlign = TextAlignEnum.LeftCenter

        grdProductPricing.Cols(3).Caption = "Price (Inc VAT.)"
        grdProductPricing.Cols(3).Width = 100
        grdProductPricing.Cols(3).AllowEditing = True
        grdProductPricing.Cols(3).DataType = GetType(Decimal)
        grdProductPricing.Cols(3).Format = "0.000"
        grdProductPricing.Cols(3).TextAlign = TextAlignEnum.LeftCenter

        grdProductPricing.Cols(4).Caption = "RowSummary"
        grdProductPricing.Cols(4).Width = 0
        grdProductPricing.Cols(4).Visible = False
        grdProductPricing.Cols(4).AllowEditing = False
        grdProductPricing.Cols(4).TextAlign = TextAlignEnum.LeftCenter

        grdProductPricing.Cols(5).Caption = "Margin (%)"
        grdProductPricing.Cols(5).Width = 60
        grdProductPricing.Cols(5).AllowEditing = True
        grdProductPricing.Cols(5).DataType = GetType(Decimal)
        grdProductPricing.Cols(5).Format = "0.00"
        grdProductPricing.Cols(5).TextAlign = TextAlignEnum.LeftCenter

    End Sub

    ''' <summary>
    ''' Derives each row's margin from its price. The cost is taken from txtCostPrice and
    ''' cmbVatPercentage; the CostPrice argument is used only as a greater-than-zero gate. CDec
    ''' raises an exception if either text is empty or not numeric.
    ''' </summary>
    Private Sub Updatemargins1(ByVal CostPrice As Decimal)


        Dim decInclTax As Decimal
        Dim inti As Integer


        ' Example: cost 10 with VAT 15 gives 10 + 15*10/100 = 11.5 as the VAT-inclusive cost.
        decInclTax = txtCostPrice.Text + CDec(cmbVatPercentage.Text) * CDec(txtCostPrice.Text) / 100


        ' The loop starts at row 1, skipping the header row, and runs to the last data row.
        For inti = 1 To grdProductPricing.Rows.Count - 1

            ' A zero or negative price is skipped, which avoids dividing by zero below.
            If grdProductPricing(inti, 3) > 0 And CostPrice > 0 Then
                ' Example: price 23 with an inclusive cost of 11.5 gives (23-11.5)/23*100 = 50
                ' percent margin.
                grdProductPricing(inti, 5) = (grdProductPricing(inti, 3) - decInclTax) / grdProductPricing(inti, 3) * 100

            End If
        Next
    End Sub
    ''' <summary>
    ''' The reverse of Updatemargins1: it rewrites each row's price from its margin, using the same
    ''' VAT-inclusive cost.
    ''' </summary>
    Private Sub Updatemargins(ByVal CostPrice As Decimal)


        Dim decInclTax As Decimal
        Dim inti As Integer


        decInclTax = txtCostPrice.Text + CDec(cmbVatPercentage.Text) * CDec(txtCostPrice.Text) / 100


        For inti = 1 To grdProductPricing.Rows.Count - 1

            ' Rows with no margin, a margin of 100 or more, or a zero cost, keep their old price.
            If grdProductPricing(inti, 5) > 0 And grdProductPricing(inti, 5) < 100 And CostPrice > 0 Then
                ' Example: margin 50 with an inclusive cost of 11.5 gives 100*11.5/(100-50) = 23.
                ' This matches the Updatemargins1 example, so running either routine after the
                ' other leaves the row unchanged apart from rounding.
                grdProductPricing(inti, 3) = (100 * decInclTax) / (100 - grdProductPricing(inti, 5))

            End If
        Next
    End Sub

#End Region


End Class
