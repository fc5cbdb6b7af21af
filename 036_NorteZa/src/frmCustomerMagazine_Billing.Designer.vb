<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerMagazine_Billing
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
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker
        Me.cmdShow = New System.Windows.Forms.Button
        Me.cmdBill = New System.Windows.Forms.Button
        Me.grdBilling = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdClose = New System.Windows.Forms.Button
        CType(Me.grdBilling, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.Text = "From"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Location = New System.Drawing.Point(55, 10)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(175, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 20)
        Me.Label2.Text = "To"
        '
        'dtpToDate
        '
        Me.dtpToDate.Location = New System.Drawing.Point(210, 10)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'cmdShow
        '
        Me.cmdShow.Location = New System.Drawing.Point(330, 5)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(90, 30)
        Me.cmdShow.Text = "S&how"
        Me.cmdShow.UseVisualStyleBackColor = True
        '
        'cmdBill
        '
        Me.cmdBill.Location = New System.Drawing.Point(430, 5)
        Me.cmdBill.Name = "cmdBill"
        Me.cmdBill.Size = New System.Drawing.Size(90, 30)
        Me.cmdBill.Text = "&Bill"
        Me.cmdBill.UseVisualStyleBackColor = True
        '
        'grdBilling
        '
        Me.grdBilling.Location = New System.Drawing.Point(10, 45)
        Me.grdBilling.Name = "grdBilling"
        Me.grdBilling.Size = New System.Drawing.Size(660, 405)
        Me.grdBilling.AllowEditing = False
        Me.grdBilling.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(580, 460)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 30)
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmCustomerMagazine_Billing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 500)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpFromDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpToDate)
        Me.Controls.Add(Me.cmdShow)
        Me.Controls.Add(Me.cmdBill)
        Me.Controls.Add(Me.grdBilling)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmCustomerMagazine_Billing"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Magazine Billing"
        CType(Me.grdBilling, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents cmdBill As System.Windows.Forms.Button
    Friend WithEvents grdBilling As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
