Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.mnuMainMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem()
        Me.mnuMinimise = New System.Windows.Forms.MenuItem()
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.mnuAdminModeVisible = New System.Windows.Forms.MenuItem()
        Me.mnuMenuInvisibleMode = New System.Windows.Forms.MenuItem()
        Me.mnuMaximise = New System.Windows.Forms.MenuItem()
        Me.mnuCompanyInfo1 = New System.Windows.Forms.MenuItem()
        Me.mnuCompanyInformation = New System.Windows.Forms.MenuItem()
        Me.mnuTillSettings = New System.Windows.Forms.MenuItem()
        Me.mnuExchangeRate = New System.Windows.Forms.MenuItem()
        Me.mnuEmployees_Main = New System.Windows.Forms.MenuItem()
        Me.mnuEmployees = New System.Windows.Forms.MenuItem()
        Me.mnuAccessRights = New System.Windows.Forms.MenuItem()
        Me.mnuEmployeesServicesLinking = New System.Windows.Forms.MenuItem()
        Me.mnuNameTitlesList = New System.Windows.Forms.MenuItem()
        Me.mnuAppointmentsBookings = New System.Windows.Forms.MenuItem()
        Me.mnuAppointments = New System.Windows.Forms.MenuItem()
        Me.mnuServices = New System.Windows.Forms.MenuItem()
        Me.mnuRooms = New System.Windows.Forms.MenuItem()
        Me.mnuProductCategory1 = New System.Windows.Forms.MenuItem()
        Me.mnuSubCategories = New System.Windows.Forms.MenuItem()
        Me.mnusubsubcategories = New System.Windows.Forms.MenuItem()
        Me.mnuProductCategory2 = New System.Windows.Forms.MenuItem()
        Me.mnu_Sub_Services = New System.Windows.Forms.MenuItem()
        Me.mnuServicesRoomsLinking = New System.Windows.Forms.MenuItem()
        Me.mnuSuppliers = New System.Windows.Forms.MenuItem()
        Me.mnuProducts = New System.Windows.Forms.MenuItem()
        Me.mnuClotingProducts = New System.Windows.Forms.MenuItem()
        Me.mnuPromotions = New System.Windows.Forms.MenuItem()
        Me.mnuUnitOfMeasure = New System.Windows.Forms.MenuItem()
        Me.mnuProductSize = New System.Windows.Forms.MenuItem()
        Me.mnuProductColors = New System.Windows.Forms.MenuItem()
        Me.mnuProductFittingsList = New System.Windows.Forms.MenuItem()
        Me.mnuFamilyGrouping = New System.Windows.Forms.MenuItem()
        Me.mnuProductPerUnitDefinition = New System.Windows.Forms.MenuItem()
        Me.mnuProductsQuickEntry = New System.Windows.Forms.MenuItem()
        Me.mnuHandheld = New System.Windows.Forms.MenuItem()
        Me.mnuTillCategoriesLinking = New System.Windows.Forms.MenuItem()
        Me.mnuCreateWeighingScaleExport = New System.Windows.Forms.MenuItem()
        Me.mnuSubTaxLevels = New System.Windows.Forms.MenuItem()
        Me.mnuQuickMenus = New System.Windows.Forms.MenuItem()
        Me.mnuPurchaseOrders = New System.Windows.Forms.MenuItem()
        Me.mnuPurchaseOrderList = New System.Windows.Forms.MenuItem()
        Me.mnuInvoiceEntry = New System.Windows.Forms.MenuItem()
        Me.mnuRemmits = New System.Windows.Forms.MenuItem()
        Me.mnuNonInventoryBasedReasons = New System.Windows.Forms.MenuItem()
        Me.mnuInventory = New System.Windows.Forms.MenuItem()
        Me.mnuGRN = New System.Windows.Forms.MenuItem()
        Me.mnuGoodsReturn = New System.Windows.Forms.MenuItem()
        Me.mnuLocations = New System.Windows.Forms.MenuItem()
        Me.mnuStockMovement = New System.Windows.Forms.MenuItem()
        Me.mnuStockConversion = New System.Windows.Forms.MenuItem()
        Me.mnuStockAdjustment = New System.Windows.Forms.MenuItem()
        Me.mnuStockMovementReasonsListing = New System.Windows.Forms.MenuItem()
        Me.mnuStockAdjustmentReasonsListing = New System.Windows.Forms.MenuItem()
        Me.mnuStockIn = New System.Windows.Forms.MenuItem()
        Me.mnuStockRequest = New System.Windows.Forms.MenuItem()
        Me.mnuStockRequestManagement = New System.Windows.Forms.MenuItem()
        Me.mnuWebOrdersMgmt = New System.Windows.Forms.MenuItem()
        Me.mnuSales_Main = New System.Windows.Forms.MenuItem()
        Me.mnuSales = New System.Windows.Forms.MenuItem()
        Me.mnuPettyCash = New System.Windows.Forms.MenuItem()
        Me.mnu_DiscountReasonLists = New System.Windows.Forms.MenuItem()
        Me.mnuSalesEnquiry = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.mnuCashDrawer = New System.Windows.Forms.MenuItem()
        Me.mnuEndOfDayBalancing = New System.Windows.Forms.MenuItem()
        Me.mnuEndOfDayDenominations = New System.Windows.Forms.MenuItem()
        Me.mnuPettyCashReasonsList = New System.Windows.Forms.MenuItem()
        Me.mnuItemFaultyReasons = New System.Windows.Forms.MenuItem()
        Me.mnuDisplayPaymentDenominations = New System.Windows.Forms.MenuItem()
        Me.mnuCustomers = New System.Windows.Forms.MenuItem()
        Me.mnuCustomerTypes = New System.Windows.Forms.MenuItem()
        Me.mnuGeneralMedicalHistory = New System.Windows.Forms.MenuItem()
        Me.mnuCustomerInvitations = New System.Windows.Forms.MenuItem()
        Me.mnuCustomerList = New System.Windows.Forms.MenuItem()
        Me.mnuCustomerLoyalitySettings = New System.Windows.Forms.MenuItem()
        Me.mnuCustomerVouchers = New System.Windows.Forms.MenuItem()
        Me.mnuCustomerComplimentsLetter = New System.Windows.Forms.MenuItem()
        Me.mnuCustomerRecurringDeposits = New System.Windows.Forms.MenuItem()
        Me.mnuCustomerPayments = New System.Windows.Forms.MenuItem()
        Me.mnuMagazineTypes = New System.Windows.Forms.MenuItem()
        Me.mnuDeliveryGroups = New System.Windows.Forms.MenuItem()
        Me.mnuCustomerMagazineLink = New System.Windows.Forms.MenuItem()
        Me.mnuCustomerDeliveryGrouping = New System.Windows.Forms.MenuItem()
        Me.mnuCustomerMagazineRounding = New System.Windows.Forms.MenuItem()
        Me.mnuCustomerMagazinesPriceAdjustment = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.mnuReports = New System.Windows.Forms.MenuItem()
        Me.mnuReportModule = New System.Windows.Forms.MenuItem()
        Me.mnuReconciliation = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mnuChangepassword = New System.Windows.Forms.MenuItem()
        Me.mnuLogOut = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuDeletedProducts = New System.Windows.Forms.MenuItem()
        Me.mnuDeletedBarCodes = New System.Windows.Forms.MenuItem()
        Me.mnuBackUpData = New System.Windows.Forms.MenuItem()
        Me.mnuSetHotProduct = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.mnuPayOutDescriptions = New System.Windows.Forms.MenuItem()
        Me.mnuPayPointDescriptions = New System.Windows.Forms.MenuItem()
        Me.mnuPayZoneDescriptions = New System.Windows.Forms.MenuItem()
        Me.mnuImportbestway = New System.Windows.Forms.MenuItem()
        Me.mnuImportSalesCSV = New System.Windows.Forms.MenuItem()
        Me.mnuActivateModules = New System.Windows.Forms.MenuItem()
        Me.mnuZeroOutStock = New System.Windows.Forms.MenuItem()
        Me.mnuDownloadLicense = New System.Windows.Forms.MenuItem()
        Me.ImgLeftMenu = New System.Windows.Forms.ImageList(Me.components)
        Me.lstVwMenu = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdSyncNow = New System.Windows.Forms.Button()
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.btnEmployee = New System.Windows.Forms.Button()
        Me.btnProducts = New System.Windows.Forms.Button()
        Me.btnPurchase = New System.Windows.Forms.Button()
        Me.btnREPORTS = New System.Windows.Forms.Button()
        Me.btnCUSTOMERS = New System.Windows.Forms.Button()
        Me.btnSTOCKADJUSTMENT = New System.Windows.Forms.Button()
        Me.btnGRN = New System.Windows.Forms.Button()
        Me.btnCompany = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.mnuProductionScreen = New System.Windows.Forms.MenuItem()
        Me.mnuStockwastagebyCategory = New System.Windows.Forms.MenuItem()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMainMenu
        '
        Me.mnuMainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuCompanyInfo1, Me.mnuEmployees_Main, Me.mnuAppointmentsBookings, Me.mnuServices, Me.mnuPurchaseOrders, Me.mnuInventory, Me.mnuSales_Main, Me.mnuCustomers, Me.mnuReports, Me.MenuItem3})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMinimise, Me.mnuExit, Me.mnuAdminModeVisible, Me.mnuMenuInvisibleMode, Me.mnuMaximise})
        Me.mnuFile.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.mnuFile.Text = "&Files"
        '
        'mnuMinimise
        '
        Me.mnuMinimise.Index = 0
        Me.mnuMinimise.Shortcut = System.Windows.Forms.Shortcut.Alt0
        Me.mnuMinimise.Text = "Minimize"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 1
        Me.mnuExit.Shortcut = System.Windows.Forms.Shortcut.None
        Me.mnuExit.ShowShortcut = False
        Me.mnuExit.Text = "&Exit"
        '
        'mnuAdminModeVisible
        '
        Me.mnuAdminModeVisible.Index = 2
        Me.mnuAdminModeVisible.Shortcut = System.Windows.Forms.Shortcut.CtrlF10
        Me.mnuAdminModeVisible.Text = "AdminMode"
        Me.mnuAdminModeVisible.Visible = False
        '
        'mnuMenuInvisibleMode
        '
        Me.mnuMenuInvisibleMode.Index = 3
        Me.mnuMenuInvisibleMode.Shortcut = System.Windows.Forms.Shortcut.CtrlF11
        Me.mnuMenuInvisibleMode.Text = "AdminModeInvisible"
        Me.mnuMenuInvisibleMode.Visible = False
        '
        'mnuMaximise
        '
        Me.mnuMaximise.Index = 4
        Me.mnuMaximise.Shortcut = System.Windows.Forms.Shortcut.Alt1
        Me.mnuMaximise.Text = "Maximise"
        Me.mnuMaximise.Visible = False
        '
        'mnuCompanyInfo1
        '
        Me.mnuCompanyInfo1.Index = 1
        Me.mnuCompanyInfo1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCompanyInformation, Me.mnuTillSettings, Me.mnuExchangeRate})
        Me.mnuCompanyInfo1.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.mnuCompanyInfo1.Text = "&Company Information"
        '
        'mnuCompanyInformation
        '
        Me.mnuCompanyInformation.Index = 0
        Me.mnuCompanyInformation.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        Me.mnuCompanyInformation.ShowShortcut = False
        Me.mnuCompanyInformation.Text = "Company &Information"
        '
        'mnuTillSettings
        '
        Me.mnuTillSettings.Index = 1
        Me.mnuTillSettings.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        Me.mnuTillSettings.ShowShortcut = False
        Me.mnuTillSettings.Text = "&Till Settings"
        '
        'mnuExchangeRate
        '
        Me.mnuExchangeRate.Index = 2
        Me.mnuExchangeRate.Text = "&Exchange Rate"
        '
        'mnuEmployees_Main
        '
        Me.mnuEmployees_Main.Index = 2
        Me.mnuEmployees_Main.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEmployees, Me.mnuAccessRights, Me.mnuEmployeesServicesLinking, Me.mnuNameTitlesList})
        Me.mnuEmployees_Main.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.mnuEmployees_Main.Text = "&Employees"
        '
        'mnuEmployees
        '
        Me.mnuEmployees.Index = 0
        Me.mnuEmployees.Shortcut = System.Windows.Forms.Shortcut.CtrlM
        Me.mnuEmployees.ShowShortcut = False
        Me.mnuEmployees.Text = "E&mployee Information"
        '
        'mnuAccessRights
        '
        Me.mnuAccessRights.Index = 1
        Me.mnuAccessRights.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.mnuAccessRights.ShowShortcut = False
        Me.mnuAccessRights.Text = "Access &Rights"
        '
        'mnuEmployeesServicesLinking
        '
        Me.mnuEmployeesServicesLinking.Index = 2
        Me.mnuEmployeesServicesLinking.Text = "Employees Services &Linking"
        Me.mnuEmployeesServicesLinking.Visible = False
        '
        'mnuNameTitlesList
        '
        Me.mnuNameTitlesList.Index = 3
        Me.mnuNameTitlesList.Shortcut = System.Windows.Forms.Shortcut.CtrlL
        Me.mnuNameTitlesList.ShowShortcut = False
        Me.mnuNameTitlesList.Text = "Name Titles &List"
        '
        'mnuAppointmentsBookings
        '
        Me.mnuAppointmentsBookings.Index = 3
        Me.mnuAppointmentsBookings.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAppointments})
        Me.mnuAppointmentsBookings.Text = "Appointments&/Bookings"
        Me.mnuAppointmentsBookings.Visible = False
        '
        'mnuAppointments
        '
        Me.mnuAppointments.Index = 0
        Me.mnuAppointments.Text = "&Appointments"
        '
        'mnuServices
        '
        Me.mnuServices.Index = 4
        Me.mnuServices.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRooms, Me.mnuProductCategory1, Me.mnuSubCategories, Me.mnusubsubcategories, Me.mnuProductCategory2, Me.mnu_Sub_Services, Me.mnuServicesRoomsLinking, Me.mnuSuppliers, Me.mnuProducts, Me.mnuClotingProducts, Me.mnuPromotions, Me.mnuUnitOfMeasure, Me.mnuProductSize, Me.mnuProductColors, Me.mnuProductFittingsList, Me.mnuFamilyGrouping, Me.mnuProductPerUnitDefinition, Me.mnuProductsQuickEntry, Me.mnuHandheld, Me.mnuTillCategoriesLinking, Me.mnuCreateWeighingScaleExport, Me.mnuSubTaxLevels, Me.mnuQuickMenus})
        Me.mnuServices.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mnuServices.Text = "P&roducts"
        '
        'mnuRooms
        '
        Me.mnuRooms.Index = 0
        Me.mnuRooms.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.mnuRooms.ShowShortcut = False
        Me.mnuRooms.Text = "&Rooms"
        Me.mnuRooms.Visible = False
        '
        'mnuProductCategory1
        '
        Me.mnuProductCategory1.Index = 1
        Me.mnuProductCategory1.Text = "&Categories"
        '
        'mnuSubCategories
        '
        Me.mnuSubCategories.Index = 2
        Me.mnuSubCategories.Text = "&Sub Categories"
        '
        'mnusubsubcategories
        '
        Me.mnusubsubcategories.Index = 3
        Me.mnusubsubcategories.Text = "Sub Su&b Categories"
        '
        'mnuProductCategory2
        '
        Me.mnuProductCategory2.Index = 4
        Me.mnuProductCategory2.Text = "&Brands"
        '
        'mnu_Sub_Services
        '
        Me.mnu_Sub_Services.Index = 5
        Me.mnu_Sub_Services.Text = "S&ervices"
        Me.mnu_Sub_Services.Visible = False
        '
        'mnuServicesRoomsLinking
        '
        Me.mnuServicesRoomsLinking.Index = 6
        Me.mnuServicesRoomsLinking.Text = "Services and Rooms &Linking"
        Me.mnuServicesRoomsLinking.Visible = False
        '
        'mnuSuppliers
        '
        Me.mnuSuppliers.Index = 7
        Me.mnuSuppliers.Text = "S&uppliers"
        '
        'mnuProducts
        '
        Me.mnuProducts.Index = 8
        Me.mnuProducts.Text = "&Products"
        '
        'mnuClotingProducts
        '
        Me.mnuClotingProducts.Index = 9
        Me.mnuClotingProducts.Text = "&Multi Products"
        '
        'mnuPromotions
        '
        Me.mnuPromotions.Index = 10
        Me.mnuPromotions.Text = "Pr&omotions"
        '
        'mnuUnitOfMeasure
        '
        Me.mnuUnitOfMeasure.Index = 11
        Me.mnuUnitOfMeasure.Text = "Unit Of &Measure"
        '
        'mnuProductSize
        '
        Me.mnuProductSize.Index = 12
        Me.mnuProductSize.Text = "Products Si&zes List"
        '
        'mnuProductColors
        '
        Me.mnuProductColors.Index = 13
        Me.mnuProductColors.Text = "Products Colors &List"
        '
        'mnuProductFittingsList
        '
        Me.mnuProductFittingsList.Index = 14
        Me.mnuProductFittingsList.Text = "Products &Fittings List"
        '
        'mnuFamilyGrouping
        '
        Me.mnuFamilyGrouping.Index = 15
        Me.mnuFamilyGrouping.Text = "Family &Grouping"
        '
        'mnuProductPerUnitDefinition
        '
        Me.mnuProductPerUnitDefinition.Index = 16
        Me.mnuProductPerUnitDefinition.Text = "Product Per U&nit Definition"
        '
        'mnuProductsQuickEntry
        '
        Me.mnuProductsQuickEntry.Index = 17
        Me.mnuProductsQuickEntry.Text = "&Products Quick Entry"
        '
        'mnuHandheld
        '
        Me.mnuHandheld.Index = 18
        Me.mnuHandheld.Text = "&Handheld"
        '
        'mnuTillCategoriesLinking
        '
        Me.mnuTillCategoriesLinking.Index = 19
        Me.mnuTillCategoriesLinking.Text = "&Till Categories Linking"
        '
        'mnuCreateWeighingScaleExport
        '
        Me.mnuCreateWeighingScaleExport.Index = 20
        Me.mnuCreateWeighingScaleExport.Text = "Create &Weighing Scale Export File"
        '
        'mnuSubTaxLevels
        '
        Me.mnuSubTaxLevels.Index = 21
        Me.mnuSubTaxLevels.Text = "Sub &Tax Levels"
        '
        'mnuQuickMenus
        '
        Me.mnuQuickMenus.Index = 22
        Me.mnuQuickMenus.Text = "Qu&ick Menus"
        '
        'mnuPurchaseOrders
        '
        Me.mnuPurchaseOrders.Index = 5
        Me.mnuPurchaseOrders.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPurchaseOrderList, Me.mnuInvoiceEntry, Me.mnuRemmits, Me.mnuNonInventoryBasedReasons})
        Me.mnuPurchaseOrders.Text = "Purchase &Orders"
        '
        'mnuPurchaseOrderList
        '
        Me.mnuPurchaseOrderList.Index = 0
        Me.mnuPurchaseOrderList.Text = "Purchase &Order List"
        '
        'mnuInvoiceEntry
        '
        Me.mnuInvoiceEntry.Index = 1
        Me.mnuInvoiceEntry.Text = "&Invoice Entry"
        '
        'mnuRemmits
        '
        Me.mnuRemmits.Index = 2
        Me.mnuRemmits.Text = "&Remits/Adjustments"
        '
        'mnuNonInventoryBasedReasons
        '
        Me.mnuNonInventoryBasedReasons.Index = 3
        Me.mnuNonInventoryBasedReasons.Text = "&Non Inventory Based Invoice Reasons List"
        '
        'mnuInventory
        '
        Me.mnuInventory.Index = 6
        Me.mnuInventory.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuGRN, Me.mnuGoodsReturn, Me.mnuLocations, Me.mnuStockMovement, Me.mnuStockConversion, Me.mnuStockAdjustment, Me.mnuStockMovementReasonsListing, Me.mnuStockAdjustmentReasonsListing, Me.mnuStockIn, Me.mnuStockRequest, Me.mnuStockRequestManagement, Me.mnuWebOrdersMgmt, Me.mnuProductionScreen, Me.mnuStockwastagebyCategory})
        Me.mnuInventory.Text = "&Inventory"
        '
        'mnuGRN
        '
        Me.mnuGRN.Index = 0
        Me.mnuGRN.Text = "&GRN"
        '
        'mnuGoodsReturn
        '
        Me.mnuGoodsReturn.Index = 1
        Me.mnuGoodsReturn.Text = "Goods &Return List"
        '
        'mnuLocations
        '
        Me.mnuLocations.Index = 2
        Me.mnuLocations.Text = "&Locations "
        '
        'mnuStockMovement
        '
        Me.mnuStockMovement.Index = 3
        Me.mnuStockMovement.Text = "Stock &Movement"
        '
        'mnuStockConversion
        '
        Me.mnuStockConversion.Index = 4
        Me.mnuStockConversion.Text = "Stock &Conversion"
        '
        'mnuStockAdjustment
        '
        Me.mnuStockAdjustment.Index = 5
        Me.mnuStockAdjustment.Text = "Stock &Adjustment"
        '
        'mnuStockMovementReasonsListing
        '
        Me.mnuStockMovementReasonsListing.Index = 6
        Me.mnuStockMovementReasonsListing.Text = "Stock Movement &Reasons Listing"
        '
        'mnuStockAdjustmentReasonsListing
        '
        Me.mnuStockAdjustmentReasonsListing.Index = 7
        Me.mnuStockAdjustmentReasonsListing.Text = "Stock &Adjustment Reasons Listing"
        '
        'mnuStockIn
        '
        Me.mnuStockIn.Index = 8
        Me.mnuStockIn.Text = "Stock &In"
        '
        'mnuStockRequest
        '
        Me.mnuStockRequest.Index = 9
        Me.mnuStockRequest.Text = "Branch Stock Re&quest"
        '
        'mnuStockRequestManagement
        '
        Me.mnuStockRequestManagement.Index = 10
        Me.mnuStockRequestManagement.Text = "Stock Re&quest Management"
        '
        'mnuWebOrdersMgmt
        '
        Me.mnuWebOrdersMgmt.Index = 11
        Me.mnuWebOrdersMgmt.Text = "Web Orders Management"
        '
        'mnuSales_Main
        '
        Me.mnuSales_Main.Index = 7
        Me.mnuSales_Main.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSales, Me.mnuPettyCash, Me.mnu_DiscountReasonLists, Me.mnuSalesEnquiry, Me.MenuItem4, Me.mnuCashDrawer, Me.mnuEndOfDayBalancing, Me.mnuEndOfDayDenominations, Me.mnuPettyCashReasonsList, Me.mnuItemFaultyReasons, Me.mnuDisplayPaymentDenominations})
        Me.mnuSales_Main.Text = "&Sales Module"
        '
        'mnuSales
        '
        Me.mnuSales.Index = 0
        Me.mnuSales.Text = "&Sales"
        Me.mnuSales.Visible = False
        '
        'mnuPettyCash
        '
        Me.mnuPettyCash.Index = 1
        Me.mnuPettyCash.Text = "&Petty Cash"
        '
        'mnu_DiscountReasonLists
        '
        Me.mnu_DiscountReasonLists.Index = 2
        Me.mnu_DiscountReasonLists.Text = "Discount &Reason Lists"
        '
        'mnuSalesEnquiry
        '
        Me.mnuSalesEnquiry.Index = 3
        Me.mnuSalesEnquiry.Text = "Sales &Enquiry"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.Text = "&Refunds"
        Me.MenuItem4.Visible = False
        '
        'mnuCashDrawer
        '
        Me.mnuCashDrawer.Index = 5
        Me.mnuCashDrawer.Text = "Cash &Drawer"
        '
        'mnuEndOfDayBalancing
        '
        Me.mnuEndOfDayBalancing.Index = 6
        Me.mnuEndOfDayBalancing.Text = "End &Of Day Balancing"
        '
        'mnuEndOfDayDenominations
        '
        Me.mnuEndOfDayDenominations.Index = 7
        Me.mnuEndOfDayDenominations.Text = "E&nd Of Day Denominations"
        '
        'mnuPettyCashReasonsList
        '
        Me.mnuPettyCashReasonsList.Index = 8
        Me.mnuPettyCashReasonsList.Text = "Petty Cash Reasons &List"
        '
        'mnuItemFaultyReasons
        '
        Me.mnuItemFaultyReasons.Index = 9
        Me.mnuItemFaultyReasons.Text = "Ref&und Reasons"
        '
        'mnuDisplayPaymentDenominations
        '
        Me.mnuDisplayPaymentDenominations.Index = 10
        Me.mnuDisplayPaymentDenominations.Text = "Payment Screen Deno&minations"
        '
        'mnuCustomers
        '
        Me.mnuCustomers.Index = 8
        Me.mnuCustomers.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCustomerTypes, Me.mnuGeneralMedicalHistory, Me.mnuCustomerInvitations, Me.mnuCustomerList, Me.mnuCustomerLoyalitySettings, Me.mnuCustomerVouchers, Me.mnuCustomerComplimentsLetter, Me.mnuCustomerRecurringDeposits, Me.mnuCustomerPayments, Me.mnuMagazineTypes, Me.mnuDeliveryGroups, Me.mnuCustomerMagazineLink, Me.mnuCustomerDeliveryGrouping, Me.mnuCustomerMagazineRounding, Me.mnuCustomerMagazinesPriceAdjustment, Me.MenuItem7})
        Me.mnuCustomers.Text = "C&ustomers"
        '
        'mnuCustomerTypes
        '
        Me.mnuCustomerTypes.Index = 0
        Me.mnuCustomerTypes.Text = "Customer &Types"
        '
        'mnuGeneralMedicalHistory
        '
        Me.mnuGeneralMedicalHistory.Index = 1
        Me.mnuGeneralMedicalHistory.Text = "&General Medical History"
        Me.mnuGeneralMedicalHistory.Visible = False
        '
        'mnuCustomerInvitations
        '
        Me.mnuCustomerInvitations.Index = 2
        Me.mnuCustomerInvitations.Text = "Customer &Compliments "
        Me.mnuCustomerInvitations.Visible = False
        '
        'mnuCustomerList
        '
        Me.mnuCustomerList.Index = 3
        Me.mnuCustomerList.Text = "&Customer List"
        '
        'mnuCustomerLoyalitySettings
        '
        Me.mnuCustomerLoyalitySettings.Index = 4
        Me.mnuCustomerLoyalitySettings.Text = "Customer Loyality Settings"
        '
        'mnuCustomerVouchers
        '
        Me.mnuCustomerVouchers.Index = 5
        Me.mnuCustomerVouchers.Text = "Customer &Vouchers"
        '
        'mnuCustomerComplimentsLetter
        '
        Me.mnuCustomerComplimentsLetter.Index = 6
        Me.mnuCustomerComplimentsLetter.Text = "Customer Compliments &Letter"
        Me.mnuCustomerComplimentsLetter.Visible = False
        '
        'mnuCustomerRecurringDeposits
        '
        Me.mnuCustomerRecurringDeposits.Index = 7
        Me.mnuCustomerRecurringDeposits.Text = "Customer &Recurring Deposits List"
        Me.mnuCustomerRecurringDeposits.Visible = False
        '
        'mnuCustomerPayments
        '
        Me.mnuCustomerPayments.Index = 8
        Me.mnuCustomerPayments.Text = "Customer &Payments"
        '
        'mnuMagazineTypes
        '
        Me.mnuMagazineTypes.Index = 9
        Me.mnuMagazineTypes.Text = "Magazine Types"
        '
        'mnuDeliveryGroups
        '
        Me.mnuDeliveryGroups.Index = 10
        Me.mnuDeliveryGroups.Text = "Delivery Groups"
        '
        'mnuCustomerMagazineLink
        '
        Me.mnuCustomerMagazineLink.Index = 11
        Me.mnuCustomerMagazineLink.Text = "Customer Magazines Link"
        '
        'mnuCustomerDeliveryGrouping
        '
        Me.mnuCustomerDeliveryGrouping.Index = 12
        Me.mnuCustomerDeliveryGrouping.Text = "Customer Delivery Sorting"
        '
        'mnuCustomerMagazineRounding
        '
        Me.mnuCustomerMagazineRounding.Index = 13
        Me.mnuCustomerMagazineRounding.Text = "Customer Magazine Rounding"
        '
        'mnuCustomerMagazinesPriceAdjustment
        '
        Me.mnuCustomerMagazinesPriceAdjustment.Index = 14
        Me.mnuCustomerMagazinesPriceAdjustment.Text = "Customer Magazines Price Adjustment"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 15
        Me.MenuItem7.Text = "Customer Magazines Invoicing"
        '
        'mnuReports
        '
        Me.mnuReports.Index = 9
        Me.mnuReports.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuReportModule, Me.mnuReconciliation, Me.MenuItem6})
        Me.mnuReports.Text = "&Reports"
        '
        'mnuReportModule
        '
        Me.mnuReportModule.Index = 0
        Me.mnuReportModule.Text = "Reporting"
        '
        'mnuReconciliation
        '
        Me.mnuReconciliation.Index = 1
        Me.mnuReconciliation.Text = "Reconciliation"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.Text = "Export CSV"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 10
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuChangepassword, Me.mnuLogOut, Me.MenuItem1, Me.mnuDeletedProducts, Me.mnuDeletedBarCodes, Me.mnuBackUpData, Me.mnuSetHotProduct, Me.MenuItem2, Me.MenuItem5, Me.mnuPayOutDescriptions, Me.mnuPayPointDescriptions, Me.mnuPayZoneDescriptions, Me.mnuImportbestway, Me.mnuImportSalesCSV, Me.mnuActivateModules, Me.mnuZeroOutStock, Me.mnuDownloadLicense})
        Me.MenuItem3.Text = "Misce&llaneous"
        '
        'mnuChangepassword
        '
        Me.mnuChangepassword.Index = 0
        Me.mnuChangepassword.Text = "Change &Password"
        '
        'mnuLogOut
        '
        Me.mnuLogOut.Index = 1
        Me.mnuLogOut.Text = "Log &Out"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "Import Data"
        '
        'mnuDeletedProducts
        '
        Me.mnuDeletedProducts.Index = 3
        Me.mnuDeletedProducts.Text = "&Deleted Products"
        '
        'mnuDeletedBarCodes
        '
        Me.mnuDeletedBarCodes.Index = 4
        Me.mnuDeletedBarCodes.Text = "Deleted &BarCodes"
        '
        'mnuBackUpData
        '
        Me.mnuBackUpData.Index = 5
        Me.mnuBackUpData.Text = "Back up Data"
        Me.mnuBackUpData.Visible = False
        '
        'mnuSetHotProduct
        '
        Me.mnuSetHotProduct.Index = 6
        Me.mnuSetHotProduct.Text = "Set Product Details"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 7
        Me.MenuItem2.Text = "Default &Miscellaneous Descriptions VAT"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 8
        Me.MenuItem5.Text = "Default Miscellaneous Descriptions NON VAT"
        '
        'mnuPayOutDescriptions
        '
        Me.mnuPayOutDescriptions.Index = 9
        Me.mnuPayOutDescriptions.Text = "Default Pay Out Descriptions"
        '
        'mnuPayPointDescriptions
        '
        Me.mnuPayPointDescriptions.Index = 10
        Me.mnuPayPointDescriptions.Text = "Default Pay Point Descriptions"
        '
        'mnuPayZoneDescriptions
        '
        Me.mnuPayZoneDescriptions.Index = 11
        Me.mnuPayZoneDescriptions.Text = "Default Pay Zone Descriptions"
        '
        'mnuImportbestway
        '
        Me.mnuImportbestway.Index = 12
        Me.mnuImportbestway.Text = "Import &Bestway Products"
        '
        'mnuImportSalesCSV
        '
        Me.mnuImportSalesCSV.Index = 13
        Me.mnuImportSalesCSV.Text = "Import &Sales CSV"
        '
        'mnuActivateModules
        '
        Me.mnuActivateModules.Index = 14
        Me.mnuActivateModules.Text = "Activate Modul&es"
        '
        'mnuZeroOutStock
        '
        Me.mnuZeroOutStock.Index = 15
        Me.mnuZeroOutStock.Text = "Zero Out stock for Stock Take"
        '
        'mnuDownloadLicense
        '
        Me.mnuDownloadLicense.Index = 16
        Me.mnuDownloadLicense.Text = "Download &License"
        '
        'ImgLeftMenu
        '
        Me.ImgLeftMenu.ImageStream = CType(resources.GetObject("ImgLeftMenu.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLeftMenu.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLeftMenu.Images.SetKeyName(0, "")
        Me.ImgLeftMenu.Images.SetKeyName(1, "")
        '
        'lstVwMenu
        '
        Me.lstVwMenu.AutoArrange = False
        Me.lstVwMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstVwMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstVwMenu.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstVwMenu.FullRowSelect = True
        Me.lstVwMenu.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstVwMenu.LargeImageList = Me.ImgLeftMenu
        Me.lstVwMenu.Location = New System.Drawing.Point(0, 133)
        Me.lstVwMenu.MultiSelect = False
        Me.lstVwMenu.Name = "lstVwMenu"
        Me.lstVwMenu.Size = New System.Drawing.Size(173, 117)
        Me.lstVwMenu.SmallImageList = Me.ImgLeftMenu
        Me.lstVwMenu.TabIndex = 1
        Me.lstVwMenu.UseCompatibleStateImageBehavior = False
        Me.lstVwMenu.View = System.Windows.Forms.View.Details
        Me.lstVwMenu.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 43
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = ""
        Me.ColumnHeader2.Width = 130
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Red
        Me.lblCompany.Location = New System.Drawing.Point(2, 152)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(171, 98)
        Me.lblCompany.TabIndex = 3
        Me.lblCompany.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 14400000
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(979, 548)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "1.48"
        Me.Label1.Visible = False
        '
        'cmdSyncNow
        '
        Me.cmdSyncNow.BackColor = System.Drawing.Color.Blue
        Me.cmdSyncNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSyncNow.ForeColor = System.Drawing.Color.White
        Me.cmdSyncNow.Location = New System.Drawing.Point(0, 175)
        Me.cmdSyncNow.Name = "cmdSyncNow"
        Me.cmdSyncNow.Size = New System.Drawing.Size(173, 45)
        Me.cmdSyncNow.TabIndex = 7
        Me.cmdSyncNow.Text = "Run Sync Now"
        Me.cmdSyncNow.UseVisualStyleBackColor = False
        Me.cmdSyncNow.Visible = False
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'btnEmployee
        '
        Me.btnEmployee.BackColor = System.Drawing.Color.Transparent
        Me.btnEmployee.BackgroundImage = CType(resources.GetObject("btnEmployee.BackgroundImage"), System.Drawing.Image)
        Me.btnEmployee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEmployee.FlatAppearance.BorderSize = 0
        Me.btnEmployee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmployee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmployee.ForeColor = System.Drawing.Color.White
        Me.btnEmployee.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEmployee.Location = New System.Drawing.Point(112, 0)
        Me.btnEmployee.Name = "btnEmployee"
        Me.btnEmployee.Size = New System.Drawing.Size(111, 57)
        Me.btnEmployee.TabIndex = 10
        Me.btnEmployee.Text = "Employees"
        Me.btnEmployee.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEmployee.UseVisualStyleBackColor = False
        '
        'btnProducts
        '
        Me.btnProducts.BackColor = System.Drawing.Color.Transparent
        Me.btnProducts.BackgroundImage = CType(resources.GetObject("btnProducts.BackgroundImage"), System.Drawing.Image)
        Me.btnProducts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnProducts.FlatAppearance.BorderSize = 0
        Me.btnProducts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProducts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProducts.ForeColor = System.Drawing.Color.White
        Me.btnProducts.Location = New System.Drawing.Point(224, 0)
        Me.btnProducts.Name = "btnProducts"
        Me.btnProducts.Size = New System.Drawing.Size(111, 57)
        Me.btnProducts.TabIndex = 11
        Me.btnProducts.Text = "Products"
        Me.btnProducts.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnProducts.UseVisualStyleBackColor = False
        '
        'btnPurchase
        '
        Me.btnPurchase.BackgroundImage = CType(resources.GetObject("btnPurchase.BackgroundImage"), System.Drawing.Image)
        Me.btnPurchase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPurchase.FlatAppearance.BorderSize = 0
        Me.btnPurchase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPurchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPurchase.ForeColor = System.Drawing.Color.White
        Me.btnPurchase.Location = New System.Drawing.Point(336, 0)
        Me.btnPurchase.Name = "btnPurchase"
        Me.btnPurchase.Size = New System.Drawing.Size(111, 57)
        Me.btnPurchase.TabIndex = 12
        Me.btnPurchase.Text = "Purchase Orders"
        Me.btnPurchase.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPurchase.UseVisualStyleBackColor = True
        '
        'btnREPORTS
        '
        Me.btnREPORTS.BackgroundImage = CType(resources.GetObject("btnREPORTS.BackgroundImage"), System.Drawing.Image)
        Me.btnREPORTS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnREPORTS.FlatAppearance.BorderSize = 0
        Me.btnREPORTS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnREPORTS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnREPORTS.ForeColor = System.Drawing.Color.White
        Me.btnREPORTS.Location = New System.Drawing.Point(784, 0)
        Me.btnREPORTS.Name = "btnREPORTS"
        Me.btnREPORTS.Size = New System.Drawing.Size(111, 57)
        Me.btnREPORTS.TabIndex = 16
        Me.btnREPORTS.Text = "Reports"
        Me.btnREPORTS.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnREPORTS.UseVisualStyleBackColor = True
        '
        'btnCUSTOMERS
        '
        Me.btnCUSTOMERS.BackgroundImage = CType(resources.GetObject("btnCUSTOMERS.BackgroundImage"), System.Drawing.Image)
        Me.btnCUSTOMERS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCUSTOMERS.FlatAppearance.BorderSize = 0
        Me.btnCUSTOMERS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCUSTOMERS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCUSTOMERS.ForeColor = System.Drawing.Color.White
        Me.btnCUSTOMERS.Location = New System.Drawing.Point(672, 0)
        Me.btnCUSTOMERS.Name = "btnCUSTOMERS"
        Me.btnCUSTOMERS.Size = New System.Drawing.Size(111, 57)
        Me.btnCUSTOMERS.TabIndex = 15
        Me.btnCUSTOMERS.Text = "Customers"
        Me.btnCUSTOMERS.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCUSTOMERS.UseVisualStyleBackColor = True
        '
        'btnSTOCKADJUSTMENT
        '
        Me.btnSTOCKADJUSTMENT.BackgroundImage = CType(resources.GetObject("btnSTOCKADJUSTMENT.BackgroundImage"), System.Drawing.Image)
        Me.btnSTOCKADJUSTMENT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSTOCKADJUSTMENT.FlatAppearance.BorderSize = 0
        Me.btnSTOCKADJUSTMENT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSTOCKADJUSTMENT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSTOCKADJUSTMENT.ForeColor = System.Drawing.Color.White
        Me.btnSTOCKADJUSTMENT.Location = New System.Drawing.Point(560, 0)
        Me.btnSTOCKADJUSTMENT.Name = "btnSTOCKADJUSTMENT"
        Me.btnSTOCKADJUSTMENT.Size = New System.Drawing.Size(111, 57)
        Me.btnSTOCKADJUSTMENT.TabIndex = 14
        Me.btnSTOCKADJUSTMENT.Text = "Stocks"
        Me.btnSTOCKADJUSTMENT.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSTOCKADJUSTMENT.UseVisualStyleBackColor = True
        '
        'btnGRN
        '
        Me.btnGRN.BackColor = System.Drawing.Color.Transparent
        Me.btnGRN.BackgroundImage = CType(resources.GetObject("btnGRN.BackgroundImage"), System.Drawing.Image)
        Me.btnGRN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnGRN.FlatAppearance.BorderSize = 0
        Me.btnGRN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGRN.ForeColor = System.Drawing.Color.White
        Me.btnGRN.Location = New System.Drawing.Point(448, 0)
        Me.btnGRN.Name = "btnGRN"
        Me.btnGRN.Size = New System.Drawing.Size(111, 57)
        Me.btnGRN.TabIndex = 13
        Me.btnGRN.Text = "Goods Receipt"
        Me.btnGRN.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGRN.UseVisualStyleBackColor = False
        '
        'btnCompany
        '
        Me.btnCompany.BackColor = System.Drawing.Color.Transparent
        Me.btnCompany.BackgroundImage = CType(resources.GetObject("btnCompany.BackgroundImage"), System.Drawing.Image)
        Me.btnCompany.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCompany.FlatAppearance.BorderSize = 0
        Me.btnCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCompany.ForeColor = System.Drawing.Color.White
        Me.btnCompany.Location = New System.Drawing.Point(0, 0)
        Me.btnCompany.Name = "btnCompany"
        Me.btnCompany.Size = New System.Drawing.Size(111, 57)
        Me.btnCompany.TabIndex = 18
        Me.btnCompany.Text = "Company Info"
        Me.btnCompany.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCompany.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(896, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(111, 57)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "Exit"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCompany)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.btnEmployee)
        Me.Panel1.Controls.Add(Me.btnProducts)
        Me.Panel1.Controls.Add(Me.btnREPORTS)
        Me.Panel1.Controls.Add(Me.btnPurchase)
        Me.Panel1.Controls.Add(Me.btnCUSTOMERS)
        Me.Panel1.Controls.Add(Me.btnGRN)
        Me.Panel1.Controls.Add(Me.btnSTOCKADJUSTMENT)
        Me.Panel1.Location = New System.Drawing.Point(3, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1010, 57)
        Me.Panel1.TabIndex = 21
        '
        'mnuProductionScreen
        '
        Me.mnuProductionScreen.Index = 12
        Me.mnuProductionScreen.Text = "&Production Screen"
        '
        'mnuStockwastagebyCategory
        '
        Me.mnuStockwastagebyCategory.Index = 13
        Me.mnuStockwastagebyCategory.Text = "Stock &Wastage by Category"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(108, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1018, 719)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdSyncNow)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lstVwMenu)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IsMdiContainer = True
        Me.Menu = Me.mnuMainMenu
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
