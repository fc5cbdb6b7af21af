' Partial form class holding caller-settable string fields, private row and location state, and
' the WithEvents declarations for its combo boxes, labels, buttons, notes box and flex grid. Its
' constructor prepares the controls, and its Dispose override releases the component container
' before handing off to the base form.
Partial Public Class frmGoodsReceiptConfirmation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These public fields are Nothing until a caller assigns them.
    ''' </summary>
    Public SelectedID As String
    Public Mode As String
    Public GrnType As String

    ''' <summary>
    ''' Starts at 0 because an Integer field defaults to zero.
    ''' </summary>
    Private selrow As Integer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these controls through Handles clauses, and Friend exposes
    ''' them within the assembly.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbDeliveryNote As System.Windows.Forms.ComboBox
    Friend WithEvents lbldeliveryNoteCaption As System.Windows.Forms.Label
    Friend WithEvents cmbPurchaseOrderList As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrderRefCaption As System.Windows.Forms.Label
    Friend WithEvents cmbSupplierList As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblOrderStatus As System.Windows.Forms.Label
    Friend WithEvents lblOrderedDate As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdDeliveryNote As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdConfirm As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblOrderRef As System.Windows.Forms.Label
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents lblDeliveryNoteDate As System.Windows.Forms.Label
    Friend WithEvents lblDeliveryNoteDateCaption As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblMultiBranchingOrder As System.Windows.Forms.Label

    ''' <summary>
    ''' Starts as an empty string, not Nothing, so string operations work before any assignment.
    ''' </summary>
    Private defaultlocation As String = ""
    Private highlightctrl As Boolean = False

    ''' <summary>
    ''' The control fields above hold Nothing until assigned, so InitializeComponent runs first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not during finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in either case so the form's own resources are released.
        MyBase.Dispose(disposing)
    End Sub

End Class
