<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits frmNumPad1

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
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPasscode As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtUserCode As System.Windows.Forms.TextBox
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents txtSwipeID As System.Windows.Forms.TextBox
    Friend WithEvents lblSwipeID As System.Windows.Forms.Label
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents cmdClockIn As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtSwipeID = New System.Windows.Forms.TextBox()
        Me.lblSwipeID = New System.Windows.Forms.Label()
        Me.txtUserCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPasscode = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdClockIn = New System.Windows.Forms.Button()
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmd6
        '
        Me.cmd6.Location = New System.Drawing.Point(563, 430)
        Me.cmd6.Size = New System.Drawing.Size(74, 59)
        '
        'cmd8
        '
        Me.cmd8.Location = New System.Drawing.Point(475, 497)
        Me.cmd8.Size = New System.Drawing.Size(74, 59)
        '
        'cmd7
        '
        Me.cmd7.Location = New System.Drawing.Point(387, 497)
        Me.cmd7.Size = New System.Drawing.Size(74, 59)
        '
        'cmd3
        '
        Me.cmd3.Location = New System.Drawing.Point(563, 363)
        Me.cmd3.Size = New System.Drawing.Size(74, 59)
        '
        'cmd1
        '
        Me.cmd1.Location = New System.Drawing.Point(387, 363)
        Me.cmd1.Size = New System.Drawing.Size(74, 59)
        '
        'cmd5
        '
        Me.cmd5.Location = New System.Drawing.Point(475, 430)
        Me.cmd5.Size = New System.Drawing.Size(74, 59)
        '
        'cmd2
        '
        Me.cmd2.Location = New System.Drawing.Point(475, 363)
        Me.cmd2.Size = New System.Drawing.Size(74, 59)
        '
        'cmd9
        '
        Me.cmd9.Location = New System.Drawing.Point(563, 497)
        Me.cmd9.Size = New System.Drawing.Size(74, 59)
        '
        'cmd4
        '
        Me.cmd4.Location = New System.Drawing.Point(387, 430)
        Me.cmd4.Size = New System.Drawing.Size(74, 59)
        '
        'cmd0
        '
        Me.cmd0.Location = New System.Drawing.Point(387, 564)
        Me.cmd0.Size = New System.Drawing.Size(74, 59)
        '
        'cmdclear
        '
        Me.cmdclear.Location = New System.Drawing.Point(475, 564)
        Me.cmdclear.Size = New System.Drawing.Size(74, 59)
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(563, 564)
        Me.cmdOK.Size = New System.Drawing.Size(74, 125)
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(387, 631)
        Me.cmdExit.Size = New System.Drawing.Size(74, 59)
        '
        'cmdBkp
        '
        Me.cmdBkp.Location = New System.Drawing.Point(475, 631)
        Me.cmdBkp.Size = New System.Drawing.Size(74, 59)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.txtSwipeID)
        Me.Panel2.Controls.Add(Me.lblSwipeID)
        Me.Panel2.Controls.Add(Me.txtUserCode)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txtPasscode)
        Me.Panel2.Location = New System.Drawing.Point(1, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(489, 154)
        Me.Panel2.TabIndex = 1
        '
        'txtSwipeID
        '
        Me.txtSwipeID.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSwipeID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSwipeID.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSwipeID.Location = New System.Drawing.Point(192, 8)
        Me.txtSwipeID.MaxLength = 20
        Me.txtSwipeID.Name = "txtSwipeID"
        Me.txtSwipeID.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.NetResize1.SetResizeTextBoxMultiline(Me.txtSwipeID, True)
        Me.txtSwipeID.Size = New System.Drawing.Size(244, 46)
        Me.txtSwipeID.TabIndex = 0
        '
        'lblSwipeID
        '
        Me.lblSwipeID.BackColor = System.Drawing.Color.Transparent
        Me.lblSwipeID.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSwipeID.ForeColor = System.Drawing.Color.Black
        Me.lblSwipeID.Location = New System.Drawing.Point(40, 14)
        Me.lblSwipeID.Name = "lblSwipeID"
        Me.lblSwipeID.Size = New System.Drawing.Size(141, 35)
        Me.lblSwipeID.TabIndex = 26
        Me.lblSwipeID.Text = "Swipe ID"
        '
        'txtUserCode
        '
        Me.txtUserCode.BackColor = System.Drawing.Color.MintCream
        Me.txtUserCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserCode.Location = New System.Drawing.Point(192, 60)
        Me.txtUserCode.MaxLength = 20
        Me.txtUserCode.Name = "txtUserCode"
        Me.NetResize1.SetResizeTextBoxMultiline(Me.txtUserCode, True)
        Me.txtUserCode.Size = New System.Drawing.Size(244, 38)
        Me.txtUserCode.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(40, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 35)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Pass Code"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(40, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 35)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "User Code"
        '
        'txtPasscode
        '
        Me.txtPasscode.BackColor = System.Drawing.Color.MintCream
        Me.txtPasscode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPasscode.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPasscode.Location = New System.Drawing.Point(192, 104)
        Me.txtPasscode.MaxLength = 20
        Me.txtPasscode.Name = "txtPasscode"
        Me.txtPasscode.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.NetResize1.SetResizeTextBoxMultiline(Me.txtPasscode, True)
        Me.txtPasscode.Size = New System.Drawing.Size(244, 46)
        Me.txtPasscode.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.cmdClockIn)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(264, 201)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(491, 501)
        Me.Panel1.TabIndex = 24
        '
        'cmdClockIn
        '
        Me.cmdClockIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdClockIn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdClockIn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClockIn.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClockIn.ForeColor = System.Drawing.Color.White
        Me.cmdClockIn.Location = New System.Drawing.Point(406, 409)
        Me.cmdClockIn.Name = "cmdClockIn"
        Me.cmdClockIn.Size = New System.Drawing.Size(81, 79)
        Me.cmdClockIn.TabIndex = 212
        Me.cmdClockIn.Text = "Clock In"
        Me.cmdClockIn.UseVisualStyleBackColor = False
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.BackColor = System.Drawing.SystemColors.Window
        Me.C1FlexGrid1.ColumnInfo = "10,1,0,0,0,75,Columns:"
        Me.C1FlexGrid1.Location = New System.Drawing.Point(15, 128)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.Size = New System.Drawing.Size(49, 33)
        Me.C1FlexGrid1.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("C1FlexGrid1.Styles"))
        Me.C1FlexGrid1.TabIndex = 25
        Me.C1FlexGrid1.Visible = False
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmLogin
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1018, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me.C1FlexGrid1)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.C1FlexGrid1, 0)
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
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
