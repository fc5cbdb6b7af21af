<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AccessReports
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdProducts = New System.Windows.Forms.RadioButton()
        Me.rdEmployees = New System.Windows.Forms.RadioButton()
        Me.rdSuppliers = New System.Windows.Forms.RadioButton()
        Me.rdCustomers = New System.Windows.Forms.RadioButton()
        Me.rdStockMaintainance = New System.Windows.Forms.RadioButton()
        Me.rdServices = New System.Windows.Forms.RadioButton()
        Me.rdSummary = New System.Windows.Forms.RadioButton()
        Me.rdSales = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lstProductsMenu = New System.Windows.Forms.ListBox()
        Me.grpProducts = New System.Windows.Forms.GroupBox()
        Me.cmdPrintProductReports = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.grpProductSearchCriteria = New System.Windows.Forms.GroupBox()
        Me.cmd_Products_Clear = New System.Windows.Forms.Button()
        Me.txt_Products_Description = New System.Windows.Forms.TextBox()
        Me.cmb_Products_SupplierName = New System.Windows.Forms.ComboBox()
        Me.cmb_Products_CategoryLevel2 = New System.Windows.Forms.ComboBox()
        Me.cmb_Products_CategoryLevel1 = New System.Windows.Forms.ComboBox()
        Me.txt_Products_ProductName = New System.Windows.Forms.TextBox()
        Me.txt_Products_CentralProductCode = New System.Windows.Forms.TextBox()
        Me.dtp_Products_ToDate_Caption = New System.Windows.Forms.Label()
        Me.dtp_Products_FromDate_Caption = New System.Windows.Forms.Label()
        Me.lblSupplierCaption = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmb_Products_Labels = New System.Windows.Forms.ComboBox()
        Me.grd_Products_Labels = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.grpProductLabels = New System.Windows.Forms.GroupBox()
        Me.grp_Services_Main = New System.Windows.Forms.GroupBox()
        Me.lst_Services_Menu = New System.Windows.Forms.ListBox()
        Me.cmd_Print_ServicesReports = New System.Windows.Forms.Button()
        Me.cmd_Print_Inventory = New System.Windows.Forms.Button()
        Me.lst_Inventory_Menu = New System.Windows.Forms.ListBox()
        Me.grp_Inventory_Main = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.grp_Inventory_ReorderProductsList = New System.Windows.Forms.GroupBox()
        Me.txt_Inventory_ProductDecsription = New System.Windows.Forms.TextBox()
        Me.cmb_Inventory_SupplierName = New System.Windows.Forms.ComboBox()
        Me.cmb_Inventory_Brand = New System.Windows.Forms.ComboBox()
        Me.cmb_Inventory_Category = New System.Windows.Forms.ComboBox()
        Me.txt_Inventory_ProductName = New System.Windows.Forms.TextBox()
        Me.txt_Inventory_ProductCode = New System.Windows.Forms.TextBox()
        Me.cmd_Inventory_Clear = New System.Windows.Forms.Button()
        Me.grp_Suppliers_Main = New System.Windows.Forms.GroupBox()
        Me.cmd_Print_Suppliers = New System.Windows.Forms.Button()
        Me.lst_Suppliers_Menu = New System.Windows.Forms.ListBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmd_Search_Supplier_Products = New System.Windows.Forms.Button()
        Me.cmd_Search_Products_Suppliername = New System.Windows.Forms.Button()
        Me.cmd_Suppliers_SearchSupplier = New System.Windows.Forms.Button()
        Me.txt_Suppliers_Description = New System.Windows.Forms.TextBox()
        Me.cmb_Suppliers_SupplierName = New System.Windows.Forms.ComboBox()
        Me.txt_Suppliers_ProductCode = New System.Windows.Forms.TextBox()
        Me.grp_Suppliers_PurchaseOrders = New System.Windows.Forms.GroupBox()
        Me.cmd_Suppliers_ClearSearch = New System.Windows.Forms.Button()
        Me.txt_Suppliers_PurchaseOrderRef = New System.Windows.Forms.TextBox()
        Me.txt_Suppliers_Purchase_Ref_Caption = New System.Windows.Forms.Label()
        Me.txt_Suppliers_GoodsReceiptRef = New System.Windows.Forms.TextBox()
        Me.txt_Suppliers_GoodsReceiptRef_Caption = New System.Windows.Forms.Label()
        Me.txt_Suppliers_SupplierProductCode = New System.Windows.Forms.TextBox()
        Me.grp_Employees_Main = New System.Windows.Forms.GroupBox()
        Me.cmd_Print_Employees = New System.Windows.Forms.Button()
        Me.lst_Employees_Menu = New System.Windows.Forms.ListBox()
        Me.cmd_Employees_ClearSearch = New System.Windows.Forms.Button()
        Me.grp_Employees_Search = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmb_Employees_EmployeeList = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lbl_Month_Year = New System.Windows.Forms.Label()
        Me.cmb_Employees_Month = New System.Windows.Forms.ComboBox()
        Me.cmb_Employees_Year = New System.Windows.Forms.ComboBox()
        Me.grp_Customers_Main = New System.Windows.Forms.GroupBox()
        Me.cmd_Customers_ClearSearch = New System.Windows.Forms.Button()
        Me.cmd_Print_Customers = New System.Windows.Forms.Button()
        Me.lst_Customers_Menu = New System.Windows.Forms.ListBox()
        Me.grp_Customers_CustomerSearch = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txt_Customers_NumberOfProducts = New System.Windows.Forms.TextBox()
        Me.cmb_Customers_TopBottom = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txt_Customers_CustomerRef = New System.Windows.Forms.TextBox()
        Me.cmd_Customers_CustomerSearch = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmb_Customers_TurnOver_Year = New System.Windows.Forms.ComboBox()
        Me.grp_Sales_Main = New System.Windows.Forms.GroupBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.grp_Sales_PriceRange_SearchCriteria = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.grp_Sales_Customers_SearchCriteria = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.grp_Sales_Services_SearchCriteria = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.grp_Sales_Products_SearchCriteria = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.cmd_Sales_ClearSearch = New System.Windows.Forms.Button()
        Me.cmd_Print_Sales = New System.Windows.Forms.Button()
        Me.lst_Sales_Menu = New System.Windows.Forms.ListBox()
        Me.txt_Sales_ToPrice = New System.Windows.Forms.TextBox()
        Me.txt_Sales_FromPrice = New System.Windows.Forms.TextBox()
        Me.txt_Sales_Customer_ToAge = New System.Windows.Forms.TextBox()
        Me.txt_Sales_Customer_FromAge = New System.Windows.Forms.TextBox()
        Me.cmb_Sales_Customer_Gender = New System.Windows.Forms.ComboBox()
        Me.txt_Sales_Customer_PostCode = New System.Windows.Forms.TextBox()
        Me.txt_Sales_CustomerName = New System.Windows.Forms.TextBox()
        Me.txt_Sales_Services_Description = New System.Windows.Forms.TextBox()
        Me.Cmb_Sales_Services_Category = New System.Windows.Forms.ComboBox()
        Me.txt_Sales_Services_ServiceName = New System.Windows.Forms.TextBox()
        Me.txt_Sales_Services_ServiceCode = New System.Windows.Forms.TextBox()
        Me.txt_Sales_Products_Description = New System.Windows.Forms.TextBox()
        Me.cmb_Sales_Brand = New System.Windows.Forms.ComboBox()
        Me.cmb_Sales_Products_Category = New System.Windows.Forms.ComboBox()
        Me.txt_Sales_Products_Name = New System.Windows.Forms.TextBox()
        Me.txt_Sales_Products_CentralProductCode = New System.Windows.Forms.TextBox()
        Me.grp_Sales_DateRange_SearchCriteria = New System.Windows.Forms.GroupBox()
        Me.cmd_Sales_SelectCustomer = New System.Windows.Forms.Button()
        Me.cmd_Sales_SelectService = New System.Windows.Forms.Button()
        Me.cmd_Sales_SelectProduct = New System.Windows.Forms.Button()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.cmb_Sales_TopBottom = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.cmb_Sales_PriceQuantity = New System.Windows.Forms.ComboBox()
        Me.grp_Sales_HitParades = New System.Windows.Forms.GroupBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txt_Sales_Number = New System.Windows.Forms.TextBox()
        Me.cmb_Sales_ServiceorProduct = New System.Windows.Forms.ComboBox()
        Me.grp_Summary_Main = New System.Windows.Forms.GroupBox()
        Me.grp_Summary_YearRange = New System.Windows.Forms.GroupBox()
        Me.cmb_Summary_ToYear = New System.Windows.Forms.ComboBox()
        Me.cmb_Summary_FromYear = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.grp_Summary_DateRange = New System.Windows.Forms.GroupBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.cmd_Summary_ClearSearch = New System.Windows.Forms.Button()
        Me.cmd_Print_Summary = New System.Windows.Forms.Button()
        Me.lst_Summary_Menu = New System.Windows.Forms.ListBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.cmb_Employees_Shift = New System.Windows.Forms.ComboBox()
        Me.cmb_Inventory_LocationCode = New System.Windows.Forms.ComboBox()
        Me.lbl_Inventory_LocationCode = New System.Windows.Forms.Label()
        Me.grp_Summary_Products = New System.Windows.Forms.GroupBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txt_Summary_Description = New System.Windows.Forms.TextBox()
        Me.cmb_Summary_Brand = New System.Windows.Forms.ComboBox()
        Me.cmb_Summary_Category = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txt_Summary_Name = New System.Windows.Forms.TextBox()
        Me.txt_Summary_Code = New System.Windows.Forms.TextBox()
        Me.cmd_Summary_SelectProduct = New System.Windows.Forms.Button()
        Me.grp_Inventory_StockMovement = New System.Windows.Forms.GroupBox()
        Me.chk_Inventory_StockMovement_Today = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txt_Inventory_StockMovement_ProductCode = New System.Windows.Forms.TextBox()
        Me.cmd_Inventory_StockMovement_ProductCode = New System.Windows.Forms.Button()
        Me.cmb_Inventory_StockMovement_TransactionType = New System.Windows.Forms.ComboBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.lblTotalLabels = New System.Windows.Forms.Label()
        Me.chk_Inventory_AvailableProducts = New System.Windows.Forms.CheckBox()
        Me.txt_Products_Qty = New System.Windows.Forms.TextBox()
        Me.CMD_pRODUCTS_lABELS_aDD = New System.Windows.Forms.Button()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.chk_Products_Labels = New System.Windows.Forms.CheckBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.cmdProductsShow = New System.Windows.Forms.Button()
        Me.dtpProductsToDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpProductsFromDate = New System.Windows.Forms.DateTimePicker()
        Me.cmdImportfromPrintqueue = New System.Windows.Forms.Button()
        Me.cmdClearPrintQueue = New System.Windows.Forms.Button()
        Me.cmb_Sales_SubCategory = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.cmb_Products_SubCategories = New System.Windows.Forms.ComboBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.cmb_Inventory_SubCategory = New System.Windows.Forms.ComboBox()
        Me.lbl_Inventory_SubCategory = New System.Windows.Forms.Label()
        Me.cmb_Summary_Subcategory = New System.Windows.Forms.ComboBox()
        Me.lbl_Summary_Subcategory = New System.Windows.Forms.Label()
        Me.chk_Sales_OnlyInStock = New System.Windows.Forms.CheckBox()
        Me.ChkLst_Sales_TransactionType = New System.Windows.Forms.CheckedListBox()
        Me.chk_Sales_OnlyRefunds = New System.Windows.Forms.CheckBox()
        Me.cmb_Sales_TillNo = New System.Windows.Forms.ComboBox()
        Me.lbl_Sales_TillNo = New System.Windows.Forms.Label()
        Me.pnl_Sales_TillNo = New System.Windows.Forms.Panel()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.grp_CustomersList_DateRange = New System.Windows.Forms.GroupBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txt_Products_LabelPosition = New System.Windows.Forms.TextBox()
        Me.chk_Products_Individual = New System.Windows.Forms.CheckBox()
        Me.cmdProduct_setasdefault = New System.Windows.Forms.Button()
        Me.gpSuppliers = New System.Windows.Forms.GroupBox()
        Me.ChkList_Suppliers = New System.Windows.Forms.CheckedListBox()
        Me.chkRefundFaultyList = New System.Windows.Forms.CheckBox()
        Me.grp_Inventory_SuggestedOrder = New System.Windows.Forms.GroupBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtOrderFor = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.rdSalesPeriodDays = New System.Windows.Forms.RadioButton()
        Me.rdSalesPeriodWeeks = New System.Windows.Forms.RadioButton()
        Me.txtSalesPeriod = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.cmd_Inventory_SuggestedOrder_Suppliers = New System.Windows.Forms.Button()
        Me.cmb_Inventory_SuggestedOrder_Suppliers = New System.Windows.Forms.ComboBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.chk_customers_ExporttoCSV = New System.Windows.Forms.CheckBox()
        Me.dt_Inventory_ToExpiry = New System.Windows.Forms.DateTimePicker()
        Me.dt_Inventory_FromExpiry = New System.Windows.Forms.DateTimePicker()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.grp_Inventory_Expiry = New System.Windows.Forms.GroupBox()
        Me.CmbTranType = New System.Windows.Forms.ComboBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.cmdProductsEmailReport = New System.Windows.Forms.Button()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.cmb_Products_EmailAddresses = New System.Windows.Forms.ComboBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.pnl_Products_Email = New System.Windows.Forms.Panel()
        Me.pnl_Summary_Email = New System.Windows.Forms.Panel()
        Me.cmb_Summary_Email = New System.Windows.Forms.ComboBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.cmd_Summary_Email = New System.Windows.Forms.Button()
        Me.pnl_Sales_Email = New System.Windows.Forms.Panel()
        Me.cmb_Sales_Email = New System.Windows.Forms.ComboBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.cmd_Sales_Email = New System.Windows.Forms.Button()
        Me.pnl_Customers_Email = New System.Windows.Forms.Panel()
        Me.cmb_Customers_Email = New System.Windows.Forms.ComboBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.cmd_Customers_Email = New System.Windows.Forms.Button()
        Me.pnl_Employees_Email = New System.Windows.Forms.Panel()
        Me.cmb_Employees_Email = New System.Windows.Forms.ComboBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.cmd_Employees_Email = New System.Windows.Forms.Button()
        Me.pnl_Suppliers_Email = New System.Windows.Forms.Panel()
        Me.cmb_Suppliers_Email = New System.Windows.Forms.ComboBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.cmd_Suppliers_Email = New System.Windows.Forms.Button()
        Me.pnl_Inventory_Email = New System.Windows.Forms.Panel()
        Me.cmb_Inventory_Email = New System.Windows.Forms.ComboBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.cmd_Inventory_Email = New System.Windows.Forms.Button()
        Me.cmdImportfromHandheld = New System.Windows.Forms.Button()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.txtMissingBarcodes = New System.Windows.Forms.TextBox()
        Me.chkExternalPath = New System.Windows.Forms.CheckBox()
        Me.txt_Products_Barcode = New System.Windows.Forms.TextBox()
        Me.cmb_Sales__SubSubCategory = New System.Windows.Forms.ComboBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.chk_Products_Exporttocsv = New System.Windows.Forms.CheckBox()
        Me.dtp_Products_ToDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_Products_FromDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_Suppliers_ToDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_Suppliers_FromDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_Employees_ToDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_Employees_FromDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_Customers_ToDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_Customers_FromDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_Sales_ToDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_Sales_FromDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_Summary_FromDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_Summary_ToDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_Employees_RoundingDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_Inventory_StockMovement_ToDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_Inventory_StockMovement_FromDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_CustomersList_ToDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_CustomersList_FromDate = New System.Windows.Forms.DateTimePicker()
        CType(Me.grd_Products_Labels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.grpProducts.SuspendLayout()
        Me.grpProductSearchCriteria.SuspendLayout()
        Me.grpProductLabels.SuspendLayout()
        Me.grp_Services_Main.SuspendLayout()
        Me.grp_Inventory_Main.SuspendLayout()
        Me.grp_Inventory_ReorderProductsList.SuspendLayout()
        Me.grp_Suppliers_Main.SuspendLayout()
        Me.grp_Suppliers_PurchaseOrders.SuspendLayout()
        Me.grp_Employees_Main.SuspendLayout()
        Me.grp_Employees_Search.SuspendLayout()
        Me.grp_Customers_Main.SuspendLayout()
        Me.grp_Customers_CustomerSearch.SuspendLayout()
        Me.grp_Sales_Main.SuspendLayout()
        Me.grp_Sales_PriceRange_SearchCriteria.SuspendLayout()
        Me.grp_Sales_Customers_SearchCriteria.SuspendLayout()
        Me.grp_Sales_Services_SearchCriteria.SuspendLayout()
        Me.grp_Sales_Products_SearchCriteria.SuspendLayout()
        Me.grp_Sales_DateRange_SearchCriteria.SuspendLayout()
        Me.grp_Sales_HitParades.SuspendLayout()
        Me.grp_Summary_Main.SuspendLayout()
        Me.grp_Summary_YearRange.SuspendLayout()
        Me.grp_Summary_DateRange.SuspendLayout()
        Me.grp_Summary_Products.SuspendLayout()
        Me.grp_Inventory_StockMovement.SuspendLayout()
        Me.pnl_Sales_TillNo.SuspendLayout()
        Me.grp_CustomersList_DateRange.SuspendLayout()
        Me.gpSuppliers.SuspendLayout()
        Me.grp_Inventory_SuggestedOrder.SuspendLayout()
        Me.grp_Inventory_Expiry.SuspendLayout()
        Me.pnl_Products_Email.SuspendLayout()
        Me.pnl_Summary_Email.SuspendLayout()
        Me.pnl_Sales_Email.SuspendLayout()
        Me.pnl_Customers_Email.SuspendLayout()
        Me.pnl_Employees_Email.SuspendLayout()
        Me.pnl_Suppliers_Email.SuspendLayout()
        Me.pnl_Inventory_Email.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblCaption)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(620, 40)
        '
        'lblCaption
        '
        Me.lblCaption.Location = New System.Drawing.Point(4, 4)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(600, 30)
        Me.lblCaption.Text = "Reports"
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rdProducts)
        Me.Panel1.Controls.Add(Me.rdServices)
        Me.Panel1.Controls.Add(Me.rdStockMaintainance)
        Me.Panel1.Controls.Add(Me.rdSuppliers)
        Me.Panel1.Controls.Add(Me.rdEmployees)
        Me.Panel1.Controls.Add(Me.rdCustomers)
        Me.Panel1.Controls.Add(Me.rdSales)
        Me.Panel1.Controls.Add(Me.rdSummary)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(150, 250)
        '
        'rdProducts
        '
        Me.rdProducts.Location = New System.Drawing.Point(4, 4)
        Me.rdProducts.Name = "rdProducts"
        Me.rdProducts.Size = New System.Drawing.Size(130, 24)
        Me.rdProducts.Text = "Products"
        '
        'rdServices
        '
        Me.rdServices.Location = New System.Drawing.Point(4, 34)
        Me.rdServices.Name = "rdServices"
        Me.rdServices.Size = New System.Drawing.Size(130, 24)
        Me.rdServices.Text = "Services"
        '
        'rdStockMaintainance
        '
        Me.rdStockMaintainance.Location = New System.Drawing.Point(4, 64)
        Me.rdStockMaintainance.Name = "rdStockMaintainance"
        Me.rdStockMaintainance.Size = New System.Drawing.Size(130, 24)
        Me.rdStockMaintainance.Text = "Inventory"
        '
        'rdSuppliers
        '
        Me.rdSuppliers.Location = New System.Drawing.Point(4, 94)
        Me.rdSuppliers.Name = "rdSuppliers"
        Me.rdSuppliers.Size = New System.Drawing.Size(130, 24)
        Me.rdSuppliers.Text = "Suppliers"
        '
        'rdEmployees
        '
        Me.rdEmployees.Location = New System.Drawing.Point(4, 124)
        Me.rdEmployees.Name = "rdEmployees"
        Me.rdEmployees.Size = New System.Drawing.Size(130, 24)
        Me.rdEmployees.Text = "Employees"
        '
        'rdCustomers
        '
        Me.rdCustomers.Location = New System.Drawing.Point(4, 154)
        Me.rdCustomers.Name = "rdCustomers"
        Me.rdCustomers.Size = New System.Drawing.Size(130, 24)
        Me.rdCustomers.Text = "Customers"
        '
        'rdSales
        '
        Me.rdSales.Location = New System.Drawing.Point(4, 184)
        Me.rdSales.Name = "rdSales"
        Me.rdSales.Size = New System.Drawing.Size(130, 24)
        Me.rdSales.Text = "Sales"
        '
        'rdSummary
        '
        Me.rdSummary.Location = New System.Drawing.Point(4, 214)
        Me.rdSummary.Name = "rdSummary"
        Me.rdSummary.Size = New System.Drawing.Size(130, 24)
        Me.rdSummary.Text = "Summary"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmdClose)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(130, 35)
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(4, 4)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(110, 25)
        Me.cmdClose.Text = "&Close"
        '
        'grpProducts
        '
        Me.grpProducts.Controls.Add(Me.lstProductsMenu)
        Me.grpProducts.Controls.Add(Me.cmdPrintProductReports)
        Me.grpProducts.Controls.Add(Me.cmd_Products_Clear)
        Me.grpProducts.Controls.Add(Me.pnl_Products_Email)
        Me.grpProducts.Controls.Add(Me.chk_Products_Exporttocsv)
        Me.grpProducts.Controls.Add(Me.grpProductSearchCriteria)
        Me.grpProducts.Controls.Add(Me.grpProductLabels)
        Me.grpProducts.Location = New System.Drawing.Point(154, 44)
        Me.grpProducts.Name = "grpProducts"
        Me.grpProducts.Size = New System.Drawing.Size(1024, 554)
        Me.grpProducts.Text = "Products"
        Me.grpProducts.Visible = False
        '
        'lstProductsMenu
        '
        Me.lstProductsMenu.Location = New System.Drawing.Point(8, 20)
        Me.lstProductsMenu.Name = "lstProductsMenu"
        Me.lstProductsMenu.Size = New System.Drawing.Size(230, 360)
        '
        'cmdPrintProductReports
        '
        Me.cmdPrintProductReports.Location = New System.Drawing.Point(8, 386)
        Me.cmdPrintProductReports.Name = "cmdPrintProductReports"
        Me.cmdPrintProductReports.Size = New System.Drawing.Size(110, 25)
        Me.cmdPrintProductReports.Text = "&Show"
        '
        'cmd_Products_Clear
        '
        Me.cmd_Products_Clear.Location = New System.Drawing.Point(8, 417)
        Me.cmd_Products_Clear.Name = "cmd_Products_Clear"
        Me.cmd_Products_Clear.Size = New System.Drawing.Size(160, 25)
        Me.cmd_Products_Clear.Text = "C&lear Search Criteria"
        '
        'pnl_Products_Email
        '
        Me.pnl_Products_Email.Controls.Add(Me.Label76)
        Me.pnl_Products_Email.Controls.Add(Me.cmb_Products_EmailAddresses)
        Me.pnl_Products_Email.Controls.Add(Me.Label77)
        Me.pnl_Products_Email.Controls.Add(Me.cmdProductsEmailReport)
        Me.pnl_Products_Email.Location = New System.Drawing.Point(8, 448)
        Me.pnl_Products_Email.Name = "pnl_Products_Email"
        Me.pnl_Products_Email.Size = New System.Drawing.Size(316, 68)
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(4, 4)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(130, 20)
        Me.Label76.Text = "Email To"
        '
        'cmb_Products_EmailAddresses
        '
        Me.cmb_Products_EmailAddresses.Location = New System.Drawing.Point(140, 4)
        Me.cmb_Products_EmailAddresses.Name = "cmb_Products_EmailAddresses"
        Me.cmb_Products_EmailAddresses.Size = New System.Drawing.Size(160, 21)
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(4, 31)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(160, 20)
        Me.Label77.Text = "Addresses separated by ;"
        '
        'cmdProductsEmailReport
        '
        Me.cmdProductsEmailReport.Location = New System.Drawing.Point(170, 31)
        Me.cmdProductsEmailReport.Name = "cmdProductsEmailReport"
        Me.cmdProductsEmailReport.Size = New System.Drawing.Size(110, 25)
        Me.cmdProductsEmailReport.Text = "&Email"
        '
        'chk_Products_Exporttocsv
        '
        Me.chk_Products_Exporttocsv.Location = New System.Drawing.Point(8, 522)
        Me.chk_Products_Exporttocsv.Name = "chk_Products_Exporttocsv"
        Me.chk_Products_Exporttocsv.Size = New System.Drawing.Size(150, 20)
        Me.chk_Products_Exporttocsv.Text = "Export to CSV"
        '
        'grpProductSearchCriteria
        '
        Me.grpProductSearchCriteria.Controls.Add(Me.Label5)
        Me.grpProductSearchCriteria.Controls.Add(Me.txt_Products_CentralProductCode)
        Me.grpProductSearchCriteria.Controls.Add(Me.Label4)
        Me.grpProductSearchCriteria.Controls.Add(Me.txt_Products_ProductName)
        Me.grpProductSearchCriteria.Controls.Add(Me.Label2)
        Me.grpProductSearchCriteria.Controls.Add(Me.txt_Products_Description)
        Me.grpProductSearchCriteria.Controls.Add(Me.Label28)
        Me.grpProductSearchCriteria.Controls.Add(Me.cmb_Products_CategoryLevel1)
        Me.grpProductSearchCriteria.Controls.Add(Me.Label29)
        Me.grpProductSearchCriteria.Controls.Add(Me.cmb_Products_CategoryLevel2)
        Me.grpProductSearchCriteria.Controls.Add(Me.Label66)
        Me.grpProductSearchCriteria.Controls.Add(Me.cmb_Products_SubCategories)
        Me.grpProductSearchCriteria.Controls.Add(Me.lblSupplierCaption)
        Me.grpProductSearchCriteria.Controls.Add(Me.cmb_Products_SupplierName)
        Me.grpProductSearchCriteria.Controls.Add(Me.cmd_Search_Products_Suppliername)
        Me.grpProductSearchCriteria.Controls.Add(Me.dtp_Products_FromDate_Caption)
        Me.grpProductSearchCriteria.Controls.Add(Me.dtp_Products_FromDate)
        Me.grpProductSearchCriteria.Controls.Add(Me.dtp_Products_ToDate_Caption)
        Me.grpProductSearchCriteria.Controls.Add(Me.dtp_Products_ToDate)
        Me.grpProductSearchCriteria.Location = New System.Drawing.Point(336, 20)
        Me.grpProductSearchCriteria.Name = "grpProductSearchCriteria"
        Me.grpProductSearchCriteria.Size = New System.Drawing.Size(356, 268)
        Me.grpProductSearchCriteria.Text = "Search Criteria"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 20)
        Me.Label5.Text = "Product Code"
        '
        'txt_Products_CentralProductCode
        '
        Me.txt_Products_CentralProductCode.Location = New System.Drawing.Point(144, 20)
        Me.txt_Products_CentralProductCode.Name = "txt_Products_CentralProductCode"
        Me.txt_Products_CentralProductCode.Size = New System.Drawing.Size(160, 20)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 20)
        Me.Label4.Text = "Product Name"
        '
        'txt_Products_ProductName
        '
        Me.txt_Products_ProductName.Location = New System.Drawing.Point(144, 46)
        Me.txt_Products_ProductName.Name = "txt_Products_ProductName"
        Me.txt_Products_ProductName.Size = New System.Drawing.Size(160, 20)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 20)
        Me.Label2.Text = "Description"
        '
        'txt_Products_Description
        '
        Me.txt_Products_Description.Location = New System.Drawing.Point(144, 72)
        Me.txt_Products_Description.Name = "txt_Products_Description"
        Me.txt_Products_Description.Size = New System.Drawing.Size(160, 20)
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 98)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(130, 20)
        Me.Label28.Text = "Category"
        '
        'cmb_Products_CategoryLevel1
        '
        Me.cmb_Products_CategoryLevel1.Location = New System.Drawing.Point(144, 98)
        Me.cmb_Products_CategoryLevel1.Name = "cmb_Products_CategoryLevel1"
        Me.cmb_Products_CategoryLevel1.Size = New System.Drawing.Size(160, 21)
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(8, 125)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(130, 20)
        Me.Label29.Text = "Brand"
        '
        'cmb_Products_CategoryLevel2
        '
        Me.cmb_Products_CategoryLevel2.Location = New System.Drawing.Point(144, 125)
        Me.cmb_Products_CategoryLevel2.Name = "cmb_Products_CategoryLevel2"
        Me.cmb_Products_CategoryLevel2.Size = New System.Drawing.Size(160, 21)
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(8, 152)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(130, 20)
        Me.Label66.Text = "Sub Category"
        '
        'cmb_Products_SubCategories
        '
        Me.cmb_Products_SubCategories.Location = New System.Drawing.Point(144, 152)
        Me.cmb_Products_SubCategories.Name = "cmb_Products_SubCategories"
        Me.cmb_Products_SubCategories.Size = New System.Drawing.Size(160, 21)
        '
        'lblSupplierCaption
        '
        Me.lblSupplierCaption.Location = New System.Drawing.Point(8, 179)
        Me.lblSupplierCaption.Name = "lblSupplierCaption"
        Me.lblSupplierCaption.Size = New System.Drawing.Size(130, 20)
        Me.lblSupplierCaption.Text = "Supplier"
        '
        'cmb_Products_SupplierName
        '
        Me.cmb_Products_SupplierName.Location = New System.Drawing.Point(144, 179)
        Me.cmb_Products_SupplierName.Name = "cmb_Products_SupplierName"
        Me.cmb_Products_SupplierName.Size = New System.Drawing.Size(160, 21)
        '
        'cmd_Search_Products_Suppliername
        '
        Me.cmd_Search_Products_Suppliername.Location = New System.Drawing.Point(310, 179)
        Me.cmd_Search_Products_Suppliername.Name = "cmd_Search_Products_Suppliername"
        Me.cmd_Search_Products_Suppliername.Size = New System.Drawing.Size(30, 25)
        Me.cmd_Search_Products_Suppliername.Text = "..."
        '
        'dtp_Products_FromDate_Caption
        '
        Me.dtp_Products_FromDate_Caption.Location = New System.Drawing.Point(8, 210)
        Me.dtp_Products_FromDate_Caption.Name = "dtp_Products_FromDate_Caption"
        Me.dtp_Products_FromDate_Caption.Size = New System.Drawing.Size(130, 20)
        Me.dtp_Products_FromDate_Caption.Text = "Modified From"
        '
        'dtp_Products_FromDate
        '
        Me.dtp_Products_FromDate.Location = New System.Drawing.Point(144, 210)
        Me.dtp_Products_FromDate.Name = "dtp_Products_FromDate"
        Me.dtp_Products_FromDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_Products_FromDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_Products_FromDate.ShowCheckBox = True
        '
        'dtp_Products_ToDate_Caption
        '
        Me.dtp_Products_ToDate_Caption.Location = New System.Drawing.Point(8, 236)
        Me.dtp_Products_ToDate_Caption.Name = "dtp_Products_ToDate_Caption"
        Me.dtp_Products_ToDate_Caption.Size = New System.Drawing.Size(130, 20)
        Me.dtp_Products_ToDate_Caption.Text = "Modified To"
        '
        'dtp_Products_ToDate
        '
        Me.dtp_Products_ToDate.Location = New System.Drawing.Point(144, 236)
        Me.dtp_Products_ToDate.Name = "dtp_Products_ToDate"
        Me.dtp_Products_ToDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_Products_ToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_Products_ToDate.ShowCheckBox = True
        '
        'grpProductLabels
        '
        Me.grpProductLabels.Controls.Add(Me.Label21)
        Me.grpProductLabels.Controls.Add(Me.cmb_Products_Labels)
        Me.grpProductLabels.Controls.Add(Me.cmdProduct_setasdefault)
        Me.grpProductLabels.Controls.Add(Me.Label63)
        Me.grpProductLabels.Controls.Add(Me.txt_Products_Barcode)
        Me.grpProductLabels.Controls.Add(Me.txt_Products_Qty)
        Me.grpProductLabels.Controls.Add(Me.CMD_pRODUCTS_lABELS_aDD)
        Me.grpProductLabels.Controls.Add(Me.chk_Products_Labels)
        Me.grpProductLabels.Controls.Add(Me.Label64)
        Me.grpProductLabels.Controls.Add(Me.dtpProductsFromDate)
        Me.grpProductLabels.Controls.Add(Me.dtpProductsToDate)
        Me.grpProductLabels.Controls.Add(Me.cmdProductsShow)
        Me.grpProductLabels.Controls.Add(Me.cmdImportfromPrintqueue)
        Me.grpProductLabels.Controls.Add(Me.cmdClearPrintQueue)
        Me.grpProductLabels.Controls.Add(Me.cmdImportfromHandheld)
        Me.grpProductLabels.Controls.Add(Me.chkExternalPath)
        Me.grpProductLabels.Controls.Add(Me.Label90)
        Me.grpProductLabels.Controls.Add(Me.txtMissingBarcodes)
        Me.grpProductLabels.Controls.Add(Me.Label68)
        Me.grpProductLabels.Controls.Add(Me.txt_Products_LabelPosition)
        Me.grpProductLabels.Controls.Add(Me.chk_Products_Individual)
        Me.grpProductLabels.Controls.Add(Me.grd_Products_Labels)
        Me.grpProductLabels.Controls.Add(Me.Label62)
        Me.grpProductLabels.Controls.Add(Me.lblTotalLabels)
        Me.grpProductLabels.Location = New System.Drawing.Point(336, 20)
        Me.grpProductLabels.Name = "grpProductLabels"
        Me.grpProductLabels.Size = New System.Drawing.Size(672, 454)
        Me.grpProductLabels.Text = "Product Labels"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(130, 20)
        Me.Label21.Text = "Label Type"
        '
        'cmb_Products_Labels
        '
        Me.cmb_Products_Labels.Location = New System.Drawing.Point(144, 20)
        Me.cmb_Products_Labels.Name = "cmb_Products_Labels"
        Me.cmb_Products_Labels.Size = New System.Drawing.Size(160, 21)
        Me.cmb_Products_Labels.Items.AddRange(New Object() {"Shelf Edge Tickets", "Zone Bas Labels", "Bar Codes 21 Per Sheet with Price", "Bar Codes 24 Per Sheet with Price", "Bar Codes 24 Per Sheet without Price", "Bar Codes 24 Per Sheet with Price 58 * 32", "Bar Codes 27 Per Sheet", "Bar Codes 27 Per Sheet with Price", "Bar Codes 65 Per Sheet", "Bar Codes 65 Per Sheet with Price", "Shelf Edge Tickets 70 * 30", "Bar Codes Label for Roll 50 * 25", "Bar Codes Label for Roll 55 * 36", "Bar Codes Label for Roll 55 * 36 Format 2", "Bar Codes Label for Roll 55 * 36 Was/Now", "Bar Codes Label for Roll 55 * 36 MultiBuy", "Bar Codes Label for Roll 38 * 25 with price", "Bar Codes Label for Roll 38 * 25 without price", "Bar Codes Label Dumbell", "Shelf Edge Tickets 70 * 30 Option 2"})
        '
        'cmdProduct_setasdefault
        '
        Me.cmdProduct_setasdefault.Location = New System.Drawing.Point(310, 20)
        Me.cmdProduct_setasdefault.Name = "cmdProduct_setasdefault"
        Me.cmdProduct_setasdefault.Size = New System.Drawing.Size(110, 25)
        Me.cmdProduct_setasdefault.Text = "Set as Default"
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(8, 51)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(130, 20)
        Me.Label63.Text = "Scan Product"
        '
        'txt_Products_Barcode
        '
        Me.txt_Products_Barcode.Location = New System.Drawing.Point(144, 51)
        Me.txt_Products_Barcode.Name = "txt_Products_Barcode"
        Me.txt_Products_Barcode.Size = New System.Drawing.Size(160, 20)
        '
        'txt_Products_Qty
        '
        Me.txt_Products_Qty.Location = New System.Drawing.Point(310, 51)
        Me.txt_Products_Qty.Name = "txt_Products_Qty"
        Me.txt_Products_Qty.Size = New System.Drawing.Size(50, 20)
        Me.txt_Products_Qty.Text = "1"
        '
        'CMD_pRODUCTS_lABELS_aDD
        '
        Me.CMD_pRODUCTS_lABELS_aDD.Location = New System.Drawing.Point(366, 51)
        Me.CMD_pRODUCTS_lABELS_aDD.Name = "CMD_pRODUCTS_lABELS_aDD"
        Me.CMD_pRODUCTS_lABELS_aDD.Size = New System.Drawing.Size(110, 25)
        Me.CMD_pRODUCTS_lABELS_aDD.Text = "Add (F1)"
        '
        'chk_Products_Labels
        '
        Me.chk_Products_Labels.Location = New System.Drawing.Point(482, 51)
        Me.chk_Products_Labels.Name = "chk_Products_Labels"
        Me.chk_Products_Labels.Size = New System.Drawing.Size(150, 20)
        Me.chk_Products_Labels.Text = "1 Label"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(8, 82)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(130, 20)
        Me.Label64.Text = "Products Modified"
        '
        'dtpProductsFromDate
        '
        Me.dtpProductsFromDate.Location = New System.Drawing.Point(144, 82)
        Me.dtpProductsFromDate.Name = "dtpProductsFromDate"
        Me.dtpProductsFromDate.Size = New System.Drawing.Size(160, 20)
        Me.dtpProductsFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'dtpProductsToDate
        '
        Me.dtpProductsToDate.Location = New System.Drawing.Point(310, 82)
        Me.dtpProductsToDate.Name = "dtpProductsToDate"
        Me.dtpProductsToDate.Size = New System.Drawing.Size(160, 20)
        Me.dtpProductsToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'cmdProductsShow
        '
        Me.cmdProductsShow.Location = New System.Drawing.Point(476, 82)
        Me.cmdProductsShow.Name = "cmdProductsShow"
        Me.cmdProductsShow.Size = New System.Drawing.Size(110, 25)
        Me.cmdProductsShow.Text = "Show"
        '
        'cmdImportfromPrintqueue
        '
        Me.cmdImportfromPrintqueue.Location = New System.Drawing.Point(8, 113)
        Me.cmdImportfromPrintqueue.Name = "cmdImportfromPrintqueue"
        Me.cmdImportfromPrintqueue.Size = New System.Drawing.Size(160, 25)
        Me.cmdImportfromPrintqueue.Text = "Import from print Queue"
        '
        'cmdClearPrintQueue
        '
        Me.cmdClearPrintQueue.Location = New System.Drawing.Point(174, 113)
        Me.cmdClearPrintQueue.Name = "cmdClearPrintQueue"
        Me.cmdClearPrintQueue.Size = New System.Drawing.Size(160, 25)
        Me.cmdClearPrintQueue.Text = "Clear print Queue"
        '
        'cmdImportfromHandheld
        '
        Me.cmdImportfromHandheld.Location = New System.Drawing.Point(340, 113)
        Me.cmdImportfromHandheld.Name = "cmdImportfromHandheld"
        Me.cmdImportfromHandheld.Size = New System.Drawing.Size(160, 25)
        Me.cmdImportfromHandheld.Text = "Import from Handheld"
        '
        'chkExternalPath
        '
        Me.chkExternalPath.Location = New System.Drawing.Point(506, 113)
        Me.chkExternalPath.Name = "chkExternalPath"
        Me.chkExternalPath.Size = New System.Drawing.Size(150, 20)
        Me.chkExternalPath.Text = "External Path"
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(8, 144)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(130, 20)
        Me.Label90.Text = "Missing Barcodes"
        '
        'txtMissingBarcodes
        '
        Me.txtMissingBarcodes.Location = New System.Drawing.Point(144, 144)
        Me.txtMissingBarcodes.Name = "txtMissingBarcodes"
        Me.txtMissingBarcodes.Size = New System.Drawing.Size(400, 40)
        Me.txtMissingBarcodes.Multiline = True
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(8, 190)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(130, 20)
        Me.Label68.Text = "Start From"
        '
        'txt_Products_LabelPosition
        '
        Me.txt_Products_LabelPosition.Location = New System.Drawing.Point(144, 190)
        Me.txt_Products_LabelPosition.Name = "txt_Products_LabelPosition"
        Me.txt_Products_LabelPosition.Size = New System.Drawing.Size(50, 20)
        Me.txt_Products_LabelPosition.Text = "1"
        '
        'chk_Products_Individual
        '
        Me.chk_Products_Individual.Location = New System.Drawing.Point(200, 190)
        Me.chk_Products_Individual.Name = "chk_Products_Individual"
        Me.chk_Products_Individual.Size = New System.Drawing.Size(150, 20)
        Me.chk_Products_Individual.Text = "Individual Labels"
        '
        'grd_Products_Labels
        '
        Me.grd_Products_Labels.Location = New System.Drawing.Point(8, 216)
        Me.grd_Products_Labels.Name = "grd_Products_Labels"
        Me.grd_Products_Labels.Size = New System.Drawing.Size(560, 200)
        Me.grd_Products_Labels.ColumnInfo = "10,1,0,0,0,75,Columns:0{Width:1;}" & vbTab & "1{Width:1;Caption:""SrNo"";TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab & "2{Width:70;Caption:""Product Code"";AllowEditing:False;TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & vbTab & "3{Width:110;Caption:""Product Description"";TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & vbTab & "4{Width:27;Caption:""Qty"";DataType:System.Int32;TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab & "5{Width:84;Caption:""Barcode"";}" & vbTab & "6{Width:62;Caption:""Desc1"";}" & vbTab & "7{Width:62;Caption:""Desc2"";}" & vbTab & "8{Width:58;Caption:""Desc3"";}" & vbTab & "9{Width:43;Caption:""Desc4"";}" & vbTab
        Me.grd_Products_Labels.ExtendLastCol = True
        Me.grd_Products_Labels.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grd_Products_Labels.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grd_Products_Labels.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(8, 422)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(130, 20)
        Me.Label62.Text = "Total Labels:"
        '
        'lblTotalLabels
        '
        Me.lblTotalLabels.Location = New System.Drawing.Point(144, 422)
        Me.lblTotalLabels.Name = "lblTotalLabels"
        Me.lblTotalLabels.Size = New System.Drawing.Size(130, 20)
        Me.lblTotalLabels.Text = "0"
        '
        'grp_Services_Main
        '
        Me.grp_Services_Main.Controls.Add(Me.lst_Services_Menu)
        Me.grp_Services_Main.Controls.Add(Me.cmd_Print_ServicesReports)
        Me.grp_Services_Main.Location = New System.Drawing.Point(154, 44)
        Me.grp_Services_Main.Name = "grp_Services_Main"
        Me.grp_Services_Main.Size = New System.Drawing.Size(260, 423)
        Me.grp_Services_Main.Text = "Services"
        Me.grp_Services_Main.Visible = False
        '
        'lst_Services_Menu
        '
        Me.lst_Services_Menu.Location = New System.Drawing.Point(8, 20)
        Me.lst_Services_Menu.Name = "lst_Services_Menu"
        Me.lst_Services_Menu.Size = New System.Drawing.Size(230, 360)
        '
        'cmd_Print_ServicesReports
        '
        Me.cmd_Print_ServicesReports.Location = New System.Drawing.Point(8, 386)
        Me.cmd_Print_ServicesReports.Name = "cmd_Print_ServicesReports"
        Me.cmd_Print_ServicesReports.Size = New System.Drawing.Size(110, 25)
        Me.cmd_Print_ServicesReports.Text = "&Show"
        '
        'grp_Inventory_Main
        '
        Me.grp_Inventory_Main.Controls.Add(Me.lst_Inventory_Menu)
        Me.grp_Inventory_Main.Controls.Add(Me.cmd_Print_Inventory)
        Me.grp_Inventory_Main.Controls.Add(Me.cmd_Inventory_Clear)
        Me.grp_Inventory_Main.Controls.Add(Me.pnl_Inventory_Email)
        Me.grp_Inventory_Main.Controls.Add(Me.grp_Inventory_ReorderProductsList)
        Me.grp_Inventory_Main.Controls.Add(Me.grp_Inventory_StockMovement)
        Me.grp_Inventory_Main.Controls.Add(Me.grp_Inventory_SuggestedOrder)
        Me.grp_Inventory_Main.Controls.Add(Me.grp_Inventory_Expiry)
        Me.grp_Inventory_Main.Location = New System.Drawing.Point(154, 44)
        Me.grp_Inventory_Main.Name = "grp_Inventory_Main"
        Me.grp_Inventory_Main.Size = New System.Drawing.Size(834, 528)
        Me.grp_Inventory_Main.Text = "Inventory"
        Me.grp_Inventory_Main.Visible = False
        '
        'lst_Inventory_Menu
        '
        Me.lst_Inventory_Menu.Location = New System.Drawing.Point(8, 20)
        Me.lst_Inventory_Menu.Name = "lst_Inventory_Menu"
        Me.lst_Inventory_Menu.Size = New System.Drawing.Size(230, 360)
        '
        'cmd_Print_Inventory
        '
        Me.cmd_Print_Inventory.Location = New System.Drawing.Point(8, 386)
        Me.cmd_Print_Inventory.Name = "cmd_Print_Inventory"
        Me.cmd_Print_Inventory.Size = New System.Drawing.Size(110, 25)
        Me.cmd_Print_Inventory.Text = "&Show"
        '
        'cmd_Inventory_Clear
        '
        Me.cmd_Inventory_Clear.Location = New System.Drawing.Point(8, 417)
        Me.cmd_Inventory_Clear.Name = "cmd_Inventory_Clear"
        Me.cmd_Inventory_Clear.Size = New System.Drawing.Size(160, 25)
        Me.cmd_Inventory_Clear.Text = "C&lear Search Criteria"
        '
        'pnl_Inventory_Email
        '
        Me.pnl_Inventory_Email.Controls.Add(Me.Label88)
        Me.pnl_Inventory_Email.Controls.Add(Me.cmb_Inventory_Email)
        Me.pnl_Inventory_Email.Controls.Add(Me.Label89)
        Me.pnl_Inventory_Email.Controls.Add(Me.cmd_Inventory_Email)
        Me.pnl_Inventory_Email.Location = New System.Drawing.Point(8, 448)
        Me.pnl_Inventory_Email.Name = "pnl_Inventory_Email"
        Me.pnl_Inventory_Email.Size = New System.Drawing.Size(316, 68)
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(4, 4)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(130, 20)
        Me.Label88.Text = "Email To"
        '
        'cmb_Inventory_Email
        '
        Me.cmb_Inventory_Email.Location = New System.Drawing.Point(140, 4)
        Me.cmb_Inventory_Email.Name = "cmb_Inventory_Email"
        Me.cmb_Inventory_Email.Size = New System.Drawing.Size(160, 21)
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(4, 31)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(160, 20)
        Me.Label89.Text = "Addresses separated by ;"
        '
        'cmd_Inventory_Email
        '
        Me.cmd_Inventory_Email.Location = New System.Drawing.Point(170, 31)
        Me.cmd_Inventory_Email.Name = "cmd_Inventory_Email"
        Me.cmd_Inventory_Email.Size = New System.Drawing.Size(110, 25)
        Me.cmd_Inventory_Email.Text = "&Email"
        '
        'grp_Inventory_ReorderProductsList
        '
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.Label6)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.txt_Inventory_ProductCode)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.Label7)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.txt_Inventory_ProductName)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.Label8)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.txt_Inventory_ProductDecsription)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.Label9)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.cmb_Inventory_Category)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.lbl_Inventory_SubCategory)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.cmb_Inventory_SubCategory)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.Label10)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.cmb_Inventory_Brand)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.Label11)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.cmb_Inventory_SupplierName)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.cmd_Search_Supplier_Products)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.lbl_Inventory_LocationCode)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.cmb_Inventory_LocationCode)
        Me.grp_Inventory_ReorderProductsList.Controls.Add(Me.chk_Inventory_AvailableProducts)
        Me.grp_Inventory_ReorderProductsList.Location = New System.Drawing.Point(336, 20)
        Me.grp_Inventory_ReorderProductsList.Name = "grp_Inventory_ReorderProductsList"
        Me.grp_Inventory_ReorderProductsList.Size = New System.Drawing.Size(356, 269)
        Me.grp_Inventory_ReorderProductsList.Text = "Search Criteria"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 20)
        Me.Label6.Text = "Product Code"
        '
        'txt_Inventory_ProductCode
        '
        Me.txt_Inventory_ProductCode.Location = New System.Drawing.Point(144, 20)
        Me.txt_Inventory_ProductCode.Name = "txt_Inventory_ProductCode"
        Me.txt_Inventory_ProductCode.Size = New System.Drawing.Size(160, 20)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 20)
        Me.Label7.Text = "Product Name"
        '
        'txt_Inventory_ProductName
        '
        Me.txt_Inventory_ProductName.Location = New System.Drawing.Point(144, 46)
        Me.txt_Inventory_ProductName.Name = "txt_Inventory_ProductName"
        Me.txt_Inventory_ProductName.Size = New System.Drawing.Size(160, 20)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 20)
        Me.Label8.Text = "Description"
        '
        'txt_Inventory_ProductDecsription
        '
        Me.txt_Inventory_ProductDecsription.Location = New System.Drawing.Point(144, 72)
        Me.txt_Inventory_ProductDecsription.Name = "txt_Inventory_ProductDecsription"
        Me.txt_Inventory_ProductDecsription.Size = New System.Drawing.Size(160, 20)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 20)
        Me.Label9.Text = "Category"
        '
        'cmb_Inventory_Category
        '
        Me.cmb_Inventory_Category.Location = New System.Drawing.Point(144, 98)
        Me.cmb_Inventory_Category.Name = "cmb_Inventory_Category"
        Me.cmb_Inventory_Category.Size = New System.Drawing.Size(160, 21)
        '
        'lbl_Inventory_SubCategory
        '
        Me.lbl_Inventory_SubCategory.Location = New System.Drawing.Point(8, 125)
        Me.lbl_Inventory_SubCategory.Name = "lbl_Inventory_SubCategory"
        Me.lbl_Inventory_SubCategory.Size = New System.Drawing.Size(130, 20)
        Me.lbl_Inventory_SubCategory.Text = "Sub Category"
        '
        'cmb_Inventory_SubCategory
        '
        Me.cmb_Inventory_SubCategory.Location = New System.Drawing.Point(144, 125)
        Me.cmb_Inventory_SubCategory.Name = "cmb_Inventory_SubCategory"
        Me.cmb_Inventory_SubCategory.Size = New System.Drawing.Size(160, 21)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 20)
        Me.Label10.Text = "Brand"
        '
        'cmb_Inventory_Brand
        '
        Me.cmb_Inventory_Brand.Location = New System.Drawing.Point(144, 152)
        Me.cmb_Inventory_Brand.Name = "cmb_Inventory_Brand"
        Me.cmb_Inventory_Brand.Size = New System.Drawing.Size(160, 21)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 179)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(130, 20)
        Me.Label11.Text = "Supplier"
        '
        'cmb_Inventory_SupplierName
        '
        Me.cmb_Inventory_SupplierName.Location = New System.Drawing.Point(144, 179)
        Me.cmb_Inventory_SupplierName.Name = "cmb_Inventory_SupplierName"
        Me.cmb_Inventory_SupplierName.Size = New System.Drawing.Size(160, 21)
        '
        'cmd_Search_Supplier_Products
        '
        Me.cmd_Search_Supplier_Products.Location = New System.Drawing.Point(310, 179)
        Me.cmd_Search_Supplier_Products.Name = "cmd_Search_Supplier_Products"
        Me.cmd_Search_Supplier_Products.Size = New System.Drawing.Size(30, 25)
        Me.cmd_Search_Supplier_Products.Text = "..."
        '
        'lbl_Inventory_LocationCode
        '
        Me.lbl_Inventory_LocationCode.Location = New System.Drawing.Point(8, 210)
        Me.lbl_Inventory_LocationCode.Name = "lbl_Inventory_LocationCode"
        Me.lbl_Inventory_LocationCode.Size = New System.Drawing.Size(130, 20)
        Me.lbl_Inventory_LocationCode.Text = "Location"
        '
        'cmb_Inventory_LocationCode
        '
        Me.cmb_Inventory_LocationCode.Location = New System.Drawing.Point(144, 210)
        Me.cmb_Inventory_LocationCode.Name = "cmb_Inventory_LocationCode"
        Me.cmb_Inventory_LocationCode.Size = New System.Drawing.Size(160, 21)
        '
        'chk_Inventory_AvailableProducts
        '
        Me.chk_Inventory_AvailableProducts.Location = New System.Drawing.Point(8, 237)
        Me.chk_Inventory_AvailableProducts.Name = "chk_Inventory_AvailableProducts"
        Me.chk_Inventory_AvailableProducts.Size = New System.Drawing.Size(150, 20)
        Me.chk_Inventory_AvailableProducts.Text = "Only Available Products"
        '
        'grp_Inventory_StockMovement
        '
        Me.grp_Inventory_StockMovement.Controls.Add(Me.Label12)
        Me.grp_Inventory_StockMovement.Controls.Add(Me.txt_Inventory_StockMovement_ProductCode)
        Me.grp_Inventory_StockMovement.Controls.Add(Me.cmd_Inventory_StockMovement_ProductCode)
        Me.grp_Inventory_StockMovement.Controls.Add(Me.Label61)
        Me.grp_Inventory_StockMovement.Controls.Add(Me.cmb_Inventory_StockMovement_TransactionType)
        Me.grp_Inventory_StockMovement.Controls.Add(Me.chkRefundFaultyList)
        Me.grp_Inventory_StockMovement.Controls.Add(Me.Label1)
        Me.grp_Inventory_StockMovement.Controls.Add(Me.dtp_Inventory_StockMovement_FromDate)
        Me.grp_Inventory_StockMovement.Controls.Add(Me.chk_Inventory_StockMovement_Today)
        Me.grp_Inventory_StockMovement.Controls.Add(Me.Label3)
        Me.grp_Inventory_StockMovement.Controls.Add(Me.dtp_Inventory_StockMovement_ToDate)
        Me.grp_Inventory_StockMovement.Controls.Add(Me.Label60)
        Me.grp_Inventory_StockMovement.Location = New System.Drawing.Point(336, 20)
        Me.grp_Inventory_StockMovement.Name = "grp_Inventory_StockMovement"
        Me.grp_Inventory_StockMovement.Size = New System.Drawing.Size(476, 162)
        Me.grp_Inventory_StockMovement.Text = "Stock Movement"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 20)
        Me.Label12.Text = "Product Code"
        '
        'txt_Inventory_StockMovement_ProductCode
        '
        Me.txt_Inventory_StockMovement_ProductCode.Location = New System.Drawing.Point(144, 20)
        Me.txt_Inventory_StockMovement_ProductCode.Name = "txt_Inventory_StockMovement_ProductCode"
        Me.txt_Inventory_StockMovement_ProductCode.Size = New System.Drawing.Size(160, 20)
        '
        'cmd_Inventory_StockMovement_ProductCode
        '
        Me.cmd_Inventory_StockMovement_ProductCode.Location = New System.Drawing.Point(310, 20)
        Me.cmd_Inventory_StockMovement_ProductCode.Name = "cmd_Inventory_StockMovement_ProductCode"
        Me.cmd_Inventory_StockMovement_ProductCode.Size = New System.Drawing.Size(30, 25)
        Me.cmd_Inventory_StockMovement_ProductCode.Text = "..."
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(8, 51)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(130, 20)
        Me.Label61.Text = "Transaction Type"
        '
        'cmb_Inventory_StockMovement_TransactionType
        '
        Me.cmb_Inventory_StockMovement_TransactionType.Location = New System.Drawing.Point(144, 51)
        Me.cmb_Inventory_StockMovement_TransactionType.Name = "cmb_Inventory_StockMovement_TransactionType"
        Me.cmb_Inventory_StockMovement_TransactionType.Size = New System.Drawing.Size(160, 21)
        '
        'chkRefundFaultyList
        '
        Me.chkRefundFaultyList.Location = New System.Drawing.Point(310, 51)
        Me.chkRefundFaultyList.Name = "chkRefundFaultyList"
        Me.chkRefundFaultyList.Size = New System.Drawing.Size(150, 20)
        Me.chkRefundFaultyList.Text = "Refund Faulty List"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 20)
        Me.Label1.Text = "From Date"
        '
        'dtp_Inventory_StockMovement_FromDate
        '
        Me.dtp_Inventory_StockMovement_FromDate.Location = New System.Drawing.Point(144, 78)
        Me.dtp_Inventory_StockMovement_FromDate.Name = "dtp_Inventory_StockMovement_FromDate"
        Me.dtp_Inventory_StockMovement_FromDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_Inventory_StockMovement_FromDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_Inventory_StockMovement_FromDate.ShowCheckBox = True
        '
        'chk_Inventory_StockMovement_Today
        '
        Me.chk_Inventory_StockMovement_Today.Location = New System.Drawing.Point(310, 78)
        Me.chk_Inventory_StockMovement_Today.Name = "chk_Inventory_StockMovement_Today"
        Me.chk_Inventory_StockMovement_Today.Size = New System.Drawing.Size(150, 20)
        Me.chk_Inventory_StockMovement_Today.Text = "Today"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 20)
        Me.Label3.Text = "To Date"
        '
        'dtp_Inventory_StockMovement_ToDate
        '
        Me.dtp_Inventory_StockMovement_ToDate.Location = New System.Drawing.Point(144, 104)
        Me.dtp_Inventory_StockMovement_ToDate.Name = "dtp_Inventory_StockMovement_ToDate"
        Me.dtp_Inventory_StockMovement_ToDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_Inventory_StockMovement_ToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_Inventory_StockMovement_ToDate.ShowCheckBox = True
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(8, 130)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(130, 20)
        Me.Label60.Text = "Dates apply to the movement date"
        '
        'grp_Inventory_SuggestedOrder
        '
        Me.grp_Inventory_SuggestedOrder.Controls.Add(Me.Label69)
        Me.grp_Inventory_SuggestedOrder.Controls.Add(Me.txtOrderFor)
        Me.grp_Inventory_SuggestedOrder.Controls.Add(Me.Label70)
        Me.grp_Inventory_SuggestedOrder.Controls.Add(Me.Label71)
        Me.grp_Inventory_SuggestedOrder.Controls.Add(Me.txtSalesPeriod)
        Me.grp_Inventory_SuggestedOrder.Controls.Add(Me.rdSalesPeriodDays)
        Me.grp_Inventory_SuggestedOrder.Controls.Add(Me.rdSalesPeriodWeeks)
        Me.grp_Inventory_SuggestedOrder.Controls.Add(Me.Label72)
        Me.grp_Inventory_SuggestedOrder.Controls.Add(Me.cmb_Inventory_SuggestedOrder_Suppliers)
        Me.grp_Inventory_SuggestedOrder.Controls.Add(Me.cmd_Inventory_SuggestedOrder_Suppliers)
        Me.grp_Inventory_SuggestedOrder.Location = New System.Drawing.Point(336, 20)
        Me.grp_Inventory_SuggestedOrder.Name = "grp_Inventory_SuggestedOrder"
        Me.grp_Inventory_SuggestedOrder.Size = New System.Drawing.Size(482, 113)
        Me.grp_Inventory_SuggestedOrder.Text = "Suggested Order"
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(8, 20)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(130, 20)
        Me.Label69.Text = "Order For"
        '
        'txtOrderFor
        '
        Me.txtOrderFor.Location = New System.Drawing.Point(144, 20)
        Me.txtOrderFor.Name = "txtOrderFor"
        Me.txtOrderFor.Size = New System.Drawing.Size(50, 20)
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(200, 20)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(130, 20)
        Me.Label70.Text = "Days"
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(8, 46)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(130, 20)
        Me.Label71.Text = "Sales Period"
        '
        'txtSalesPeriod
        '
        Me.txtSalesPeriod.Location = New System.Drawing.Point(144, 46)
        Me.txtSalesPeriod.Name = "txtSalesPeriod"
        Me.txtSalesPeriod.Size = New System.Drawing.Size(50, 20)
        '
        'rdSalesPeriodDays
        '
        Me.rdSalesPeriodDays.Location = New System.Drawing.Point(200, 46)
        Me.rdSalesPeriodDays.Name = "rdSalesPeriodDays"
        Me.rdSalesPeriodDays.Size = New System.Drawing.Size(130, 24)
        Me.rdSalesPeriodDays.Text = "Days"
        '
        'rdSalesPeriodWeeks
        '
        Me.rdSalesPeriodWeeks.Location = New System.Drawing.Point(336, 46)
        Me.rdSalesPeriodWeeks.Name = "rdSalesPeriodWeeks"
        Me.rdSalesPeriodWeeks.Size = New System.Drawing.Size(130, 24)
        Me.rdSalesPeriodWeeks.Text = "Weeks"
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(8, 76)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(130, 20)
        Me.Label72.Text = "Supplier"
        '
        'cmb_Inventory_SuggestedOrder_Suppliers
        '
        Me.cmb_Inventory_SuggestedOrder_Suppliers.Location = New System.Drawing.Point(144, 76)
        Me.cmb_Inventory_SuggestedOrder_Suppliers.Name = "cmb_Inventory_SuggestedOrder_Suppliers"
        Me.cmb_Inventory_SuggestedOrder_Suppliers.Size = New System.Drawing.Size(160, 21)
        '
        'cmd_Inventory_SuggestedOrder_Suppliers
        '
        Me.cmd_Inventory_SuggestedOrder_Suppliers.Location = New System.Drawing.Point(310, 76)
        Me.cmd_Inventory_SuggestedOrder_Suppliers.Name = "cmd_Inventory_SuggestedOrder_Suppliers"
        Me.cmd_Inventory_SuggestedOrder_Suppliers.Size = New System.Drawing.Size(30, 25)
        Me.cmd_Inventory_SuggestedOrder_Suppliers.Text = "..."
        '
        'grp_Inventory_Expiry
        '
        Me.grp_Inventory_Expiry.Controls.Add(Me.Label73)
        Me.grp_Inventory_Expiry.Controls.Add(Me.dt_Inventory_FromExpiry)
        Me.grp_Inventory_Expiry.Controls.Add(Me.Label74)
        Me.grp_Inventory_Expiry.Controls.Add(Me.dt_Inventory_ToExpiry)
        Me.grp_Inventory_Expiry.Location = New System.Drawing.Point(336, 20)
        Me.grp_Inventory_Expiry.Name = "grp_Inventory_Expiry"
        Me.grp_Inventory_Expiry.Size = New System.Drawing.Size(320, 78)
        Me.grp_Inventory_Expiry.Text = "Expiry Dates"
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(8, 20)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(130, 20)
        Me.Label73.Text = "Expiry From"
        '
        'dt_Inventory_FromExpiry
        '
        Me.dt_Inventory_FromExpiry.Location = New System.Drawing.Point(144, 20)
        Me.dt_Inventory_FromExpiry.Name = "dt_Inventory_FromExpiry"
        Me.dt_Inventory_FromExpiry.Size = New System.Drawing.Size(160, 20)
        Me.dt_Inventory_FromExpiry.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(8, 46)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(130, 20)
        Me.Label74.Text = "Expiry To"
        '
        'dt_Inventory_ToExpiry
        '
        Me.dt_Inventory_ToExpiry.Location = New System.Drawing.Point(144, 46)
        Me.dt_Inventory_ToExpiry.Name = "dt_Inventory_ToExpiry"
        Me.dt_Inventory_ToExpiry.Size = New System.Drawing.Size(160, 20)
        Me.dt_Inventory_ToExpiry.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'grp_Suppliers_Main
        '
        Me.grp_Suppliers_Main.Controls.Add(Me.lst_Suppliers_Menu)
        Me.grp_Suppliers_Main.Controls.Add(Me.cmd_Print_Suppliers)
        Me.grp_Suppliers_Main.Controls.Add(Me.cmd_Suppliers_ClearSearch)
        Me.grp_Suppliers_Main.Controls.Add(Me.pnl_Suppliers_Email)
        Me.grp_Suppliers_Main.Controls.Add(Me.grp_Suppliers_PurchaseOrders)
        Me.grp_Suppliers_Main.Location = New System.Drawing.Point(154, 44)
        Me.grp_Suppliers_Main.Name = "grp_Suppliers_Main"
        Me.grp_Suppliers_Main.Size = New System.Drawing.Size(708, 528)
        Me.grp_Suppliers_Main.Text = "Suppliers"
        Me.grp_Suppliers_Main.Visible = False
        '
        'lst_Suppliers_Menu
        '
        Me.lst_Suppliers_Menu.Location = New System.Drawing.Point(8, 20)
        Me.lst_Suppliers_Menu.Name = "lst_Suppliers_Menu"
        Me.lst_Suppliers_Menu.Size = New System.Drawing.Size(230, 360)
        '
        'cmd_Print_Suppliers
        '
        Me.cmd_Print_Suppliers.Location = New System.Drawing.Point(8, 386)
        Me.cmd_Print_Suppliers.Name = "cmd_Print_Suppliers"
        Me.cmd_Print_Suppliers.Size = New System.Drawing.Size(110, 25)
        Me.cmd_Print_Suppliers.Text = "&Show"
        '
        'cmd_Suppliers_ClearSearch
        '
        Me.cmd_Suppliers_ClearSearch.Location = New System.Drawing.Point(8, 417)
        Me.cmd_Suppliers_ClearSearch.Name = "cmd_Suppliers_ClearSearch"
        Me.cmd_Suppliers_ClearSearch.Size = New System.Drawing.Size(160, 25)
        Me.cmd_Suppliers_ClearSearch.Text = "C&lear Search Criteria"
        '
        'pnl_Suppliers_Email
        '
        Me.pnl_Suppliers_Email.Controls.Add(Me.Label86)
        Me.pnl_Suppliers_Email.Controls.Add(Me.cmb_Suppliers_Email)
        Me.pnl_Suppliers_Email.Controls.Add(Me.Label87)
        Me.pnl_Suppliers_Email.Controls.Add(Me.cmd_Suppliers_Email)
        Me.pnl_Suppliers_Email.Location = New System.Drawing.Point(8, 448)
        Me.pnl_Suppliers_Email.Name = "pnl_Suppliers_Email"
        Me.pnl_Suppliers_Email.Size = New System.Drawing.Size(316, 68)
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(4, 4)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(130, 20)
        Me.Label86.Text = "Email To"
        '
        'cmb_Suppliers_Email
        '
        Me.cmb_Suppliers_Email.Location = New System.Drawing.Point(140, 4)
        Me.cmb_Suppliers_Email.Name = "cmb_Suppliers_Email"
        Me.cmb_Suppliers_Email.Size = New System.Drawing.Size(160, 21)
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(4, 31)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(160, 20)
        Me.Label87.Text = "Addresses separated by ;"
        '
        'cmd_Suppliers_Email
        '
        Me.cmd_Suppliers_Email.Location = New System.Drawing.Point(170, 31)
        Me.cmd_Suppliers_Email.Name = "cmd_Suppliers_Email"
        Me.cmd_Suppliers_Email.Size = New System.Drawing.Size(110, 25)
        Me.cmd_Suppliers_Email.Text = "&Email"
        '
        'grp_Suppliers_PurchaseOrders
        '
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.Label13)
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.cmb_Suppliers_SupplierName)
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.cmd_Suppliers_SearchSupplier)
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.Label15)
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.txt_Suppliers_ProductCode)
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.Label16)
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.txt_Suppliers_SupplierProductCode)
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.Label18)
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.txt_Suppliers_Description)
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.txt_Suppliers_Purchase_Ref_Caption)
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.txt_Suppliers_PurchaseOrderRef)
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.txt_Suppliers_GoodsReceiptRef_Caption)
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.txt_Suppliers_GoodsReceiptRef)
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.Label19)
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.dtp_Suppliers_FromDate)
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.Label20)
        Me.grp_Suppliers_PurchaseOrders.Controls.Add(Me.dtp_Suppliers_ToDate)
        Me.grp_Suppliers_PurchaseOrders.Location = New System.Drawing.Point(336, 20)
        Me.grp_Suppliers_PurchaseOrders.Name = "grp_Suppliers_PurchaseOrders"
        Me.grp_Suppliers_PurchaseOrders.Size = New System.Drawing.Size(356, 239)
        Me.grp_Suppliers_PurchaseOrders.Text = "Search Criteria"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(130, 20)
        Me.Label13.Text = "Supplier"
        '
        'cmb_Suppliers_SupplierName
        '
        Me.cmb_Suppliers_SupplierName.Location = New System.Drawing.Point(144, 20)
        Me.cmb_Suppliers_SupplierName.Name = "cmb_Suppliers_SupplierName"
        Me.cmb_Suppliers_SupplierName.Size = New System.Drawing.Size(160, 21)
        '
        'cmd_Suppliers_SearchSupplier
        '
        Me.cmd_Suppliers_SearchSupplier.Location = New System.Drawing.Point(310, 20)
        Me.cmd_Suppliers_SearchSupplier.Name = "cmd_Suppliers_SearchSupplier"
        Me.cmd_Suppliers_SearchSupplier.Size = New System.Drawing.Size(30, 25)
        Me.cmd_Suppliers_SearchSupplier.Text = "..."
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 51)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(130, 20)
        Me.Label15.Text = "Product Code"
        '
        'txt_Suppliers_ProductCode
        '
        Me.txt_Suppliers_ProductCode.Location = New System.Drawing.Point(144, 51)
        Me.txt_Suppliers_ProductCode.Name = "txt_Suppliers_ProductCode"
        Me.txt_Suppliers_ProductCode.Size = New System.Drawing.Size(160, 20)
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 77)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(130, 20)
        Me.Label16.Text = "Supplier Product Code"
        '
        'txt_Suppliers_SupplierProductCode
        '
        Me.txt_Suppliers_SupplierProductCode.Location = New System.Drawing.Point(144, 77)
        Me.txt_Suppliers_SupplierProductCode.Name = "txt_Suppliers_SupplierProductCode"
        Me.txt_Suppliers_SupplierProductCode.Size = New System.Drawing.Size(160, 20)
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(8, 103)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(130, 20)
        Me.Label18.Text = "Description"
        '
        'txt_Suppliers_Description
        '
        Me.txt_Suppliers_Description.Location = New System.Drawing.Point(144, 103)
        Me.txt_Suppliers_Description.Name = "txt_Suppliers_Description"
        Me.txt_Suppliers_Description.Size = New System.Drawing.Size(160, 20)
        '
        'txt_Suppliers_Purchase_Ref_Caption
        '
        Me.txt_Suppliers_Purchase_Ref_Caption.Location = New System.Drawing.Point(8, 129)
        Me.txt_Suppliers_Purchase_Ref_Caption.Name = "txt_Suppliers_Purchase_Ref_Caption"
        Me.txt_Suppliers_Purchase_Ref_Caption.Size = New System.Drawing.Size(130, 20)
        Me.txt_Suppliers_Purchase_Ref_Caption.Text = "Purchase Order Ref"
        '
        'txt_Suppliers_PurchaseOrderRef
        '
        Me.txt_Suppliers_PurchaseOrderRef.Location = New System.Drawing.Point(144, 129)
        Me.txt_Suppliers_PurchaseOrderRef.Name = "txt_Suppliers_PurchaseOrderRef"
        Me.txt_Suppliers_PurchaseOrderRef.Size = New System.Drawing.Size(160, 20)
        '
        'txt_Suppliers_GoodsReceiptRef_Caption
        '
        Me.txt_Suppliers_GoodsReceiptRef_Caption.Location = New System.Drawing.Point(8, 155)
        Me.txt_Suppliers_GoodsReceiptRef_Caption.Name = "txt_Suppliers_GoodsReceiptRef_Caption"
        Me.txt_Suppliers_GoodsReceiptRef_Caption.Size = New System.Drawing.Size(130, 20)
        Me.txt_Suppliers_GoodsReceiptRef_Caption.Text = "Goods Receipt Ref"
        '
        'txt_Suppliers_GoodsReceiptRef
        '
        Me.txt_Suppliers_GoodsReceiptRef.Location = New System.Drawing.Point(144, 155)
        Me.txt_Suppliers_GoodsReceiptRef.Name = "txt_Suppliers_GoodsReceiptRef"
        Me.txt_Suppliers_GoodsReceiptRef.Size = New System.Drawing.Size(160, 20)
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 181)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(130, 20)
        Me.Label19.Text = "From Date"
        '
        'dtp_Suppliers_FromDate
        '
        Me.dtp_Suppliers_FromDate.Location = New System.Drawing.Point(144, 181)
        Me.dtp_Suppliers_FromDate.Name = "dtp_Suppliers_FromDate"
        Me.dtp_Suppliers_FromDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_Suppliers_FromDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_Suppliers_FromDate.ShowCheckBox = True
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 207)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(130, 20)
        Me.Label20.Text = "To Date"
        '
        'dtp_Suppliers_ToDate
        '
        Me.dtp_Suppliers_ToDate.Location = New System.Drawing.Point(144, 207)
        Me.dtp_Suppliers_ToDate.Name = "dtp_Suppliers_ToDate"
        Me.dtp_Suppliers_ToDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_Suppliers_ToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_Suppliers_ToDate.ShowCheckBox = True
        '
        'grp_Employees_Main
        '
        Me.grp_Employees_Main.Controls.Add(Me.lst_Employees_Menu)
        Me.grp_Employees_Main.Controls.Add(Me.cmd_Print_Employees)
        Me.grp_Employees_Main.Controls.Add(Me.cmd_Employees_ClearSearch)
        Me.grp_Employees_Main.Controls.Add(Me.pnl_Employees_Email)
        Me.grp_Employees_Main.Controls.Add(Me.grp_Employees_Search)
        Me.grp_Employees_Main.Location = New System.Drawing.Point(154, 44)
        Me.grp_Employees_Main.Name = "grp_Employees_Main"
        Me.grp_Employees_Main.Size = New System.Drawing.Size(738, 528)
        Me.grp_Employees_Main.Text = "Employees"
        Me.grp_Employees_Main.Visible = False
        '
        'lst_Employees_Menu
        '
        Me.lst_Employees_Menu.Location = New System.Drawing.Point(8, 20)
        Me.lst_Employees_Menu.Name = "lst_Employees_Menu"
        Me.lst_Employees_Menu.Size = New System.Drawing.Size(230, 360)
        '
        'cmd_Print_Employees
        '
        Me.cmd_Print_Employees.Location = New System.Drawing.Point(8, 386)
        Me.cmd_Print_Employees.Name = "cmd_Print_Employees"
        Me.cmd_Print_Employees.Size = New System.Drawing.Size(110, 25)
        Me.cmd_Print_Employees.Text = "&Show"
        '
        'cmd_Employees_ClearSearch
        '
        Me.cmd_Employees_ClearSearch.Location = New System.Drawing.Point(8, 417)
        Me.cmd_Employees_ClearSearch.Name = "cmd_Employees_ClearSearch"
        Me.cmd_Employees_ClearSearch.Size = New System.Drawing.Size(160, 25)
        Me.cmd_Employees_ClearSearch.Text = "C&lear Search Criteria"
        '
        'pnl_Employees_Email
        '
        Me.pnl_Employees_Email.Controls.Add(Me.Label84)
        Me.pnl_Employees_Email.Controls.Add(Me.cmb_Employees_Email)
        Me.pnl_Employees_Email.Controls.Add(Me.Label85)
        Me.pnl_Employees_Email.Controls.Add(Me.cmd_Employees_Email)
        Me.pnl_Employees_Email.Location = New System.Drawing.Point(8, 448)
        Me.pnl_Employees_Email.Name = "pnl_Employees_Email"
        Me.pnl_Employees_Email.Size = New System.Drawing.Size(316, 68)
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(4, 4)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(130, 20)
        Me.Label84.Text = "Email To"
        '
        'cmb_Employees_Email
        '
        Me.cmb_Employees_Email.Location = New System.Drawing.Point(140, 4)
        Me.cmb_Employees_Email.Name = "cmb_Employees_Email"
        Me.cmb_Employees_Email.Size = New System.Drawing.Size(160, 21)
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(4, 31)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(160, 20)
        Me.Label85.Text = "Addresses separated by ;"
        '
        'cmd_Employees_Email
        '
        Me.cmd_Employees_Email.Location = New System.Drawing.Point(170, 31)
        Me.cmd_Employees_Email.Name = "cmd_Employees_Email"
        Me.cmd_Employees_Email.Size = New System.Drawing.Size(110, 25)
        Me.cmd_Employees_Email.Text = "&Email"
        '
        'grp_Employees_Search
        '
        Me.grp_Employees_Search.Controls.Add(Me.Label22)
        Me.grp_Employees_Search.Controls.Add(Me.cmb_Employees_EmployeeList)
        Me.grp_Employees_Search.Controls.Add(Me.Label23)
        Me.grp_Employees_Search.Controls.Add(Me.dtp_Employees_FromDate)
        Me.grp_Employees_Search.Controls.Add(Me.Label26)
        Me.grp_Employees_Search.Controls.Add(Me.dtp_Employees_ToDate)
        Me.grp_Employees_Search.Controls.Add(Me.lbl_Month_Year)
        Me.grp_Employees_Search.Controls.Add(Me.cmb_Employees_Month)
        Me.grp_Employees_Search.Controls.Add(Me.cmb_Employees_Year)
        Me.grp_Employees_Search.Controls.Add(Me.Label53)
        Me.grp_Employees_Search.Controls.Add(Me.dtp_Employees_RoundingDate)
        Me.grp_Employees_Search.Controls.Add(Me.Label54)
        Me.grp_Employees_Search.Controls.Add(Me.cmb_Employees_Shift)
        Me.grp_Employees_Search.Location = New System.Drawing.Point(336, 20)
        Me.grp_Employees_Search.Name = "grp_Employees_Search"
        Me.grp_Employees_Search.Size = New System.Drawing.Size(386, 185)
        Me.grp_Employees_Search.Text = "Search Criteria"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(130, 20)
        Me.Label22.Text = "Employee"
        '
        'cmb_Employees_EmployeeList
        '
        Me.cmb_Employees_EmployeeList.Location = New System.Drawing.Point(144, 20)
        Me.cmb_Employees_EmployeeList.Name = "cmb_Employees_EmployeeList"
        Me.cmb_Employees_EmployeeList.Size = New System.Drawing.Size(160, 21)
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 47)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(130, 20)
        Me.Label23.Text = "From Date"
        '
        'dtp_Employees_FromDate
        '
        Me.dtp_Employees_FromDate.Location = New System.Drawing.Point(144, 47)
        Me.dtp_Employees_FromDate.Name = "dtp_Employees_FromDate"
        Me.dtp_Employees_FromDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_Employees_FromDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_Employees_FromDate.ShowCheckBox = True
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 73)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(130, 20)
        Me.Label26.Text = "To Date"
        '
        'dtp_Employees_ToDate
        '
        Me.dtp_Employees_ToDate.Location = New System.Drawing.Point(144, 73)
        Me.dtp_Employees_ToDate.Name = "dtp_Employees_ToDate"
        Me.dtp_Employees_ToDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_Employees_ToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_Employees_ToDate.ShowCheckBox = True
        '
        'lbl_Month_Year
        '
        Me.lbl_Month_Year.Location = New System.Drawing.Point(8, 99)
        Me.lbl_Month_Year.Name = "lbl_Month_Year"
        Me.lbl_Month_Year.Size = New System.Drawing.Size(130, 20)
        Me.lbl_Month_Year.Text = "Month / Year"
        '
        'cmb_Employees_Month
        '
        Me.cmb_Employees_Month.Location = New System.Drawing.Point(144, 99)
        Me.cmb_Employees_Month.Name = "cmb_Employees_Month"
        Me.cmb_Employees_Month.Size = New System.Drawing.Size(110, 21)
        Me.cmb_Employees_Month.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        '
        'cmb_Employees_Year
        '
        Me.cmb_Employees_Year.Location = New System.Drawing.Point(260, 99)
        Me.cmb_Employees_Year.Name = "cmb_Employees_Year"
        Me.cmb_Employees_Year.Size = New System.Drawing.Size(110, 21)
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(8, 126)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(130, 20)
        Me.Label53.Text = "Rounding Date"
        '
        'dtp_Employees_RoundingDate
        '
        Me.dtp_Employees_RoundingDate.Location = New System.Drawing.Point(144, 126)
        Me.dtp_Employees_RoundingDate.Name = "dtp_Employees_RoundingDate"
        Me.dtp_Employees_RoundingDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_Employees_RoundingDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(8, 152)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(130, 20)
        Me.Label54.Text = "Shift"
        '
        'cmb_Employees_Shift
        '
        Me.cmb_Employees_Shift.Location = New System.Drawing.Point(144, 152)
        Me.cmb_Employees_Shift.Name = "cmb_Employees_Shift"
        Me.cmb_Employees_Shift.Size = New System.Drawing.Size(160, 21)
        Me.cmb_Employees_Shift.Items.AddRange(New Object() {"All", "Morning", "Evening"})
        '
        'grp_Customers_Main
        '
        Me.grp_Customers_Main.Controls.Add(Me.lst_Customers_Menu)
        Me.grp_Customers_Main.Controls.Add(Me.cmd_Print_Customers)
        Me.grp_Customers_Main.Controls.Add(Me.cmd_Customers_ClearSearch)
        Me.grp_Customers_Main.Controls.Add(Me.pnl_Customers_Email)
        Me.grp_Customers_Main.Controls.Add(Me.chk_customers_ExporttoCSV)
        Me.grp_Customers_Main.Controls.Add(Me.grp_Customers_CustomerSearch)
        Me.grp_Customers_Main.Controls.Add(Me.grp_CustomersList_DateRange)
        Me.grp_Customers_Main.Location = New System.Drawing.Point(154, 44)
        Me.grp_Customers_Main.Name = "grp_Customers_Main"
        Me.grp_Customers_Main.Size = New System.Drawing.Size(708, 554)
        Me.grp_Customers_Main.Text = "Customers"
        Me.grp_Customers_Main.Visible = False
        '
        'lst_Customers_Menu
        '
        Me.lst_Customers_Menu.Location = New System.Drawing.Point(8, 20)
        Me.lst_Customers_Menu.Name = "lst_Customers_Menu"
        Me.lst_Customers_Menu.Size = New System.Drawing.Size(230, 360)
        '
        'cmd_Print_Customers
        '
        Me.cmd_Print_Customers.Location = New System.Drawing.Point(8, 386)
        Me.cmd_Print_Customers.Name = "cmd_Print_Customers"
        Me.cmd_Print_Customers.Size = New System.Drawing.Size(110, 25)
        Me.cmd_Print_Customers.Text = "&Show"
        '
        'cmd_Customers_ClearSearch
        '
        Me.cmd_Customers_ClearSearch.Location = New System.Drawing.Point(8, 417)
        Me.cmd_Customers_ClearSearch.Name = "cmd_Customers_ClearSearch"
        Me.cmd_Customers_ClearSearch.Size = New System.Drawing.Size(160, 25)
        Me.cmd_Customers_ClearSearch.Text = "C&lear Search Criteria"
        '
        'pnl_Customers_Email
        '
        Me.pnl_Customers_Email.Controls.Add(Me.Label82)
        Me.pnl_Customers_Email.Controls.Add(Me.cmb_Customers_Email)
        Me.pnl_Customers_Email.Controls.Add(Me.Label83)
        Me.pnl_Customers_Email.Controls.Add(Me.cmd_Customers_Email)
        Me.pnl_Customers_Email.Location = New System.Drawing.Point(8, 448)
        Me.pnl_Customers_Email.Name = "pnl_Customers_Email"
        Me.pnl_Customers_Email.Size = New System.Drawing.Size(316, 68)
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(4, 4)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(130, 20)
        Me.Label82.Text = "Email To"
        '
        'cmb_Customers_Email
        '
        Me.cmb_Customers_Email.Location = New System.Drawing.Point(140, 4)
        Me.cmb_Customers_Email.Name = "cmb_Customers_Email"
        Me.cmb_Customers_Email.Size = New System.Drawing.Size(160, 21)
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(4, 31)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(160, 20)
        Me.Label83.Text = "Addresses separated by ;"
        '
        'cmd_Customers_Email
        '
        Me.cmd_Customers_Email.Location = New System.Drawing.Point(170, 31)
        Me.cmd_Customers_Email.Name = "cmd_Customers_Email"
        Me.cmd_Customers_Email.Size = New System.Drawing.Size(110, 25)
        Me.cmd_Customers_Email.Text = "&Email"
        '
        'chk_customers_ExporttoCSV
        '
        Me.chk_customers_ExporttoCSV.Location = New System.Drawing.Point(8, 522)
        Me.chk_customers_ExporttoCSV.Name = "chk_customers_ExporttoCSV"
        Me.chk_customers_ExporttoCSV.Size = New System.Drawing.Size(150, 20)
        Me.chk_customers_ExporttoCSV.Text = "Export to CSV"
        '
        'grp_Customers_CustomerSearch
        '
        Me.grp_Customers_CustomerSearch.Controls.Add(Me.Label14)
        Me.grp_Customers_CustomerSearch.Controls.Add(Me.txt_Customers_CustomerRef)
        Me.grp_Customers_CustomerSearch.Controls.Add(Me.cmd_Customers_CustomerSearch)
        Me.grp_Customers_CustomerSearch.Controls.Add(Me.Label17)
        Me.grp_Customers_CustomerSearch.Controls.Add(Me.cmb_Customers_TopBottom)
        Me.grp_Customers_CustomerSearch.Controls.Add(Me.Label24)
        Me.grp_Customers_CustomerSearch.Controls.Add(Me.txt_Customers_NumberOfProducts)
        Me.grp_Customers_CustomerSearch.Controls.Add(Me.Label27)
        Me.grp_Customers_CustomerSearch.Controls.Add(Me.dtp_Customers_FromDate)
        Me.grp_Customers_CustomerSearch.Controls.Add(Me.Label30)
        Me.grp_Customers_CustomerSearch.Controls.Add(Me.dtp_Customers_ToDate)
        Me.grp_Customers_CustomerSearch.Controls.Add(Me.Label25)
        Me.grp_Customers_CustomerSearch.Controls.Add(Me.cmb_Customers_TurnOver_Year)
        Me.grp_Customers_CustomerSearch.Controls.Add(Me.Label75)
        Me.grp_Customers_CustomerSearch.Controls.Add(Me.CmbTranType)
        Me.grp_Customers_CustomerSearch.Location = New System.Drawing.Point(336, 20)
        Me.grp_Customers_CustomerSearch.Name = "grp_Customers_CustomerSearch"
        Me.grp_Customers_CustomerSearch.Size = New System.Drawing.Size(356, 216)
        Me.grp_Customers_CustomerSearch.Text = "Search Criteria"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(130, 20)
        Me.Label14.Text = "Customer"
        '
        'txt_Customers_CustomerRef
        '
        Me.txt_Customers_CustomerRef.Location = New System.Drawing.Point(144, 20)
        Me.txt_Customers_CustomerRef.Name = "txt_Customers_CustomerRef"
        Me.txt_Customers_CustomerRef.Size = New System.Drawing.Size(160, 20)
        '
        'cmd_Customers_CustomerSearch
        '
        Me.cmd_Customers_CustomerSearch.Location = New System.Drawing.Point(310, 20)
        Me.cmd_Customers_CustomerSearch.Name = "cmd_Customers_CustomerSearch"
        Me.cmd_Customers_CustomerSearch.Size = New System.Drawing.Size(30, 25)
        Me.cmd_Customers_CustomerSearch.Text = "..."
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 51)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(130, 20)
        Me.Label17.Text = "Top/Bottom"
        '
        'cmb_Customers_TopBottom
        '
        Me.cmb_Customers_TopBottom.Location = New System.Drawing.Point(144, 51)
        Me.cmb_Customers_TopBottom.Name = "cmb_Customers_TopBottom"
        Me.cmb_Customers_TopBottom.Size = New System.Drawing.Size(160, 21)
        Me.cmb_Customers_TopBottom.Items.AddRange(New Object() {"Top", "Bottom"})
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 78)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(130, 20)
        Me.Label24.Text = "Number"
        '
        'txt_Customers_NumberOfProducts
        '
        Me.txt_Customers_NumberOfProducts.Location = New System.Drawing.Point(144, 78)
        Me.txt_Customers_NumberOfProducts.Name = "txt_Customers_NumberOfProducts"
        Me.txt_Customers_NumberOfProducts.Size = New System.Drawing.Size(160, 20)
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(8, 104)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(130, 20)
        Me.Label27.Text = "From Date"
        '
        'dtp_Customers_FromDate
        '
        Me.dtp_Customers_FromDate.Location = New System.Drawing.Point(144, 104)
        Me.dtp_Customers_FromDate.Name = "dtp_Customers_FromDate"
        Me.dtp_Customers_FromDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_Customers_FromDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_Customers_FromDate.ShowCheckBox = True
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 130)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(130, 20)
        Me.Label30.Text = "To Date"
        '
        'dtp_Customers_ToDate
        '
        Me.dtp_Customers_ToDate.Location = New System.Drawing.Point(144, 130)
        Me.dtp_Customers_ToDate.Name = "dtp_Customers_ToDate"
        Me.dtp_Customers_ToDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_Customers_ToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_Customers_ToDate.ShowCheckBox = True
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(8, 156)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(130, 20)
        Me.Label25.Text = "Year"
        '
        'cmb_Customers_TurnOver_Year
        '
        Me.cmb_Customers_TurnOver_Year.Location = New System.Drawing.Point(144, 156)
        Me.cmb_Customers_TurnOver_Year.Name = "cmb_Customers_TurnOver_Year"
        Me.cmb_Customers_TurnOver_Year.Size = New System.Drawing.Size(160, 21)
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(8, 183)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(130, 20)
        Me.Label75.Text = "Transaction Type"
        '
        'CmbTranType
        '
        Me.CmbTranType.Location = New System.Drawing.Point(144, 183)
        Me.CmbTranType.Name = "CmbTranType"
        Me.CmbTranType.Size = New System.Drawing.Size(160, 21)
        '
        'grp_CustomersList_DateRange
        '
        Me.grp_CustomersList_DateRange.Controls.Add(Me.Label67)
        Me.grp_CustomersList_DateRange.Controls.Add(Me.dtp_CustomersList_FromDate)
        Me.grp_CustomersList_DateRange.Controls.Add(Me.Label91)
        Me.grp_CustomersList_DateRange.Controls.Add(Me.dtp_CustomersList_ToDate)
        Me.grp_CustomersList_DateRange.Location = New System.Drawing.Point(336, 20)
        Me.grp_CustomersList_DateRange.Name = "grp_CustomersList_DateRange"
        Me.grp_CustomersList_DateRange.Size = New System.Drawing.Size(320, 78)
        Me.grp_CustomersList_DateRange.Text = "Date Range"
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(8, 20)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(130, 20)
        Me.Label67.Text = "Created From"
        '
        'dtp_CustomersList_FromDate
        '
        Me.dtp_CustomersList_FromDate.Location = New System.Drawing.Point(144, 20)
        Me.dtp_CustomersList_FromDate.Name = "dtp_CustomersList_FromDate"
        Me.dtp_CustomersList_FromDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_CustomersList_FromDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_CustomersList_FromDate.ShowCheckBox = True
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(8, 46)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(130, 20)
        Me.Label91.Text = "Created To"
        '
        'dtp_CustomersList_ToDate
        '
        Me.dtp_CustomersList_ToDate.Location = New System.Drawing.Point(144, 46)
        Me.dtp_CustomersList_ToDate.Name = "dtp_CustomersList_ToDate"
        Me.dtp_CustomersList_ToDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_CustomersList_ToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_CustomersList_ToDate.ShowCheckBox = True
        '
        'grp_Sales_Main
        '
        Me.grp_Sales_Main.Controls.Add(Me.lst_Sales_Menu)
        Me.grp_Sales_Main.Controls.Add(Me.cmd_Print_Sales)
        Me.grp_Sales_Main.Controls.Add(Me.cmd_Sales_ClearSearch)
        Me.grp_Sales_Main.Controls.Add(Me.pnl_Sales_Email)
        Me.grp_Sales_Main.Controls.Add(Me.chk_Sales_OnlyInStock)
        Me.grp_Sales_Main.Controls.Add(Me.chk_Sales_OnlyRefunds)
        Me.grp_Sales_Main.Controls.Add(Me.ChkLst_Sales_TransactionType)
        Me.grp_Sales_Main.Controls.Add(Me.grp_Sales_DateRange_SearchCriteria)
        Me.grp_Sales_Main.Controls.Add(Me.pnl_Sales_TillNo)
        Me.grp_Sales_Main.Controls.Add(Me.grp_Sales_Products_SearchCriteria)
        Me.grp_Sales_Main.Controls.Add(Me.gpSuppliers)
        Me.grp_Sales_Main.Controls.Add(Me.grp_Sales_Services_SearchCriteria)
        Me.grp_Sales_Main.Controls.Add(Me.grp_Sales_Customers_SearchCriteria)
        Me.grp_Sales_Main.Controls.Add(Me.grp_Sales_PriceRange_SearchCriteria)
        Me.grp_Sales_Main.Controls.Add(Me.grp_Sales_HitParades)
        Me.grp_Sales_Main.Location = New System.Drawing.Point(154, 44)
        Me.grp_Sales_Main.Name = "grp_Sales_Main"
        Me.grp_Sales_Main.Size = New System.Drawing.Size(1164, 729)
        Me.grp_Sales_Main.Text = "Sales"
        Me.grp_Sales_Main.Visible = False
        '
        'lst_Sales_Menu
        '
        Me.lst_Sales_Menu.Location = New System.Drawing.Point(8, 20)
        Me.lst_Sales_Menu.Name = "lst_Sales_Menu"
        Me.lst_Sales_Menu.Size = New System.Drawing.Size(230, 360)
        '
        'cmd_Print_Sales
        '
        Me.cmd_Print_Sales.Location = New System.Drawing.Point(8, 386)
        Me.cmd_Print_Sales.Name = "cmd_Print_Sales"
        Me.cmd_Print_Sales.Size = New System.Drawing.Size(110, 25)
        Me.cmd_Print_Sales.Text = "&Show"
        '
        'cmd_Sales_ClearSearch
        '
        Me.cmd_Sales_ClearSearch.Location = New System.Drawing.Point(8, 417)
        Me.cmd_Sales_ClearSearch.Name = "cmd_Sales_ClearSearch"
        Me.cmd_Sales_ClearSearch.Size = New System.Drawing.Size(160, 25)
        Me.cmd_Sales_ClearSearch.Text = "C&lear Search Criteria"
        '
        'pnl_Sales_Email
        '
        Me.pnl_Sales_Email.Controls.Add(Me.Label80)
        Me.pnl_Sales_Email.Controls.Add(Me.cmb_Sales_Email)
        Me.pnl_Sales_Email.Controls.Add(Me.Label81)
        Me.pnl_Sales_Email.Controls.Add(Me.cmd_Sales_Email)
        Me.pnl_Sales_Email.Location = New System.Drawing.Point(8, 448)
        Me.pnl_Sales_Email.Name = "pnl_Sales_Email"
        Me.pnl_Sales_Email.Size = New System.Drawing.Size(316, 68)
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(4, 4)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(130, 20)
        Me.Label80.Text = "Email To"
        '
        'cmb_Sales_Email
        '
        Me.cmb_Sales_Email.Location = New System.Drawing.Point(140, 4)
        Me.cmb_Sales_Email.Name = "cmb_Sales_Email"
        Me.cmb_Sales_Email.Size = New System.Drawing.Size(160, 21)
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(4, 31)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(160, 20)
        Me.Label81.Text = "Addresses separated by ;"
        '
        'cmd_Sales_Email
        '
        Me.cmd_Sales_Email.Location = New System.Drawing.Point(170, 31)
        Me.cmd_Sales_Email.Name = "cmd_Sales_Email"
        Me.cmd_Sales_Email.Size = New System.Drawing.Size(110, 25)
        Me.cmd_Sales_Email.Text = "&Email"
        '
        'chk_Sales_OnlyInStock
        '
        Me.chk_Sales_OnlyInStock.Location = New System.Drawing.Point(8, 522)
        Me.chk_Sales_OnlyInStock.Name = "chk_Sales_OnlyInStock"
        Me.chk_Sales_OnlyInStock.Size = New System.Drawing.Size(150, 20)
        Me.chk_Sales_OnlyInStock.Text = "Only In Stock"
        '
        'chk_Sales_OnlyRefunds
        '
        Me.chk_Sales_OnlyRefunds.Location = New System.Drawing.Point(8, 548)
        Me.chk_Sales_OnlyRefunds.Name = "chk_Sales_OnlyRefunds"
        Me.chk_Sales_OnlyRefunds.Size = New System.Drawing.Size(150, 20)
        Me.chk_Sales_OnlyRefunds.Text = "Only Refunds"
        '
        'ChkLst_Sales_TransactionType
        '
        Me.ChkLst_Sales_TransactionType.Location = New System.Drawing.Point(8, 574)
        Me.ChkLst_Sales_TransactionType.Name = "ChkLst_Sales_TransactionType"
        Me.ChkLst_Sales_TransactionType.Size = New System.Drawing.Size(230, 100)
        '
        'grp_Sales_DateRange_SearchCriteria
        '
        Me.grp_Sales_DateRange_SearchCriteria.Controls.Add(Me.Label43)
        Me.grp_Sales_DateRange_SearchCriteria.Controls.Add(Me.dtp_Sales_FromDate)
        Me.grp_Sales_DateRange_SearchCriteria.Controls.Add(Me.Label47)
        Me.grp_Sales_DateRange_SearchCriteria.Controls.Add(Me.dtp_Sales_ToDate)
        Me.grp_Sales_DateRange_SearchCriteria.Location = New System.Drawing.Point(336, 20)
        Me.grp_Sales_DateRange_SearchCriteria.Name = "grp_Sales_DateRange_SearchCriteria"
        Me.grp_Sales_DateRange_SearchCriteria.Size = New System.Drawing.Size(320, 78)
        Me.grp_Sales_DateRange_SearchCriteria.Text = "Date Range"
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(8, 20)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(130, 20)
        Me.Label43.Text = "From Date"
        '
        'dtp_Sales_FromDate
        '
        Me.dtp_Sales_FromDate.Location = New System.Drawing.Point(144, 20)
        Me.dtp_Sales_FromDate.Name = "dtp_Sales_FromDate"
        Me.dtp_Sales_FromDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_Sales_FromDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_Sales_FromDate.ShowCheckBox = True
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(8, 46)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(130, 20)
        Me.Label47.Text = "To Date"
        '
        'dtp_Sales_ToDate
        '
        Me.dtp_Sales_ToDate.Location = New System.Drawing.Point(144, 46)
        Me.dtp_Sales_ToDate.Name = "dtp_Sales_ToDate"
        Me.dtp_Sales_ToDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_Sales_ToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_Sales_ToDate.ShowCheckBox = True
        '
        'pnl_Sales_TillNo
        '
        Me.pnl_Sales_TillNo.Controls.Add(Me.lbl_Sales_TillNo)
        Me.pnl_Sales_TillNo.Controls.Add(Me.cmb_Sales_TillNo)
        Me.pnl_Sales_TillNo.Location = New System.Drawing.Point(662, 20)
        Me.pnl_Sales_TillNo.Name = "pnl_Sales_TillNo"
        Me.pnl_Sales_TillNo.Size = New System.Drawing.Size(316, 37)
        '
        'lbl_Sales_TillNo
        '
        Me.lbl_Sales_TillNo.Location = New System.Drawing.Point(4, 4)
        Me.lbl_Sales_TillNo.Name = "lbl_Sales_TillNo"
        Me.lbl_Sales_TillNo.Size = New System.Drawing.Size(130, 20)
        Me.lbl_Sales_TillNo.Text = "Till No"
        '
        'cmb_Sales_TillNo
        '
        Me.cmb_Sales_TillNo.Location = New System.Drawing.Point(140, 4)
        Me.cmb_Sales_TillNo.Name = "cmb_Sales_TillNo"
        Me.cmb_Sales_TillNo.Size = New System.Drawing.Size(160, 21)
        '
        'grp_Sales_Products_SearchCriteria
        '
        Me.grp_Sales_Products_SearchCriteria.Controls.Add(Me.Label37)
        Me.grp_Sales_Products_SearchCriteria.Controls.Add(Me.txt_Sales_Products_CentralProductCode)
        Me.grp_Sales_Products_SearchCriteria.Controls.Add(Me.cmd_Sales_SelectProduct)
        Me.grp_Sales_Products_SearchCriteria.Controls.Add(Me.Label38)
        Me.grp_Sales_Products_SearchCriteria.Controls.Add(Me.txt_Sales_Products_Name)
        Me.grp_Sales_Products_SearchCriteria.Controls.Add(Me.Label40)
        Me.grp_Sales_Products_SearchCriteria.Controls.Add(Me.txt_Sales_Products_Description)
        Me.grp_Sales_Products_SearchCriteria.Controls.Add(Me.Label46)
        Me.grp_Sales_Products_SearchCriteria.Controls.Add(Me.cmb_Sales_Products_Category)
        Me.grp_Sales_Products_SearchCriteria.Controls.Add(Me.Label65)
        Me.grp_Sales_Products_SearchCriteria.Controls.Add(Me.cmb_Sales_SubCategory)
        Me.grp_Sales_Products_SearchCriteria.Controls.Add(Me.Label45)
        Me.grp_Sales_Products_SearchCriteria.Controls.Add(Me.cmb_Sales_Brand)
        Me.grp_Sales_Products_SearchCriteria.Controls.Add(Me.cmb_Sales__SubSubCategory)
        Me.grp_Sales_Products_SearchCriteria.Location = New System.Drawing.Point(336, 104)
        Me.grp_Sales_Products_SearchCriteria.Name = "grp_Sales_Products_SearchCriteria"
        Me.grp_Sales_Products_SearchCriteria.Size = New System.Drawing.Size(356, 217)
        Me.grp_Sales_Products_SearchCriteria.Text = "Products"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(8, 20)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(130, 20)
        Me.Label37.Text = "Product Code"
        '
        'txt_Sales_Products_CentralProductCode
        '
        Me.txt_Sales_Products_CentralProductCode.Location = New System.Drawing.Point(144, 20)
        Me.txt_Sales_Products_CentralProductCode.Name = "txt_Sales_Products_CentralProductCode"
        Me.txt_Sales_Products_CentralProductCode.Size = New System.Drawing.Size(160, 20)
        '
        'cmd_Sales_SelectProduct
        '
        Me.cmd_Sales_SelectProduct.Location = New System.Drawing.Point(310, 20)
        Me.cmd_Sales_SelectProduct.Name = "cmd_Sales_SelectProduct"
        Me.cmd_Sales_SelectProduct.Size = New System.Drawing.Size(30, 25)
        Me.cmd_Sales_SelectProduct.Text = "..."
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(8, 51)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(130, 20)
        Me.Label38.Text = "Product Name"
        '
        'txt_Sales_Products_Name
        '
        Me.txt_Sales_Products_Name.Location = New System.Drawing.Point(144, 51)
        Me.txt_Sales_Products_Name.Name = "txt_Sales_Products_Name"
        Me.txt_Sales_Products_Name.Size = New System.Drawing.Size(160, 20)
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(8, 77)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(130, 20)
        Me.Label40.Text = "Description"
        '
        'txt_Sales_Products_Description
        '
        Me.txt_Sales_Products_Description.Location = New System.Drawing.Point(144, 77)
        Me.txt_Sales_Products_Description.Name = "txt_Sales_Products_Description"
        Me.txt_Sales_Products_Description.Size = New System.Drawing.Size(160, 20)
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(8, 103)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(130, 20)
        Me.Label46.Text = "Category"
        '
        'cmb_Sales_Products_Category
        '
        Me.cmb_Sales_Products_Category.Location = New System.Drawing.Point(144, 103)
        Me.cmb_Sales_Products_Category.Name = "cmb_Sales_Products_Category"
        Me.cmb_Sales_Products_Category.Size = New System.Drawing.Size(160, 21)
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(8, 130)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(130, 20)
        Me.Label65.Text = "Sub Category"
        '
        'cmb_Sales_SubCategory
        '
        Me.cmb_Sales_SubCategory.Location = New System.Drawing.Point(144, 130)
        Me.cmb_Sales_SubCategory.Name = "cmb_Sales_SubCategory"
        Me.cmb_Sales_SubCategory.Size = New System.Drawing.Size(160, 21)
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(8, 157)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(130, 20)
        Me.Label45.Text = "Brand"
        '
        'cmb_Sales_Brand
        '
        Me.cmb_Sales_Brand.Location = New System.Drawing.Point(144, 157)
        Me.cmb_Sales_Brand.Name = "cmb_Sales_Brand"
        Me.cmb_Sales_Brand.Size = New System.Drawing.Size(160, 21)
        '
        'cmb_Sales__SubSubCategory
        '
        Me.cmb_Sales__SubSubCategory.Location = New System.Drawing.Point(8, 184)
        Me.cmb_Sales__SubSubCategory.Name = "cmb_Sales__SubSubCategory"
        Me.cmb_Sales__SubSubCategory.Size = New System.Drawing.Size(160, 21)
        '
        'gpSuppliers
        '
        Me.gpSuppliers.Controls.Add(Me.ChkList_Suppliers)
        Me.gpSuppliers.Location = New System.Drawing.Point(698, 104)
        Me.gpSuppliers.Name = "gpSuppliers"
        Me.gpSuppliers.Size = New System.Drawing.Size(254, 132)
        Me.gpSuppliers.Text = "Suppliers"
        '
        'ChkList_Suppliers
        '
        Me.ChkList_Suppliers.Location = New System.Drawing.Point(8, 20)
        Me.ChkList_Suppliers.Name = "ChkList_Suppliers"
        Me.ChkList_Suppliers.Size = New System.Drawing.Size(230, 100)
        '
        'grp_Sales_Services_SearchCriteria
        '
        Me.grp_Sales_Services_SearchCriteria.Controls.Add(Me.Label31)
        Me.grp_Sales_Services_SearchCriteria.Controls.Add(Me.txt_Sales_Services_ServiceCode)
        Me.grp_Sales_Services_SearchCriteria.Controls.Add(Me.cmd_Sales_SelectService)
        Me.grp_Sales_Services_SearchCriteria.Controls.Add(Me.Label32)
        Me.grp_Sales_Services_SearchCriteria.Controls.Add(Me.txt_Sales_Services_ServiceName)
        Me.grp_Sales_Services_SearchCriteria.Controls.Add(Me.Label33)
        Me.grp_Sales_Services_SearchCriteria.Controls.Add(Me.txt_Sales_Services_Description)
        Me.grp_Sales_Services_SearchCriteria.Controls.Add(Me.Label36)
        Me.grp_Sales_Services_SearchCriteria.Controls.Add(Me.Cmb_Sales_Services_Category)
        Me.grp_Sales_Services_SearchCriteria.Location = New System.Drawing.Point(336, 327)
        Me.grp_Sales_Services_SearchCriteria.Name = "grp_Sales_Services_SearchCriteria"
        Me.grp_Sales_Services_SearchCriteria.Size = New System.Drawing.Size(356, 136)
        Me.grp_Sales_Services_SearchCriteria.Text = "Services"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 20)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(130, 20)
        Me.Label31.Text = "Service Code"
        '
        'txt_Sales_Services_ServiceCode
        '
        Me.txt_Sales_Services_ServiceCode.Location = New System.Drawing.Point(144, 20)
        Me.txt_Sales_Services_ServiceCode.Name = "txt_Sales_Services_ServiceCode"
        Me.txt_Sales_Services_ServiceCode.Size = New System.Drawing.Size(160, 20)
        '
        'cmd_Sales_SelectService
        '
        Me.cmd_Sales_SelectService.Location = New System.Drawing.Point(310, 20)
        Me.cmd_Sales_SelectService.Name = "cmd_Sales_SelectService"
        Me.cmd_Sales_SelectService.Size = New System.Drawing.Size(30, 25)
        Me.cmd_Sales_SelectService.Text = "..."
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(8, 51)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(130, 20)
        Me.Label32.Text = "Service Name"
        '
        'txt_Sales_Services_ServiceName
        '
        Me.txt_Sales_Services_ServiceName.Location = New System.Drawing.Point(144, 51)
        Me.txt_Sales_Services_ServiceName.Name = "txt_Sales_Services_ServiceName"
        Me.txt_Sales_Services_ServiceName.Size = New System.Drawing.Size(160, 20)
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(8, 77)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(130, 20)
        Me.Label33.Text = "Description"
        '
        'txt_Sales_Services_Description
        '
        Me.txt_Sales_Services_Description.Location = New System.Drawing.Point(144, 77)
        Me.txt_Sales_Services_Description.Name = "txt_Sales_Services_Description"
        Me.txt_Sales_Services_Description.Size = New System.Drawing.Size(160, 20)
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(8, 103)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(130, 20)
        Me.Label36.Text = "Category"
        '
        'Cmb_Sales_Services_Category
        '
        Me.Cmb_Sales_Services_Category.Location = New System.Drawing.Point(144, 103)
        Me.Cmb_Sales_Services_Category.Name = "Cmb_Sales_Services_Category"
        Me.Cmb_Sales_Services_Category.Size = New System.Drawing.Size(160, 21)
        '
        'grp_Sales_Customers_SearchCriteria
        '
        Me.grp_Sales_Customers_SearchCriteria.Controls.Add(Me.Label34)
        Me.grp_Sales_Customers_SearchCriteria.Controls.Add(Me.txt_Sales_CustomerName)
        Me.grp_Sales_Customers_SearchCriteria.Controls.Add(Me.cmd_Sales_SelectCustomer)
        Me.grp_Sales_Customers_SearchCriteria.Controls.Add(Me.Label35)
        Me.grp_Sales_Customers_SearchCriteria.Controls.Add(Me.txt_Sales_Customer_PostCode)
        Me.grp_Sales_Customers_SearchCriteria.Controls.Add(Me.Label39)
        Me.grp_Sales_Customers_SearchCriteria.Controls.Add(Me.cmb_Sales_Customer_Gender)
        Me.grp_Sales_Customers_SearchCriteria.Controls.Add(Me.Label41)
        Me.grp_Sales_Customers_SearchCriteria.Controls.Add(Me.txt_Sales_Customer_FromAge)
        Me.grp_Sales_Customers_SearchCriteria.Controls.Add(Me.txt_Sales_Customer_ToAge)
        Me.grp_Sales_Customers_SearchCriteria.Location = New System.Drawing.Point(336, 469)
        Me.grp_Sales_Customers_SearchCriteria.Name = "grp_Sales_Customers_SearchCriteria"
        Me.grp_Sales_Customers_SearchCriteria.Size = New System.Drawing.Size(376, 136)
        Me.grp_Sales_Customers_SearchCriteria.Text = "Customers"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(8, 20)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(130, 20)
        Me.Label34.Text = "Customer"
        '
        'txt_Sales_CustomerName
        '
        Me.txt_Sales_CustomerName.Location = New System.Drawing.Point(144, 20)
        Me.txt_Sales_CustomerName.Name = "txt_Sales_CustomerName"
        Me.txt_Sales_CustomerName.Size = New System.Drawing.Size(160, 20)
        '
        'cmd_Sales_SelectCustomer
        '
        Me.cmd_Sales_SelectCustomer.Location = New System.Drawing.Point(310, 20)
        Me.cmd_Sales_SelectCustomer.Name = "cmd_Sales_SelectCustomer"
        Me.cmd_Sales_SelectCustomer.Size = New System.Drawing.Size(30, 25)
        Me.cmd_Sales_SelectCustomer.Text = "..."
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(8, 51)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(130, 20)
        Me.Label35.Text = "Post Code"
        '
        'txt_Sales_Customer_PostCode
        '
        Me.txt_Sales_Customer_PostCode.Location = New System.Drawing.Point(144, 51)
        Me.txt_Sales_Customer_PostCode.Name = "txt_Sales_Customer_PostCode"
        Me.txt_Sales_Customer_PostCode.Size = New System.Drawing.Size(160, 20)
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(8, 77)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(130, 20)
        Me.Label39.Text = "Gender"
        '
        'cmb_Sales_Customer_Gender
        '
        Me.cmb_Sales_Customer_Gender.Location = New System.Drawing.Point(144, 77)
        Me.cmb_Sales_Customer_Gender.Name = "cmb_Sales_Customer_Gender"
        Me.cmb_Sales_Customer_Gender.Size = New System.Drawing.Size(160, 21)
        Me.cmb_Sales_Customer_Gender.Items.AddRange(New Object() {"Male", "Female"})
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(8, 104)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(130, 20)
        Me.Label41.Text = "Age From"
        '
        'txt_Sales_Customer_FromAge
        '
        Me.txt_Sales_Customer_FromAge.Location = New System.Drawing.Point(144, 104)
        Me.txt_Sales_Customer_FromAge.Name = "txt_Sales_Customer_FromAge"
        Me.txt_Sales_Customer_FromAge.Size = New System.Drawing.Size(160, 20)
        '
        'txt_Sales_Customer_ToAge
        '
        Me.txt_Sales_Customer_ToAge.Location = New System.Drawing.Point(310, 104)
        Me.txt_Sales_Customer_ToAge.Name = "txt_Sales_Customer_ToAge"
        Me.txt_Sales_Customer_ToAge.Size = New System.Drawing.Size(50, 20)
        '
        'grp_Sales_PriceRange_SearchCriteria
        '
        Me.grp_Sales_PriceRange_SearchCriteria.Controls.Add(Me.Label42)
        Me.grp_Sales_PriceRange_SearchCriteria.Controls.Add(Me.txt_Sales_FromPrice)
        Me.grp_Sales_PriceRange_SearchCriteria.Controls.Add(Me.Label44)
        Me.grp_Sales_PriceRange_SearchCriteria.Controls.Add(Me.txt_Sales_ToPrice)
        Me.grp_Sales_PriceRange_SearchCriteria.Location = New System.Drawing.Point(336, 611)
        Me.grp_Sales_PriceRange_SearchCriteria.Name = "grp_Sales_PriceRange_SearchCriteria"
        Me.grp_Sales_PriceRange_SearchCriteria.Size = New System.Drawing.Size(320, 78)
        Me.grp_Sales_PriceRange_SearchCriteria.Text = "Price Range"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(8, 20)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(130, 20)
        Me.Label42.Text = "Price From"
        '
        'txt_Sales_FromPrice
        '
        Me.txt_Sales_FromPrice.Location = New System.Drawing.Point(144, 20)
        Me.txt_Sales_FromPrice.Name = "txt_Sales_FromPrice"
        Me.txt_Sales_FromPrice.Size = New System.Drawing.Size(160, 20)
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(8, 46)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(130, 20)
        Me.Label44.Text = "Price To"
        '
        'txt_Sales_ToPrice
        '
        Me.txt_Sales_ToPrice.Location = New System.Drawing.Point(144, 46)
        Me.txt_Sales_ToPrice.Name = "txt_Sales_ToPrice"
        Me.txt_Sales_ToPrice.Size = New System.Drawing.Size(160, 20)
        '
        'grp_Sales_HitParades
        '
        Me.grp_Sales_HitParades.Controls.Add(Me.Label48)
        Me.grp_Sales_HitParades.Controls.Add(Me.cmb_Sales_TopBottom)
        Me.grp_Sales_HitParades.Controls.Add(Me.Label49)
        Me.grp_Sales_HitParades.Controls.Add(Me.txt_Sales_Number)
        Me.grp_Sales_HitParades.Controls.Add(Me.Label50)
        Me.grp_Sales_HitParades.Controls.Add(Me.cmb_Sales_PriceQuantity)
        Me.grp_Sales_HitParades.Controls.Add(Me.cmb_Sales_ServiceorProduct)
        Me.grp_Sales_HitParades.Location = New System.Drawing.Point(662, 611)
        Me.grp_Sales_HitParades.Name = "grp_Sales_HitParades"
        Me.grp_Sales_HitParades.Size = New System.Drawing.Size(486, 106)
        Me.grp_Sales_HitParades.Text = "Hit Parades"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(8, 20)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(130, 20)
        Me.Label48.Text = "Top/Bottom"
        '
        'cmb_Sales_TopBottom
        '
        Me.cmb_Sales_TopBottom.Location = New System.Drawing.Point(144, 20)
        Me.cmb_Sales_TopBottom.Name = "cmb_Sales_TopBottom"
        Me.cmb_Sales_TopBottom.Size = New System.Drawing.Size(160, 21)
        Me.cmb_Sales_TopBottom.Items.AddRange(New Object() {"Top", "Bottom"})
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(8, 47)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(130, 20)
        Me.Label49.Text = "Number"
        '
        'txt_Sales_Number
        '
        Me.txt_Sales_Number.Location = New System.Drawing.Point(144, 47)
        Me.txt_Sales_Number.Name = "txt_Sales_Number"
        Me.txt_Sales_Number.Size = New System.Drawing.Size(160, 20)
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(8, 73)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(130, 20)
        Me.Label50.Text = "By"
        '
        'cmb_Sales_PriceQuantity
        '
        Me.cmb_Sales_PriceQuantity.Location = New System.Drawing.Point(144, 73)
        Me.cmb_Sales_PriceQuantity.Name = "cmb_Sales_PriceQuantity"
        Me.cmb_Sales_PriceQuantity.Size = New System.Drawing.Size(160, 21)
        Me.cmb_Sales_PriceQuantity.Items.AddRange(New Object() {"Price", "Quantity"})
        '
        'cmb_Sales_ServiceorProduct
        '
        Me.cmb_Sales_ServiceorProduct.Location = New System.Drawing.Point(310, 73)
        Me.cmb_Sales_ServiceorProduct.Name = "cmb_Sales_ServiceorProduct"
        Me.cmb_Sales_ServiceorProduct.Size = New System.Drawing.Size(160, 21)
        Me.cmb_Sales_ServiceorProduct.Items.AddRange(New Object() {"Products", "Services"})
        '
        'grp_Summary_Main
        '
        Me.grp_Summary_Main.Controls.Add(Me.lst_Summary_Menu)
        Me.grp_Summary_Main.Controls.Add(Me.cmd_Print_Summary)
        Me.grp_Summary_Main.Controls.Add(Me.cmd_Summary_ClearSearch)
        Me.grp_Summary_Main.Controls.Add(Me.pnl_Summary_Email)
        Me.grp_Summary_Main.Controls.Add(Me.grp_Summary_DateRange)
        Me.grp_Summary_Main.Controls.Add(Me.grp_Summary_YearRange)
        Me.grp_Summary_Main.Controls.Add(Me.grp_Summary_Products)
        Me.grp_Summary_Main.Location = New System.Drawing.Point(154, 44)
        Me.grp_Summary_Main.Name = "grp_Summary_Main"
        Me.grp_Summary_Main.Size = New System.Drawing.Size(788, 528)
        Me.grp_Summary_Main.Text = "Summary"
        Me.grp_Summary_Main.Visible = False
        '
        'lst_Summary_Menu
        '
        Me.lst_Summary_Menu.Location = New System.Drawing.Point(8, 20)
        Me.lst_Summary_Menu.Name = "lst_Summary_Menu"
        Me.lst_Summary_Menu.Size = New System.Drawing.Size(230, 360)
        '
        'cmd_Print_Summary
        '
        Me.cmd_Print_Summary.Location = New System.Drawing.Point(8, 386)
        Me.cmd_Print_Summary.Name = "cmd_Print_Summary"
        Me.cmd_Print_Summary.Size = New System.Drawing.Size(110, 25)
        Me.cmd_Print_Summary.Text = "&Show"
        '
        'cmd_Summary_ClearSearch
        '
        Me.cmd_Summary_ClearSearch.Location = New System.Drawing.Point(8, 417)
        Me.cmd_Summary_ClearSearch.Name = "cmd_Summary_ClearSearch"
        Me.cmd_Summary_ClearSearch.Size = New System.Drawing.Size(160, 25)
        Me.cmd_Summary_ClearSearch.Text = "C&lear Search Criteria"
        '
        'pnl_Summary_Email
        '
        Me.pnl_Summary_Email.Controls.Add(Me.Label79)
        Me.pnl_Summary_Email.Controls.Add(Me.cmb_Summary_Email)
        Me.pnl_Summary_Email.Controls.Add(Me.cmd_Summary_Email)
        Me.pnl_Summary_Email.Location = New System.Drawing.Point(8, 448)
        Me.pnl_Summary_Email.Name = "pnl_Summary_Email"
        Me.pnl_Summary_Email.Size = New System.Drawing.Size(316, 68)
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(4, 4)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(130, 20)
        Me.Label79.Text = "Email To"
        '
        'cmb_Summary_Email
        '
        Me.cmb_Summary_Email.Location = New System.Drawing.Point(140, 4)
        Me.cmb_Summary_Email.Name = "cmb_Summary_Email"
        Me.cmb_Summary_Email.Size = New System.Drawing.Size(160, 21)
        '
        'cmd_Summary_Email
        '
        Me.cmd_Summary_Email.Location = New System.Drawing.Point(4, 31)
        Me.cmd_Summary_Email.Name = "cmd_Summary_Email"
        Me.cmd_Summary_Email.Size = New System.Drawing.Size(110, 25)
        Me.cmd_Summary_Email.Text = "&Email"
        '
        'grp_Summary_DateRange
        '
        Me.grp_Summary_DateRange.Controls.Add(Me.Label52)
        Me.grp_Summary_DateRange.Controls.Add(Me.dtp_Summary_FromDate)
        Me.grp_Summary_DateRange.Controls.Add(Me.Label59)
        Me.grp_Summary_DateRange.Controls.Add(Me.dtp_Summary_ToDate)
        Me.grp_Summary_DateRange.Location = New System.Drawing.Point(336, 20)
        Me.grp_Summary_DateRange.Name = "grp_Summary_DateRange"
        Me.grp_Summary_DateRange.Size = New System.Drawing.Size(320, 78)
        Me.grp_Summary_DateRange.Text = "Date Range"
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(8, 20)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(130, 20)
        Me.Label52.Text = "From Date"
        '
        'dtp_Summary_FromDate
        '
        Me.dtp_Summary_FromDate.Location = New System.Drawing.Point(144, 20)
        Me.dtp_Summary_FromDate.Name = "dtp_Summary_FromDate"
        Me.dtp_Summary_FromDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_Summary_FromDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_Summary_FromDate.ShowCheckBox = True
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(8, 46)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(130, 20)
        Me.Label59.Text = "To Date"
        '
        'dtp_Summary_ToDate
        '
        Me.dtp_Summary_ToDate.Location = New System.Drawing.Point(144, 46)
        Me.dtp_Summary_ToDate.Name = "dtp_Summary_ToDate"
        Me.dtp_Summary_ToDate.Size = New System.Drawing.Size(160, 20)
        Me.dtp_Summary_ToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_Summary_ToDate.ShowCheckBox = True
        '
        'grp_Summary_YearRange
        '
        Me.grp_Summary_YearRange.Controls.Add(Me.Label51)
        Me.grp_Summary_YearRange.Controls.Add(Me.cmb_Summary_FromYear)
        Me.grp_Summary_YearRange.Controls.Add(Me.Label58)
        Me.grp_Summary_YearRange.Controls.Add(Me.cmb_Summary_ToYear)
        Me.grp_Summary_YearRange.Location = New System.Drawing.Point(336, 104)
        Me.grp_Summary_YearRange.Name = "grp_Summary_YearRange"
        Me.grp_Summary_YearRange.Size = New System.Drawing.Size(320, 80)
        Me.grp_Summary_YearRange.Text = "Year Range"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(8, 20)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(130, 20)
        Me.Label51.Text = "From Year"
        '
        'cmb_Summary_FromYear
        '
        Me.cmb_Summary_FromYear.Location = New System.Drawing.Point(144, 20)
        Me.cmb_Summary_FromYear.Name = "cmb_Summary_FromYear"
        Me.cmb_Summary_FromYear.Size = New System.Drawing.Size(160, 21)
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(8, 47)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(130, 20)
        Me.Label58.Text = "To Year"
        '
        'cmb_Summary_ToYear
        '
        Me.cmb_Summary_ToYear.Location = New System.Drawing.Point(144, 47)
        Me.cmb_Summary_ToYear.Name = "cmb_Summary_ToYear"
        Me.cmb_Summary_ToYear.Size = New System.Drawing.Size(160, 21)
        '
        'grp_Summary_Products
        '
        Me.grp_Summary_Products.Controls.Add(Me.Label55)
        Me.grp_Summary_Products.Controls.Add(Me.txt_Summary_Code)
        Me.grp_Summary_Products.Controls.Add(Me.cmd_Summary_SelectProduct)
        Me.grp_Summary_Products.Controls.Add(Me.Label56)
        Me.grp_Summary_Products.Controls.Add(Me.txt_Summary_Name)
        Me.grp_Summary_Products.Controls.Add(Me.Label57)
        Me.grp_Summary_Products.Controls.Add(Me.txt_Summary_Description)
        Me.grp_Summary_Products.Controls.Add(Me.lbl_Summary_Subcategory)
        Me.grp_Summary_Products.Controls.Add(Me.cmb_Summary_Category)
        Me.grp_Summary_Products.Controls.Add(Me.cmb_Summary_Subcategory)
        Me.grp_Summary_Products.Controls.Add(Me.Label78)
        Me.grp_Summary_Products.Controls.Add(Me.cmb_Summary_Brand)
        Me.grp_Summary_Products.Location = New System.Drawing.Point(336, 190)
        Me.grp_Summary_Products.Name = "grp_Summary_Products"
        Me.grp_Summary_Products.Size = New System.Drawing.Size(436, 163)
        Me.grp_Summary_Products.Text = "Products"
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(8, 20)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(130, 20)
        Me.Label55.Text = "Product Code"
        '
        'txt_Summary_Code
        '
        Me.txt_Summary_Code.Location = New System.Drawing.Point(144, 20)
        Me.txt_Summary_Code.Name = "txt_Summary_Code"
        Me.txt_Summary_Code.Size = New System.Drawing.Size(160, 20)
        '
        'cmd_Summary_SelectProduct
        '
        Me.cmd_Summary_SelectProduct.Location = New System.Drawing.Point(310, 20)
        Me.cmd_Summary_SelectProduct.Name = "cmd_Summary_SelectProduct"
        Me.cmd_Summary_SelectProduct.Size = New System.Drawing.Size(30, 25)
        Me.cmd_Summary_SelectProduct.Text = "..."
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(8, 51)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(130, 20)
        Me.Label56.Text = "Product Name"
        '
        'txt_Summary_Name
        '
        Me.txt_Summary_Name.Location = New System.Drawing.Point(144, 51)
        Me.txt_Summary_Name.Name = "txt_Summary_Name"
        Me.txt_Summary_Name.Size = New System.Drawing.Size(160, 20)
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(8, 77)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(130, 20)
        Me.Label57.Text = "Description"
        '
        'txt_Summary_Description
        '
        Me.txt_Summary_Description.Location = New System.Drawing.Point(144, 77)
        Me.txt_Summary_Description.Name = "txt_Summary_Description"
        Me.txt_Summary_Description.Size = New System.Drawing.Size(160, 20)
        '
        'lbl_Summary_Subcategory
        '
        Me.lbl_Summary_Subcategory.Location = New System.Drawing.Point(8, 103)
        Me.lbl_Summary_Subcategory.Name = "lbl_Summary_Subcategory"
        Me.lbl_Summary_Subcategory.Size = New System.Drawing.Size(130, 20)
        Me.lbl_Summary_Subcategory.Text = "Category / Sub Category"
        '
        'cmb_Summary_Category
        '
        Me.cmb_Summary_Category.Location = New System.Drawing.Point(144, 103)
        Me.cmb_Summary_Category.Name = "cmb_Summary_Category"
        Me.cmb_Summary_Category.Size = New System.Drawing.Size(160, 21)
        '
        'cmb_Summary_Subcategory
        '
        Me.cmb_Summary_Subcategory.Location = New System.Drawing.Point(310, 103)
        Me.cmb_Summary_Subcategory.Name = "cmb_Summary_Subcategory"
        Me.cmb_Summary_Subcategory.Size = New System.Drawing.Size(110, 21)
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(8, 130)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(130, 20)
        Me.Label78.Text = "Brand"
        '
        'cmb_Summary_Brand
        '
        Me.cmb_Summary_Brand.Location = New System.Drawing.Point(144, 130)
        Me.cmb_Summary_Brand.Name = "cmb_Summary_Brand"
        Me.cmb_Summary_Brand.Size = New System.Drawing.Size(160, 21)
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frm_AccessReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1334, 824)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.grpProducts)
        Me.Controls.Add(Me.grp_Services_Main)
        Me.Controls.Add(Me.grp_Inventory_Main)
        Me.Controls.Add(Me.grp_Suppliers_Main)
        Me.Controls.Add(Me.grp_Employees_Main)
        Me.Controls.Add(Me.grp_Customers_Main)
        Me.Controls.Add(Me.grp_Sales_Main)
        Me.Controls.Add(Me.grp_Summary_Main)
        Me.KeyPreview = True
        Me.Name = "frm_AccessReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reports"
        CType(Me.grd_Products_Labels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Inventory_Email.ResumeLayout(False)
        Me.pnl_Suppliers_Email.ResumeLayout(False)
        Me.pnl_Employees_Email.ResumeLayout(False)
        Me.pnl_Customers_Email.ResumeLayout(False)
        Me.pnl_Sales_Email.ResumeLayout(False)
        Me.pnl_Summary_Email.ResumeLayout(False)
        Me.pnl_Products_Email.ResumeLayout(False)
        Me.grp_Inventory_Expiry.ResumeLayout(False)
        Me.grp_Inventory_SuggestedOrder.ResumeLayout(False)
        Me.gpSuppliers.ResumeLayout(False)
        Me.grp_CustomersList_DateRange.ResumeLayout(False)
        Me.pnl_Sales_TillNo.ResumeLayout(False)
        Me.grp_Inventory_StockMovement.ResumeLayout(False)
        Me.grp_Summary_Products.ResumeLayout(False)
        Me.grp_Summary_DateRange.ResumeLayout(False)
        Me.grp_Summary_YearRange.ResumeLayout(False)
        Me.grp_Summary_Main.ResumeLayout(False)
        Me.grp_Sales_HitParades.ResumeLayout(False)
        Me.grp_Sales_DateRange_SearchCriteria.ResumeLayout(False)
        Me.grp_Sales_Products_SearchCriteria.ResumeLayout(False)
        Me.grp_Sales_Services_SearchCriteria.ResumeLayout(False)
        Me.grp_Sales_Customers_SearchCriteria.ResumeLayout(False)
        Me.grp_Sales_PriceRange_SearchCriteria.ResumeLayout(False)
        Me.grp_Sales_Main.ResumeLayout(False)
        Me.grp_Customers_CustomerSearch.ResumeLayout(False)
        Me.grp_Customers_Main.ResumeLayout(False)
        Me.grp_Employees_Search.ResumeLayout(False)
        Me.grp_Employees_Main.ResumeLayout(False)
        Me.grp_Suppliers_PurchaseOrders.ResumeLayout(False)
        Me.grp_Suppliers_Main.ResumeLayout(False)
        Me.grp_Inventory_ReorderProductsList.ResumeLayout(False)
        Me.grp_Inventory_Main.ResumeLayout(False)
        Me.grp_Services_Main.ResumeLayout(False)
        Me.grpProductLabels.ResumeLayout(False)
        Me.grpProductSearchCriteria.ResumeLayout(False)
        Me.grpProducts.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
