Partial Class frmPaymentForm_1
    Inherits System.Windows.Forms.Form

    Public gCaptionString As String
    Public gPaymentCalledFrom As String
    Public gDone As Boolean
    Public gCustomerAccNo As String
    Public gSalesRef As String
    Public gTotalBillAmt As Decimal
    Public gDeposit As Decimal
    Public gGratuity As Decimal
    Public gToPayAmt As Decimal
    Public gTotalPaidAmt As Decimal
    Public gChange As Decimal
    Public gPaymentDetails As String
    Public gTotalExcludingCredit As Decimal
    Public gProductsVatAmt As Decimal
    Public PayDeliveryTo As String
    Public PayDeliveryCompany As String
    Public PayDeliveryAddress As String
    Public PayDeliveryTown As String
    Public PayDeliveryCounty As String
    Public PayDeliveryPostCode As String
    Public PayDeliveryType As String
    Public PayDeliveryAddressSameAsCustomerAddress As String
    Public PayDeliveryToTitle As String
    Public PayDeliveryFirstName As String
    Public PayDeliveryLastName As String
    Public gExcludeVat As Boolean
    Public PayDeliveryDate As Date
    Public gDeliveryCharges As Decimal
    Private ClickedType As String
    Private VoucherReason As String
    Private DefaultBackColor1 As System.Drawing.Color
    Private DefaultForeColor1 As System.Drawing.Color
    Private AuthCode As String = ""
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Private tempenteredval As Decimal = 0
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents cmdCreditCustomer As System.Windows.Forms.Button
    Friend WithEvents cmdVoucher As System.Windows.Forms.Button
    Friend WithEvents cmdCheque As System.Windows.Forms.Button
    Friend WithEvents cmdCard As System.Windows.Forms.Button
    Friend WithEvents cmdCash As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteItem As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblCreditAvailable As System.Windows.Forms.Label
    Friend WithEvents lblCreditAvailableCaption As System.Windows.Forms.Label
    Friend WithEvents lblCreditLimitValue As System.Windows.Forms.Label
    Friend WithEvents lblCreditLimit As System.Windows.Forms.Label
    Friend WithEvents lblCaptionPostCode As System.Windows.Forms.Label
    Friend WithEvents lblCaptionTown As System.Windows.Forms.Label
    Friend WithEvents lblCaptionAddress As System.Windows.Forms.Label
    Friend WithEvents lblCaptionCustomerName As System.Windows.Forms.Label
    Friend WithEvents lblCustomerName As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPaidAmt As System.Windows.Forms.Label
    Friend WithEvents lblChange As System.Windows.Forms.Label
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents grdPayment As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents lblDeposit As System.Windows.Forms.Label
    Friend WithEvents lblGratuity As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblPaymentFor As System.Windows.Forms.Label
    Friend WithEvents grpCustomerDetails As System.Windows.Forms.GroupBox
    Friend WithEvents grpPreviousPaymentDetails As System.Windows.Forms.GroupBox
    Friend WithEvents lblCredit As System.Windows.Forms.Label
    Friend WithEvents lblVoucher As System.Windows.Forms.Label
    Friend WithEvents lblCheque As System.Windows.Forms.Label
    Friend WithEvents lblCard As System.Windows.Forms.Label
    Friend WithEvents lblCash As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblGratuity_Caption As System.Windows.Forms.Label
    Friend WithEvents lblDeposit_Caption As System.Windows.Forms.Label
    Friend WithEvents lblCustomerTown As System.Windows.Forms.Label
    Friend WithEvents lblCustomerAddress As System.Windows.Forms.Label
    Friend WithEvents lblCustomerPostCode As System.Windows.Forms.Label
    Friend WithEvents cmdBankTransfer As System.Windows.Forms.Button
    Friend WithEvents lblBalanceToPay As System.Windows.Forms.Label
    Friend WithEvents cmdBkp As System.Windows.Forms.Button
    Friend WithEvents cmd6 As System.Windows.Forms.Button
    Friend WithEvents cmd0 As System.Windows.Forms.Button
    Friend WithEvents cmd8 As System.Windows.Forms.Button
    Friend WithEvents cmd7 As System.Windows.Forms.Button
    Friend WithEvents cmd3 As System.Windows.Forms.Button
    Friend WithEvents cmdclear As System.Windows.Forms.Button
    Friend WithEvents cmd1 As System.Windows.Forms.Button
    Friend WithEvents cmd5 As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmd2 As System.Windows.Forms.Button
    Friend WithEvents cmd9 As System.Windows.Forms.Button
    Friend WithEvents cmd4 As System.Windows.Forms.Button
    Friend WithEvents txtNumPad As System.Windows.Forms.TextBox
    Friend WithEvents cmdpound5 As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdExactAmount As System.Windows.Forms.Button
    Friend WithEvents cmdCardTransaction As System.Windows.Forms.Button
    Friend WithEvents lblcashBackValue1 As System.Windows.Forms.Label
    Friend WithEvents lblCASHbackcaption As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdMultiCurrency As System.Windows.Forms.Button

    Private SalesPrinter As String
    Public ClickedDenominationType As String = ""
    Public QuickScreenEnteredVal As Decimal = 0
    Private PaymentValasCashRegister As Boolean = True
    Private TillId1 As Short = 0
    Public AmountsReturn1 As String
    Public Transid1 As String
    Public REfNum1 As String
    Public TransType1 As String
    Private AuthDetails As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
