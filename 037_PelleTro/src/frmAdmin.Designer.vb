<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdmin
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdXReading = New System.Windows.Forms.Button
        Me.cmdZReading = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmdXReading
        '
        Me.cmdXReading.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cmdXReading.Location = New System.Drawing.Point(20, 20)
        Me.cmdXReading.Name = "cmdXReading"
        Me.cmdXReading.Size = New System.Drawing.Size(200, 60)
        Me.cmdXReading.TabIndex = 0
        Me.cmdXReading.Text = "&X Reading"
        '
        'cmdZReading
        '
        Me.cmdZReading.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cmdZReading.Location = New System.Drawing.Point(240, 20)
        Me.cmdZReading.Name = "cmdZReading"
        Me.cmdZReading.Size = New System.Drawing.Size(200, 60)
        Me.cmdZReading.TabIndex = 1
        Me.cmdZReading.Text = "&Z Reading"
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cmdClose.Location = New System.Drawing.Point(240, 100)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(200, 50)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "&Close"
        '
        'frmAdmin
        '
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(460, 170)
        Me.Controls.Add(Me.cmdXReading)
        Me.Controls.Add(Me.cmdZReading)
        Me.Controls.Add(Me.cmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdmin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Admin"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents cmdXReading As System.Windows.Forms.Button
    Friend WithEvents cmdZReading As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
