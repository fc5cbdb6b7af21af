<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNumPad1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents cmd6 As System.Windows.Forms.Button
    Public WithEvents cmd8 As System.Windows.Forms.Button
    Public WithEvents cmd7 As System.Windows.Forms.Button
    Public WithEvents cmd3 As System.Windows.Forms.Button
    Public WithEvents cmd1 As System.Windows.Forms.Button
    Public WithEvents cmd5 As System.Windows.Forms.Button
    Public WithEvents cmd2 As System.Windows.Forms.Button
    Public WithEvents cmd9 As System.Windows.Forms.Button
    Public WithEvents cmd4 As System.Windows.Forms.Button
    Public WithEvents cmd0 As System.Windows.Forms.Button
    Public WithEvents cmdclear As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdBkp As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmd6 = New System.Windows.Forms.Button
        Me.cmd0 = New System.Windows.Forms.Button
        Me.cmd8 = New System.Windows.Forms.Button
        Me.cmd7 = New System.Windows.Forms.Button
        Me.cmd3 = New System.Windows.Forms.Button
        Me.cmdclear = New System.Windows.Forms.Button
        Me.cmd1 = New System.Windows.Forms.Button
        Me.cmd5 = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmd2 = New System.Windows.Forms.Button
        Me.cmd9 = New System.Windows.Forms.Button
        Me.cmd4 = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdBkp = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmd6
        '
        Me.cmd6.BackColor = System.Drawing.Color.White
        Me.cmd6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd6.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd6.Location = New System.Drawing.Point(178, 122)
        Me.cmd6.Name = "cmd6"
        Me.cmd6.Size = New System.Drawing.Size(74, 74)
        Me.cmd6.TabIndex = 17
        Me.cmd6.Text = "6"
        '
        'cmd0
        '
        Me.cmd0.BackColor = System.Drawing.Color.White
        Me.cmd0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd0.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd0.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd0.Location = New System.Drawing.Point(2, 298)
        Me.cmd0.Name = "cmd0"
        Me.cmd0.Size = New System.Drawing.Size(74, 74)
        Me.cmd0.TabIndex = 10
        Me.cmd0.Text = "0"
        '
        'cmd8
        '
        Me.cmd8.BackColor = System.Drawing.Color.White
        Me.cmd8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd8.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd8.Location = New System.Drawing.Point(90, 210)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.Size = New System.Drawing.Size(74, 74)
        Me.cmd8.TabIndex = 20
        Me.cmd8.Text = "8"
        '
        'cmd7
        '
        Me.cmd7.BackColor = System.Drawing.Color.White
        Me.cmd7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd7.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd7.Location = New System.Drawing.Point(2, 210)
        Me.cmd7.Name = "cmd7"
        Me.cmd7.Size = New System.Drawing.Size(74, 74)
        Me.cmd7.TabIndex = 19
        Me.cmd7.Text = "7"
        '
        'cmd3
        '
        Me.cmd3.BackColor = System.Drawing.Color.White
        Me.cmd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd3.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd3.Location = New System.Drawing.Point(178, 34)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.Size = New System.Drawing.Size(74, 74)
        Me.cmd3.TabIndex = 13
        Me.cmd3.Text = "3"
        '
        'cmdclear
        '
        Me.cmdclear.BackColor = System.Drawing.Color.White
        Me.cmdclear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdclear.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdclear.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdclear.Location = New System.Drawing.Point(90, 298)
        Me.cmdclear.Name = "cmdclear"
        Me.cmdclear.Size = New System.Drawing.Size(74, 74)
        Me.cmdclear.TabIndex = 16
        Me.cmdclear.Text = "CLEAR"
        '
        'cmd1
        '
        Me.cmd1.BackColor = System.Drawing.Color.White
        Me.cmd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd1.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd1.Location = New System.Drawing.Point(2, 34)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(74, 74)
        Me.cmd1.TabIndex = 11
        Me.cmd1.Text = "1"
        '
        'cmd5
        '
        Me.cmd5.BackColor = System.Drawing.Color.White
        Me.cmd5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd5.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd5.Location = New System.Drawing.Point(90, 122)
        Me.cmd5.Name = "cmd5"
        Me.cmd5.Size = New System.Drawing.Size(74, 74)
        Me.cmd5.TabIndex = 15
        Me.cmd5.Text = "5"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.White
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOK.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdOK.Location = New System.Drawing.Point(178, 298)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(74, 162)
        Me.cmdOK.TabIndex = 18
        Me.cmdOK.Text = "O.K"
        '
        'cmd2
        '
        Me.cmd2.BackColor = System.Drawing.Color.White
        Me.cmd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd2.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd2.Location = New System.Drawing.Point(90, 34)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(74, 74)
        Me.cmd2.TabIndex = 12
        Me.cmd2.Text = "2"
        '
        'cmd9
        '
        Me.cmd9.BackColor = System.Drawing.Color.White
        Me.cmd9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd9.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd9.Location = New System.Drawing.Point(178, 210)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.Size = New System.Drawing.Size(74, 74)
        Me.cmd9.TabIndex = 21
        Me.cmd9.Text = "9"
        '
        'cmd4
        '
        Me.cmd4.BackColor = System.Drawing.Color.White
        Me.cmd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd4.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd4.Location = New System.Drawing.Point(2, 122)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(74, 74)
        Me.cmd4.TabIndex = 14
        Me.cmd4.Text = "4"
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.White
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdExit.Location = New System.Drawing.Point(2, 387)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(74, 74)
        Me.cmdExit.TabIndex = 22
        Me.cmdExit.Text = "EXIT"
        '
        'cmdBkp
        '
        Me.cmdBkp.BackColor = System.Drawing.Color.White
        Me.cmdBkp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBkp.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBkp.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdBkp.Location = New System.Drawing.Point(90, 387)
        Me.cmdBkp.Name = "cmdBkp"
        Me.cmdBkp.Size = New System.Drawing.Size(74, 74)
        Me.cmdBkp.TabIndex = 23
        Me.cmdBkp.Text = "BKP"
        '
        'frmNumPad1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(255, 462)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdBkp)
        Me.Controls.Add(Me.cmd6)
        Me.Controls.Add(Me.cmd0)
        Me.Controls.Add(Me.cmd8)
        Me.Controls.Add(Me.cmd7)
        Me.Controls.Add(Me.cmd3)
        Me.Controls.Add(Me.cmdclear)
        Me.Controls.Add(Me.cmd1)
        Me.Controls.Add(Me.cmd5)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmd2)
        Me.Controls.Add(Me.cmd9)
        Me.Controls.Add(Me.cmd4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmNumPad1"
        Me.Text = "frmNumPad1"
        Me.ResumeLayout(False)

    End Sub

End Class
