<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CCPAYMENTV2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Lbl_Amount As System.Windows.Forms.Label
    Friend WithEvents Lbl_AmountValue As System.Windows.Forms.Label
    Friend WithEvents Lbl_OrderID As System.Windows.Forms.Label
    Friend WithEvents Lbl_OrderIdValue As System.Windows.Forms.Label
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Lbl_CashBackAmount As System.Windows.Forms.Label
    Friend WithEvents Btn_Pay As System.Windows.Forms.Button
    Friend WithEvents Lbl_TransTypeNAme As System.Windows.Forms.Label
    Friend WithEvents LBl_TransResults As System.Windows.Forms.Label
    Friend WithEvents Lbl_OutputDetails As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Timers.Timer
    Friend WithEvents Lbl_CAshBackAmountText As System.Windows.Forms.Label
    Friend WithEvents Lbl_TransTypeText As System.Windows.Forms.Label
    Friend WithEvents grp_CCpayment As System.Windows.Forms.GroupBox
    Friend WithEvents grp_Transstatus As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_CCCancelNow As System.Windows.Forms.Button
    Friend WithEvents txt_AmounttoCharge As System.Windows.Forms.TextBox
    Friend WithEvents lbl_amounttocharge As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Lbl_Amount = New System.Windows.Forms.Label
        Me.Lbl_AmountValue = New System.Windows.Forms.Label
        Me.Lbl_OrderID = New System.Windows.Forms.Label
        Me.Lbl_OrderIdValue = New System.Windows.Forms.Label
        Me.Lbl_TransTypeText = New System.Windows.Forms.Label
        Me.Btn_Cancel = New System.Windows.Forms.Button
        Me.Lbl_CAshBackAmountText = New System.Windows.Forms.Label
        Me.Lbl_CashBackAmount = New System.Windows.Forms.Label
        Me.Lbl_TransTypeNAme = New System.Windows.Forms.Label
        Me.Btn_Pay = New System.Windows.Forms.Button
        Me.grp_CCpayment = New System.Windows.Forms.GroupBox
        Me.lbl_amounttocharge = New System.Windows.Forms.Label
        Me.txt_AmounttoCharge = New System.Windows.Forms.TextBox
        Me.LBl_TransResults = New System.Windows.Forms.Label
        Me.grp_Transstatus = New System.Windows.Forms.GroupBox
        Me.Lbl_OutputDetails = New System.Windows.Forms.Label
        Me.Timer1 = New System.Timers.Timer
        Me.Btn_CCCancelNow = New System.Windows.Forms.Button
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.grp_CCpayment.SuspendLayout()
        Me.grp_Transstatus.SuspendLayout()
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbl_Amount
        '
        Me.Lbl_Amount.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Amount.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Lbl_Amount.Location = New System.Drawing.Point(24, 32)
        Me.Lbl_Amount.Name = "Lbl_Amount"
        Me.Lbl_Amount.Size = New System.Drawing.Size(120, 24)
        Me.Lbl_Amount.TabIndex = 0
        Me.Lbl_Amount.Text = "Sales Amount"
        '
        'Lbl_AmountValue
        '
        Me.Lbl_AmountValue.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AmountValue.Location = New System.Drawing.Point(240, 32)
        Me.Lbl_AmountValue.Name = "Lbl_AmountValue"
        Me.Lbl_AmountValue.Size = New System.Drawing.Size(120, 24)
        Me.Lbl_AmountValue.TabIndex = 1
        '
        'Lbl_OrderID
        '
        Me.Lbl_OrderID.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OrderID.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Lbl_OrderID.Location = New System.Drawing.Point(24, 64)
        Me.Lbl_OrderID.Name = "Lbl_OrderID"
        Me.Lbl_OrderID.Size = New System.Drawing.Size(120, 24)
        Me.Lbl_OrderID.TabIndex = 2
        Me.Lbl_OrderID.Text = "Order ID"
        '
        'Lbl_OrderIdValue
        '
        Me.Lbl_OrderIdValue.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OrderIdValue.Location = New System.Drawing.Point(240, 64)
        Me.Lbl_OrderIdValue.Name = "Lbl_OrderIdValue"
        Me.Lbl_OrderIdValue.Size = New System.Drawing.Size(120, 24)
        Me.Lbl_OrderIdValue.TabIndex = 3
        '
        'Lbl_TransTypeText
        '
        Me.Lbl_TransTypeText.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TransTypeText.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Lbl_TransTypeText.Location = New System.Drawing.Point(24, 136)
        Me.Lbl_TransTypeText.Name = "Lbl_TransTypeText"
        Me.Lbl_TransTypeText.Size = New System.Drawing.Size(120, 40)
        Me.Lbl_TransTypeText.TabIndex = 5
        Me.Lbl_TransTypeText.Text = "Transaction Types Selected"
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.BackColor = System.Drawing.SystemColors.Desktop
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Btn_Cancel.Location = New System.Drawing.Point(40, 280)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(160, 40)
        Me.Btn_Cancel.TabIndex = 11
        Me.Btn_Cancel.Text = "CLOSE"
        '
        'Lbl_CAshBackAmountText
        '
        Me.Lbl_CAshBackAmountText.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CAshBackAmountText.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Lbl_CAshBackAmountText.Location = New System.Drawing.Point(24, 96)
        Me.Lbl_CAshBackAmountText.Name = "Lbl_CAshBackAmountText"
        Me.Lbl_CAshBackAmountText.Size = New System.Drawing.Size(136, 24)
        Me.Lbl_CAshBackAmountText.TabIndex = 12
        Me.Lbl_CAshBackAmountText.Text = "Cash Back Amount"
        Me.Lbl_CAshBackAmountText.Visible = False
        '
        'Lbl_CashBackAmount
        '
        Me.Lbl_CashBackAmount.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CashBackAmount.Location = New System.Drawing.Point(240, 96)
        Me.Lbl_CashBackAmount.Name = "Lbl_CashBackAmount"
        Me.Lbl_CashBackAmount.Size = New System.Drawing.Size(144, 24)
        Me.Lbl_CashBackAmount.TabIndex = 13
        Me.Lbl_CashBackAmount.Visible = False
        '
        'Lbl_TransTypeNAme
        '
        Me.Lbl_TransTypeNAme.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TransTypeNAme.Location = New System.Drawing.Point(240, 144)
        Me.Lbl_TransTypeNAme.Name = "Lbl_TransTypeNAme"
        Me.Lbl_TransTypeNAme.Size = New System.Drawing.Size(224, 24)
        Me.Lbl_TransTypeNAme.TabIndex = 14
        '
        'Btn_Pay
        '
        Me.Btn_Pay.BackColor = System.Drawing.SystemColors.Desktop
        Me.Btn_Pay.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Pay.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Btn_Pay.Location = New System.Drawing.Point(216, 280)
        Me.Btn_Pay.Name = "Btn_Pay"
        Me.Btn_Pay.Size = New System.Drawing.Size(160, 40)
        Me.Btn_Pay.TabIndex = 15
        Me.Btn_Pay.Text = "PAY"
        '
        'grp_CCpayment
        '
        Me.grp_CCpayment.BackColor = System.Drawing.SystemColors.Desktop
        Me.grp_CCpayment.Controls.Add(Me.lbl_amounttocharge)
        Me.grp_CCpayment.Controls.Add(Me.txt_AmounttoCharge)
        Me.grp_CCpayment.Controls.Add(Me.Lbl_CAshBackAmountText)
        Me.grp_CCpayment.Controls.Add(Me.Lbl_CashBackAmount)
        Me.grp_CCpayment.Controls.Add(Me.Lbl_TransTypeNAme)
        Me.grp_CCpayment.Controls.Add(Me.Lbl_Amount)
        Me.grp_CCpayment.Controls.Add(Me.Lbl_AmountValue)
        Me.grp_CCpayment.Controls.Add(Me.Lbl_OrderID)
        Me.grp_CCpayment.Controls.Add(Me.Lbl_OrderIdValue)
        Me.grp_CCpayment.Controls.Add(Me.Lbl_TransTypeText)
        Me.grp_CCpayment.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_CCpayment.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.grp_CCpayment.Location = New System.Drawing.Point(8, 24)
        Me.grp_CCpayment.Name = "grp_CCpayment"
        Me.grp_CCpayment.Size = New System.Drawing.Size(400, 240)
        Me.grp_CCpayment.TabIndex = 16
        Me.grp_CCpayment.TabStop = False
        Me.grp_CCpayment.Text = "Transaction Details"
        '
        'lbl_amounttocharge
        '
        Me.lbl_amounttocharge.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_amounttocharge.ForeColor = System.Drawing.Color.Red
        Me.lbl_amounttocharge.Location = New System.Drawing.Point(24, 200)
        Me.lbl_amounttocharge.Name = "lbl_amounttocharge"
        Me.lbl_amounttocharge.Size = New System.Drawing.Size(208, 24)
        Me.lbl_amounttocharge.TabIndex = 16
        Me.lbl_amounttocharge.Text = "AMOUNT TO CHARGE £"
        '
        'txt_AmounttoCharge
        '
        Me.txt_AmounttoCharge.Location = New System.Drawing.Point(240, 200)
        Me.txt_AmounttoCharge.Name = "txt_AmounttoCharge"
        Me.txt_AmounttoCharge.ReadOnly = True
        Me.txt_AmounttoCharge.Size = New System.Drawing.Size(136, 23)
        Me.txt_AmounttoCharge.TabIndex = 15
        Me.txt_AmounttoCharge.Text = ""
        '
        'LBl_TransResults
        '
        Me.LBl_TransResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBl_TransResults.Location = New System.Drawing.Point(296, 104)
        Me.LBl_TransResults.Name = "LBl_TransResults"
        Me.LBl_TransResults.Size = New System.Drawing.Size(120, 88)
        Me.LBl_TransResults.TabIndex = 17
        '
        'grp_Transstatus
        '
        Me.grp_Transstatus.BackColor = System.Drawing.SystemColors.Desktop
        Me.grp_Transstatus.Controls.Add(Me.Lbl_OutputDetails)
        Me.grp_Transstatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_Transstatus.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.grp_Transstatus.Location = New System.Drawing.Point(72, 24)
        Me.grp_Transstatus.Name = "grp_Transstatus"
        Me.grp_Transstatus.Size = New System.Drawing.Size(360, 248)
        Me.grp_Transstatus.TabIndex = 18
        Me.grp_Transstatus.TabStop = False
        Me.grp_Transstatus.Text = "Transaction Status"
        Me.grp_Transstatus.Visible = False
        '
        'Lbl_OutputDetails
        '
        Me.Lbl_OutputDetails.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Lbl_OutputDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_OutputDetails.Location = New System.Drawing.Point(16, 16)
        Me.Lbl_OutputDetails.Name = "Lbl_OutputDetails"
        Me.Lbl_OutputDetails.Size = New System.Drawing.Size(336, 224)
        Me.Lbl_OutputDetails.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000.0R
        Me.Timer1.SynchronizingObject = Me
        '
        'Btn_CCCancelNow
        '
        Me.Btn_CCCancelNow.BackColor = System.Drawing.SystemColors.Desktop
        Me.Btn_CCCancelNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_CCCancelNow.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Btn_CCCancelNow.Location = New System.Drawing.Point(488, 304)
        Me.Btn_CCCancelNow.Name = "Btn_CCCancelNow"
        Me.Btn_CCCancelNow.Size = New System.Drawing.Size(64, 24)
        Me.Btn_CCCancelNow.TabIndex = 19
        Me.Btn_CCCancelNow.Text = "CANCEL TRANS"
        Me.Btn_CCCancelNow.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 90000
        '
        'Frm_CCPAYMENTV2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(147, 205, 230)
        Me.ClientSize = New System.Drawing.Size(440, 349)
        Me.Controls.Add(Me.Btn_CCCancelNow)
        Me.Controls.Add(Me.Btn_Pay)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.grp_CCpayment)
        Me.Controls.Add(Me.grp_Transstatus)
        Me.Controls.Add(Me.LBl_TransResults)
        Me.Name = "Frm_CCPAYMENTV2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer PAYMENT SCREEN"
        Me.grp_CCpayment.ResumeLayout(False)
        Me.grp_Transstatus.ResumeLayout(False)
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
