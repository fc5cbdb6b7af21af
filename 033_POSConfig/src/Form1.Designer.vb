Imports Softgroup.NetResize
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlActivation = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.cmbTillNo_LicenseKey = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdValidateLicense = New System.Windows.Forms.Button()
        Me.txtkey6 = New System.Windows.Forms.TextBox()
        Me.txtkey5 = New System.Windows.Forms.TextBox()
        Me.txtkey4 = New System.Windows.Forms.TextBox()
        Me.txtkey3 = New System.Windows.Forms.TextBox()
        Me.txtkey2 = New System.Windows.Forms.TextBox()
        Me.txtkey1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCompanyName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grpAlphabets = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CmdSpace = New System.Windows.Forms.Button()
        Me.cmdZ = New System.Windows.Forms.Button()
        Me.cmdY = New System.Windows.Forms.Button()
        Me.cmdX = New System.Windows.Forms.Button()
        Me.cmdW = New System.Windows.Forms.Button()
        Me.cmdV = New System.Windows.Forms.Button()
        Me.cmdU = New System.Windows.Forms.Button()
        Me.cmdT = New System.Windows.Forms.Button()
        Me.cmdS = New System.Windows.Forms.Button()
        Me.cmdR = New System.Windows.Forms.Button()
        Me.cmdQ = New System.Windows.Forms.Button()
        Me.cmdP = New System.Windows.Forms.Button()
        Me.cmdO = New System.Windows.Forms.Button()
        Me.cmdN = New System.Windows.Forms.Button()
        Me.cmdM = New System.Windows.Forms.Button()
        Me.cmdL = New System.Windows.Forms.Button()
        Me.cmdK = New System.Windows.Forms.Button()
        Me.cmdJ = New System.Windows.Forms.Button()
        Me.cmdI = New System.Windows.Forms.Button()
        Me.cmdH1 = New System.Windows.Forms.Button()
        Me.cmdG = New System.Windows.Forms.Button()
        Me.cmdF = New System.Windows.Forms.Button()
        Me.cmdE = New System.Windows.Forms.Button()
        Me.cmdD = New System.Windows.Forms.Button()
        Me.cmdC = New System.Windows.Forms.Button()
        Me.cmdB = New System.Windows.Forms.Button()
        Me.cmdA = New System.Windows.Forms.Button()
        Me.cmdClear1 = New System.Windows.Forms.Button()
        Me.grpNumbers = New System.Windows.Forms.GroupBox()
        Me.cmd9 = New System.Windows.Forms.Button()
        Me.cmd8 = New System.Windows.Forms.Button()
        Me.cmd7 = New System.Windows.Forms.Button()
        Me.cmd6 = New System.Windows.Forms.Button()
        Me.cmd5 = New System.Windows.Forms.Button()
        Me.cmd4 = New System.Windows.Forms.Button()
        Me.cmd3 = New System.Windows.Forms.Button()
        Me.cmd2 = New System.Windows.Forms.Button()
        Me.cmd1 = New System.Windows.Forms.Button()
        Me.cmd0 = New System.Windows.Forms.Button()
        Me.cmdBkp = New System.Windows.Forms.Button()
        Me.pnlIpConfig = New System.Windows.Forms.Panel()
        Me.cmdConfigureTill_Back = New System.Windows.Forms.Button()
        Me.cmbTillNo_IpAddress = New System.Windows.Forms.ComboBox()
        Me.cmbSqlInstances = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdConfigureTill_Close = New System.Windows.Forms.Button()
        Me.cmdConfigureTill = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdNo = New System.Windows.Forms.Button()
        Me.cmdYes = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlLoading = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnlActivation.SuspendLayout()
        Me.grpAlphabets.SuspendLayout()
        Me.grpNumbers.SuspendLayout()
        Me.pnlIpConfig.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLoading.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlActivation
        '
        Me.pnlActivation.BackColor = System.Drawing.Color.Transparent
        Me.pnlActivation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlActivation.Controls.Add(Me.Label11)
        Me.pnlActivation.Controls.Add(Me.cmdBack)
        Me.pnlActivation.Controls.Add(Me.cmbTillNo_LicenseKey)
        Me.pnlActivation.Controls.Add(Me.Label7)
        Me.pnlActivation.Controls.Add(Me.cmdClose)
        Me.pnlActivation.Controls.Add(Me.cmdValidateLicense)
        Me.pnlActivation.Controls.Add(Me.txtkey6)
        Me.pnlActivation.Controls.Add(Me.txtkey5)
        Me.pnlActivation.Controls.Add(Me.txtkey4)
        Me.pnlActivation.Controls.Add(Me.txtkey3)
        Me.pnlActivation.Controls.Add(Me.txtkey2)
        Me.pnlActivation.Controls.Add(Me.txtkey1)
        Me.pnlActivation.Controls.Add(Me.Label2)
        Me.pnlActivation.Controls.Add(Me.Label1)
        Me.pnlActivation.Controls.Add(Me.txtCompanyName)
        Me.pnlActivation.Controls.Add(Me.Label3)
        Me.pnlActivation.Location = New System.Drawing.Point(98, 32)
        Me.pnlActivation.Name = "pnlActivation"
        Me.pnlActivation.Size = New System.Drawing.Size(772, 250)
        Me.pnlActivation.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(139, 148)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(239, 13)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "This system will be Till01"
        '
        'cmdBack
        '
        Me.cmdBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBack.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBack.ForeColor = System.Drawing.Color.Black
        Me.cmdBack.Location = New System.Drawing.Point(196, 183)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(122, 60)
        Me.cmdBack.TabIndex = 18
        Me.cmdBack.Text = "Back"
        Me.cmdBack.UseVisualStyleBackColor = False
        '
        'cmbTillNo_LicenseKey
        '
        Me.cmbTillNo_LicenseKey.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTillNo_LicenseKey.FormattingEnabled = True
        Me.cmbTillNo_LicenseKey.Items.AddRange(New Object() {"Till01", "Till02", "Till03", "Till04", "Till05", "Till06", "Till07", "Till08", "Till09", "Till10", "BackOffice01", "BackOffice02", "BackOffice03"})
        Me.cmbTillNo_LicenseKey.Location = New System.Drawing.Point(452, 133)
        Me.cmbTillNo_LicenseKey.Name = "cmbTillNo_LicenseKey"
        Me.cmbTillNo_LicenseKey.Size = New System.Drawing.Size(305, 37)
        Me.cmbTillNo_LicenseKey.TabIndex = 15
        Me.cmbTillNo_LicenseKey.Visible = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 148)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 22)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Till No:"
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClose.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.Color.Black
        Me.cmdClose.Location = New System.Drawing.Point(324, 183)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(122, 60)
        Me.cmdClose.TabIndex = 12
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'cmdValidateLicense
        '
        Me.cmdValidateLicense.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdValidateLicense.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdValidateLicense.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdValidateLicense.ForeColor = System.Drawing.Color.Black
        Me.cmdValidateLicense.Location = New System.Drawing.Point(452, 183)
        Me.cmdValidateLicense.Name = "cmdValidateLicense"
        Me.cmdValidateLicense.Size = New System.Drawing.Size(122, 60)
        Me.cmdValidateLicense.TabIndex = 11
        Me.cmdValidateLicense.Text = "Validate Key"
        Me.cmdValidateLicense.UseVisualStyleBackColor = False
        '
        'txtkey6
        '
        Me.txtkey6.BackColor = System.Drawing.Color.White
        Me.txtkey6.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtkey6.ForeColor = System.Drawing.Color.Black
        Me.txtkey6.Location = New System.Drawing.Point(661, 87)
        Me.txtkey6.MaxLength = 5
        Me.txtkey6.Name = "txtkey6"
        Me.txtkey6.Size = New System.Drawing.Size(97, 37)
        Me.txtkey6.TabIndex = 8
        '
        'txtkey5
        '
        Me.txtkey5.BackColor = System.Drawing.Color.White
        Me.txtkey5.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtkey5.ForeColor = System.Drawing.Color.Black
        Me.txtkey5.Location = New System.Drawing.Point(557, 87)
        Me.txtkey5.MaxLength = 5
        Me.txtkey5.Name = "txtkey5"
        Me.txtkey5.Size = New System.Drawing.Size(97, 37)
        Me.txtkey5.TabIndex = 7
        '
        'txtkey4
        '
        Me.txtkey4.BackColor = System.Drawing.Color.White
        Me.txtkey4.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtkey4.ForeColor = System.Drawing.Color.Black
        Me.txtkey4.Location = New System.Drawing.Point(453, 87)
        Me.txtkey4.MaxLength = 5
        Me.txtkey4.Name = "txtkey4"
        Me.txtkey4.Size = New System.Drawing.Size(97, 37)
        Me.txtkey4.TabIndex = 6
        '
        'txtkey3
        '
        Me.txtkey3.BackColor = System.Drawing.Color.White
        Me.txtkey3.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtkey3.ForeColor = System.Drawing.Color.Black
        Me.txtkey3.Location = New System.Drawing.Point(349, 87)
        Me.txtkey3.MaxLength = 5
        Me.txtkey3.Name = "txtkey3"
        Me.txtkey3.Size = New System.Drawing.Size(97, 37)
        Me.txtkey3.TabIndex = 5
        '
        'txtkey2
        '
        Me.txtkey2.BackColor = System.Drawing.Color.White
        Me.txtkey2.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtkey2.ForeColor = System.Drawing.Color.Black
        Me.txtkey2.Location = New System.Drawing.Point(245, 87)
        Me.txtkey2.MaxLength = 5
        Me.txtkey2.Name = "txtkey2"
        Me.txtkey2.Size = New System.Drawing.Size(97, 37)
        Me.txtkey2.TabIndex = 4
        '
        'txtkey1
        '
        Me.txtkey1.BackColor = System.Drawing.Color.White
        Me.txtkey1.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtkey1.ForeColor = System.Drawing.Color.Black
        Me.txtkey1.Location = New System.Drawing.Point(141, 87)
        Me.txtkey1.MaxLength = 5
        Me.txtkey1.Name = "txtkey1"
        Me.txtkey1.Size = New System.Drawing.Size(97, 37)
        Me.txtkey1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 22)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "License Key"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 26)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Company Name"
        '
        'txtCompanyName
        '
        Me.txtCompanyName.BackColor = System.Drawing.Color.White
        Me.txtCompanyName.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyName.ForeColor = System.Drawing.Color.Black
        Me.txtCompanyName.Location = New System.Drawing.Point(142, 39)
        Me.txtCompanyName.MaxLength = 50
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(616, 37)
        Me.txtCompanyName.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(748, 18)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Please contact quariren for your license details and enter below."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpAlphabets
        '
        Me.grpAlphabets.BackColor = System.Drawing.Color.Transparent
        Me.grpAlphabets.Controls.Add(Me.Button3)
        Me.grpAlphabets.Controls.Add(Me.Button2)
        Me.grpAlphabets.Controls.Add(Me.Button1)
        Me.grpAlphabets.Controls.Add(Me.CmdSpace)
        Me.grpAlphabets.Controls.Add(Me.cmdZ)
        Me.grpAlphabets.Controls.Add(Me.cmdY)
        Me.grpAlphabets.Controls.Add(Me.cmdX)
        Me.grpAlphabets.Controls.Add(Me.cmdW)
        Me.grpAlphabets.Controls.Add(Me.cmdV)
        Me.grpAlphabets.Controls.Add(Me.cmdU)
        Me.grpAlphabets.Controls.Add(Me.cmdT)
        Me.grpAlphabets.Controls.Add(Me.cmdS)
        Me.grpAlphabets.Controls.Add(Me.cmdR)
        Me.grpAlphabets.Controls.Add(Me.cmdQ)
        Me.grpAlphabets.Controls.Add(Me.cmdP)
        Me.grpAlphabets.Controls.Add(Me.cmdO)
        Me.grpAlphabets.Controls.Add(Me.cmdN)
        Me.grpAlphabets.Controls.Add(Me.cmdM)
        Me.grpAlphabets.Controls.Add(Me.cmdL)
        Me.grpAlphabets.Controls.Add(Me.cmdK)
        Me.grpAlphabets.Controls.Add(Me.cmdJ)
        Me.grpAlphabets.Controls.Add(Me.cmdI)
        Me.grpAlphabets.Controls.Add(Me.cmdH1)
        Me.grpAlphabets.Controls.Add(Me.cmdG)
        Me.grpAlphabets.Controls.Add(Me.cmdF)
        Me.grpAlphabets.Controls.Add(Me.cmdE)
        Me.grpAlphabets.Controls.Add(Me.cmdD)
        Me.grpAlphabets.Controls.Add(Me.cmdC)
        Me.grpAlphabets.Controls.Add(Me.cmdB)
        Me.grpAlphabets.Controls.Add(Me.cmdA)
        Me.grpAlphabets.Controls.Add(Me.cmdClear1)
        Me.grpAlphabets.Location = New System.Drawing.Point(-2, 380)
        Me.grpAlphabets.Name = "grpAlphabets"
        Me.grpAlphabets.Size = New System.Drawing.Size(971, 274)
        Me.grpAlphabets.TabIndex = 39
        Me.grpAlphabets.TabStop = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(35, 28)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(60, 39)
        Me.Button3.TabIndex = 35
        Me.Button3.Text = "_"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(35, 98)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(60, 39)
        Me.Button2.TabIndex = 34
        Me.Button2.Text = "@"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(35, 143)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 39)
        Me.Button1.TabIndex = 33
        Me.Button1.Text = "."
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CmdSpace
        '
        Me.CmdSpace.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdSpace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSpace.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSpace.ForeColor = System.Drawing.Color.White
        Me.CmdSpace.Location = New System.Drawing.Point(887, 102)
        Me.CmdSpace.Name = "CmdSpace"
        Me.CmdSpace.Size = New System.Drawing.Size(74, 74)
        Me.CmdSpace.TabIndex = 32
        Me.CmdSpace.Text = "SPACE"
        Me.CmdSpace.UseVisualStyleBackColor = False
        '
        'cmdZ
        '
        Me.cmdZ.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdZ.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdZ.ForeColor = System.Drawing.Color.White
        Me.cmdZ.Location = New System.Drawing.Point(134, 191)
        Me.cmdZ.Name = "cmdZ"
        Me.cmdZ.Size = New System.Drawing.Size(74, 74)
        Me.cmdZ.TabIndex = 31
        Me.cmdZ.Text = "Z"
        Me.cmdZ.UseVisualStyleBackColor = False
        '
        'cmdY
        '
        Me.cmdY.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdY.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdY.ForeColor = System.Drawing.Color.White
        Me.cmdY.Location = New System.Drawing.Point(534, 18)
        Me.cmdY.Name = "cmdY"
        Me.cmdY.Size = New System.Drawing.Size(74, 74)
        Me.cmdY.TabIndex = 30
        Me.cmdY.Text = "Y"
        Me.cmdY.UseVisualStyleBackColor = False
        '
        'cmdX
        '
        Me.cmdX.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdX.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdX.ForeColor = System.Drawing.Color.White
        Me.cmdX.Location = New System.Drawing.Point(224, 191)
        Me.cmdX.Name = "cmdX"
        Me.cmdX.Size = New System.Drawing.Size(74, 74)
        Me.cmdX.TabIndex = 27
        Me.cmdX.Text = "X"
        Me.cmdX.UseVisualStyleBackColor = False
        '
        'cmdW
        '
        Me.cmdW.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdW.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdW.ForeColor = System.Drawing.Color.White
        Me.cmdW.Location = New System.Drawing.Point(182, 18)
        Me.cmdW.Name = "cmdW"
        Me.cmdW.Size = New System.Drawing.Size(74, 74)
        Me.cmdW.TabIndex = 26
        Me.cmdW.Text = "W"
        Me.cmdW.UseVisualStyleBackColor = False
        '
        'cmdV
        '
        Me.cmdV.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdV.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdV.ForeColor = System.Drawing.Color.White
        Me.cmdV.Location = New System.Drawing.Point(404, 191)
        Me.cmdV.Name = "cmdV"
        Me.cmdV.Size = New System.Drawing.Size(74, 74)
        Me.cmdV.TabIndex = 25
        Me.cmdV.Text = "V"
        Me.cmdV.UseVisualStyleBackColor = False
        '
        'cmdU
        '
        Me.cmdU.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdU.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdU.ForeColor = System.Drawing.Color.White
        Me.cmdU.Location = New System.Drawing.Point(622, 18)
        Me.cmdU.Name = "cmdU"
        Me.cmdU.Size = New System.Drawing.Size(74, 74)
        Me.cmdU.TabIndex = 24
        Me.cmdU.Text = "U"
        Me.cmdU.UseVisualStyleBackColor = False
        '
        'cmdT
        '
        Me.cmdT.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdT.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdT.ForeColor = System.Drawing.Color.White
        Me.cmdT.Location = New System.Drawing.Point(446, 18)
        Me.cmdT.Name = "cmdT"
        Me.cmdT.Size = New System.Drawing.Size(74, 74)
        Me.cmdT.TabIndex = 23
        Me.cmdT.Text = "T"
        Me.cmdT.UseVisualStyleBackColor = False
        '
        'cmdS
        '
        Me.cmdS.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdS.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdS.ForeColor = System.Drawing.Color.White
        Me.cmdS.Location = New System.Drawing.Point(187, 103)
        Me.cmdS.Name = "cmdS"
        Me.cmdS.Size = New System.Drawing.Size(74, 74)
        Me.cmdS.TabIndex = 22
        Me.cmdS.Text = "S"
        Me.cmdS.UseVisualStyleBackColor = False
        '
        'cmdR
        '
        Me.cmdR.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdR.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdR.ForeColor = System.Drawing.Color.White
        Me.cmdR.Location = New System.Drawing.Point(358, 18)
        Me.cmdR.Name = "cmdR"
        Me.cmdR.Size = New System.Drawing.Size(74, 74)
        Me.cmdR.TabIndex = 21
        Me.cmdR.Text = "R"
        Me.cmdR.UseVisualStyleBackColor = False
        '
        'cmdQ
        '
        Me.cmdQ.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdQ.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQ.ForeColor = System.Drawing.Color.White
        Me.cmdQ.Location = New System.Drawing.Point(100, 18)
        Me.cmdQ.Name = "cmdQ"
        Me.cmdQ.Size = New System.Drawing.Size(74, 74)
        Me.cmdQ.TabIndex = 20
        Me.cmdQ.Text = "Q"
        Me.cmdQ.UseVisualStyleBackColor = False
        '
        'cmdP
        '
        Me.cmdP.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdP.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdP.ForeColor = System.Drawing.Color.White
        Me.cmdP.Location = New System.Drawing.Point(886, 18)
        Me.cmdP.Name = "cmdP"
        Me.cmdP.Size = New System.Drawing.Size(74, 74)
        Me.cmdP.TabIndex = 19
        Me.cmdP.Text = "P"
        Me.cmdP.UseVisualStyleBackColor = False
        '
        'cmdO
        '
        Me.cmdO.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdO.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdO.ForeColor = System.Drawing.Color.White
        Me.cmdO.Location = New System.Drawing.Point(798, 18)
        Me.cmdO.Name = "cmdO"
        Me.cmdO.Size = New System.Drawing.Size(74, 74)
        Me.cmdO.TabIndex = 18
        Me.cmdO.Text = "O"
        Me.cmdO.UseVisualStyleBackColor = False
        '
        'cmdN
        '
        Me.cmdN.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdN.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdN.ForeColor = System.Drawing.Color.White
        Me.cmdN.Location = New System.Drawing.Point(584, 191)
        Me.cmdN.Name = "cmdN"
        Me.cmdN.Size = New System.Drawing.Size(74, 74)
        Me.cmdN.TabIndex = 17
        Me.cmdN.Text = "N"
        Me.cmdN.UseVisualStyleBackColor = False
        '
        'cmdM
        '
        Me.cmdM.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdM.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdM.ForeColor = System.Drawing.Color.White
        Me.cmdM.Location = New System.Drawing.Point(674, 191)
        Me.cmdM.Name = "cmdM"
        Me.cmdM.Size = New System.Drawing.Size(74, 74)
        Me.cmdM.TabIndex = 16
        Me.cmdM.Text = "M"
        Me.cmdM.UseVisualStyleBackColor = False
        '
        'cmdL
        '
        Me.cmdL.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdL.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdL.ForeColor = System.Drawing.Color.White
        Me.cmdL.Location = New System.Drawing.Point(803, 103)
        Me.cmdL.Name = "cmdL"
        Me.cmdL.Size = New System.Drawing.Size(74, 74)
        Me.cmdL.TabIndex = 15
        Me.cmdL.Text = "L"
        Me.cmdL.UseVisualStyleBackColor = False
        '
        'cmdK
        '
        Me.cmdK.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdK.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdK.ForeColor = System.Drawing.Color.White
        Me.cmdK.Location = New System.Drawing.Point(715, 103)
        Me.cmdK.Name = "cmdK"
        Me.cmdK.Size = New System.Drawing.Size(74, 74)
        Me.cmdK.TabIndex = 14
        Me.cmdK.Text = "K"
        Me.cmdK.UseVisualStyleBackColor = False
        '
        'cmdJ
        '
        Me.cmdJ.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdJ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdJ.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJ.ForeColor = System.Drawing.Color.White
        Me.cmdJ.Location = New System.Drawing.Point(627, 103)
        Me.cmdJ.Name = "cmdJ"
        Me.cmdJ.Size = New System.Drawing.Size(74, 74)
        Me.cmdJ.TabIndex = 13
        Me.cmdJ.Text = "J"
        Me.cmdJ.UseVisualStyleBackColor = False
        '
        'cmdI
        '
        Me.cmdI.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdI.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdI.ForeColor = System.Drawing.Color.White
        Me.cmdI.Location = New System.Drawing.Point(710, 18)
        Me.cmdI.Name = "cmdI"
        Me.cmdI.Size = New System.Drawing.Size(74, 74)
        Me.cmdI.TabIndex = 12
        Me.cmdI.Text = "I"
        Me.cmdI.UseVisualStyleBackColor = False
        '
        'cmdH1
        '
        Me.cmdH1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdH1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdH1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdH1.ForeColor = System.Drawing.Color.White
        Me.cmdH1.Location = New System.Drawing.Point(539, 103)
        Me.cmdH1.Name = "cmdH1"
        Me.cmdH1.Size = New System.Drawing.Size(74, 74)
        Me.cmdH1.TabIndex = 11
        Me.cmdH1.Text = "H"
        Me.cmdH1.UseVisualStyleBackColor = False
        '
        'cmdG
        '
        Me.cmdG.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdG.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdG.ForeColor = System.Drawing.Color.White
        Me.cmdG.Location = New System.Drawing.Point(451, 103)
        Me.cmdG.Name = "cmdG"
        Me.cmdG.Size = New System.Drawing.Size(74, 74)
        Me.cmdG.TabIndex = 10
        Me.cmdG.Text = "G"
        Me.cmdG.UseVisualStyleBackColor = False
        '
        'cmdF
        '
        Me.cmdF.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdF.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdF.ForeColor = System.Drawing.Color.White
        Me.cmdF.Location = New System.Drawing.Point(363, 103)
        Me.cmdF.Name = "cmdF"
        Me.cmdF.Size = New System.Drawing.Size(74, 74)
        Me.cmdF.TabIndex = 9
        Me.cmdF.Text = "F"
        Me.cmdF.UseVisualStyleBackColor = False
        '
        'cmdE
        '
        Me.cmdE.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdE.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdE.ForeColor = System.Drawing.Color.White
        Me.cmdE.Location = New System.Drawing.Point(270, 18)
        Me.cmdE.Name = "cmdE"
        Me.cmdE.Size = New System.Drawing.Size(74, 74)
        Me.cmdE.TabIndex = 8
        Me.cmdE.Text = "E"
        Me.cmdE.UseVisualStyleBackColor = False
        '
        'cmdD
        '
        Me.cmdD.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdD.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdD.ForeColor = System.Drawing.Color.White
        Me.cmdD.Location = New System.Drawing.Point(275, 103)
        Me.cmdD.Name = "cmdD"
        Me.cmdD.Size = New System.Drawing.Size(74, 74)
        Me.cmdD.TabIndex = 7
        Me.cmdD.Text = "D"
        Me.cmdD.UseVisualStyleBackColor = False
        '
        'cmdC
        '
        Me.cmdC.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdC.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdC.ForeColor = System.Drawing.Color.White
        Me.cmdC.Location = New System.Drawing.Point(314, 191)
        Me.cmdC.Name = "cmdC"
        Me.cmdC.Size = New System.Drawing.Size(74, 74)
        Me.cmdC.TabIndex = 6
        Me.cmdC.Text = "C"
        Me.cmdC.UseVisualStyleBackColor = False
        '
        'cmdB
        '
        Me.cmdB.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdB.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdB.ForeColor = System.Drawing.Color.White
        Me.cmdB.Location = New System.Drawing.Point(494, 191)
        Me.cmdB.Name = "cmdB"
        Me.cmdB.Size = New System.Drawing.Size(74, 74)
        Me.cmdB.TabIndex = 5
        Me.cmdB.Text = "B"
        Me.cmdB.UseVisualStyleBackColor = False
        '
        'cmdA
        '
        Me.cmdA.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdA.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdA.ForeColor = System.Drawing.Color.White
        Me.cmdA.Location = New System.Drawing.Point(99, 103)
        Me.cmdA.Name = "cmdA"
        Me.cmdA.Size = New System.Drawing.Size(74, 74)
        Me.cmdA.TabIndex = 4
        Me.cmdA.Text = "A"
        Me.cmdA.UseVisualStyleBackColor = False
        '
        'cmdClear1
        '
        Me.cmdClear1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdClear1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClear1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear1.ForeColor = System.Drawing.Color.White
        Me.cmdClear1.Location = New System.Drawing.Point(760, 191)
        Me.cmdClear1.Name = "cmdClear1"
        Me.cmdClear1.Size = New System.Drawing.Size(74, 74)
        Me.cmdClear1.TabIndex = 7
        Me.cmdClear1.Text = "CLEAR"
        Me.cmdClear1.UseVisualStyleBackColor = False
        '
        'grpNumbers
        '
        Me.grpNumbers.BackColor = System.Drawing.Color.Transparent
        Me.grpNumbers.Controls.Add(Me.cmd9)
        Me.grpNumbers.Controls.Add(Me.cmd8)
        Me.grpNumbers.Controls.Add(Me.cmd7)
        Me.grpNumbers.Controls.Add(Me.cmd6)
        Me.grpNumbers.Controls.Add(Me.cmd5)
        Me.grpNumbers.Controls.Add(Me.cmd4)
        Me.grpNumbers.Controls.Add(Me.cmd3)
        Me.grpNumbers.Controls.Add(Me.cmd2)
        Me.grpNumbers.Controls.Add(Me.cmd1)
        Me.grpNumbers.Controls.Add(Me.cmd0)
        Me.grpNumbers.Controls.Add(Me.cmdBkp)
        Me.grpNumbers.Location = New System.Drawing.Point(-1, 288)
        Me.grpNumbers.Name = "grpNumbers"
        Me.grpNumbers.Size = New System.Drawing.Size(971, 97)
        Me.grpNumbers.TabIndex = 38
        Me.grpNumbers.TabStop = False
        '
        'cmd9
        '
        Me.cmd9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmd9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd9.ForeColor = System.Drawing.Color.White
        Me.cmd9.Location = New System.Drawing.Point(800, 14)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.Size = New System.Drawing.Size(74, 74)
        Me.cmd9.TabIndex = 9
        Me.cmd9.Text = "9"
        Me.cmd9.UseVisualStyleBackColor = False
        '
        'cmd8
        '
        Me.cmd8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmd8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd8.ForeColor = System.Drawing.Color.White
        Me.cmd8.Location = New System.Drawing.Point(712, 14)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.Size = New System.Drawing.Size(74, 74)
        Me.cmd8.TabIndex = 8
        Me.cmd8.Text = "8"
        Me.cmd8.UseVisualStyleBackColor = False
        '
        'cmd7
        '
        Me.cmd7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmd7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd7.ForeColor = System.Drawing.Color.White
        Me.cmd7.Location = New System.Drawing.Point(624, 14)
        Me.cmd7.Name = "cmd7"
        Me.cmd7.Size = New System.Drawing.Size(74, 74)
        Me.cmd7.TabIndex = 7
        Me.cmd7.Text = "7"
        Me.cmd7.UseVisualStyleBackColor = False
        '
        'cmd6
        '
        Me.cmd6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmd6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd6.ForeColor = System.Drawing.Color.White
        Me.cmd6.Location = New System.Drawing.Point(536, 14)
        Me.cmd6.Name = "cmd6"
        Me.cmd6.Size = New System.Drawing.Size(74, 74)
        Me.cmd6.TabIndex = 6
        Me.cmd6.Text = "6"
        Me.cmd6.UseVisualStyleBackColor = False
        '
        'cmd5
        '
        Me.cmd5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmd5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd5.ForeColor = System.Drawing.Color.White
        Me.cmd5.Location = New System.Drawing.Point(448, 14)
        Me.cmd5.Name = "cmd5"
        Me.cmd5.Size = New System.Drawing.Size(74, 74)
        Me.cmd5.TabIndex = 5
        Me.cmd5.Text = "5"
        Me.cmd5.UseVisualStyleBackColor = False
        '
        'cmd4
        '
        Me.cmd4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd4.ForeColor = System.Drawing.Color.White
        Me.cmd4.Location = New System.Drawing.Point(360, 14)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(74, 74)
        Me.cmd4.TabIndex = 4
        Me.cmd4.Text = "4"
        Me.cmd4.UseVisualStyleBackColor = False
        '
        'cmd3
        '
        Me.cmd3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd3.ForeColor = System.Drawing.Color.White
        Me.cmd3.Location = New System.Drawing.Point(272, 14)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.Size = New System.Drawing.Size(74, 74)
        Me.cmd3.TabIndex = 3
        Me.cmd3.Text = "3"
        Me.cmd3.UseVisualStyleBackColor = False
        '
        'cmd2
        '
        Me.cmd2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd2.ForeColor = System.Drawing.Color.White
        Me.cmd2.Location = New System.Drawing.Point(184, 14)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(74, 74)
        Me.cmd2.TabIndex = 2
        Me.cmd2.Text = "2"
        Me.cmd2.UseVisualStyleBackColor = False
        '
        'cmd1
        '
        Me.cmd1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd1.ForeColor = System.Drawing.Color.White
        Me.cmd1.Location = New System.Drawing.Point(96, 14)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(74, 74)
        Me.cmd1.TabIndex = 1
        Me.cmd1.Text = "1"
        Me.cmd1.UseVisualStyleBackColor = False
        '
        'cmd0
        '
        Me.cmd0.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmd0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd0.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd0.ForeColor = System.Drawing.Color.White
        Me.cmd0.Location = New System.Drawing.Point(9, 14)
        Me.cmd0.Name = "cmd0"
        Me.cmd0.Size = New System.Drawing.Size(74, 74)
        Me.cmd0.TabIndex = 0
        Me.cmd0.Text = "0"
        Me.cmd0.UseVisualStyleBackColor = False
        '
        'cmdBkp
        '
        Me.cmdBkp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdBkp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBkp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBkp.ForeColor = System.Drawing.Color.White
        Me.cmdBkp.Location = New System.Drawing.Point(888, 14)
        Me.cmdBkp.Name = "cmdBkp"
        Me.cmdBkp.Size = New System.Drawing.Size(74, 74)
        Me.cmdBkp.TabIndex = 8
        Me.cmdBkp.Text = "BACK"
        Me.cmdBkp.UseVisualStyleBackColor = False
        '
        'pnlIpConfig
        '
        Me.pnlIpConfig.BackColor = System.Drawing.Color.Transparent
        Me.pnlIpConfig.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlIpConfig.Controls.Add(Me.cmdConfigureTill_Back)
        Me.pnlIpConfig.Controls.Add(Me.cmbTillNo_IpAddress)
        Me.pnlIpConfig.Controls.Add(Me.cmbSqlInstances)
        Me.pnlIpConfig.Controls.Add(Me.Label9)
        Me.pnlIpConfig.Controls.Add(Me.Label4)
        Me.pnlIpConfig.Controls.Add(Me.cmdConfigureTill_Close)
        Me.pnlIpConfig.Controls.Add(Me.cmdConfigureTill)
        Me.pnlIpConfig.Controls.Add(Me.Label5)
        Me.pnlIpConfig.Controls.Add(Me.Label6)
        Me.pnlIpConfig.Location = New System.Drawing.Point(99, 32)
        Me.pnlIpConfig.Name = "pnlIpConfig"
        Me.pnlIpConfig.Size = New System.Drawing.Size(772, 250)
        Me.pnlIpConfig.TabIndex = 40
        '
        'cmdConfigureTill_Back
        '
        Me.cmdConfigureTill_Back.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdConfigureTill_Back.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfigureTill_Back.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfigureTill_Back.ForeColor = System.Drawing.Color.Black
        Me.cmdConfigureTill_Back.Location = New System.Drawing.Point(182, 181)
        Me.cmdConfigureTill_Back.Name = "cmdConfigureTill_Back"
        Me.cmdConfigureTill_Back.Size = New System.Drawing.Size(122, 60)
        Me.cmdConfigureTill_Back.TabIndex = 17
        Me.cmdConfigureTill_Back.Text = "Back"
        Me.cmdConfigureTill_Back.UseVisualStyleBackColor = False
        '
        'cmbTillNo_IpAddress
        '
        Me.cmbTillNo_IpAddress.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTillNo_IpAddress.FormattingEnabled = True
        Me.cmbTillNo_IpAddress.Items.AddRange(New Object() {"Till02", "Till03", "Till04", "Till05", "Till06", "Till07", "Till08", "Till09", "Till10"})
        Me.cmbTillNo_IpAddress.Location = New System.Drawing.Point(173, 134)
        Me.cmbTillNo_IpAddress.Name = "cmbTillNo_IpAddress"
        Me.cmbTillNo_IpAddress.Size = New System.Drawing.Size(305, 37)
        Me.cmbTillNo_IpAddress.TabIndex = 16
        '
        'cmbSqlInstances
        '
        Me.cmbSqlInstances.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSqlInstances.FormattingEnabled = True
        Me.cmbSqlInstances.Location = New System.Drawing.Point(173, 59)
        Me.cmbSqlInstances.Name = "cmbSqlInstances"
        Me.cmbSqlInstances.Size = New System.Drawing.Size(578, 37)
        Me.cmbSqlInstances.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(10, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(748, 57)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Please select the Till Number for this system. Till Numbers should be unique."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(9, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(748, 57)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Please select the server from the list below. If the server is not visible, pleas" & _
    "e make sure it has been configured , is connected to the same network and turned" & _
    " on then try again."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdConfigureTill_Close
        '
        Me.cmdConfigureTill_Close.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdConfigureTill_Close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfigureTill_Close.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfigureTill_Close.ForeColor = System.Drawing.Color.Black
        Me.cmdConfigureTill_Close.Location = New System.Drawing.Point(310, 181)
        Me.cmdConfigureTill_Close.Name = "cmdConfigureTill_Close"
        Me.cmdConfigureTill_Close.Size = New System.Drawing.Size(122, 60)
        Me.cmdConfigureTill_Close.TabIndex = 12
        Me.cmdConfigureTill_Close.Text = "Close"
        Me.cmdConfigureTill_Close.UseVisualStyleBackColor = False
        '
        'cmdConfigureTill
        '
        Me.cmdConfigureTill.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.cmdConfigureTill.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConfigureTill.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfigureTill.ForeColor = System.Drawing.Color.Black
        Me.cmdConfigureTill.Location = New System.Drawing.Point(438, 181)
        Me.cmdConfigureTill.Name = "cmdConfigureTill"
        Me.cmdConfigureTill.Size = New System.Drawing.Size(122, 60)
        Me.cmdConfigureTill.TabIndex = 11
        Me.cmdConfigureTill.Text = "Configure Till"
        Me.cmdConfigureTill.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 22)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Till No:"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(155, 26)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Server:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.cmdNo)
        Me.Panel1.Controls.Add(Me.cmdYes)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Location = New System.Drawing.Point(-1, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(971, 654)
        Me.Panel1.TabIndex = 41
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.login
        Me.PictureBox1.Location = New System.Drawing.Point(296, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(376, 301)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'cmdNo
        '
        Me.cmdNo.BackColor = System.Drawing.Color.Transparent
        Me.cmdNo.Font = New System.Drawing.Font("Verdana", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNo.ForeColor = System.Drawing.Color.Black
        Me.cmdNo.Location = New System.Drawing.Point(488, 482)
        Me.cmdNo.Name = "cmdNo"
        Me.cmdNo.Size = New System.Drawing.Size(164, 56)
        Me.cmdNo.TabIndex = 2
        Me.cmdNo.Text = "No"
        Me.cmdNo.UseVisualStyleBackColor = False
        '
        'cmdYes
        '
        Me.cmdYes.BackColor = System.Drawing.Color.Transparent
        Me.cmdYes.Font = New System.Drawing.Font("Verdana", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYes.ForeColor = System.Drawing.Color.Black
        Me.cmdYes.Location = New System.Drawing.Point(267, 483)
        Me.cmdYes.Name = "cmdYes"
        Me.cmdYes.Size = New System.Drawing.Size(164, 56)
        Me.cmdYes.TabIndex = 1
        Me.cmdYes.Text = "Yes"
        Me.cmdYes.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(-1, 325)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(972, 169)
        Me.Label8.TabIndex = 0
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'pnlLoading
        '
        Me.pnlLoading.BackColor = System.Drawing.Color.Transparent
        Me.pnlLoading.Controls.Add(Me.PictureBox2)
        Me.pnlLoading.Controls.Add(Me.Label10)
        Me.pnlLoading.Location = New System.Drawing.Point(-1, -1)
        Me.pnlLoading.Name = "pnlLoading"
        Me.pnlLoading.Size = New System.Drawing.Size(971, 654)
        Me.pnlLoading.TabIndex = 43
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = My.Resources.Resources.login
        Me.PictureBox2.Location = New System.Drawing.Point(296, 20)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(376, 301)
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(-1, 325)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(972, 169)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "LOADING"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(969, 653)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpAlphabets)
        Me.Controls.Add(Me.grpNumbers)
        Me.Controls.Add(Me.pnlIpConfig)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlActivation)
        Me.Controls.Add(Me.pnlLoading)
        Me.DoubleBuffered = True
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlActivation.ResumeLayout(False)
        Me.pnlActivation.PerformLayout()
        Me.grpAlphabets.ResumeLayout(False)
        Me.grpNumbers.ResumeLayout(False)
        Me.pnlIpConfig.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLoading.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlActivation As System.Windows.Forms.Panel
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Public WithEvents grpAlphabets As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CmdSpace As System.Windows.Forms.Button
    Friend WithEvents cmdZ As System.Windows.Forms.Button
    Friend WithEvents cmdY As System.Windows.Forms.Button
    Friend WithEvents cmdX As System.Windows.Forms.Button
    Friend WithEvents cmdW As System.Windows.Forms.Button
    Friend WithEvents cmdV As System.Windows.Forms.Button
    Friend WithEvents cmdU As System.Windows.Forms.Button
    Friend WithEvents cmdT As System.Windows.Forms.Button
    Friend WithEvents cmdS As System.Windows.Forms.Button
    Friend WithEvents cmdR As System.Windows.Forms.Button
    Friend WithEvents cmdQ As System.Windows.Forms.Button
    Friend WithEvents cmdP As System.Windows.Forms.Button
    Friend WithEvents cmdO As System.Windows.Forms.Button
    Friend WithEvents cmdN As System.Windows.Forms.Button
    Friend WithEvents cmdM As System.Windows.Forms.Button
    Friend WithEvents cmdL As System.Windows.Forms.Button
    Friend WithEvents cmdK As System.Windows.Forms.Button
    Friend WithEvents cmdJ As System.Windows.Forms.Button
    Friend WithEvents cmdI As System.Windows.Forms.Button
    Friend WithEvents cmdH1 As System.Windows.Forms.Button
    Friend WithEvents cmdG As System.Windows.Forms.Button
    Friend WithEvents cmdF As System.Windows.Forms.Button
    Friend WithEvents cmdE As System.Windows.Forms.Button
    Friend WithEvents cmdD As System.Windows.Forms.Button
    Friend WithEvents cmdC As System.Windows.Forms.Button
    Friend WithEvents cmdB As System.Windows.Forms.Button
    Friend WithEvents cmdA As System.Windows.Forms.Button
    Friend WithEvents cmdClear1 As System.Windows.Forms.Button
    Public WithEvents grpNumbers As System.Windows.Forms.GroupBox
    Friend WithEvents cmd9 As System.Windows.Forms.Button
    Friend WithEvents cmd8 As System.Windows.Forms.Button
    Friend WithEvents cmd7 As System.Windows.Forms.Button
    Friend WithEvents cmd6 As System.Windows.Forms.Button
    Friend WithEvents cmd5 As System.Windows.Forms.Button
    Friend WithEvents cmd4 As System.Windows.Forms.Button
    Friend WithEvents cmd3 As System.Windows.Forms.Button
    Friend WithEvents cmd2 As System.Windows.Forms.Button
    Friend WithEvents cmd1 As System.Windows.Forms.Button
    Friend WithEvents cmd0 As System.Windows.Forms.Button
    Friend WithEvents cmdBkp As System.Windows.Forms.Button
    Friend WithEvents txtkey6 As System.Windows.Forms.TextBox
    Friend WithEvents txtkey5 As System.Windows.Forms.TextBox
    Friend WithEvents txtkey4 As System.Windows.Forms.TextBox
    Friend WithEvents txtkey3 As System.Windows.Forms.TextBox
    Friend WithEvents txtkey2 As System.Windows.Forms.TextBox
    Friend WithEvents txtkey1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdValidateLicense As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents pnlIpConfig As System.Windows.Forms.Panel
    Friend WithEvents cmbSqlInstances As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdConfigureTill_Close As System.Windows.Forms.Button
    Friend WithEvents cmdConfigureTill As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbTillNo_LicenseKey As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTillNo_IpAddress As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdNo As System.Windows.Forms.Button
    Friend WithEvents cmdYes As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdConfigureTill_Back As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlLoading As Panel
    Friend WithEvents cmdBack As Button
    Friend WithEvents Label11 As Label
End Class
