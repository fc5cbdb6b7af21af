' Holds the state of a purchase order form: two public fields other code can set, the grid, combo
' box, text box and labels the form shows, and private fields for head-office branch purchasing
' and the selected product row. The constructor only runs InitializeComponent, and Dispose
' releases the component container.
Imports ADODB
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPurchaseOrder_MultiCurrency
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public fields, so code outside the form can read or write them.
    ''' </summary>
    Public SelectedID As String
    Public Mode As String

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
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

    ''' <summary>
    ''' Starts False and empty, while HOBranchCode and BranchName start as Nothing.
    ''' </summary>
    Private BranchPurchaseFromHeadOffice As Boolean = False
    Private HO_PUR_CODE As String = ""
    Private HOBranchCode As String
    Private BranchName As String

    ''' <summary>
    ''' Integer fields start at zero.
    ''' </summary>
    Private SelectedRowNum As Integer

    Private SelectedProductCode As String
    Private SelectedProductDescription As String
    Private ClickedCurrency As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose, not during finalization, and only
        ' when it exists.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs in both cases.
        MyBase.Dispose(disposing)
    End Sub

End Class
