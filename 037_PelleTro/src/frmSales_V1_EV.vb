Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports PrivaVia.Utilities
Imports System.IO.Ports
Imports System.Data.SqlClient

Partial Public Class frmSales_V1_EV
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dim at class level declares Private instance fields, so every new form gets its own set
    ''' starting at 0, False or Nothing. Other forms can reach only the Public ones, such as
    ''' Clicked_Category and LoyalityDisc.
    ''' </summary>
    Dim curImage As Image
    ''' <summary>
    ''' Starts at 0, so a comparison against the current row treats row 0 as the previous row until
    ''' a real row number is stored.
    ''' </summary>
    Dim PrevRowNum As Integer
    Dim TypeOfCustomer As String
    Dim str As String
    ''' <summary>
    ''' Decimal so that a weighed amount such as 0.375 kg keeps its fraction when it is multiplied
    ''' by a unit price.
    ''' </summary>
    Dim Quantity As Decimal

    Dim RowNum As Integer
    Dim PreviousPromotionlPrice As Decimal
    ''' <summary>
    ''' Holds whole numbers only, unlike Quantity, which is Decimal and keeps a fraction. A
    ''' fractional value stored here is rounded to the nearest whole number, with halves going to
    ''' the even one, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Dim PreviousPromotionQty As Long
    Dim AppointmentID As Long
    Public Clicked_Category As Integer 'Category ID (it is normally CategoryOrder)
    Public Clicked_SubCategory As Integer 'Subcategory ID (it is normally SubcategoryOrder)
    Public Clicked_Product As String 'Product ID

    Public InternalClicked As String

    Dim UserEntered_Services_OverallDisc As Boolean 'To Find if the user Manually changed Overall Discount for Services or whether the System calculated.If user pressed on grid,the this vairiable is set to true.Once Cursor goes out of the change factor, the value is set to false
    Dim UserEntered_Products_OverallDisc As Boolean 'To Find if the user Manually changed Overall Discount for Products or whether the System calculated.If user pressed on grid,the this vairiable is set to true.Once Cursor goes out of the change factor, the value is set to false
    Dim ShopLocation As String
    Dim lMaxLogId As Decimal 'Max ID retrieved for the record to be inserted
    Dim PreviousGratuity As Decimal
    ''' <summary>
    ''' Color is a structure, so these hold Color.Empty until they are set. Giving Color.Empty to a
    ''' control's BackColor makes the control use its inherited default colour again.
    ''' </summary>
    Dim clickedColor As Color
    Dim clickedForeColor As Color
    Dim ReceiptDisplay1 As String 'Contains the full receipt ,The line breaks shows only display font
    Dim PrintTo As Boolean 'Hidden property,Used internally for PrintTo Physical 
    Dim ClickedWeightProduct As Boolean 'to check if weightproducts or misc screen is open.Necessary because error message for missing barcode code wont show if opens from one of these screens.
    Dim OrderIncrement As Integer
    ''' <summary>
    ''' Decimal keeps IDs above 2,147,483,647 exact. Assigning such a value to an Integer raises
    ''' OverflowException.
    ''' </summary>
    Dim TillID As Decimal
    Dim TID As Decimal
    Dim PaymentScreenOpen As Boolean
    Dim BuyXForY As Boolean
    ''' <summary>
    ''' Int16 caps this counter at 32767. Incrementing past that raises OverflowException, because
    ''' VB checks integer overflow by default.
    ''' </summary>
    Dim Noofsecsdisplayed As Int16
    Dim SalesPrinter As String
    Dim A4SalesPrinter As String
    Dim MiscProductDefined As Boolean
    Dim NonMiscProductDefined As Boolean
    Dim PayoutProductDefined As Boolean
    Dim PaypointProductDefined As Boolean
    Dim PayzoneProductDefined As Boolean
    Dim ValueFor1Point As Decimal
    Dim ValueFor1Money As Decimal
    Dim promoOnSpent As String
    ''' <summary>
    ''' Declared with two dimensions but no bounds, so it stays Nothing until a ReDim sizes it.
    ''' ReDim Preserve can change only the last dimension, so growing it in place keeps the size of
    ''' the first dimension fixed.
    ''' </summary>
    Dim SpentPromoList(,) As String
    Dim zeroList As String
    ''' <summary>
    ''' These are VB Collection objects, whose Item indexes start at 1, unlike the zero-based
    ''' DataTable rows below. Each one stays Nothing until it is created with New.
    ''' </summary>
    Dim promo_applied_ams As Collection
    Dim promo_values_ams As Collection
    Dim promo_text_ams As Collection
    Dim promo_applied As Collection
    Dim promo_values As Collection
    Dim promo_text As Collection
    Dim promo_indexs As String
    Dim promo_ini_flag As String
    Dim stInt As Integer
    ''' <summary>
    ''' The promotion tables start as Nothing, so reading Rows before a table is filled raises
    ''' NullReferenceException.
    ''' </summary>
    Dim Prom_Amt_Spend_data As DataTable
    Dim prom_prod_Amt_Spend_data As DataTable
    Dim prom_free_Cheap_data As DataTable
    Dim prom_prod_free_cheap_data As DataTable
    Dim prom_bundle_data As DataTable
    Dim prom_prod_bundle_data As DataTable
    Dim prom_bundle_clasify_data As DataTable

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim dtOriginalCategories As DataTable
    Dim dtWeighingScaleCategories As DataTable
    ''' <summary>
    ''' The weighing-scale flags start as False, so a new form behaves as if no weighed item is in
    ''' progress and no weight has been overwritten.
    ''' </summary>
    Dim weighingItems As Boolean
    Dim HasPriceOverride As Boolean
    ''' <summary>
    ''' Decimal keeps the fraction when a screen width or height is divided to scale controls. For
    ''' example, 1366 / 1024 stays about 1.334 instead of being cut to a whole number.
    ''' </summary>
    Dim screenreswidth As Decimal
    Dim screenresheight As Decimal
    Dim HasSecondMonitor As Boolean
    Dim LOADINGFORFISRTTIME As Integer
    Dim dt_PreLoadCategories As DataTable
    Dim dt_PreLoad_WeighingCategories As DataTable
    Dim dt_PreLoadSubCategories As DataTable
    Dim dt_PreLoad_WeighingSubCategories As DataTable
    Dim dt_PreLoadProducts As DataTable
    Dim dt_PreLoad_WeighingProducts As DataTable
    Dim LoyaltyDiscVal As Decimal
    Public LoyalityDisc As Boolean
    Dim WeightProductExists As Boolean
    Dim ProductPopup As String
    Dim HASVATRELIEFITEMS As Boolean
    Dim promolines As String
    Dim ZeroRatedVAT As Boolean
    ''' <summary>
    ''' These point at buttons already placed on the panels; they are not copies. Each is Nothing
    ''' until a button is assigned, so reading Text or Tag before then fails.
    ''' </summary>
    Dim firstcat As Button
    Dim ActualButtonSize As Button
    Dim ClickedCat As Button
    Dim clicksubcat As Button
    Dim ClickedProduct As Button
    Dim _ClickedHotKeyMenu As String
    Dim ClosedInc As Integer
    Dim Timeoutinc As Integer
    ''' <summary>
    ''' A DateTime field starts as DateTime.MinValue. An elapsed time measured from it before the
    ''' first assignment is a span of about two thousand years, not zero.
    ''' </summary>
    Dim previousstarted As DateTime
    Dim WeightOverwritten As Boolean
    Dim ClickedDenominationType As String
    Dim QuickPayment As Boolean
    Dim gridimageloaded As Boolean
End Class
