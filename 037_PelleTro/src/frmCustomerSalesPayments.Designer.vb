<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerSalesPayments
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomerSalesPayments))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.grdRemmits = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCreditLimit = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbladdressDetails = New System.Windows.Forms.Label()
        Me.rdPayment = New System.Windows.Forms.RadioButton()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblToPay1 = New System.Windows.Forms.Label()
        Me.lblTotalIncVAT = New System.Windows.Forms.Label()
        Me.lblPaidTotal = New System.Windows.Forms.Label()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSelectSupplier = New System.Windows.Forms.Button()
        Me.txtCustomerRef = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCreditAvailable = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblToPay = New System.Windows.Forms.TextBox()
        Me.cmdPaymentDetails = New System.Windows.Forms.Button()
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.Panel2.SuspendLayout()
        CType(Me.grdRemmits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(135, 159, 142)
        Me.Panel2.Controls.Add(Me.lblCaption)
        Me.Panel2.Location = New System.Drawing.Point(-2, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(888, 35)
        Me.Panel2.TabIndex = 29
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(8, 5)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(216, 22)
        Me.lblCaption.TabIndex = 4
        Me.lblCaption.Text = "Customer Payments"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdRemmits
        '
        Me.grdRemmits.BackColor = System.Drawing.Color.White
        Me.grdRemmits.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdRemmits.ColumnInfo = resources.GetString("grdRemmits.ColumnInfo")
        Me.grdRemmits.ExtendLastCol = True
        Me.grdRemmits.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdRemmits.Location = New System.Drawing.Point(0, 249)
        Me.grdRemmits.Name = "grdRemmits"
        Me.grdRemmits.Size = New System.Drawing.Size(798, 200)
        Me.grdRemmits.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdRemmits.Styles"))
        Me.grdRemmits.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(488, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 24)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Credit Limit:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCreditLimit
        '
        Me.lblCreditLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditLimit.ForeColor = System.Drawing.Color.Red
        Me.lblCreditLimit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCreditLimit.Location = New System.Drawing.Point(592, 54)
        Me.lblCreditLimit.Name = "lblCreditLimit"
        Me.lblCreditLimit.Size = New System.Drawing.Size(119, 24)
        Me.lblCreditLimit.TabIndex = 36
        Me.lblCreditLimit.Text = "Credit Limit Amount"
        Me.lblCreditLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(11, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 24)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "Address Details:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbladdressDetails
        '
        Me.lbladdressDetails.BackColor = System.Drawing.Color.White
        Me.lbladdressDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbladdressDetails.Location = New System.Drawing.Point(89, 96)
        Me.lbladdressDetails.Name = "lbladdressDetails"
        Me.lbladdressDetails.Size = New System.Drawing.Size(311, 63)
        Me.lbladdressDetails.TabIndex = 39
        '
        'rdPayment
        '
        Me.rdPayment.Checked = True
        Me.rdPayment.Location = New System.Drawing.Point(484, 93)
        Me.rdPayment.Name = "rdPayment"
        Me.rdPayment.Size = New System.Drawing.Size(103, 20)
        Me.rdPayment.TabIndex = 122
        Me.rdPayment.TabStop = True
        Me.rdPayment.Text = "Payment"
        Me.rdPayment.Visible = False
        '
        'txtNotes
        '
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNotes.Location = New System.Drawing.Point(89, 175)
        Me.txtNotes.MaxLength = 500
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(693, 58)
        Me.txtNotes.TabIndex = 124
        '
        'Label2
        '
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.Location = New System.Drawing.Point(11, 179)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 24)
        Me.Label2.TabIndex = 125
        Me.Label2.Text = "Notes"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label5.Location = New System.Drawing.Point(358, 456)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 24)
        Me.Label5.TabIndex = 126
        Me.Label5.Text = "Totals:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(593, 496)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 24)
        Me.Label6.TabIndex = 127
        Me.Label6.Text = "Payment Amount:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblToPay1
        '
        Me.lblToPay1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToPay1.ForeColor = System.Drawing.Color.Black
        Me.lblToPay1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblToPay1.Location = New System.Drawing.Point(135, 458)
        Me.lblToPay1.Name = "lblToPay1"
        Me.lblToPay1.Size = New System.Drawing.Size(83, 24)
        Me.lblToPay1.TabIndex = 128
        Me.lblToPay1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalIncVAT
        '
        Me.lblTotalIncVAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalIncVAT.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTotalIncVAT.Location = New System.Drawing.Point(454, 456)
        Me.lblTotalIncVAT.Name = "lblTotalIncVAT"
        Me.lblTotalIncVAT.Size = New System.Drawing.Size(73, 24)
        Me.lblTotalIncVAT.TabIndex = 131
        Me.lblTotalIncVAT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPaidTotal
        '
        Me.lblPaidTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaidTotal.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPaidTotal.Location = New System.Drawing.Point(534, 456)
        Me.lblPaidTotal.Name = "lblPaidTotal"
        Me.lblPaidTotal.Size = New System.Drawing.Size(66, 24)
        Me.lblPaidTotal.TabIndex = 134
        Me.lblPaidTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBalance
        '
        Me.lblBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblBalance.Location = New System.Drawing.Point(598, 456)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(65, 24)
        Me.lblBalance.TabIndex = 135
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(135, 159, 142)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Location = New System.Drawing.Point(-3, 536)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(883, 64)
        Me.Panel1.TabIndex = 138
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(599, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(144, 48)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "&View Customer Transactions"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.White
        Me.cmdSave.Location = New System.Drawing.Point(152, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(144, 48)
        Me.cmdSave.TabIndex = 15
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.Color.White
        Me.cmdClose.Location = New System.Drawing.Point(8, 8)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(144, 48)
        Me.cmdClose.TabIndex = 16
        Me.cmdClose.Text = "&Close"
        '
        'cmdSelectSupplier
        '
        Me.cmdSelectSupplier.BackColor = System.Drawing.Color.FromArgb(61, 117, 177)
        Me.cmdSelectSupplier.Location = New System.Drawing.Point(411, 56)
        Me.cmdSelectSupplier.Name = "cmdSelectSupplier"
        Me.cmdSelectSupplier.Size = New System.Drawing.Size(57, 21)
        Me.cmdSelectSupplier.TabIndex = 139
        Me.cmdSelectSupplier.Tag = "Suppliers"
        Me.cmdSelectSupplier.Text = "S&elect"
        Me.cmdSelectSupplier.UseVisualStyleBackColor = False
        '
        'txtCustomerRef
        '
        Me.txtCustomerRef.BackColor = System.Drawing.Color.MintCream
        Me.txtCustomerRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustomerRef.Location = New System.Drawing.Point(89, 56)
        Me.txtCustomerRef.MaxLength = 50
        Me.txtCustomerRef.Name = "txtCustomerRef"
        Me.txtCustomerRef.ReadOnly = True
        Me.txtCustomerRef.Size = New System.Drawing.Size(313, 20)
        Me.txtCustomerRef.TabIndex = 141
        Me.txtCustomerRef.Tag = ""
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(11, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 24)
        Me.Label7.TabIndex = 140
        Me.Label7.Text = "Customer:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCreditAvailable)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.rdPayment)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(793, 205)
        Me.GroupBox1.TabIndex = 142
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Customer Details"
        '
        'lblCreditAvailable
        '
        Me.lblCreditAvailable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditAvailable.ForeColor = System.Drawing.Color.Red
        Me.lblCreditAvailable.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCreditAvailable.Location = New System.Drawing.Point(592, 43)
        Me.lblCreditAvailable.Name = "lblCreditAvailable"
        Me.lblCreditAvailable.Size = New System.Drawing.Size(119, 24)
        Me.lblCreditAvailable.TabIndex = 124
        Me.lblCreditAvailable.Text = "Credit Limit Amount"
        Me.lblCreditAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(486, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 24)
        Me.Label4.TabIndex = 123
        Me.Label4.Text = "Credit Available:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblToPay
        '
        Me.lblToPay.BackColor = System.Drawing.Color.White
        Me.lblToPay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblToPay.Location = New System.Drawing.Point(695, 496)
        Me.lblToPay.MaxLength = 20
        Me.lblToPay.Name = "lblToPay"
        Me.lblToPay.ReadOnly = True
        Me.lblToPay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblToPay.Size = New System.Drawing.Size(96, 20)
        Me.lblToPay.TabIndex = 144
        Me.lblToPay.Tag = ""
        '
        'cmdPaymentDetails
        '
        Me.cmdPaymentDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPaymentDetails.ForeColor = System.Drawing.Color.White
        Me.cmdPaymentDetails.Location = New System.Drawing.Point(449, 481)
        Me.cmdPaymentDetails.Name = "cmdPaymentDetails"
        Me.cmdPaymentDetails.Size = New System.Drawing.Size(144, 48)
        Me.cmdPaymentDetails.TabIndex = 145
        Me.cmdPaymentDetails.Text = "&Payment Details"
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmCustomerSalesPayments
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(798, 598)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdPaymentDetails)
        Me.Controls.Add(Me.lblToPay)
        Me.Controls.Add(Me.txtCustomerRef)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.grdRemmits)
        Me.Controls.Add(Me.cmdSelectSupplier)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.lblPaidTotal)
        Me.Controls.Add(Me.lblTotalIncVAT)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbladdressDetails)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblCreditLimit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblToPay1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmCustomerSalesPayments"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        CType(Me.grdRemmits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCreditLimit As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbladdressDetails As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rdPayment As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblTotalIncVAT As System.Windows.Forms.Label
    Friend WithEvents lblPaidTotal As System.Windows.Forms.Label
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdSelectSupplier As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grdRemmits As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblToPay1 As System.Windows.Forms.Label
    Friend WithEvents lblToPay As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerRef As System.Windows.Forms.TextBox
    Friend WithEvents lblCreditAvailable As System.Windows.Forms.Label
    Friend WithEvents cmdPaymentDetails As System.Windows.Forms.Button
End Class
