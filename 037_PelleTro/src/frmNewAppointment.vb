' Holds the state and control declarations for a Windows Forms appointment dialog; other parts of
' this partial class can read and assign them. The constructor builds the controls through
' InitializeComponent. Dispose releases the components container before handing off to the base
' form.
Imports System.Math
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management
Imports CrystalDecisions.Shared
Partial Public Class frmNewAppointment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mode, SelectedID and SelectedAppointmentID are Public, so code outside the form can set or
    ''' read them; the Dim fields are private to this class.
    ''' </summary>
    Public Mode As String
    Public SelectedID As Integer
    ''' <summary>
    ''' Neither collection is created here, so both stay Nothing until some code assigns them.
    ''' </summary>
    Dim IndividualServiceArray As ArrayList
    Dim ServicesList As Hashtable
    Dim CustomerFlatDiscount As Decimal
    Dim DoNotDisplayCustomerDetails As Boolean
    Dim StrRoomCombo As String
    Public SelectedAppointmentID As Decimal
    Dim PreviouslyTotalPaid As Decimal
    Dim lMaxLogId As Decimal
    Dim AlreadyDefinedSlots As String
    Dim SelectedCustomerName As String
    Dim EnteredValues_CurrentAppointment As String
    ''' <summary>
    ''' The explicit False matches the default for a Boolean field.
    ''' </summary>
    Dim CancelledClicked As Boolean = False

    ''' <summary>
    ''' Dispose only disposes this container if it has been assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets procedures in this class attach to these controls' events with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtCancellationReason As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerRef As System.Windows.Forms.TextBox
    Friend WithEvents cmdSelectCustomer As System.Windows.Forms.Button
    Friend WithEvents lblCustomerDetails As System.Windows.Forms.Label
    Friend WithEvents cmdDeposit As System.Windows.Forms.Button
    Friend WithEvents lblCreditLimit As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSearchService As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents lbl_BalanaceCaption As System.Windows.Forms.Label
    Friend WithEvents lblTotalPaid As System.Windows.Forms.Label
    Friend WithEvents lbl_ProductsTotal As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalPaid As System.Windows.Forms.Label
    Friend WithEvents lblProductsTotalCaption As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ServiceCharge As System.Windows.Forms.Label
    Friend WithEvents lbl_ActualTotal As System.Windows.Forms.Label
    Friend WithEvents grdSubService As C1.Win.C1FlexGrid.C1FlexGrid

    ''' <summary>
    ''' Controls declared above stay Nothing until InitializeComponent runs, so it must come first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Owned components are released only when disposing is True; the base call runs in every case.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
