' Holds the state and control references for a goods-return form and handles its construction and
' teardown. SelectedID, Mode and stocklocation are public strings that callers can set from
' outside, and the WithEvents fields let handlers attach to the controls through Handles clauses.
' The constructor builds the controls, and Dispose releases the component container before the
' base form cleans up.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports C1.Win.C1FlexGrid

Partial Public Class frmGoodsReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared with no initial value, so this stays Nothing until a caller assigns it.
    ''' </summary>
    Public SelectedID As String
    Public Mode As String

    Friend WithEvents cmdDeletefromqueue As System.Windows.Forms.Button
    Friend WithEvents grdMissingProducts As C1.Win.C1FlexGrid.C1FlexGrid
    Public stocklocation As String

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
    Friend WithEvents cmdSelectProduct As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpDeliveryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblOrderValue As System.Windows.Forms.Label

    ''' <summary>
    ''' Starts False, and HO_PUR_CODE starts as an empty string; HOBranchCode and BranchName have no
    ''' initial value, so they are Nothing until set.
    ''' </summary>
    Private BranchPurchaseFromHeadOffice As Boolean = False
    Private HO_PUR_CODE As String = ""
    Private HOBranchCode As String
    Private BranchName As String

    Private SelectedRowNum As Integer
    Private SelectedProductCode As String
    Private SelectedProductDescription As String

    Private ImportfromPDA As Boolean = False

    ''' <summary>
    ''' InitializeComponent has to run first because it creates the controls that the WithEvents
    ''' fields refer to.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit dispose (disposing True) touches components, and the Nothing check
        ' skips a container that was never created.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs in both cases so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
