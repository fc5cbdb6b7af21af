<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerLoyalitySettings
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
        Me.chkHasLoyalty = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtValueFor1Point = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPointsFor1Value = New System.Windows.Forms.TextBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdLog = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'chkHasLoyalty
        '
        Me.chkHasLoyalty.Location = New System.Drawing.Point(10, 10)
        Me.chkHasLoyalty.Name = "chkHasLoyalty"
        Me.chkHasLoyalty.Size = New System.Drawing.Size(150, 20)
        Me.chkHasLoyalty.Text = "Loyalty Active"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.Text = "Spent for 1 Point"
        '
        'txtValueFor1Point
        '
        Me.txtValueFor1Point.Location = New System.Drawing.Point(170, 40)
        Me.txtValueFor1Point.Name = "txtValueFor1Point"
        Me.txtValueFor1Point.Size = New System.Drawing.Size(100, 20)
        Me.txtValueFor1Point.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.Text = "Points for 1 Value"
        '
        'txtPointsFor1Value
        '
        Me.txtPointsFor1Value.Location = New System.Drawing.Point(170, 68)
        Me.txtPointsFor1Value.Name = "txtPointsFor1Value"
        Me.txtPointsFor1Value.Size = New System.Drawing.Size(100, 20)
        Me.txtPointsFor1Value.Text = ""
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(10, 155)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(90, 30)
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdLog
        '
        Me.cmdLog.Location = New System.Drawing.Point(105, 155)
        Me.cmdLog.Name = "cmdLog"
        Me.cmdLog.Size = New System.Drawing.Size(90, 30)
        Me.cmdLog.Text = "&Log"
        Me.cmdLog.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(320, 155)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 30)
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmCustomerLoyalitySettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 200)
        Me.Controls.Add(Me.chkHasLoyalty)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtValueFor1Point)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPointsFor1Value)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdLog)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmCustomerLoyalitySettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Loyalty Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkHasLoyalty As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtValueFor1Point As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPointsFor1Value As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdLog As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
