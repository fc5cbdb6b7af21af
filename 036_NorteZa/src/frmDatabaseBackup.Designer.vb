<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatabaseBackup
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
    Friend WithEvents lblDatabase As System.Windows.Forms.Label
    Friend WithEvents txtDatabase As System.Windows.Forms.TextBox
    Friend WithEvents lblBackupFile As System.Windows.Forms.Label
    Friend WithEvents txtBackupFile As System.Windows.Forms.TextBox
    Friend WithEvents cmdBackup As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDatabase = New System.Windows.Forms.Label
        Me.txtDatabase = New System.Windows.Forms.TextBox
        Me.lblBackupFile = New System.Windows.Forms.Label
        Me.txtBackupFile = New System.Windows.Forms.TextBox
        Me.cmdBackup = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblDatabase
        '
        Me.lblDatabase.Location = New System.Drawing.Point(12, 23)
        Me.lblDatabase.Name = "lblDatabase"
        Me.lblDatabase.Size = New System.Drawing.Size(150, 20)
        Me.lblDatabase.Text = "Database"
        '
        'txtDatabase
        '
        Me.txtDatabase.Location = New System.Drawing.Point(170, 20)
        Me.txtDatabase.Name = "txtDatabase"
        Me.txtDatabase.Size = New System.Drawing.Size(270, 21)
        Me.txtDatabase.TabIndex = 0
        Me.txtDatabase.ReadOnly = True
        '
        'lblBackupFile
        '
        Me.lblBackupFile.Location = New System.Drawing.Point(12, 53)
        Me.lblBackupFile.Name = "lblBackupFile"
        Me.lblBackupFile.Size = New System.Drawing.Size(150, 20)
        Me.lblBackupFile.Text = "Back up File"
        '
        'txtBackupFile
        '
        Me.txtBackupFile.Location = New System.Drawing.Point(170, 50)
        Me.txtBackupFile.Name = "txtBackupFile"
        Me.txtBackupFile.Size = New System.Drawing.Size(270, 21)
        Me.txtBackupFile.TabIndex = 1
        '
        'cmdBackup
        '
        Me.cmdBackup.Location = New System.Drawing.Point(170, 90)
        Me.cmdBackup.Name = "cmdBackup"
        Me.cmdBackup.Size = New System.Drawing.Size(85, 35)
        Me.cmdBackup.TabIndex = 1
        Me.cmdBackup.Text = "&Back up"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(262, 90)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 35)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "&Close"
        '
        'frmDatabaseBackup
        '
        Me.ClientSize = New System.Drawing.Size(460, 140)
        Me.Controls.Add(Me.lblDatabase)
        Me.Controls.Add(Me.txtDatabase)
        Me.Controls.Add(Me.lblBackupFile)
        Me.Controls.Add(Me.txtBackupFile)
        Me.Controls.Add(Me.cmdBackup)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmDatabaseBackup"
        Me.Text = "Back up Data"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
