<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerVouchers
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCustomerAccNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpExpiryDate = New System.Windows.Forms.DateTimePicker
        Me.cmdIssue = New System.Windows.Forms.Button
        Me.cmdRedeem = New System.Windows.Forms.Button
        Me.grdVouchers = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdClose = New System.Windows.Forms.Button
        CType(Me.grdVouchers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.Text = "Customer Acc No"
        '
        'txtCustomerAccNo
        '
        Me.txtCustomerAccNo.Location = New System.Drawing.Point(120, 10)
        Me.txtCustomerAccNo.Name = "txtCustomerAccNo"
        Me.txtCustomerAccNo.Size = New System.Drawing.Size(150, 20)
        Me.txtCustomerAccNo.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.Text = "Amount"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(120, 38)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(150, 20)
        Me.txtAmount.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.Text = "Expiry Date"
        '
        'dtpExpiryDate
        '
        Me.dtpExpiryDate.Location = New System.Drawing.Point(120, 66)
        Me.dtpExpiryDate.Name = "dtpExpiryDate"
        Me.dtpExpiryDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpExpiryDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'cmdIssue
        '
        Me.cmdIssue.Location = New System.Drawing.Point(440, 10)
        Me.cmdIssue.Name = "cmdIssue"
        Me.cmdIssue.Size = New System.Drawing.Size(90, 30)
        Me.cmdIssue.Text = "&Issue"
        Me.cmdIssue.UseVisualStyleBackColor = True
        '
        'cmdRedeem
        '
        Me.cmdRedeem.Location = New System.Drawing.Point(440, 45)
        Me.cmdRedeem.Name = "cmdRedeem"
        Me.cmdRedeem.Size = New System.Drawing.Size(90, 30)
        Me.cmdRedeem.Text = "&Redeem"
        Me.cmdRedeem.UseVisualStyleBackColor = True
        '
        'grdVouchers
        '
        Me.grdVouchers.Location = New System.Drawing.Point(10, 100)
        Me.grdVouchers.Name = "grdVouchers"
        Me.grdVouchers.Size = New System.Drawing.Size(660, 350)
        Me.grdVouchers.AllowEditing = False
        Me.grdVouchers.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(580, 460)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 30)
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmCustomerVouchers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 500)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCustomerAccNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpExpiryDate)
        Me.Controls.Add(Me.cmdIssue)
        Me.Controls.Add(Me.cmdRedeem)
        Me.Controls.Add(Me.grdVouchers)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmCustomerVouchers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Vouchers"
        CType(Me.grdVouchers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerAccNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpExpiryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdIssue As System.Windows.Forms.Button
    Friend WithEvents cmdRedeem As System.Windows.Forms.Button
    Friend WithEvents grdVouchers As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
