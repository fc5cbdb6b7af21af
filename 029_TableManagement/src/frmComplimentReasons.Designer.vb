<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComplimentReasons
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lstComplimentReasons = New System.Windows.Forms.ListBox
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdSelect = New System.Windows.Forms.Button
        Me.txtReason = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lstComplimentReasons
        '
        Me.lstComplimentReasons.Location = New System.Drawing.Point(15, 10)
        Me.lstComplimentReasons.Name = "lstComplimentReasons"
        Me.lstComplimentReasons.Size = New System.Drawing.Size(273, 342)
        Me.lstComplimentReasons.TabIndex = 0
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cmdClose.Location = New System.Drawing.Point(73, 425)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(93, 32)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "Close"
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cmdAdd.Location = New System.Drawing.Point(169, 425)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(93, 32)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cmdDelete.Location = New System.Drawing.Point(309, 129)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(93, 32)
        Me.cmdDelete.TabIndex = 3
        Me.cmdDelete.Text = "Delete"
        '
        'cmdSelect
        '
        Me.cmdSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.cmdSelect.Location = New System.Drawing.Point(309, 175)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(93, 32)
        Me.cmdSelect.TabIndex = 4
        Me.cmdSelect.Text = "Select"
        '
        'txtReason
        '
        Me.txtReason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReason.Location = New System.Drawing.Point(18, 378)
        Me.txtReason.MaxLength = 50
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(272, 20)
        Me.txtReason.TabIndex = 5
        Me.txtReason.Text = ""
        '
        'frmComplimentReasons
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(420, 465)
        Me.Controls.Add(Me.txtReason)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lstComplimentReasons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmComplimentReasons"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Compliment Reasons"
        Me.ResumeLayout(False)

    End Sub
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lstComplimentReasons As System.Windows.Forms.ListBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
#End Region

End Class
