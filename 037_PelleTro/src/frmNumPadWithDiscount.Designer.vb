<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNumPadWithDiscount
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
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents lblPerc As System.Windows.Forms.Label
    Friend WithEvents lblAmt As System.Windows.Forms.Label
    Friend WithEvents txtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents cmd00 As System.Windows.Forms.Button
    Public WithEvents cmdDot As System.Windows.Forms.Button
    Public WithEvents cmdPerc As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstDiscountReason As System.Windows.Forms.ListBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCaption = New System.Windows.Forms.Label
        Me.lblPerc = New System.Windows.Forms.Label
        Me.lblAmt = New System.Windows.Forms.Label
        Me.txtDiscount = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lstDiscountReason = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmd00 = New System.Windows.Forms.Button
        Me.cmdDot = New System.Windows.Forms.Button
        Me.cmdPerc = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmd9
        '
        Me.cmd9.Location = New System.Drawing.Point(11, 267)
        Me.cmd9.Name = "cmd9"
        '
        'cmd8
        '
        Me.cmd8.Location = New System.Drawing.Point(271, 177)
        Me.cmd8.Name = "cmd8"
        '
        'cmd7
        '
        Me.cmd7.Location = New System.Drawing.Point(185, 177)
        Me.cmd7.Name = "cmd7"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(186, 440)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(161, 74)
        '
        'cmd6
        '
        Me.cmd6.Location = New System.Drawing.Point(98, 177)
        Me.cmd6.Name = "cmd6"
        '
        'cmdBkp
        '
        Me.cmdBkp.Location = New System.Drawing.Point(271, 354)
        Me.cmdBkp.Name = "cmdBkp"
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(11, 354)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Text = "£/€"
        '
        'cmd5
        '
        Me.cmd5.Location = New System.Drawing.Point(11, 177)
        Me.cmd5.Name = "cmd5"
        '
        'cmd4
        '
        Me.cmd4.Location = New System.Drawing.Point(271, 90)
        Me.cmd4.Name = "cmd4"
        '
        'cmd3
        '
        Me.cmd3.Location = New System.Drawing.Point(185, 90)
        Me.cmd3.Name = "cmd3"
        '
        'cmd2
        '
        Me.cmd2.Location = New System.Drawing.Point(98, 90)
        Me.cmd2.Name = "cmd2"
        '
        'cmd1
        '
        Me.cmd1.Location = New System.Drawing.Point(11, 90)
        Me.cmd1.Name = "cmd1"
        '
        'cmdclear
        '
        Me.cmdclear.Location = New System.Drawing.Point(185, 354)
        Me.cmdclear.Name = "cmdclear"
        '
        'cmd0
        '
        Me.cmd0.Location = New System.Drawing.Point(98, 267)
        Me.cmd0.Name = "cmd0"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblCaption)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(740, 36)
        Me.Panel2.TabIndex = 28
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.Location = New System.Drawing.Point(1, -1)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(220, 34)
        Me.lblCaption.TabIndex = 0
        Me.lblCaption.Text = "Number Pad"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPerc
        '
        Me.lblPerc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerc.Location = New System.Drawing.Point(323, 48)
        Me.lblPerc.Name = "lblPerc"
        Me.lblPerc.Size = New System.Drawing.Size(29, 22)
        Me.lblPerc.TabIndex = 32
        Me.lblPerc.Text = "%"
        Me.lblPerc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAmt
        '
        Me.lblAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmt.Location = New System.Drawing.Point(4, 48)
        Me.lblAmt.Name = "lblAmt"
        Me.lblAmt.Size = New System.Drawing.Size(24, 22)
        Me.lblAmt.TabIndex = 31
        Me.lblAmt.Text = "£/€"
        Me.lblAmt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAmt.Visible = False
        '
        'txtDiscount
        '
        Me.txtDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscount.Location = New System.Drawing.Point(28, 44)
        Me.txtDiscount.MaxLength = 50
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.Size = New System.Drawing.Size(291, 31)
        Me.txtDiscount.TabIndex = 30
        Me.txtDiscount.Text = ""
        Me.txtDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lstDiscountReason)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmd00)
        Me.Panel1.Controls.Add(Me.cmdDot)
        Me.Panel1.Controls.Add(Me.cmdPerc)
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Location = New System.Drawing.Point(4, 78)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(730, 442)
        Me.Panel1.TabIndex = 33
        '
        'lstDiscountReason
        '
        Me.lstDiscountReason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstDiscountReason.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDiscountReason.ItemHeight = 25
        Me.lstDiscountReason.Location = New System.Drawing.Point(347, 58)
        Me.lstDiscountReason.Name = "lstDiscountReason"
        Me.lstDiscountReason.Size = New System.Drawing.Size(372, 377)
        Me.lstDiscountReason.TabIndex = 37
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(354, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 34)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Discount Reason"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmd00
        '
        Me.cmd00.BackColor = System.Drawing.Color.White
        Me.cmd00.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd00.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd00.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd00.Location = New System.Drawing.Point(267, 188)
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
        Me.cmdDot.Location = New System.Drawing.Point(180, 188)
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
        Me.cmdPerc.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdPerc.Location = New System.Drawing.Point(93, 275)
        Me.cmdPerc.Name = "cmdPerc"
        Me.cmdPerc.Size = New System.Drawing.Size(74, 74)
        Me.cmdPerc.TabIndex = 21
        Me.cmdPerc.Text = "%"
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.White
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClose.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdClose.Location = New System.Drawing.Point(8, 360)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(162, 74)
        Me.cmdClose.TabIndex = 23
        Me.cmdClose.Text = "CLOSE"
        '
        'frmNumPadWithDiscount
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(735, 523)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtDiscount)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblPerc)
        Me.Controls.Add(Me.lblAmt)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "frmNumPadWithDiscount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.lblAmt, 0)
        Me.Controls.SetChildIndex(Me.lblPerc, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.txtDiscount, 0)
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
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
