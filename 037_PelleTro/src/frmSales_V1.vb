' Declares part of the per-instance state of a partial Windows Forms form class. The fields
' include a C1FlexGrid grid, buttons, labels, panels, a timer, collections, DataTables, numeric
' counters and flags. No methods appear here, so nothing in this part reads or writes these
' fields. The imports bring Crystal Reports, C1FlexGrid, ADODB, WCF and resource types into scope
' for the rest of the class.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports C1.Win.C1FlexGrid
Imports ADODB
Imports System.ServiceModel
Imports System.Resources
Partial Public Class frmSales_V1
    Inherits System.Windows.Forms.Form

    Dim curImage As System.Drawing.Image
    ''' <summary>
    ''' In VB.NET a Dim with several names and one trailing As clause gives every name that type, so
    ''' both fields here are Integer and start at 0.
    ''' </summary>
    Dim PrevRowNum, RowNum As Integer
    Dim TypeOfCustomer, str As String
    ''' <summary>
    ''' Decimal fields start at 0 until assigned, so any later division by this value would need a
    ''' zero check.
    ''' </summary>
    Dim Quantity As Decimal
    Dim PreviousPromotionlPrice As Decimal
    ''' <summary>
    ''' Long is a 64-bit integer, wider than the Integer counters declared above.
    ''' </summary>
    Dim PreviousPromotionQty As Long
    Dim AppointmentID As Long
    ''' <summary>
    ''' Public fields can be read and written directly by any code holding a reference to the form
    ''' instance, not only by its own members.
    ''' </summary>
    Public Clicked_Category, Clicked_SubCategory As Integer
    Public Clicked_Product, InternalClicked As String
    Dim UserEntered_Services_OverallDisc, UserEntered_Products_OverallDisc As Boolean
    Dim ShopLocation As String
    Dim lMaxLogId As Decimal
    Dim PreviousGratuity As Decimal
    Private clickedColor As Color
    Private clickedForeColor As Color
    Dim ReceiptDisplay1 As String
    Dim PrintTo As Boolean
    Dim ClickedWeightProduct As Boolean

    Dim OrderIncrement As Integer
    Dim TillID, TID As Decimal
    Dim PaymentScreenOpen As Boolean

    Dim BuyXForY As Boolean
    ''' <summary>
    ''' Int16 holds at most 32767, so a count stored here overflows past that value.
    ''' </summary>
    Dim Noofsecsdisplayed As Int16

    Dim SalesPrinter As String
    Dim A4SalesPrinter As String

    Dim MiscProductDefined As Boolean
    Dim NonMiscProductDefined As Boolean
    Dim PayoutProductDefined As Boolean
    Dim PaypointProductDefined As Boolean
    Dim PayzoneProductDefined As Boolean
    Dim ValueFor1Point, ValueFor1Money As Decimal

    Dim promoOnSpent As String
    ''' <summary>
    ''' The two-dimensional String array is Nothing until a ReDim gives it bounds, so indexing it
    ''' before that throws.
    ''' </summary>
    Dim SpentPromoList(,) As String
    Dim zeroList As String

    ''' <summary>
    ''' Each Collection field is Nothing until assigned, and Microsoft.VisualBasic.Collection
    ''' indexes items from 1, not 0.
    ''' </summary>
    Dim promo_applied_ams As Collection
    Dim promo_values_ams As Collection
    Dim promo_text_ams As Collection
    Dim promo_applied As Collection
    Dim promo_values As Collection
    Dim promo_text As Collection
    Dim promo_indexs As String
    Dim promo_ini_flag As String
    ''' <summary>
    ''' DataTable fields also start as Nothing, so each needs a table assigned before its Rows are
    ''' read.
    ''' </summary>
    Dim Prom_Amt_Spend_data As DataTable
    Dim prom_prod_Amt_Spend_data As DataTable
    Dim prom_free_Cheap_data As DataTable
    Dim prom_prod_free_cheap_data As DataTable
    Dim prom_bundle_data As DataTable
    Dim prom_prod_bundle_data As DataTable

    Dim stInt As Integer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive this object's events, and reassigning
    ''' the field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents pnlPrinterStatus As System.Windows.Forms.Panel
    Friend WithEvents lblPrinterStatus As System.Windows.Forms.Label
    Friend WithEvents pnlQuickMenus As System.Windows.Forms.Panel
    Friend WithEvents cmdVoucher As System.Windows.Forms.Button
    ''' <summary>
    ''' This DataTable field is declared apart from the other promotion tables but follows the same
    ''' Nothing-until-assigned rule.
    ''' </summary>
    Dim prom_bundle_clasify_data As DataTable
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The designer pattern uses this container to track components that need disposing with the
    ''' form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grdSales As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbTypeOfCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSearchProducts As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents txtProductCode As System.Windows.Forms.TextBox
    Friend WithEvents cmdMisc As System.Windows.Forms.Button
    Friend WithEvents lblTillNo As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdNewSales As System.Windows.Forms.Button
    Friend WithEvents cmdCustomer As System.Windows.Forms.Button
    Friend WithEvents cmdRefund As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents cmdDeactivateDiscount As System.Windows.Forms.Button
    Friend WithEvents cmdActivateDiscount As System.Windows.Forms.Button
    Friend WithEvents cmdUnHoldSales As System.Windows.Forms.Button
    Friend WithEvents cmdHoldSales As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteItem As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdTakePayment As System.Windows.Forms.Button
    Friend WithEvents lblNumberOfItems As System.Windows.Forms.Label
    Friend WithEvents grpCustomerDetails As System.Windows.Forms.GroupBox
    Friend WithEvents lblCreditAvailable As System.Windows.Forms.Label
    Friend WithEvents lblCreditAvailableCaption As System.Windows.Forms.Label
    Friend WithEvents lblTown As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblCreditLimitValue As System.Windows.Forms.Label
    Friend WithEvents lblCreditLimit As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents lblCaptionCompanyName As System.Windows.Forms.Label
    Friend WithEvents lblCaptionPostCode As System.Windows.Forms.Label
    Friend WithEvents lblCaptionTown As System.Windows.Forms.Label
    Friend WithEvents lblCaptionAddress As System.Windows.Forms.Label
    Friend WithEvents lblCaptionCustomerName As System.Windows.Forms.Label
    Friend WithEvents lblPostCode As System.Windows.Forms.Label
    Friend WithEvents lblCustomerName As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can touch controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label11 As System.Windows.Forms.Label
#End Region
    Dim dtOriginalCategories As DataTable
    Dim dtWeighingScaleCategories As DataTable
    Dim weighingItems As Boolean
    Dim HasPriceOverride As Boolean
    Dim screenreswidth, screenresheight As Decimal
    Dim HasSecondMonitor As Boolean
    Dim LOADINGFORFISRTTIME As Integer
    ''' <summary>
    ''' All six names share the trailing As DataTable clause and start as Nothing.
    ''' </summary>
    Dim dt_PreLoadCategories, dt_PreLoad_WeighingCategories, dt_PreLoadSubCategories, dt_PreLoad_WeighingSubCategories, dt_PreLoadProducts, dt_PreLoad_WeighingProducts As DataTable
    Dim LoyaltyDiscVal As Decimal
    Public LoyalityDisc As Boolean
    Dim WeightProductExists, HASVATRELIEFITEMS As Boolean
    Dim ProductPopup As String
    Dim promolines As String
    Dim ZeroRatedVAT As Boolean
    ''' <summary>
    ''' Every name in this list is typed Windows.Forms.Button because of the single trailing As
    ''' clause.
    ''' </summary>
    Dim firstcat, ActualButtonSize, ClickedCat, clicksubcat, ClickedProduct As Windows.Forms.Button
    ''' <summary>
    ''' The underscore-prefixed private field holds a String that starts as Nothing, not an empty
    ''' string.
    ''' </summary>
    Private _ClickedHotKeyMenu As String
    Dim ClosedInc, Timeoutinc As Integer
    ''' <summary>
    ''' A Date field starts at the default Date value until code assigns it.
    ''' </summary>
    Dim previousstarted As Date
    Dim WeightOverwritten As Boolean
    Dim ClickedDenominationType As String
    Dim QuickPayment As Boolean
    Dim gridimageloaded As Boolean
End Class
