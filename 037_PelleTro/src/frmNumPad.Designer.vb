<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNumPad
    Inherits PelleTro.frmNumPad1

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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents txtDiscount As System.Windows.Forms.TextBox
    Public WithEvents cmdDot As System.Windows.Forms.Button
    Public WithEvents cmdPerc As System.Windows.Forms.Button
    Friend WithEvents lblAmt As System.Windows.Forms.Label
    Friend WithEvents lblPerc As System.Windows.Forms.Label
    Public WithEvents cmd00 As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblNumPadCaption As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtDiscount = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmd00 = New System.Windows.Forms.Button
        Me.cmdDot = New System.Windows.Forms.Button
        Me.cmdPerc = New System.Windows.Forms.Button
        Me.lblCaption = New System.Windows.Forms.Label
        Me.lblAmt = New System.Windows.Forms.Label
        Me.lblPerc = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblNumPadCaption = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmd9
        '
        Me.cmd9.Location = New System.Drawing.Point(15, 296)
        Me.cmd9.Name = "cmd9"
        '
        'cmd8
        '
        Me.cmd8.Location = New System.Drawing.Point(282, 208)
        Me.cmd8.Name = "cmd8"
        '
        'cmd7
        '
        Me.cmd7.Location = New System.Drawing.Point(193, 208)
        Me.cmd7.Name = "cmd7"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(194, 464)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(162, 74)
        '
        'cmd6
        '
        Me.cmd6.Location = New System.Drawing.Point(104, 208)
        Me.cmd6.Name = "cmd6"
        '
        'cmdBkp
        '
        Me.cmdBkp.Location = New System.Drawing.Point(282, 384)
        Me.cmdBkp.Name = "cmdBkp"
        Me.cmdBkp.Size = New System.Drawing.Size(74, 76)
        '
        'cmdExit
        '
        Me.cmdExit.ForeColor = System.Drawing.Color.Black
        Me.cmdExit.Location = New System.Drawing.Point(15, 384)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Text = "£/€"
        '
        'cmd5
        '
        Me.cmd5.Location = New System.Drawing.Point(15, 208)
        Me.cmd5.Name = "cmd5"
        '
        'cmd4
        '
        Me.cmd4.Location = New System.Drawing.Point(282, 120)
        Me.cmd4.Name = "cmd4"
        '
        'cmd3
        '
        Me.cmd3.Location = New System.Drawing.Point(193, 120)
        Me.cmd3.Name = "cmd3"
        '
        'cmd2
        '
        Me.cmd2.Location = New System.Drawing.Point(104, 120)
        Me.cmd2.Name = "cmd2"
        '
        'cmd1
        '
        Me.cmd1.Location = New System.Drawing.Point(15, 120)
        Me.cmd1.Name = "cmd1"
        '
        'cmdclear
        '
        Me.cmdclear.Location = New System.Drawing.Point(193, 384)
        Me.cmdclear.Name = "cmdclear"
        '
        'cmd0
        '
        Me.cmd0.Location = New System.Drawing.Point(104, 296)
        Me.cmd0.Name = "cmd0"
        '
        'txtDiscount
        '
        Me.txtDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscount.Location = New System.Drawing.Point(39, 53)
        Me.txtDiscount.MaxLength = 50
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.Size = New System.Drawing.Size(294, 31)
        Me.txtDiscount.TabIndex = 25
        Me.txtDiscount.Text = ""
        Me.txtDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Controls.Add(Me.cmd00)
        Me.Panel1.Controls.Add(Me.cmdDot)
        Me.Panel1.Controls.Add(Me.cmdPerc)
        Me.Panel1.Location = New System.Drawing.Point(7, 104)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(357, 442)
        Me.Panel1.TabIndex = 26
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.White
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClose.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdClose.Location = New System.Drawing.Point(8, 359)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(162, 74)
        Me.cmdClose.TabIndex = 25
        Me.cmdClose.Text = "CLOSE"
        '
        'cmd00
        '
        Me.cmd00.BackColor = System.Drawing.Color.White
        Me.cmd00.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd00.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd00.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd00.Location = New System.Drawing.Point(275, 185)
        Me.cmd00.Name = "cmd00"
        Me.cmd00.Size = New System.Drawing.Size(74, 74)
        Me.cmd00.TabIndex = 24
        Me.cmd00.Text = "00"
        '
        'cmdDot
        '
        Me.cmdDot.BackColor = System.Drawing.Color.White
        Me.cmdDot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDot.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDot.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdDot.Location = New System.Drawing.Point(185, 187)
        Me.cmdDot.Name = "cmdDot"
        Me.cmdDot.Size = New System.Drawing.Size(74, 74)
        Me.cmdDot.TabIndex = 22
        Me.cmdDot.Text = "."
        '
        'cmdPerc
        '
        Me.cmdPerc.BackColor = System.Drawing.Color.White
        Me.cmdPerc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPerc.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPerc.ForeColor = System.Drawing.Color.Black
        Me.cmdPerc.Location = New System.Drawing.Point(95, 280)
        Me.cmdPerc.Name = "cmdPerc"
        Me.cmdPerc.Size = New System.Drawing.Size(74, 74)
        Me.cmdPerc.TabIndex = 21
        Me.cmdPerc.Text = "%"
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.Location = New System.Drawing.Point(4, 3)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(220, 31)
        Me.lblCaption.TabIndex = 0
        Me.lblCaption.Text = "Number Pad"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAmt
        '
        Me.lblAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmt.Location = New System.Drawing.Point(14, 57)
        Me.lblAmt.Name = "lblAmt"
        Me.lblAmt.Size = New System.Drawing.Size(25, 22)
        Me.lblAmt.TabIndex = 28
        Me.lblAmt.Text = "£/€"
        Me.lblAmt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAmt.Visible = False
        '
        'lblPerc
        '
        Me.lblPerc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerc.Location = New System.Drawing.Point(337, 57)
        Me.lblPerc.Name = "lblPerc"
        Me.lblPerc.Size = New System.Drawing.Size(29, 22)
        Me.lblPerc.TabIndex = 29
        Me.lblPerc.Text = "%"
        Me.lblPerc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblNumPadCaption)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(371, 42)
        Me.Panel3.TabIndex = 30
        '
        'lblNumPadCaption
        '
        Me.lblNumPadCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumPadCaption.Location = New System.Drawing.Point(5, 4)
        Me.lblNumPadCaption.Name = "lblNumPadCaption"
        Me.lblNumPadCaption.Size = New System.Drawing.Size(220, 34)
        Me.lblNumPadCaption.TabIndex = 1
        Me.lblNumPadCaption.Text = "Number Pad"
        Me.lblNumPadCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmNumPad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(371, 560)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lblPerc)
        Me.Controls.Add(Me.lblAmt)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtDiscount)
        Me.Name = "frmNumPad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.Controls.SetChildIndex(Me.txtDiscount, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.lblAmt, 0)
        Me.Controls.SetChildIndex(Me.lblPerc, 0)
        Me.Controls.SetChildIndex(Me.Panel3, 0)
        Me.Controls.SetChildIndex(Me.cmd4, 0)
        Me.Controls.SetChildIndex(Me.cmd9, 0)
        Me.Controls.SetChildIndex(Me.cmd2, 0)
        Me.Controls.SetChildIndex(Me.cmdOK, 0)
        Me.Controls.SetChildIndex(Me.cmd5, 0)
        Me.Controls.SetChildIndex(Me.cmd1, 0)
        Me.Controls.SetChildIndex(Me.cmdclear, 0)
        Me.Controls.SetChildIndex(Me.cmd3, 0)
        Me.Controls.SetChildIndex(Me.cmd7, 0)
        Me.Controls.SetChildIndex(Me.cmd8, 0)
        Me.Controls.SetChildIndex(Me.cmd0, 0)
        Me.Controls.SetChildIndex(Me.cmd6, 0)
        Me.Controls.SetChildIndex(Me.cmdBkp, 0)
        Me.Controls.SetChildIndex(Me.cmdExit, 0)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
