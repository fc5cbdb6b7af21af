' Declares the state and controls of a Windows Forms window: private fields for values kept
' between events, and Friend WithEvents fields for a C1FlexGrid, panels, buttons, labels, text
' boxes, combo boxes, group boxes and a timer. The constructor calls InitializeComponent before
' anything else, so the control fields are filled in before any handler reads them. Dispose
' releases the components container only on an explicit dispose, then always passes control to the
' base Form. Every member of the partial class shares the Dim fields, which keep their values for
' the life of one form instance.
Imports System.ServiceModel
Imports NorteZa.ObsatiaData
Imports System.Web.Services.Protocols
Imports BookerPromotions
Imports ADODB

Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level Dim fields are private. Until some member assigns them, the strings start as
    ''' Nothing and the numeric fields as zero.
    ''' </summary>
    Dim TypeOfCustomer As String
    Dim str As String
    Dim Quantity As Integer
    Dim RowNum As Integer
    Dim PreviousPromotionlPrice As Decimal
    Dim PreviousPromotionQty As Long
    Dim AppointmentID As Long 'used when converting service appointment into sales
    ''' <summary>
    ''' Both flags are set to False, which is also the Boolean default, so each new form instance
    ''' starts with them cleared.
    ''' </summary>
    Dim UserEntered_Services_OverallDisc As Boolean = False
    Dim UserEntered_Products_OverallDisc As Boolean = False

    Dim ShopLocation As String
    Dim lMaxLogId As Decimal
    Dim PreviousGratuity As Decimal

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to this field's events with Handles clauses. Assigning a
    ''' different control to the field moves those bindings to the new instance. Friend makes the
    ''' field reachable from the rest of the assembly.
    ''' </summary>
    Friend WithEvents grdSales As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbTypeOfCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSearchProducts As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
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
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update labels
    ''' directly without marshalling.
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
    Friend WithEvents lblServices_OverallDiscount As System.Windows.Forms.Label
    Friend WithEvents lblServices_LineDiscountTotal As System.Windows.Forms.Label
    Friend WithEvents lblServicesTotal As System.Windows.Forms.Label
    Friend WithEvents grpProducts As System.Windows.Forms.GroupBox
    Friend WithEvents lblProductsNett As System.Windows.Forms.Label
    Friend WithEvents lblProducts_OverallDiscount As System.Windows.Forms.Label
    Friend WithEvents lblProducts_LineDiscount As System.Windows.Forms.Label
    Friend WithEvents lblProductsTotal As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblNettAmounttoPay As System.Windows.Forms.Label
    Friend WithEvents lblDeposit As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbTherapistLinkedToSales As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' InitializeComponent must run first. The WithEvents fields are Nothing until something
    ''' assigns them, so any code placed before this call that touches a control would throw a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when Dispose is called explicitly. On the finalizer path, managed
        ' objects may already be finalized, so the container is left alone.
        If disposing Then
            ' components is Nothing unless something assigns it, so calling Dispose on it without
            ' this check could throw.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the Form still releases its window handle and child
        ' controls even when the container was skipped.
        MyBase.Dispose(disposing)
    End Sub
End Class
