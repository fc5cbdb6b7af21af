Partial Class frmApplicationMsgs_Printing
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

    Public WithEvents ManageTables1 As TableManagement.ManageTables
    Friend WithEvents cmdSendMsgs As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ManageTables1 = New TableManagement.ManageTables
        Me.cmdSendMsgs = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ManageTables1
        '
        Me.ManageTables1.BackColor = System.Drawing.Color.AliceBlue
        Me.ManageTables1.Location = New System.Drawing.Point(0, 0)
        Me.ManageTables1.Name = "ManageTables1"
        Me.ManageTables1.Size = New System.Drawing.Size(602, 730)
        Me.ManageTables1.TabIndex = 0
        '
        'cmdSendMsgs
        '
        Me.cmdSendMsgs.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdSendMsgs.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSendMsgs.Location = New System.Drawing.Point(120, 681)
        Me.cmdSendMsgs.Name = "cmdSendMsgs"
        Me.cmdSendMsgs.Size = New System.Drawing.Size(122, 50)
        Me.cmdSendMsgs.TabIndex = 1
        Me.cmdSendMsgs.Text = "Confirm"
        '
        'frmApplicationMsgs_Printing
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(604, 730)
        Me.Controls.Add(Me.cmdSendMsgs)
        Me.Controls.Add(Me.ManageTables1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmApplicationMsgs_Printing"
        Me.Text = "Print Application Messages"
        Me.ResumeLayout(False)

    End Sub
End Class
