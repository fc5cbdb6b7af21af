Partial Class frmApplicationMessages
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lstApplicationMessages As System.Windows.Forms.ListBox
    Friend WithEvents cmbPrinterName As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtReason = New System.Windows.Forms.TextBox
        Me.cmdSelect = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.lstApplicationMessages = New System.Windows.Forms.ListBox
        Me.cmbPrinterName = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'txtReason
        '
        Me.txtReason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReason.Location = New System.Drawing.Point(5, 368)
        Me.txtReason.MaxLength = 50
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(272, 20)
        Me.txtReason.TabIndex = 11
        Me.txtReason.Text = ""
        '
        'cmdSelect
        '
        Me.cmdSelect.BackColor = System.Drawing.Color.FromArgb(CType(146, Byte), CType(185, Byte), CType(243, Byte))
        Me.cmdSelect.Location = New System.Drawing.Point(299, 175)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(93, 32)
        Me.cmdSelect.TabIndex = 10
        Me.cmdSelect.Text = "Select"
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.Color.FromArgb(CType(146, Byte), CType(185, Byte), CType(243, Byte))
        Me.cmdDelete.Location = New System.Drawing.Point(299, 129)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(93, 32)
        Me.cmdDelete.TabIndex = 9
        Me.cmdDelete.Text = "Delete"
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.Color.FromArgb(CType(146, Byte), CType(185, Byte), CType(243, Byte))
        Me.cmdAdd.Location = New System.Drawing.Point(159, 425)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(93, 32)
        Me.cmdAdd.TabIndex = 8
        Me.cmdAdd.Text = "Save"
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.FromArgb(CType(146, Byte), CType(185, Byte), CType(243, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(63, 425)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(93, 32)
        Me.cmdClose.TabIndex = 7
        Me.cmdClose.Text = "Close"
        '
        'lstApplicationMessages
        '
        Me.lstApplicationMessages.Location = New System.Drawing.Point(5, 10)
        Me.lstApplicationMessages.Name = "lstApplicationMessages"
        Me.lstApplicationMessages.Size = New System.Drawing.Size(273, 342)
        Me.lstApplicationMessages.TabIndex = 6
        '
        'cmbPrinterName
        '
        Me.cmbPrinterName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrinterName.Location = New System.Drawing.Point(5, 392)
        Me.cmbPrinterName.Name = "cmbPrinterName"
        Me.cmbPrinterName.Size = New System.Drawing.Size(273, 21)
        Me.cmbPrinterName.TabIndex = 12
        '
        'frmApplicationMessages
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(191, Byte), CType(226, Byte), CType(255, Byte))
        Me.ClientSize = New System.Drawing.Size(398, 464)
        Me.Controls.Add(Me.cmbPrinterName)
        Me.Controls.Add(Me.txtReason)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lstApplicationMessages)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmApplicationMessages"
        Me.Text = "Application Messages"
        Me.ResumeLayout(False)

    End Sub
End Class
