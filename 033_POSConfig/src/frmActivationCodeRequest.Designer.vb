<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivationCodeRequest
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblBusinessName As System.Windows.Forms.Label
    Friend WithEvents txtBusinessName As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomerName As System.Windows.Forms.Label
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents lblSoftware As System.Windows.Forms.Label
    Friend WithEvents cmbSoftware As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblBusinessName = New System.Windows.Forms.Label()
        Me.lblBusinessName.Location = New System.Drawing.Point(12, 18)
        Me.lblBusinessName.Size = New System.Drawing.Size(140, 20)
        Me.lblBusinessName.Text = "Business name"
        Me.txtBusinessName = New System.Windows.Forms.TextBox()
        Me.txtBusinessName.Location = New System.Drawing.Point(160, 15)
        Me.txtBusinessName.Name = "txtBusinessName"
        Me.txtBusinessName.Size = New System.Drawing.Size(300, 24)
        Me.txtBusinessName.TabIndex = 0
        Me.Controls.Add(Me.lblBusinessName)
        Me.Controls.Add(Me.txtBusinessName)
        Me.lblCustomerName = New System.Windows.Forms.Label()
        Me.lblCustomerName.Location = New System.Drawing.Point(12, 58)
        Me.lblCustomerName.Size = New System.Drawing.Size(140, 20)
        Me.lblCustomerName.Text = "Your name"
        Me.txtCustomerName = New System.Windows.Forms.TextBox()
        Me.txtCustomerName.Location = New System.Drawing.Point(160, 55)
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Size = New System.Drawing.Size(300, 24)
        Me.txtCustomerName.TabIndex = 1
        Me.Controls.Add(Me.lblCustomerName)
        Me.Controls.Add(Me.txtCustomerName)
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblEmail.Location = New System.Drawing.Point(12, 98)
        Me.lblEmail.Size = New System.Drawing.Size(140, 20)
        Me.lblEmail.Text = "Email"
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtEmail.Location = New System.Drawing.Point(160, 95)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(300, 24)
        Me.txtEmail.TabIndex = 2
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.lblMobile.Location = New System.Drawing.Point(12, 138)
        Me.lblMobile.Size = New System.Drawing.Size(140, 20)
        Me.lblMobile.Text = "Mobile number"
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.txtMobile.Location = New System.Drawing.Point(160, 135)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(300, 24)
        Me.txtMobile.TabIndex = 3
        Me.Controls.Add(Me.lblMobile)
        Me.Controls.Add(Me.txtMobile)
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.lblCountry.Location = New System.Drawing.Point(12, 178)
        Me.lblCountry.Size = New System.Drawing.Size(140, 20)
        Me.lblCountry.Text = "Country"
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.txtCountry.Location = New System.Drawing.Point(160, 175)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(300, 24)
        Me.txtCountry.TabIndex = 4
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.txtCountry)
        Me.lblSoftware = New System.Windows.Forms.Label()
        Me.lblSoftware.Location = New System.Drawing.Point(12, 218)
        Me.lblSoftware.Size = New System.Drawing.Size(140, 20)
        Me.lblSoftware.Text = "Software"
        Me.cmbSoftware = New System.Windows.Forms.ComboBox()
        Me.cmbSoftware.Location = New System.Drawing.Point(160, 215)
        Me.cmbSoftware.Name = "cmbSoftware"
        Me.cmbSoftware.Size = New System.Drawing.Size(300, 24)
        Me.cmbSoftware.TabIndex = 5
        Me.Controls.Add(Me.lblSoftware)
        Me.Controls.Add(Me.cmbSoftware)
        Me.cmbSoftware.Items.AddRange(New Object() {"Retail", "Hospitality", "Fashion"})
        Me.cmdSend = New System.Windows.Forms.Button()
        Me.cmdSend.Location = New System.Drawing.Point(160, 260)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(140, 40)
        Me.cmdSend.Text = "Send Request"
        Me.cmdSend.TabIndex = 6
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdClose.Location = New System.Drawing.Point(320, 260)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(140, 40)
        Me.cmdClose.Text = "Close"
        Me.cmdClose.TabIndex = 7
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.cmdClose)
        Me.ClientSize = New System.Drawing.Size(480, 315)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmActivationCodeRequest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Request Activation Code"
    End Sub
End Class
