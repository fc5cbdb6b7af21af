<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DefaultPanelControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnl_Products1 As System.Windows.Forms.Panel
    Friend WithEvents pnl_Products2 As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnl_Products1 = New System.Windows.Forms.Panel()
        Me.pnl_Products2 = New System.Windows.Forms.Panel()
        Me.pnl_Products1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Products1
        '
        Me.pnl_Products1.Controls.Add(Me.pnl_Products2)
        Me.pnl_Products1.Location = New System.Drawing.Point(2, 1)
        Me.pnl_Products1.Name = "pnl_Products1"
        Me.pnl_Products1.Size = New System.Drawing.Size(468, 336)
        Me.pnl_Products1.TabIndex = 176
        '
        'pnl_Products2
        '
        Me.pnl_Products2.AutoScroll = True
        Me.pnl_Products2.BackColor = System.Drawing.Color.SteelBlue
        Me.pnl_Products2.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Products2.Name = "pnl_Products2"
        Me.pnl_Products2.Size = New System.Drawing.Size(510, 336)
        Me.pnl_Products2.TabIndex = 174
        '
        'DefaultPanelControl
        '
        Me.Controls.Add(Me.pnl_Products1)
        Me.Name = "DefaultPanelControl"
        Me.Size = New System.Drawing.Size(470, 339)
        Me.pnl_Products1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
