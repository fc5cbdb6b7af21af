Partial Class frmNewAppointment
    Inherits System.Windows.Forms.Form

    Public Mode As String
    Public SelectedID As Integer
    Private IndividualServiceArray As ArrayList
    Private ServicesList As Hashtable
    Private CustomerFlatDiscount As Decimal
    Private DoNotDisplayCustomerDetails As Boolean
    Private StrRoomCombo As String
    Public SelectedAppointmentID As Decimal
    Private PreviouslyTotalPaid As Decimal
    Private lMaxLogId As Decimal
    Private AlreadyDefinedSlots As String
    Private SelectedCustomerName As String
    Private EnteredValues_CurrentAppointment As String

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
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
    Friend WithEvents grdMainService As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdDeleteLine As System.Windows.Forms.Button
    Friend WithEvents txtServiceBarCode As System.Windows.Forms.TextBox
    Friend WithEvents lblPreDefinedDiscountValue As System.Windows.Forms.Label
    Friend WithEvents lblPredefinedDiscPerc As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Services_Total_Final As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents cmbDiscountReason As System.Windows.Forms.ComboBox
    Friend WithEvents lblOverallDiscountPercentage1 As System.Windows.Forms.TextBox
    Friend WithEvents lblOverallDiscountPercentage As System.Windows.Forms.Label
    Friend WithEvents cmdCancelWholeAppointment As System.Windows.Forms.Button
    Friend WithEvents lblCreditAvailable As System.Windows.Forms.Label
    Friend WithEvents lblCreditAvailableCaption As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblGratuity As System.Windows.Forms.Label
End Class
