' Declares the state of the main window form: its menu items, labels, sync button and timer, plus
' two public collections, a public form reference and a private flag. Every control field is
' Friend WithEvents, so any part of this partial class can attach handlers with a Handles clause,
' and those handlers move to the new object whenever the field is reassigned. Option Strict Off
' allows late binding and implicit narrowing conversions in this file, while Option Explicit On
' still requires every variable to be declared.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.Shared
Imports ADODB
Imports Softgroup.NetResize

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public and untyped, so any code holding the form can change it, and each element read back
    ''' needs a cast or late binding (Option Strict Off permits the latter); it stays Nothing until
    ''' something assigns a list.
    ''' </summary>
    Public Menuesss As ArrayList
    ''' <summary>
    ''' Inside this class the field's name hides the Windows Forms MainMenu type, so code here that
    ''' means the menu type must qualify it in full. A SortedList keeps entries in key order,
    ''' rejects a duplicate or Nothing key on Add, and throws when keys of incompatible types are
    ''' compared.
    ''' </summary>
    Public MainMenu As SortedList
    ''' <summary>
    ''' Container for non-control components, so they can be disposed as a group along with the
    ''' form; being Private, only this class manages what goes into it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' These are classic MenuItem objects, which belong to a MainMenu or ContextMenu rather than a
    ''' MenuStrip, and they raise Click only while enabled.
    ''' </summary>
    Friend WithEvents mnuStockConversion As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStockAdjustment As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTillSettings As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPromotions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomers As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomerTypes As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomerInvitations As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGeneralMedicalHistory As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomerList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomerComplimentsLetter As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInvoiceEntry As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRemmits As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNonInventoryBasedReasons As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAppointmentsBookings As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAppointments As System.Windows.Forms.MenuItem
    Friend WithEvents mnu_DiscountReasonLists As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExchangeRate As MenuItem
    Friend WithEvents mnuSales As MenuItem
    Friend WithEvents mnuAdminModeVisible As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMenuInvisibleMode As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPettyCash As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSalesEnquiry As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomerPayments As System.Windows.Forms.MenuItem

    Friend WithEvents mnuCashDrawer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEndOfDayBalancing As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEndOfDayDenominations As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReports As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReportModule As MenuItem
    Friend WithEvents mnuStockIn As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomerRecurringDeposits As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEmployees_Main As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSales_Main As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMagazineTypes As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomerMagazineLink As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProductSize As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProductColors As System.Windows.Forms.MenuItem

    Friend WithEvents mnuProductFittingsList As System.Windows.Forms.MenuItem

    Friend WithEvents mnuDeletedProducts As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClotingProducts As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFamilyGrouping As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSubCategories As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDeletedBarCodes As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomerLoyalitySettings As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomerVouchers As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBackUpData As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomerDeliveryGrouping As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomerMagazineRounding As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDeliveryGroups As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetHotProduct As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMinimise As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMaximise As System.Windows.Forms.MenuItem
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents mnuPettyCashReasonsList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImportbestway As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so a handler may touch controls without
    ''' Invoke, but a slow handler freezes the whole window until it returns.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mnuCustomerMagazinesPriceAdjustment As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPayPointDescriptions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPayZoneDescriptions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStockRequest As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProductPerUnitDefinition As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProductsQuickEntry As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHandheld As MenuItem
    Friend WithEvents mnusubsubcategories As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImportSalesCSV As MenuItem
    Friend WithEvents mnuTillCategoriesLinking As System.Windows.Forms.MenuItem
    Friend WithEvents cmdSyncNow As System.Windows.Forms.Button
    Friend WithEvents mnuCreateWeighingScaleExport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSubTaxLevels As MenuItem
    Friend WithEvents mnuItemFaultyReasons As MenuItem
    Friend WithEvents mnuDisplayPaymentDenominations As MenuItem
    Friend WithEvents mnuReconciliation As System.Windows.Forms.MenuItem
    Friend WithEvents mnuActivateModules As MenuItem
    Friend WithEvents mnuGoodsReturn As MenuItem
    Friend WithEvents mnuZeroOutStock As MenuItem
    Friend WithEvents mnuStockRequestManagement As MenuItem
    Friend WithEvents mnuWebOrdersMgmt As MenuItem
    Friend WithEvents MenuItem6 As MenuItem
    ''' <summary>
    ''' Typed as the base Form, so members of a derived form are reachable here only through a cast
    ''' or late binding; it is Nothing until assigned.
    ''' </summary>
    Public frmChangePwd1 As System.Windows.Forms.Form
    ''' <summary>
    ''' A Boolean field starts as False, so code reading it before it is set sees no activation
    ''' records.
    ''' </summary>
    Private hasActivationRecs As Boolean
End Class
