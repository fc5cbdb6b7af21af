<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExchangeRateScreen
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
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents lblExchangeRate As System.Windows.Forms.Label
    Friend WithEvents txtExchangeRate As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdLog As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.lblExchangeRate = New System.Windows.Forms.Label
        Me.txtExchangeRate = New System.Windows.Forms.TextBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdLog = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblCurrency
        '
        Me.lblCurrency.Location = New System.Drawing.Point(12, 23)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Size = New System.Drawing.Size(150, 20)
        Me.lblCurrency.Text = "Currency"
        '
        'cmbCurrency
        '
        Me.cmbCurrency.Location = New System.Drawing.Point(170, 20)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Size = New System.Drawing.Size(270, 21)
        Me.cmbCurrency.TabIndex = 0
        '
        'lblExchangeRate
        '
        Me.lblExchangeRate.Location = New System.Drawing.Point(12, 53)
        Me.lblExchangeRate.Name = "lblExchangeRate"
        Me.lblExchangeRate.Size = New System.Drawing.Size(150, 20)
        Me.lblExchangeRate.Text = "Exchange Rate"
        '
        'txtExchangeRate
        '
        Me.txtExchangeRate.Location = New System.Drawing.Point(170, 50)
        Me.txtExchangeRate.Name = "txtExchangeRate"
        Me.txtExchangeRate.Size = New System.Drawing.Size(270, 21)
        Me.txtExchangeRate.TabIndex = 1
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(170, 90)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(85, 35)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "&Save"
        '
        'cmdLog
        '
        Me.cmdLog.Location = New System.Drawing.Point(262, 90)
        Me.cmdLog.Name = "cmdLog"
        Me.cmdLog.Size = New System.Drawing.Size(85, 35)
        Me.cmdLog.TabIndex = 3
        Me.cmdLog.Text = "&Log"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(354, 90)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 35)
        Me.cmdClose.TabIndex = 4
        Me.cmdClose.Text = "&Close"
        '
        'frmExchangeRateScreen
        '
        Me.ClientSize = New System.Drawing.Size(460, 140)
        Me.Controls.Add(Me.lblCurrency)
        Me.Controls.Add(Me.cmbCurrency)
        Me.Controls.Add(Me.lblExchangeRate)
        Me.Controls.Add(Me.txtExchangeRate)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdLog)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmExchangeRateScreen"
        Me.Text = "Exchange Rate"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
