' Declares the controls and per-instance state of a Windows Forms sales screen. WithEvents on the
' control fields lets any method of this class with a matching Handles clause receive those
' controls' events. The plain Dim fields are private to the form and live as long as the instance,
' so every method of the form shares them between events.
Imports System.ServiceModel
Imports System.Web.Services.Protocols
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Threading

Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    ''' <summary>
    ''' Holds an IContainer that is Nothing until assigned, so any code that disposes it must check
    ''' for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Assigning a new grid to this WithEvents field detaches the Handles-bound handlers from the
    ''' old grid and attaches them to the new one.
    ''' </summary>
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
    ''' A Windows Forms timer raises Tick on the UI thread, so its handlers can update labels such
    ''' as the time display without Invoke.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents grpServices As System.Windows.Forms.GroupBox
    Friend WithEvents lblServicesNett As System.Windows.Forms.Label

    ''' <summary>
    ''' Both tables start as Nothing and must be filled before their rows are read.
    ''' </summary>
    Dim dtOriginalCategories As DataTable
    Dim dtWeighingScaleCategories As DataTable

    ''' <summary>
    ''' Class-level Dim fields are Private; numbers start at 0, Booleans at False and Strings and
    ''' objects at Nothing.
    ''' </summary>
    Dim PrevRowNum As Integer
    Dim curImage As Image
    Dim TypeOfCustomer As String
    Dim str As String
    Dim Quantity As Decimal
    Dim RowNum As Integer
    Dim PreviousPromotionlPrice As Decimal
    ''' <summary>
    ''' Declared as Long, unlike the Decimal price beside it, so a fractional quantity stored here
    ''' would be rounded.
    ''' </summary>
    Dim PreviousPromotionQty As Long
    Dim AppointmentID As Long
    ''' <summary>
    ''' These Public fields can be set by other classes, and writing them raises no change
    ''' notification.
    ''' </summary>
    Public Clicked_Category As Integer
    Public Clicked_SubCategory As Integer
    Public Clicked_Product As String
    Public InternalClicked As String
    Dim ShopLocation As String
    Dim lMaxLogId As Decimal
    Dim PreviousGratuity As Decimal
    Dim ReceiptDisplay1 As String
    Dim OrderIncrement As Integer
    Dim TillID As Decimal
    Dim TID As Decimal

    Dim screenreswidth As Decimal
    Dim screenresheight As Decimal
    Dim HasSecondMonitor As Boolean  ' Determine if second moniter exists
    ''' <summary>
    ''' Starts at 0 on each new form instance.
    ''' </summary>
    Dim LOADINGFORFISRTTIME As Integer
    Dim LoyaltyDiscVal As Decimal

    ''' <summary>
    ''' Int16 holds only -32768 to 32767, and under Visual Basic's default overflow checking, going
    ''' past that throws OverflowException.
    ''' </summary>
    Dim Noofsecsdisplayed As Int16
    Dim SalesPrinter As String
    Dim A4SalesPrinter As String
    Dim ValueFor1Point As Decimal
    Dim ValueFor1Money As Decimal

    ''' <summary>
    ''' These are plain references rather than WithEvents, so storing a button here subscribes to
    ''' none of its events.
    ''' </summary>
    Dim firstcat As Button
    Dim ClickedCat As Button
    Dim clicksubcat As Button
    Dim ClickedProduct As Button

    ''' <summary>
    ''' Starts as Nothing, so comparing it with a String treats it as an empty string, while calling
    ''' a String method on it throws NullReferenceException.
    ''' </summary>
    Dim _ClickedHotKeyMenu As String
    Dim ClickedDenominationType As String


End Class
