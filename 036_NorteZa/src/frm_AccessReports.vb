' Lets the user pick a report area with a set of radio buttons, then shows that area's group box
' and a list of report names to choose from. On load, areas that the global permission flags deny
' are disabled, the barcode label type combo is filled from General_ReasonList and set to the
' stored default, and three areas are hidden when HODB is "Yes". One shared CheckedChanged handler
' hides all eight groups, shows the one matching the clicked button and calls LoadMenu. LoadMenu
' rebuilds that area's list from global feature settings, so which report names appear, and where
' they sit in the list, depends on that configuration.
Imports System.Drawing.Drawing2D
Imports System.Math

Partial Public Class frm_AccessReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Colours are applied first, then the permission flags are checked. Only the products area is
    ''' opened on load: the shared handler is called directly, without waiting for a CheckedChanged
    ''' event, so its group and menu are visible as soon as the form opens.
    ''' </summary>
    Private Sub frm_AccessReports_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        prcSetColours(Me)

        ' A denied area's button stays visible but cannot be selected, so its group box is never
        ' shown.
        If gReports_Products = False Then
            rdProducts.Enabled = False
        Else
            ' The handler chooses the group by the sender's Name, so passing rdProducts shows the
            ' products group even if that button is not currently checked.
            rdProducts_CheckedChanged(rdProducts, e)
        End If
        If gReports_Services = False Then
            rdServices.Enabled = False
        End If
        If gReports_Employees = False Then rdEmployees.Enabled = False
        If gReports_Inventory = False Then
            rdStockMaintainance.Enabled = False
        End If
        If gReports_Suppliers = False Then rdSuppliers.Enabled = False
        If gReports_Customers = False Then rdCustomers.Enabled = False
        If gReports_Sales = False Then
            rdSales.Enabled = False
        End If
        If gReports_SummaryReports = False Then
            rdSummary.Enabled = False
        End If
        Dim tRS As DataTable
        Dim tcnt As Integer
        ' Reads the distinct label reasons in sorted order. An empty result leaves the combo with
        ' no items, and the loop below would run zero times even without the count check.
        tRS = LoadDataTable("Select distinct Reason from General_ReasonList where TableLinkedTo='Barcode Labels' Order by Reason")
        If tRS.Rows.Count > 0 Then
            For tcnt = 0 To tRS.Rows.Count - 1
                ' Adds the raw cell value from column 0, not a converted string.
                cmb_Products_Labels.Items.Add(tRS.Rows(tcnt)(0))
            Next
        End If
        tRS.Dispose()
        ' Runs after the permission checks, so when HODB is "Yes" these three areas are hidden
        ' whether or not the user was allowed them.
        If HODB = "Yes" Then
            rdSales.Visible = False
            rdSummary.Visible = False
            rdCustomers.Visible = False
        End If

        Fill_GridIndex(grd_Products_Labels)
        ' Runs after the combo is filled, so the stored default text can line up with an item just
        ' loaded. Only the first matching row is used; with no row, the combo text is left
        ' unchanged.
        tRS = LoadDataTable("Select * from General_ReasonList where TableLinkedTo='DefaultPrintType'")
        If tRS.Rows.Count > 0 Then
            cmb_Products_Labels.Text = getStringValue(tRS.Rows(0)("Reason"), True)
        End If
        tRS.Dispose()
        ' Each area's email panel is made transparent so it blends with the group box behind it.
        pnl_Products_Email.BackColor = Color.Transparent
        pnl_Customers_Email.BackColor = Color.Transparent
        pnl_Employees_Email.BackColor = Color.Transparent
        pnl_Inventory_Email.BackColor = Color.Transparent
        pnl_Sales_Email.BackColor = Color.Transparent
        pnl_Summary_Email.BackColor = Color.Transparent
        pnl_Suppliers_Email.BackColor = Color.Transparent
    End Sub
    ''' <summary>
    ''' Every call clears the target list before adding entries, so switching areas back and forth
    ''' never duplicates items. Setting SelectedIndex to 0 at the end selects the first entry and
    ''' raises the list's SelectedIndexChanged event. A module name with no matching case leaves
    ''' every list untouched.
    ''' </summary>
    Private Sub LoadMenu(ByVal ModuleName As String)
        Select Case ModuleName
            Case "Products"
                lstProductsMenu.Items.Clear()
                lstProductsMenu.Items.Add("Categories List")
                lstProductsMenu.Items.Add("Brands List")
                lstProductsMenu.Items.Add("Products List")
                ' The feature settings are strings compared exactly with "Yes". Any other value,
                ' including "yes" or an empty string, leaves the entry out.
                If ProductsListwithBarcodesandPromotions = "Yes" Then lstProductsMenu.Items.Add("Products List with Barcodes and Promotions")
                If ProductsListwithBarcodes = "Yes" Then lstProductsMenu.Items.Add("Products List with Barcodes")
                lstProductsMenu.Items.Add("Price List")
                lstProductsMenu.Items.Add("Sales Price List")
                ' When the app type is "DisplayOnSizes", Changes Log is dropped and Shelf Edge
                ' Tickets moves up one place.
                If lAppType <> "DisplayOnSizes" Then lstProductsMenu.Items.Add("Changes Log")
                lstProductsMenu.Items.Add("Shelf Edge Tickets")
                lstProductsMenu.SelectedIndex = 0
            Case "Services"
                lst_Services_Menu.Items.Clear()
                lst_Services_Menu.Items.Add("Service Categories")
                lst_Services_Menu.Items.Add("Services List")
                lst_Services_Menu.Items.Add("Rooms List")
                lst_Services_Menu.Items.Add("Services Bar Codes")
                lst_Services_Menu.Items.Add("Services Rooms Link")
                lst_Services_Menu.Items.Add("Services Employees Link")
                lst_Services_Menu.SelectedIndex = 0
            Case "Inventory"
                lst_Inventory_Menu.Items.Clear()
                lst_Inventory_Menu.Items.Add("Locations List")
                lst_Inventory_Menu.Items.Add("Stock Above Max Level")
                ' The suggested-order setting swaps two reorder entries for a single one. For
                ' example, with "Yes", Stock History is the fourth entry instead of the fifth.
                If HasSuggestedOrder = "Yes" Then
                    lst_Inventory_Menu.Items.Add("Re-order Products List")
                Else
                    lst_Inventory_Menu.Items.Add("Reorder Products List")
                    lst_Inventory_Menu.Items.Add("Reorder Products List Supplier Wise")
                End If
                lst_Inventory_Menu.Items.Add("Stock History")
                lst_Inventory_Menu.Items.Add("BackOrder Products List")
                lst_Inventory_Menu.Items.Add("Stock Valuation")
                lst_Inventory_Menu.Items.Add("Locations Wise Stock List")
                lst_Inventory_Menu.Items.Add("Stock Adjustment Summary By Reasons")
                lst_Inventory_Menu.Items.Add("Product Stock History")
                ' Optional entries are appended after the fixed ones, so the fixed entries keep
                ' their positions while the optional tail varies by configuration.
                If ActivateStockValuationCSV = "Yes" Then lst_Inventory_Menu.Items.Add("Export Stock Valuation CSV")
                If ManageExpiryDates = "Yes" Then lst_Inventory_Menu.Items.Add("Expiry Products by Date")
                ' The same setting adds both stock take variance entries, summary first.
                If HASSTOCKTAKEV2 = "Yes" Then lst_Inventory_Menu.Items.Add("Stock Take Variance Summary")
                If HASSTOCKTAKEV2 = "Yes" Then lst_Inventory_Menu.Items.Add("Stock Take Variance Details")
                If StockValuationReportbyExpiryDate = "Yes" Then lst_Inventory_Menu.Items.Add("Stock Valuation by Expiry Date")
                If Product_Stock_Levels_by_date = "Yes" Then lst_Inventory_Menu.Items.Add("Product Stock Levels by date")
                ' Batch number management adds two entries together, always as the last two in the
                ' list.
                If ManageBatchNo = "Yes" Then
                    lst_Inventory_Menu.Items.Add("Individual Stock List")
                    lst_Inventory_Menu.Items.Add("Stock Summary Snapshot")
                End If
                lst_Inventory_Menu.SelectedIndex = 0
            Case "Suppliers"
                lst_Suppliers_Menu.Items.Clear()
                lst_Suppliers_Menu.Items.Add("Suppliers List")
                lst_Suppliers_Menu.Items.Add("Suppliers Products List")
                lst_Suppliers_Menu.Items.Add("Inventory Based Purchase Orders")
                lst_Suppliers_Menu.Items.Add("Purchase Ledger Analysis")
                lst_Suppliers_Menu.Items.Add("Transaction Analysis")
                ' Only the exact value "Wholesale" gives the Tax wording; any other PriceType,
                ' including empty, gives the VAT wording.
                If PriceType = "Wholesale" Then
                    lst_Suppliers_Menu.Items.Add("Tax Summary")
                Else
                    lst_Suppliers_Menu.Items.Add("VAT Summary")
                End If
                lst_Suppliers_Menu.Items.Add("Outstanding Invoices Journal")
                If ShowInstratCodeReport = "Yes" Then lst_Suppliers_Menu.Items.Add("Purchased Items List")
                lst_Suppliers_Menu.SelectedIndex = 0
            Case "Employees"
                lst_Employees_Menu.Items.Clear()
                lst_Employees_Menu.Items.Add("Employees List")
                lst_Employees_Menu.Items.Add("Employees Commission Definition")
                lst_Employees_Menu.Items.Add("Employees Working Hours")
                lst_Employees_Menu.Items.Add("Employees Sales Details")
                lst_Employees_Menu.Items.Add("Employees Payment Summary")
                If lAppType <> "DisplayOnSizes" Then lst_Employees_Menu.Items.Add("Employees Deliveries")
                lst_Employees_Menu.SelectedIndex = 0
            Case "Customers"
                lst_Customers_Menu.Items.Clear()
                lst_Customers_Menu.Items.Add("Customers List")
                lst_Customers_Menu.Items.Add("Top/Bottom Customers")
                lst_Customers_Menu.Items.Add("Customer Statements")
                lst_Customers_Menu.Items.Add("Customer Yearly Sales Summary")
                lst_Customers_Menu.Items.Add("Customer Outstanding Invoices")
                lst_Customers_Menu.Items.Add("Customer Outstanding Invoices with Products")
                lst_Customers_Menu.Items.Add("Customers List By Types")
                lst_Customers_Menu.Items.Add("Customer Type Products List")
                If lAppType <> "DisplayOnSizes" Then lst_Customers_Menu.Items.Add("Customer Delivery Summary")
                lst_Customers_Menu.Items.Add("Customer Weekly Magazine Summary")
                lst_Customers_Menu.SelectedIndex = 0
            Case "Sales"
                lst_Sales_Menu.Items.Clear()
                lst_Sales_Menu.Items.Add("Sold Items Summary List")
                lst_Sales_Menu.Items.Add("Sold Items Individual List")
                lst_Sales_Menu.Items.Add("Product Sales Hit Parades")
                lst_Sales_Menu.Items.Add("Sales Turn Over By Category")
                lst_Sales_Menu.Items.Add("Sales Turn Over By Sub Category")
                lst_Sales_Menu.Items.Add("Sales Turn Over By Brand")
                lst_Sales_Menu.Items.Add("Sales Turn Over By Day and Hour Of Week")
                ' HasResilience is a Boolean here, unlike the string settings. When it is True,
                ' both Cash Drawer Transactions and Sales Summary are omitted.
                If HasResilience = False Then lst_Sales_Menu.Items.Add("Cash Drawer Transactions")
                If PriceType = "Wholesale" Then
                    lst_Sales_Menu.Items.Add("Sales/Tax Summary")
                Else
                    lst_Sales_Menu.Items.Add("Sales/VAT Summary")
                End If
                lst_Sales_Menu.Items.Add("Transactions Summary")
                lst_Sales_Menu.Items.Add("Transactions Summary by Till")
                lst_Sales_Menu.Items.Add("End Of Day Balancing")
                lst_Sales_Menu.Items.Add("Sales Discount Summary")
                lst_Sales_Menu.Items.Add("Void Lines Summary")
                ' EnableMiscCommission and BrandsConcession are also tested as Booleans, not
                ' against "Yes".
                If EnableMiscCommission = True Then lst_Sales_Menu.Items.Add("Miscellaneous sales commission")
                lst_Sales_Menu.Items.Add("Non Selling Items")
                If HasResilience = False Then lst_Sales_Menu.Items.Add("Sales Summary")
                If BrandsConcession = True Then lst_Sales_Menu.Items.Add("Commission Reports by Brand")
                lst_Sales_Menu.Items.Add("Sales Summary By Suppliers")
                If SALESSUMMARYCSV = "Yes" Then lst_Sales_Menu.Items.Add("Accounts Sales Report in CSV")
                lst_Sales_Menu.Items.Add("Sales Invoice Summary")
                ' The same PriceType test appears again, so the Sales/Tax and Sales Tax Breakdown
                ' wording always match each other.
                If PriceType = "Wholesale" Then
                    lst_Sales_Menu.Items.Add("Sales Tax Breakdown")
                Else
                    lst_Sales_Menu.Items.Add("Sales VAT Breakdown")
                End If
                lst_Sales_Menu.Items.Add("No Sale Log")
                lst_Sales_Menu.Items.Add("Petty Cash Summary by Reason")
                If CLOUDSPASALESREPORT = "Yes" Then lst_Sales_Menu.Items.Add("Sales Report with CSV")
                If CAPTURELOG_AGERESTRICTION = "Yes" Then lst_Sales_Menu.Items.Add("Age Restriction Log")
                lst_Sales_Menu.Items.Add("Average Spent Analysis")
                lst_Sales_Menu.SelectedIndex = 0
            Case "Summary"
                lst_Summary_Menu.Items.Clear()
                lst_Summary_Menu.Items.Add("Products Summary")
                lst_Summary_Menu.Items.Add("Yearly Sales Summary Comparision")
                lst_Summary_Menu.Items.Add("Monthly Sales Comparision in a Year")
                ' The Summary list uses the same Wholesale test, so its Tax or VAT label agrees
                ' with the Sales and Suppliers lists.
                If PriceType = "Wholesale" Then
                    lst_Summary_Menu.Items.Add("Tax Summary")
                Else
                    lst_Summary_Menu.Items.Add("VAT Summary")
                End If
                lst_Summary_Menu.Items.Add("Profit/Loss Summary")
                lst_Summary_Menu.SelectedIndex = 0
            ' Unknown module names fall through and change nothing.
            Case Else

        End Select
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves all eight area buttons. It does not test Checked, so it does its work for
    ''' whichever button raised the event, including a button that is being cleared, and each such
    ''' call also rebuilds that button's menu.
    ''' </summary>
    Private Sub rdProducts_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdProducts.CheckedChanged, rdEmployees.CheckedChanged, rdSuppliers.CheckedChanged, rdCustomers.CheckedChanged, rdStockMaintainance.CheckedChanged, rdServices.CheckedChanged, rdSummary.CheckedChanged, rdSales.CheckedChanged
        ' The cast assumes the sender is a RadioButton; the load handler meets this by passing
        ' rdProducts itself.
        Dim selrdButton As RadioButton = CType(sender, RadioButton)
        ' All eight groups are hidden first so that at most one is visible when the handler
        ' finishes.
        grpProducts.Visible = False
        grp_Services_Main.Visible = False
        grp_Inventory_Main.Visible = False
        grp_Suppliers_Main.Visible = False
        grp_Employees_Main.Visible = False
        grp_Customers_Main.Visible = False
        grp_Sales_Main.Visible = False
        grp_Summary_Main.Visible = False
        ' Matching is on the control's Name string, so renaming a radio button without updating
        ' the matching case here means no group is shown for it.
        Select Case selrdButton.Name
            Case "rdProducts"
                grpProducts.Visible = True
                LoadMenu("Products")
            Case "rdServices"
                grp_Services_Main.Visible = True
                LoadMenu("Services")
            Case "rdStockMaintainance"
                grp_Inventory_Main.Visible = True
                LoadMenu("Inventory")
            Case "rdSuppliers"
                grp_Suppliers_Main.Visible = True
                LoadMenu("Suppliers")
            Case "rdEmployees"
                grp_Employees_Main.Visible = True
                LoadMenu("Employees")
            Case "rdCustomers"
                grp_Customers_Main.Visible = True
                LoadMenu("Customers")
            Case "rdSales"
                grp_Sales_Main.Visible = True
                ' The sales defaults are loaded before the menu is rebuilt and its first entry is
                ' selected.
                LoadSalesDefaults()
                LoadMenu("Sales")
            Case "rdSummary"
                grp_Summary_Main.Visible = True
                ' As with Sales, the summary defaults come before LoadMenu selects the first
                ' summary entry.
                LoadSummaryDefaults()
                LoadMenu("Summary")
        End Select
    End Sub

End Class
