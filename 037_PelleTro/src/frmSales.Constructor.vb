' Holds part of a sales form: its constructor builds the designer controls, form-level flags and
' colours start at fixed defaults, and disposal releases the designer's component container before
' the base form.
Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

#Region "Needed for Shared Class to work"

#End Region

#Region "Loading & other Default Code"

    ''' <summary>
    ''' InitializeComponent creates the form's controls, so any code that touches them has to run
    ''' after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' These two flags are Public, so code outside the form can read or set them; both start False.
    ''' </summary>
    Public UserEntered_Services_OverallDisc As Boolean = False
    Public UserEntered_Products_OverallDisc As Boolean = False
    Dim clickedColor As System.Drawing.Color = System.Drawing.Color.BlanchedAlmond
    Dim clickedForeColor As System.Drawing.Color = System.Drawing.Color.Black
    Dim PrintTo As Boolean = False

    Dim ClickedWeightProduct As Boolean = False
    Dim PaymentScreenOpen As Boolean = False

    Dim BuyXForY As Boolean = False

    Dim MiscProductDefined As Boolean = False
    Dim NonMiscProductDefined As Boolean = False
    Dim PayoutProductDefined As Boolean = False
    Dim PaypointProductDefined As Boolean = False
    Dim PayzoneProductDefined As Boolean = False

    Dim weighingItems As Boolean = False
    Dim HasPriceOverride As Boolean = False
    Dim LoyalityDisc As Boolean = False

    Dim WeightProductExists As Boolean = False
    Dim ProductPopup As String = ""

    Dim HASVATRELIEFITEMS As Boolean = False
    Dim ZeroRatedVAT As Boolean = False

    Dim WeightOverwritten As Boolean = False

    Dim QuickPayment As Boolean = False

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose (disposing True), not when called
        ' from finalization.
        If disposing Then
            ' The container can be Nothing when the form holds no designer components.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call comes last so the form's own resources are released after its components.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

End Class
