<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrinterSettings
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblTillNo As System.Windows.Forms.Label
    Friend WithEvents cmbTillNo As System.Windows.Forms.ComboBox
    Friend WithEvents lblSales As System.Windows.Forms.Label
    Friend WithEvents cmbSales As System.Windows.Forms.ComboBox
    Friend WithEvents lblRefund As System.Windows.Forms.Label
    Friend WithEvents cmbRefund As System.Windows.Forms.ComboBox
    Friend WithEvents lblCard As System.Windows.Forms.Label
    Friend WithEvents cmbCard As System.Windows.Forms.ComboBox
    Friend WithEvents lblA4sales As System.Windows.Forms.Label
    Friend WithEvents cmbA4sales As System.Windows.Forms.ComboBox
    Friend WithEvents lblPicking As System.Windows.Forms.Label
    Friend WithEvents cmbPicking As System.Windows.Forms.ComboBox
    Friend WithEvents lblBarCodePrinter As System.Windows.Forms.Label
    Friend WithEvents cmbBarCodePrinter As System.Windows.Forms.ComboBox
    Friend WithEvents lblPaymentGateway As System.Windows.Forms.Label
    Friend WithEvents cmbPaymentGateway As System.Windows.Forms.ComboBox
    Friend WithEvents lblTerminalIP As System.Windows.Forms.Label
    Friend WithEvents txtTerminalIP As System.Windows.Forms.TextBox
    Friend WithEvents chkChipandPinActive As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTillNo = New System.Windows.Forms.Label
        Me.cmbTillNo = New System.Windows.Forms.ComboBox
        Me.lblSales = New System.Windows.Forms.Label
        Me.cmbSales = New System.Windows.Forms.ComboBox
        Me.lblRefund = New System.Windows.Forms.Label
        Me.cmbRefund = New System.Windows.Forms.ComboBox
        Me.lblCard = New System.Windows.Forms.Label
        Me.cmbCard = New System.Windows.Forms.ComboBox
        Me.lblA4sales = New System.Windows.Forms.Label
        Me.cmbA4sales = New System.Windows.Forms.ComboBox
        Me.lblPicking = New System.Windows.Forms.Label
        Me.cmbPicking = New System.Windows.Forms.ComboBox
        Me.lblBarCodePrinter = New System.Windows.Forms.Label
        Me.cmbBarCodePrinter = New System.Windows.Forms.ComboBox
        Me.lblPaymentGateway = New System.Windows.Forms.Label
        Me.cmbPaymentGateway = New System.Windows.Forms.ComboBox
        Me.lblTerminalIP = New System.Windows.Forms.Label
        Me.txtTerminalIP = New System.Windows.Forms.TextBox
        Me.chkChipandPinActive = New System.Windows.Forms.CheckBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblTillNo
        '
        Me.lblTillNo.Location = New System.Drawing.Point(12, 23)
        Me.lblTillNo.Name = "lblTillNo"
        Me.lblTillNo.Size = New System.Drawing.Size(150, 20)
        Me.lblTillNo.Text = "Till No"
        '
        'cmbTillNo
        '
        Me.cmbTillNo.Location = New System.Drawing.Point(170, 20)
        Me.cmbTillNo.Name = "cmbTillNo"
        Me.cmbTillNo.Size = New System.Drawing.Size(270, 21)
        Me.cmbTillNo.TabIndex = 0
        '
        'lblSales
        '
        Me.lblSales.Location = New System.Drawing.Point(12, 53)
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Size = New System.Drawing.Size(150, 20)
        Me.lblSales.Text = "Sales Receipt Printer"
        '
        'cmbSales
        '
        Me.cmbSales.Location = New System.Drawing.Point(170, 50)
        Me.cmbSales.Name = "cmbSales"
        Me.cmbSales.Size = New System.Drawing.Size(270, 21)
        Me.cmbSales.TabIndex = 1
        '
        'lblRefund
        '
        Me.lblRefund.Location = New System.Drawing.Point(12, 83)
        Me.lblRefund.Name = "lblRefund"
        Me.lblRefund.Size = New System.Drawing.Size(150, 20)
        Me.lblRefund.Text = "Refund Receipt Printer"
        '
        'cmbRefund
        '
        Me.cmbRefund.Location = New System.Drawing.Point(170, 80)
        Me.cmbRefund.Name = "cmbRefund"
        Me.cmbRefund.Size = New System.Drawing.Size(270, 21)
        Me.cmbRefund.TabIndex = 2
        '
        'lblCard
        '
        Me.lblCard.Location = New System.Drawing.Point(12, 113)
        Me.lblCard.Name = "lblCard"
        Me.lblCard.Size = New System.Drawing.Size(150, 20)
        Me.lblCard.Text = "Card Receipt Printer"
        '
        'cmbCard
        '
        Me.cmbCard.Location = New System.Drawing.Point(170, 110)
        Me.cmbCard.Name = "cmbCard"
        Me.cmbCard.Size = New System.Drawing.Size(270, 21)
        Me.cmbCard.TabIndex = 3
        '
        'lblA4sales
        '
        Me.lblA4sales.Location = New System.Drawing.Point(12, 143)
        Me.lblA4sales.Name = "lblA4sales"
        Me.lblA4sales.Size = New System.Drawing.Size(150, 20)
        Me.lblA4sales.Text = "A4 Sales Printer"
        '
        'cmbA4sales
        '
        Me.cmbA4sales.Location = New System.Drawing.Point(170, 140)
        Me.cmbA4sales.Name = "cmbA4sales"
        Me.cmbA4sales.Size = New System.Drawing.Size(270, 21)
        Me.cmbA4sales.TabIndex = 4
        '
        'lblPicking
        '
        Me.lblPicking.Location = New System.Drawing.Point(12, 173)
        Me.lblPicking.Name = "lblPicking"
        Me.lblPicking.Size = New System.Drawing.Size(150, 20)
        Me.lblPicking.Text = "Picking List Printer"
        '
        'cmbPicking
        '
        Me.cmbPicking.Location = New System.Drawing.Point(170, 170)
        Me.cmbPicking.Name = "cmbPicking"
        Me.cmbPicking.Size = New System.Drawing.Size(270, 21)
        Me.cmbPicking.TabIndex = 5
        '
        'lblBarCodePrinter
        '
        Me.lblBarCodePrinter.Location = New System.Drawing.Point(12, 203)
        Me.lblBarCodePrinter.Name = "lblBarCodePrinter"
        Me.lblBarCodePrinter.Size = New System.Drawing.Size(150, 20)
        Me.lblBarCodePrinter.Text = "Barcode Printer"
        '
        'cmbBarCodePrinter
        '
        Me.cmbBarCodePrinter.Location = New System.Drawing.Point(170, 200)
        Me.cmbBarCodePrinter.Name = "cmbBarCodePrinter"
        Me.cmbBarCodePrinter.Size = New System.Drawing.Size(270, 21)
        Me.cmbBarCodePrinter.TabIndex = 6
        '
        'lblPaymentGateway
        '
        Me.lblPaymentGateway.Location = New System.Drawing.Point(12, 233)
        Me.lblPaymentGateway.Name = "lblPaymentGateway"
        Me.lblPaymentGateway.Size = New System.Drawing.Size(150, 20)
        Me.lblPaymentGateway.Text = "Card Payment Gateway"
        '
        'cmbPaymentGateway
        '
        Me.cmbPaymentGateway.Location = New System.Drawing.Point(170, 230)
        Me.cmbPaymentGateway.Name = "cmbPaymentGateway"
        Me.cmbPaymentGateway.Size = New System.Drawing.Size(270, 21)
        Me.cmbPaymentGateway.TabIndex = 7
        '
        'lblTerminalIP
        '
        Me.lblTerminalIP.Location = New System.Drawing.Point(12, 263)
        Me.lblTerminalIP.Name = "lblTerminalIP"
        Me.lblTerminalIP.Size = New System.Drawing.Size(150, 20)
        Me.lblTerminalIP.Text = "Card Terminal Address"
        '
        'txtTerminalIP
        '
        Me.txtTerminalIP.Location = New System.Drawing.Point(170, 260)
        Me.txtTerminalIP.Name = "txtTerminalIP"
        Me.txtTerminalIP.Size = New System.Drawing.Size(270, 21)
        Me.txtTerminalIP.TabIndex = 8
        '
        'chkChipandPinActive
        '
        Me.chkChipandPinActive.Location = New System.Drawing.Point(12, 290)
        Me.chkChipandPinActive.Name = "chkChipandPinActive"
        Me.chkChipandPinActive.Size = New System.Drawing.Size(300, 21)
        Me.chkChipandPinActive.TabIndex = 9
        Me.chkChipandPinActive.Text = "Chip and Pin Active"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(170, 330)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(85, 35)
        Me.cmdSave.TabIndex = 10
        Me.cmdSave.Text = "&Save"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(262, 330)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 35)
        Me.cmdClose.TabIndex = 11
        Me.cmdClose.Text = "&Close"
        '
        'frmPrinterSettings
        '
        Me.ClientSize = New System.Drawing.Size(460, 380)
        Me.Controls.Add(Me.lblTillNo)
        Me.Controls.Add(Me.cmbTillNo)
        Me.Controls.Add(Me.lblSales)
        Me.Controls.Add(Me.cmbSales)
        Me.Controls.Add(Me.lblRefund)
        Me.Controls.Add(Me.cmbRefund)
        Me.Controls.Add(Me.lblCard)
        Me.Controls.Add(Me.cmbCard)
        Me.Controls.Add(Me.lblA4sales)
        Me.Controls.Add(Me.cmbA4sales)
        Me.Controls.Add(Me.lblPicking)
        Me.Controls.Add(Me.cmbPicking)
        Me.Controls.Add(Me.lblBarCodePrinter)
        Me.Controls.Add(Me.cmbBarCodePrinter)
        Me.Controls.Add(Me.lblPaymentGateway)
        Me.Controls.Add(Me.cmbPaymentGateway)
        Me.Controls.Add(Me.lblTerminalIP)
        Me.Controls.Add(Me.txtTerminalIP)
        Me.Controls.Add(Me.chkChipandPinActive)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmPrinterSettings"
        Me.Text = "Till Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
