<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmployeePaymentLog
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
        Me.lblUser = New System.Windows.Forms.Label
        Me.grdPaymentLog = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdClose = New System.Windows.Forms.Button
        CType(Me.grdPaymentLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblUser
        '
        Me.lblUser.Location = New System.Drawing.Point(10, 10)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(400, 20)
        Me.lblUser.Text = ""
        '
        'grdPaymentLog
        '
        Me.grdPaymentLog.Location = New System.Drawing.Point(10, 35)
        Me.grdPaymentLog.Name = "grdPaymentLog"
        Me.grdPaymentLog.Size = New System.Drawing.Size(580, 350)
        Me.grdPaymentLog.AllowEditing = False
        Me.grdPaymentLog.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(500, 400)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 30)
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmEmployeePaymentLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 440)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.grdPaymentLog)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmEmployeePaymentLog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee Payment Log"
        CType(Me.grdPaymentLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents grdPaymentLog As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
