' Declares part of a Windows Forms purchase-order window. It holds the controls as WithEvents
' fields, two public fields a caller can set, and private fields for per-form state. A constructor
' builds the controls, and Dispose releases the form's component container. Option Strict On makes
' the compiler reject implicit narrowing conversions and late binding anywhere in this class part.
Option Strict On

Imports ADODB
Imports C1.Win.C1FlexGrid
Imports System.Math

Partial Public Class frmPurchaseOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both are public String fields with no initializer, so they hold Nothing until a caller
    ''' assigns them, and code outside the form can change them at any time.
    ''' </summary>
    Public SelectedID As String
    Public Mode As String

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets methods in this class handle their events through
    ''' Handles clauses. Assigning a different control to one of these fields moves those handlers
    ''' onto the new control.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' This and grdIndividualBranches are C1FlexGrid controls from the imported C1.Win.C1FlexGrid
    ''' library, not standard Windows Forms grids.
    ''' </summary>
    Friend WithEvents grdPurchaseOrderList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbSupplierList As System.Windows.Forms.ComboBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblOrderStatus As System.Windows.Forms.Label
    Friend WithEvents lblOrderDate As System.Windows.Forms.Label
    Friend WithEvents lblOrderRef As System.Windows.Forms.Label
    Friend WithEvents lblOrderStatusCaption As System.Windows.Forms.Label
    Friend WithEvents lblOrderDateCaption As System.Windows.Forms.Label
    Friend WithEvents lblOrderRefCaption As System.Windows.Forms.Label
    Friend WithEvents cmdSelectProduct As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpDeliveryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblOrderValue As System.Windows.Forms.Label
    Friend WithEvents lblBranchLinesText As System.Windows.Forms.Label
    Friend WithEvents grdIndividualBranches As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblNewUOSTotal As System.Windows.Forms.Label
    Friend WithEvents lblActualUOSTotal As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTotalUOSBranchSummary As System.Windows.Forms.Label
    Friend WithEvents lblTotalIncVAT As System.Windows.Forms.Label
    Friend WithEvents lblVATTotal As System.Windows.Forms.Label
    Friend WithEvents cmdUpdatePrices As System.Windows.Forms.Button
    Friend WithEvents cmdAddProduct As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLastPurchasedSupplier_PurchaseDate As System.Windows.Forms.Label
    Friend WithEvents lblLastPurchasedSupplier_CostPrice As System.Windows.Forms.Label
    Friend WithEvents lblLastPurchasedSupplier_LastOrderQuantity As System.Windows.Forms.Label
    Friend WithEvents lblLastSupplier As System.Windows.Forms.Label
    Friend WithEvents lblCurrentSupplier As System.Windows.Forms.Label
    Friend WithEvents cmdViewBackOrders As System.Windows.Forms.Button
    Friend WithEvents cmdViewCurrentStock As System.Windows.Forms.Button
    Friend WithEvents lblTotal4Weeks As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblSalesWeek4 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblSalesWeek3 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblSalesWeek2 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblSalesWeek1 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblBackOrder As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentStock As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblSelectedSupplier_PurchasedDate As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblSelectedSupplier_CostPrice As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblSelectedSupplier_LastOrderQuantity As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdSelectSupplier As System.Windows.Forms.Button
    Friend WithEvents cmdGetReorderProducts As System.Windows.Forms.Button
    Friend WithEvents lblCaseQty As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblProductDescription As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents txtSupplierRef As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdImportfromPDA As System.Windows.Forms.Button
    Friend WithEvents cmdDeletefromqueue As System.Windows.Forms.Button

    ''' <summary>
    ''' The Boolean flags start as False and HO_PUR_CODE starts as an empty string. HOBranchCode,
    ''' BranchName and the two selected-product strings have no initializer, so they start as
    ''' Nothing, and a test against the empty string alone will not match them.
    ''' </summary>
    Private BranchPurchaseFromHeadOffice As Boolean = False
    Private HO_PUR_CODE As String = ""
    Private HOBranchCode As String
    Private BranchName As String
    ''' <summary>
    ''' As an Integer with no initializer, this starts at 0, so it cannot tell row 0 apart from no
    ''' row having been set.
    ''' </summary>
    Private SelectedRowNum As Integer
    Private SelectedProductCode As String
    Private SelectedProductDescription As String
    Private ImportfromPDA As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before anything touches the control fields. Until it runs,
    ''' those fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on an explicit Dispose, where disposing is
        ' True. It is not released on the finalizer path, where other managed objects may already
        ' be gone.
        If disposing Then
            ' The container is not created in this part of the class, so it may be Nothing, and
            ' the check avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This call runs whether or not disposing is True, so the base Form always releases its
        ' own window resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
