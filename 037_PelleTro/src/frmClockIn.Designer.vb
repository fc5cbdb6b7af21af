<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClockIn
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdBkp = New System.Windows.Forms.Button()
        Me.cmd6 = New System.Windows.Forms.Button()
        Me.cmd0 = New System.Windows.Forms.Button()
        Me.cmd8 = New System.Windows.Forms.Button()
        Me.cmd7 = New System.Windows.Forms.Button()
        Me.cmd3 = New System.Windows.Forms.Button()
        Me.cmdclear = New System.Windows.Forms.Button()
        Me.cmd1 = New System.Windows.Forms.Button()
        Me.cmd5 = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmd2 = New System.Windows.Forms.Button()
        Me.cmd9 = New System.Windows.Forms.Button()
        Me.cmd4 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtSwipeID = New System.Windows.Forms.TextBox()
        Me.lblSwipeID = New System.Windows.Forms.Label()
        Me.txtUserCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPasscode = New System.Windows.Forms.TextBox()
        Me.cmdSignIn = New System.Windows.Forms.Button()
        Me.cmdSignOut = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblUserDetails = New System.Windows.Forms.Label()
        Me.lblLastClockedIn = New System.Windows.Forms.Label()
        Me.cmdAdjustSignOut = New System.Windows.Forms.Button()
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblTime)
        Me.Panel2.Controls.Add(Me.lblCaption)
        Me.Panel2.Location = New System.Drawing.Point(-1, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1025, 47)
        Me.Panel2.TabIndex = 30
        '
        'lblTime
        '
        Me.lblTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.Location = New System.Drawing.Point(827, 10)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(183, 25)
        Me.lblTime.TabIndex = 1
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.Location = New System.Drawing.Point(11, 10)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(247, 25)
        Me.lblCaption.TabIndex = 0
        Me.lblCaption.Text = "Obsatia Sign In/Sign Out"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.White
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdExit.Location = New System.Drawing.Point(381, 632)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(74, 74)
        Me.cmdExit.TabIndex = 43
        Me.cmdExit.Text = "EXIT"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdBkp
        '
        Me.cmdBkp.BackColor = System.Drawing.Color.White
        Me.cmdBkp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBkp.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBkp.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdBkp.Location = New System.Drawing.Point(469, 632)
        Me.cmdBkp.Name = "cmdBkp"
        Me.cmdBkp.Size = New System.Drawing.Size(74, 74)
        Me.cmdBkp.TabIndex = 44
        Me.cmdBkp.Text = "BKP"
        Me.cmdBkp.UseVisualStyleBackColor = False
        '
        'cmd6
        '
        Me.cmd6.BackColor = System.Drawing.Color.White
        Me.cmd6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd6.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd6.Location = New System.Drawing.Point(557, 368)
        Me.cmd6.Name = "cmd6"
        Me.cmd6.Size = New System.Drawing.Size(74, 74)
        Me.cmd6.TabIndex = 38
        Me.cmd6.Text = "6"
        Me.cmd6.UseVisualStyleBackColor = False
        '
        'cmd0
        '
        Me.cmd0.BackColor = System.Drawing.Color.White
        Me.cmd0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd0.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd0.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd0.Location = New System.Drawing.Point(381, 544)
        Me.cmd0.Name = "cmd0"
        Me.cmd0.Size = New System.Drawing.Size(74, 74)
        Me.cmd0.TabIndex = 31
        Me.cmd0.Text = "0"
        Me.cmd0.UseVisualStyleBackColor = False
        '
        'cmd8
        '
        Me.cmd8.BackColor = System.Drawing.Color.White
        Me.cmd8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd8.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd8.Location = New System.Drawing.Point(469, 456)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.Size = New System.Drawing.Size(74, 74)
        Me.cmd8.TabIndex = 41
        Me.cmd8.Text = "8"
        Me.cmd8.UseVisualStyleBackColor = False
        '
        'cmd7
        '
        Me.cmd7.BackColor = System.Drawing.Color.White
        Me.cmd7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd7.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd7.Location = New System.Drawing.Point(381, 456)
        Me.cmd7.Name = "cmd7"
        Me.cmd7.Size = New System.Drawing.Size(74, 74)
        Me.cmd7.TabIndex = 40
        Me.cmd7.Text = "7"
        Me.cmd7.UseVisualStyleBackColor = False
        '
        'cmd3
        '
        Me.cmd3.BackColor = System.Drawing.Color.White
        Me.cmd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd3.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd3.Location = New System.Drawing.Point(557, 280)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.Size = New System.Drawing.Size(74, 74)
        Me.cmd3.TabIndex = 34
        Me.cmd3.Text = "3"
        Me.cmd3.UseVisualStyleBackColor = False
        '
        'cmdclear
        '
        Me.cmdclear.BackColor = System.Drawing.Color.White
        Me.cmdclear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdclear.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdclear.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdclear.Location = New System.Drawing.Point(469, 544)
        Me.cmdclear.Name = "cmdclear"
        Me.cmdclear.Size = New System.Drawing.Size(74, 74)
        Me.cmdclear.TabIndex = 37
        Me.cmdclear.Text = "CLEAR"
        Me.cmdclear.UseVisualStyleBackColor = False
        '
        'cmd1
        '
        Me.cmd1.BackColor = System.Drawing.Color.White
        Me.cmd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd1.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd1.Location = New System.Drawing.Point(381, 280)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(74, 74)
        Me.cmd1.TabIndex = 32
        Me.cmd1.Text = "1"
        Me.cmd1.UseVisualStyleBackColor = False
        '
        'cmd5
        '
        Me.cmd5.BackColor = System.Drawing.Color.White
        Me.cmd5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd5.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd5.Location = New System.Drawing.Point(469, 368)
        Me.cmd5.Name = "cmd5"
        Me.cmd5.Size = New System.Drawing.Size(74, 74)
        Me.cmd5.TabIndex = 36
        Me.cmd5.Text = "5"
        Me.cmd5.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.White
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOK.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdOK.Location = New System.Drawing.Point(557, 544)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(74, 162)
        Me.cmdOK.TabIndex = 39
        Me.cmdOK.Text = "O.K"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmd2
        '
        Me.cmd2.BackColor = System.Drawing.Color.White
        Me.cmd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd2.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd2.Location = New System.Drawing.Point(469, 280)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(74, 74)
        Me.cmd2.TabIndex = 33
        Me.cmd2.Text = "2"
        Me.cmd2.UseVisualStyleBackColor = False
        '
        'cmd9
        '
        Me.cmd9.BackColor = System.Drawing.Color.White
        Me.cmd9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd9.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd9.Location = New System.Drawing.Point(557, 456)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.Size = New System.Drawing.Size(74, 74)
        Me.cmd9.TabIndex = 42
        Me.cmd9.Text = "9"
        Me.cmd9.UseVisualStyleBackColor = False
        '
        'cmd4
        '
        Me.cmd4.BackColor = System.Drawing.Color.White
        Me.cmd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd4.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd4.Location = New System.Drawing.Point(381, 368)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(74, 74)
        Me.cmd4.TabIndex = 35
        Me.cmd4.Text = "4"
        Me.cmd4.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(264, 266)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(492, 445)
        Me.Panel3.TabIndex = 46
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtSwipeID)
        Me.Panel1.Controls.Add(Me.lblSwipeID)
        Me.Panel1.Controls.Add(Me.txtUserCode)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtPasscode)
        Me.Panel1.Location = New System.Drawing.Point(264, 107)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(492, 157)
        Me.Panel1.TabIndex = 47
        '
        'txtSwipeID
        '
        Me.txtSwipeID.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSwipeID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSwipeID.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSwipeID.Location = New System.Drawing.Point(232, 8)
        Me.txtSwipeID.MaxLength = 100
        Me.txtSwipeID.Name = "txtSwipeID"
        Me.txtSwipeID.PasswordChar = "*"c
        Me.txtSwipeID.Size = New System.Drawing.Size(244, 35)
        Me.txtSwipeID.TabIndex = 25
        '
        'lblSwipeID
        '
        Me.lblSwipeID.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSwipeID.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSwipeID.ForeColor = System.Drawing.Color.Black
        Me.lblSwipeID.Location = New System.Drawing.Point(33, 8)
        Me.lblSwipeID.Name = "lblSwipeID"
        Me.lblSwipeID.Size = New System.Drawing.Size(180, 35)
        Me.lblSwipeID.TabIndex = 26
        Me.lblSwipeID.Text = "Swipe ID"
        '
        'txtUserCode
        '
        Me.txtUserCode.BackColor = System.Drawing.Color.White
        Me.txtUserCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserCode.Location = New System.Drawing.Point(232, 67)
        Me.txtUserCode.MaxLength = 20
        Me.txtUserCode.Name = "txtUserCode"
        Me.txtUserCode.Size = New System.Drawing.Size(197, 35)
        Me.txtUserCode.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(33, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(180, 35)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Pass Code"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(33, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 35)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "User Code"
        '
        'txtPasscode
        '
        Me.txtPasscode.BackColor = System.Drawing.Color.White
        Me.txtPasscode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPasscode.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPasscode.Location = New System.Drawing.Point(232, 111)
        Me.txtPasscode.MaxLength = 20
        Me.txtPasscode.Name = "txtPasscode"
        Me.txtPasscode.PasswordChar = "*"c
        Me.txtPasscode.Size = New System.Drawing.Size(197, 35)
        Me.txtPasscode.TabIndex = 1
        '
        'cmdSignIn
        '
        Me.cmdSignIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdSignIn.Enabled = False
        Me.cmdSignIn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSignIn.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSignIn.ForeColor = System.Drawing.Color.White
        Me.cmdSignIn.Location = New System.Drawing.Point(809, 197)
        Me.cmdSignIn.Name = "cmdSignIn"
        Me.cmdSignIn.Size = New System.Drawing.Size(193, 116)
        Me.cmdSignIn.TabIndex = 48
        Me.cmdSignIn.Text = "Sign &In"
        Me.cmdSignIn.UseVisualStyleBackColor = False
        '
        'cmdSignOut
        '
        Me.cmdSignOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdSignOut.Enabled = False
        Me.cmdSignOut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSignOut.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSignOut.ForeColor = System.Drawing.Color.White
        Me.cmdSignOut.Location = New System.Drawing.Point(809, 325)
        Me.cmdSignOut.Name = "cmdSignOut"
        Me.cmdSignOut.Size = New System.Drawing.Size(193, 116)
        Me.cmdSignOut.TabIndex = 49
        Me.cmdSignOut.Text = "Sign &Out"
        Me.cmdSignOut.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'lblUserDetails
        '
        Me.lblUserDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDetails.ForeColor = System.Drawing.Color.Red
        Me.lblUserDetails.Location = New System.Drawing.Point(263, 49)
        Me.lblUserDetails.Name = "lblUserDetails"
        Me.lblUserDetails.Size = New System.Drawing.Size(494, 25)
        Me.lblUserDetails.TabIndex = 50
        '
        'lblLastClockedIn
        '
        Me.lblLastClockedIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastClockedIn.ForeColor = System.Drawing.Color.Navy
        Me.lblLastClockedIn.Location = New System.Drawing.Point(263, 80)
        Me.lblLastClockedIn.Name = "lblLastClockedIn"
        Me.lblLastClockedIn.Size = New System.Drawing.Size(494, 25)
        Me.lblLastClockedIn.TabIndex = 51
        '
        'cmdAdjustSignOut
        '
        Me.cmdAdjustSignOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdAdjustSignOut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAdjustSignOut.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdjustSignOut.ForeColor = System.Drawing.Color.White
        Me.cmdAdjustSignOut.Location = New System.Drawing.Point(809, 453)
        Me.cmdAdjustSignOut.Name = "cmdAdjustSignOut"
        Me.cmdAdjustSignOut.Size = New System.Drawing.Size(193, 116)
        Me.cmdAdjustSignOut.TabIndex = 52
        Me.cmdAdjustSignOut.Text = "&Adjust Sign Out"
        Me.cmdAdjustSignOut.UseVisualStyleBackColor = False
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmClockIn
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1022, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdAdjustSignOut)
        Me.Controls.Add(Me.lblLastClockedIn)
        Me.Controls.Add(Me.lblUserDetails)
        Me.Controls.Add(Me.cmdSignOut)
        Me.Controls.Add(Me.cmdSignIn)
        Me.Controls.Add(Me.Panel1)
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
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmClockIn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdBkp As System.Windows.Forms.Button
    Public WithEvents cmd6 As System.Windows.Forms.Button
    Public WithEvents cmd0 As System.Windows.Forms.Button
    Public WithEvents cmd8 As System.Windows.Forms.Button
    Public WithEvents cmd7 As System.Windows.Forms.Button
    Public WithEvents cmd3 As System.Windows.Forms.Button
    Public WithEvents cmdclear As System.Windows.Forms.Button
    Public WithEvents cmd1 As System.Windows.Forms.Button
    Public WithEvents cmd5 As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmd2 As System.Windows.Forms.Button
    Public WithEvents cmd9 As System.Windows.Forms.Button
    Public WithEvents cmd4 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtUserCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPasscode As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Public WithEvents cmdSignIn As System.Windows.Forms.Button
    Public WithEvents cmdSignOut As System.Windows.Forms.Button
    Friend WithEvents lblUserDetails As System.Windows.Forms.Label
    Friend WithEvents lblLastClockedIn As System.Windows.Forms.Label
    Public WithEvents cmdAdjustSignOut As System.Windows.Forms.Button
    Friend WithEvents txtSwipeID As System.Windows.Forms.TextBox
    Friend WithEvents lblSwipeID As System.Windows.Forms.Label
End Class
