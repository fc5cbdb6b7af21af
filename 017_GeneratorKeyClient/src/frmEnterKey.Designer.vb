<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnterKey
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents txtKey1 As System.Windows.Forms.TextBox
    Public WithEvents txtKey2 As System.Windows.Forms.TextBox
    Public WithEvents txtKey3 As System.Windows.Forms.TextBox
    Public WithEvents txtKey4 As System.Windows.Forms.TextBox
    Public WithEvents txtKey5 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdValidate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtKey1 = New System.Windows.Forms.TextBox
        Me.txtKey2 = New System.Windows.Forms.TextBox
        Me.txtKey3 = New System.Windows.Forms.TextBox
        Me.txtKey4 = New System.Windows.Forms.TextBox
        Me.txtKey5 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdValidate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.lblCompanyName1 = New System.Windows.Forms.Label
        Me.lblExpiresOn = New System.Windows.Forms.Label
        Me.dtpExpiryDate = New System.Windows.Forms.DateTimePicker
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblCompanyName = New System.Windows.Forms.TextBox
        Me.cmd9 = New System.Windows.Forms.Button
        Me.cmd8 = New System.Windows.Forms.Button
        Me.cmd7 = New System.Windows.Forms.Button
        Me.cmd6 = New System.Windows.Forms.Button
        Me.cmd5 = New System.Windows.Forms.Button
        Me.cmd4 = New System.Windows.Forms.Button
        Me.cmd3 = New System.Windows.Forms.Button
        Me.cmd2 = New System.Windows.Forms.Button
        Me.cmd1 = New System.Windows.Forms.Button
        Me.cmd0 = New System.Windows.Forms.Button
        Me.cmdBkp = New System.Windows.Forms.Button
        Me.CmdSpace = New System.Windows.Forms.Button
        Me.cmdZ = New System.Windows.Forms.Button
        Me.cmdY = New System.Windows.Forms.Button
        Me.cmdX = New System.Windows.Forms.Button
        Me.cmdW = New System.Windows.Forms.Button
        Me.cmdV = New System.Windows.Forms.Button
        Me.cmdU = New System.Windows.Forms.Button
        Me.cmdT = New System.Windows.Forms.Button
        Me.cmdS = New System.Windows.Forms.Button
        Me.cmdR = New System.Windows.Forms.Button
        Me.cmdQ = New System.Windows.Forms.Button
        Me.cmdP = New System.Windows.Forms.Button
        Me.cmdO = New System.Windows.Forms.Button
        Me.cmdN = New System.Windows.Forms.Button
        Me.cmdM = New System.Windows.Forms.Button
        Me.cmdL = New System.Windows.Forms.Button
        Me.cmdK = New System.Windows.Forms.Button
        Me.cmdJ = New System.Windows.Forms.Button
        Me.cmdI = New System.Windows.Forms.Button
        Me.cmdH1 = New System.Windows.Forms.Button
        Me.cmdG = New System.Windows.Forms.Button
        Me.cmdF = New System.Windows.Forms.Button
        Me.cmdE = New System.Windows.Forms.Button
        Me.cmdD = New System.Windows.Forms.Button
        Me.cmdC = New System.Windows.Forms.Button
        Me.cmdB = New System.Windows.Forms.Button
        Me.cmdA = New System.Windows.Forms.Button
        Me.cmdClear1 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtKey1
        '
        Me.txtKey1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKey1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKey1.Location = New System.Drawing.Point(243, 108)
        Me.txtKey1.MaxLength = 5
        Me.txtKey1.Name = "txtKey1"
        Me.txtKey1.Size = New System.Drawing.Size(68, 22)
        Me.txtKey1.TabIndex = 1
        Me.txtKey1.Text = ""
        '
        'txtKey2
        '
        Me.txtKey2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKey2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKey2.Location = New System.Drawing.Point(312, 108)
        Me.txtKey2.MaxLength = 5
        Me.txtKey2.Name = "txtKey2"
        Me.txtKey2.Size = New System.Drawing.Size(68, 22)
        Me.txtKey2.TabIndex = 2
        Me.txtKey2.Text = ""
        '
        'txtKey3
        '
        Me.txtKey3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKey3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKey3.Location = New System.Drawing.Point(381, 108)
        Me.txtKey3.MaxLength = 5
        Me.txtKey3.Name = "txtKey3"
        Me.txtKey3.Size = New System.Drawing.Size(68, 22)
        Me.txtKey3.TabIndex = 3
        Me.txtKey3.Text = ""
        '
        'txtKey4
        '
        Me.txtKey4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKey4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKey4.Location = New System.Drawing.Point(450, 108)
        Me.txtKey4.MaxLength = 5
        Me.txtKey4.Name = "txtKey4"
        Me.txtKey4.Size = New System.Drawing.Size(68, 22)
        Me.txtKey4.TabIndex = 4
        Me.txtKey4.Text = ""
        '
        'txtKey5
        '
        Me.txtKey5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKey5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKey5.Location = New System.Drawing.Point(519, 108)
        Me.txtKey5.MaxLength = 5
        Me.txtKey5.Name = "txtKey5"
        Me.txtKey5.Size = New System.Drawing.Size(68, 22)
        Me.txtKey5.TabIndex = 5
        Me.txtKey5.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(118, 108)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 19)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Enter Key:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(118, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 19)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Company Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(118, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 19)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Expires On:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdValidate
        '
        Me.cmdValidate.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdValidate.ForeColor = System.Drawing.Color.White
        Me.cmdValidate.Location = New System.Drawing.Point(280, 156)
        Me.cmdValidate.Name = "cmdValidate"
        Me.cmdValidate.Size = New System.Drawing.Size(78, 35)
        Me.cmdValidate.TabIndex = 6
        Me.cmdValidate.Text = "&Validate"
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdClose.ForeColor = System.Drawing.Color.White
        Me.cmdClose.Location = New System.Drawing.Point(360, 156)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(78, 35)
        Me.cmdClose.TabIndex = 7
        Me.cmdClose.Text = "&Close"
        '
        'lblCompanyName1
        '
        Me.lblCompanyName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyName1.Location = New System.Drawing.Point(243, 36)
        Me.lblCompanyName1.Name = "lblCompanyName1"
        Me.lblCompanyName1.Size = New System.Drawing.Size(344, 19)
        Me.lblCompanyName1.TabIndex = 10
        Me.lblCompanyName1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExpiresOn
        '
        Me.lblExpiresOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiresOn.Location = New System.Drawing.Point(243, 73)
        Me.lblExpiresOn.Name = "lblExpiresOn"
        Me.lblExpiresOn.Size = New System.Drawing.Size(344, 19)
        Me.lblExpiresOn.TabIndex = 11
        Me.lblExpiresOn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpExpiryDate
        '
        Me.dtpExpiryDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpExpiryDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpExpiryDate.Location = New System.Drawing.Point(-79, 425)
        Me.dtpExpiryDate.Name = "dtpExpiryDate"
        Me.dtpExpiryDate.Size = New System.Drawing.Size(128, 20)
        Me.dtpExpiryDate.TabIndex = 12
        Me.dtpExpiryDate.Value = New Date(2005, 7, 15, 0, 0, 0, 0)
        Me.dtpExpiryDate.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(-8, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(915, 25)
        Me.Panel1.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(24, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 19)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Enter Key:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompanyName
        '
        Me.lblCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyName.Location = New System.Drawing.Point(243, 36)
        Me.lblCompanyName.MaxLength = 50
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(347, 22)
        Me.lblCompanyName.TabIndex = 0
        Me.lblCompanyName.Text = ""
        '
        'cmd9
        '
        Me.cmd9.BackColor = System.Drawing.Color.White
        Me.cmd9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd9.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd9.Location = New System.Drawing.Point(614, 200)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.Size = New System.Drawing.Size(60, 60)
        Me.cmd9.TabIndex = 25
        Me.cmd9.Text = "9"
        '
        'cmd8
        '
        Me.cmd8.BackColor = System.Drawing.Color.White
        Me.cmd8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd8.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd8.Location = New System.Drawing.Point(547, 200)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.Size = New System.Drawing.Size(60, 60)
        Me.cmd8.TabIndex = 24
        Me.cmd8.Text = "8"
        '
        'cmd7
        '
        Me.cmd7.BackColor = System.Drawing.Color.White
        Me.cmd7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd7.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd7.Location = New System.Drawing.Point(480, 200)
        Me.cmd7.Name = "cmd7"
        Me.cmd7.Size = New System.Drawing.Size(60, 60)
        Me.cmd7.TabIndex = 22
        Me.cmd7.Text = "7"
        '
        'cmd6
        '
        Me.cmd6.BackColor = System.Drawing.Color.White
        Me.cmd6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd6.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd6.Location = New System.Drawing.Point(413, 200)
        Me.cmd6.Name = "cmd6"
        Me.cmd6.Size = New System.Drawing.Size(60, 60)
        Me.cmd6.TabIndex = 21
        Me.cmd6.Text = "6"
        '
        'cmd5
        '
        Me.cmd5.BackColor = System.Drawing.Color.White
        Me.cmd5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd5.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd5.Location = New System.Drawing.Point(346, 200)
        Me.cmd5.Name = "cmd5"
        Me.cmd5.Size = New System.Drawing.Size(60, 60)
        Me.cmd5.TabIndex = 20
        Me.cmd5.Text = "5"
        '
        'cmd4
        '
        Me.cmd4.BackColor = System.Drawing.Color.White
        Me.cmd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd4.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd4.Location = New System.Drawing.Point(279, 200)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(60, 60)
        Me.cmd4.TabIndex = 19
        Me.cmd4.Text = "4"
        '
        'cmd3
        '
        Me.cmd3.BackColor = System.Drawing.Color.White
        Me.cmd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd3.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd3.Location = New System.Drawing.Point(212, 200)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.Size = New System.Drawing.Size(60, 60)
        Me.cmd3.TabIndex = 18
        Me.cmd3.Text = "3"
        '
        'cmd2
        '
        Me.cmd2.BackColor = System.Drawing.Color.White
        Me.cmd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd2.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd2.Location = New System.Drawing.Point(145, 200)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(60, 60)
        Me.cmd2.TabIndex = 17
        Me.cmd2.Text = "2"
        '
        'cmd1
        '
        Me.cmd1.BackColor = System.Drawing.Color.White
        Me.cmd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd1.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd1.Location = New System.Drawing.Point(78, 200)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(60, 60)
        Me.cmd1.TabIndex = 16
        Me.cmd1.Text = "1"
        '
        'cmd0
        '
        Me.cmd0.BackColor = System.Drawing.Color.White
        Me.cmd0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd0.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd0.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd0.Location = New System.Drawing.Point(11, 200)
        Me.cmd0.Name = "cmd0"
        Me.cmd0.Size = New System.Drawing.Size(60, 60)
        Me.cmd0.TabIndex = 15
        Me.cmd0.Text = "0"
        '
        'cmdBkp
        '
        Me.cmdBkp.BackColor = System.Drawing.Color.White
        Me.cmdBkp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBkp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBkp.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdBkp.Location = New System.Drawing.Point(681, 200)
        Me.cmdBkp.Name = "cmdBkp"
        Me.cmdBkp.Size = New System.Drawing.Size(60, 60)
        Me.cmdBkp.TabIndex = 23
        Me.cmdBkp.Text = "BACK"
        '
        'CmdSpace
        '
        Me.CmdSpace.BackColor = System.Drawing.Color.White
        Me.CmdSpace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSpace.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSpace.ForeColor = System.Drawing.Color.SteelBlue
        Me.CmdSpace.Location = New System.Drawing.Point(634, 329)
        Me.CmdSpace.Name = "CmdSpace"
        Me.CmdSpace.Size = New System.Drawing.Size(60, 60)
        Me.CmdSpace.TabIndex = 60
        Me.CmdSpace.Text = "SPACE"
        '
        'cmdZ
        '
        Me.cmdZ.BackColor = System.Drawing.Color.White
        Me.cmdZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdZ.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdZ.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdZ.Location = New System.Drawing.Point(115, 395)
        Me.cmdZ.Name = "cmdZ"
        Me.cmdZ.Size = New System.Drawing.Size(60, 60)
        Me.cmdZ.TabIndex = 59
        Me.cmdZ.Text = "Z"
        '
        'cmdY
        '
        Me.cmdY.BackColor = System.Drawing.Color.White
        Me.cmdY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdY.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdY.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdY.Location = New System.Drawing.Point(375, 264)
        Me.cmdY.Name = "cmdY"
        Me.cmdY.Size = New System.Drawing.Size(60, 60)
        Me.cmdY.TabIndex = 58
        Me.cmdY.Text = "Y"
        '
        'cmdX
        '
        Me.cmdX.BackColor = System.Drawing.Color.White
        Me.cmdX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdX.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdX.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdX.Location = New System.Drawing.Point(180, 395)
        Me.cmdX.Name = "cmdX"
        Me.cmdX.Size = New System.Drawing.Size(60, 60)
        Me.cmdX.TabIndex = 57
        Me.cmdX.Text = "X"
        '
        'cmdW
        '
        Me.cmdW.BackColor = System.Drawing.Color.White
        Me.cmdW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdW.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdW.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdW.Location = New System.Drawing.Point(111, 264)
        Me.cmdW.Name = "cmdW"
        Me.cmdW.Size = New System.Drawing.Size(60, 60)
        Me.cmdW.TabIndex = 56
        Me.cmdW.Text = "W"
        '
        'cmdV
        '
        Me.cmdV.BackColor = System.Drawing.Color.White
        Me.cmdV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdV.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdV.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdV.Location = New System.Drawing.Point(310, 395)
        Me.cmdV.Name = "cmdV"
        Me.cmdV.Size = New System.Drawing.Size(60, 60)
        Me.cmdV.TabIndex = 55
        Me.cmdV.Text = "V"
        '
        'cmdU
        '
        Me.cmdU.BackColor = System.Drawing.Color.White
        Me.cmdU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdU.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdU.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdU.Location = New System.Drawing.Point(441, 264)
        Me.cmdU.Name = "cmdU"
        Me.cmdU.Size = New System.Drawing.Size(60, 60)
        Me.cmdU.TabIndex = 54
        Me.cmdU.Text = "U"
        '
        'cmdT
        '
        Me.cmdT.BackColor = System.Drawing.Color.White
        Me.cmdT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdT.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdT.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdT.Location = New System.Drawing.Point(309, 264)
        Me.cmdT.Name = "cmdT"
        Me.cmdT.Size = New System.Drawing.Size(60, 60)
        Me.cmdT.TabIndex = 53
        Me.cmdT.Text = "T"
        '
        'cmdS
        '
        Me.cmdS.BackColor = System.Drawing.Color.White
        Me.cmdS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdS.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdS.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdS.Location = New System.Drawing.Point(114, 329)
        Me.cmdS.Name = "cmdS"
        Me.cmdS.Size = New System.Drawing.Size(60, 60)
        Me.cmdS.TabIndex = 52
        Me.cmdS.Text = "S"
        '
        'cmdR
        '
        Me.cmdR.BackColor = System.Drawing.Color.White
        Me.cmdR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdR.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdR.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdR.Location = New System.Drawing.Point(243, 264)
        Me.cmdR.Name = "cmdR"
        Me.cmdR.Size = New System.Drawing.Size(60, 60)
        Me.cmdR.TabIndex = 51
        Me.cmdR.Text = "R"
        '
        'cmdQ
        '
        Me.cmdQ.BackColor = System.Drawing.Color.White
        Me.cmdQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdQ.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQ.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdQ.Location = New System.Drawing.Point(45, 264)
        Me.cmdQ.Name = "cmdQ"
        Me.cmdQ.Size = New System.Drawing.Size(60, 60)
        Me.cmdQ.TabIndex = 50
        Me.cmdQ.Text = "Q"
        '
        'cmdP
        '
        Me.cmdP.BackColor = System.Drawing.Color.White
        Me.cmdP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdP.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdP.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdP.Location = New System.Drawing.Point(639, 264)
        Me.cmdP.Name = "cmdP"
        Me.cmdP.Size = New System.Drawing.Size(60, 60)
        Me.cmdP.TabIndex = 49
        Me.cmdP.Text = "P"
        '
        'cmdO
        '
        Me.cmdO.BackColor = System.Drawing.Color.White
        Me.cmdO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdO.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdO.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdO.Location = New System.Drawing.Point(573, 264)
        Me.cmdO.Name = "cmdO"
        Me.cmdO.Size = New System.Drawing.Size(60, 60)
        Me.cmdO.TabIndex = 48
        Me.cmdO.Text = "O"
        '
        'cmdN
        '
        Me.cmdN.BackColor = System.Drawing.Color.White
        Me.cmdN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdN.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdN.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdN.Location = New System.Drawing.Point(440, 395)
        Me.cmdN.Name = "cmdN"
        Me.cmdN.Size = New System.Drawing.Size(60, 60)
        Me.cmdN.TabIndex = 47
        Me.cmdN.Text = "N"
        '
        'cmdM
        '
        Me.cmdM.BackColor = System.Drawing.Color.White
        Me.cmdM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdM.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdM.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdM.Location = New System.Drawing.Point(505, 395)
        Me.cmdM.Name = "cmdM"
        Me.cmdM.Size = New System.Drawing.Size(60, 60)
        Me.cmdM.TabIndex = 46
        Me.cmdM.Text = "M"
        '
        'cmdL
        '
        Me.cmdL.BackColor = System.Drawing.Color.White
        Me.cmdL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdL.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdL.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdL.Location = New System.Drawing.Point(569, 329)
        Me.cmdL.Name = "cmdL"
        Me.cmdL.Size = New System.Drawing.Size(60, 60)
        Me.cmdL.TabIndex = 45
        Me.cmdL.Text = "L"
        '
        'cmdK
        '
        Me.cmdK.BackColor = System.Drawing.Color.White
        Me.cmdK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdK.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdK.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdK.Location = New System.Drawing.Point(504, 329)
        Me.cmdK.Name = "cmdK"
        Me.cmdK.Size = New System.Drawing.Size(60, 60)
        Me.cmdK.TabIndex = 44
        Me.cmdK.Text = "K"
        '
        'cmdJ
        '
        Me.cmdJ.BackColor = System.Drawing.Color.White
        Me.cmdJ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdJ.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJ.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdJ.Location = New System.Drawing.Point(439, 329)
        Me.cmdJ.Name = "cmdJ"
        Me.cmdJ.Size = New System.Drawing.Size(60, 60)
        Me.cmdJ.TabIndex = 43
        Me.cmdJ.Text = "J"
        '
        'cmdI
        '
        Me.cmdI.BackColor = System.Drawing.Color.White
        Me.cmdI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdI.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdI.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdI.Location = New System.Drawing.Point(507, 264)
        Me.cmdI.Name = "cmdI"
        Me.cmdI.Size = New System.Drawing.Size(60, 60)
        Me.cmdI.TabIndex = 42
        Me.cmdI.Text = "I"
        '
        'cmdH1
        '
        Me.cmdH1.BackColor = System.Drawing.Color.White
        Me.cmdH1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdH1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdH1.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdH1.Location = New System.Drawing.Point(374, 329)
        Me.cmdH1.Name = "cmdH1"
        Me.cmdH1.Size = New System.Drawing.Size(60, 60)
        Me.cmdH1.TabIndex = 41
        Me.cmdH1.Text = "H"
        '
        'cmdG
        '
        Me.cmdG.BackColor = System.Drawing.Color.White
        Me.cmdG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdG.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdG.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdG.Location = New System.Drawing.Point(309, 329)
        Me.cmdG.Name = "cmdG"
        Me.cmdG.Size = New System.Drawing.Size(60, 60)
        Me.cmdG.TabIndex = 40
        Me.cmdG.Text = "G"
        '
        'cmdF
        '
        Me.cmdF.BackColor = System.Drawing.Color.White
        Me.cmdF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdF.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdF.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdF.Location = New System.Drawing.Point(244, 329)
        Me.cmdF.Name = "cmdF"
        Me.cmdF.Size = New System.Drawing.Size(60, 60)
        Me.cmdF.TabIndex = 39
        Me.cmdF.Text = "F"
        '
        'cmdE
        '
        Me.cmdE.BackColor = System.Drawing.Color.White
        Me.cmdE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdE.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdE.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdE.Location = New System.Drawing.Point(177, 264)
        Me.cmdE.Name = "cmdE"
        Me.cmdE.Size = New System.Drawing.Size(60, 60)
        Me.cmdE.TabIndex = 38
        Me.cmdE.Text = "E"
        '
        'cmdD
        '
        Me.cmdD.BackColor = System.Drawing.Color.White
        Me.cmdD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdD.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdD.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdD.Location = New System.Drawing.Point(179, 329)
        Me.cmdD.Name = "cmdD"
        Me.cmdD.Size = New System.Drawing.Size(60, 60)
        Me.cmdD.TabIndex = 36
        Me.cmdD.Text = "D"
        '
        'cmdC
        '
        Me.cmdC.BackColor = System.Drawing.Color.White
        Me.cmdC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdC.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdC.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdC.Location = New System.Drawing.Point(245, 395)
        Me.cmdC.Name = "cmdC"
        Me.cmdC.Size = New System.Drawing.Size(60, 60)
        Me.cmdC.TabIndex = 35
        Me.cmdC.Text = "C"
        '
        'cmdB
        '
        Me.cmdB.BackColor = System.Drawing.Color.White
        Me.cmdB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdB.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdB.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdB.Location = New System.Drawing.Point(375, 395)
        Me.cmdB.Name = "cmdB"
        Me.cmdB.Size = New System.Drawing.Size(60, 60)
        Me.cmdB.TabIndex = 34
        Me.cmdB.Text = "B"
        '
        'cmdA
        '
        Me.cmdA.BackColor = System.Drawing.Color.White
        Me.cmdA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdA.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdA.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdA.Location = New System.Drawing.Point(49, 329)
        Me.cmdA.Name = "cmdA"
        Me.cmdA.Size = New System.Drawing.Size(60, 60)
        Me.cmdA.TabIndex = 33
        Me.cmdA.Text = "A"
        '
        'cmdClear1
        '
        Me.cmdClear1.BackColor = System.Drawing.Color.White
        Me.cmdClear1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClear1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear1.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdClear1.Location = New System.Drawing.Point(570, 395)
        Me.cmdClear1.Name = "cmdClear1"
        Me.cmdClear1.Size = New System.Drawing.Size(60, 60)
        Me.cmdClear1.TabIndex = 37
        Me.cmdClear1.Text = "CLEAR"
        '
        'frmEnterKey
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(747, 465)
        Me.ControlBox = False
        Me.Controls.Add(Me.CmdSpace)
        Me.Controls.Add(Me.cmdZ)
        Me.Controls.Add(Me.cmdY)
        Me.Controls.Add(Me.cmdX)
        Me.Controls.Add(Me.cmdW)
        Me.Controls.Add(Me.cmdV)
        Me.Controls.Add(Me.cmdU)
        Me.Controls.Add(Me.cmdT)
        Me.Controls.Add(Me.cmdS)
        Me.Controls.Add(Me.cmdR)
        Me.Controls.Add(Me.cmdQ)
        Me.Controls.Add(Me.cmdP)
        Me.Controls.Add(Me.cmdO)
        Me.Controls.Add(Me.cmdN)
        Me.Controls.Add(Me.cmdM)
        Me.Controls.Add(Me.cmdL)
        Me.Controls.Add(Me.cmdK)
        Me.Controls.Add(Me.cmdJ)
        Me.Controls.Add(Me.cmdI)
        Me.Controls.Add(Me.cmdH1)
        Me.Controls.Add(Me.cmdG)
        Me.Controls.Add(Me.cmdF)
        Me.Controls.Add(Me.cmdE)
        Me.Controls.Add(Me.cmdD)
        Me.Controls.Add(Me.cmdC)
        Me.Controls.Add(Me.cmdB)
        Me.Controls.Add(Me.cmdA)
        Me.Controls.Add(Me.cmdClear1)
        Me.Controls.Add(Me.cmd9)
        Me.Controls.Add(Me.cmd8)
        Me.Controls.Add(Me.cmd7)
        Me.Controls.Add(Me.cmd6)
        Me.Controls.Add(Me.cmd5)
        Me.Controls.Add(Me.cmd4)
        Me.Controls.Add(Me.cmd3)
        Me.Controls.Add(Me.cmd2)
        Me.Controls.Add(Me.cmd1)
        Me.Controls.Add(Me.cmd0)
        Me.Controls.Add(Me.cmdBkp)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Controls.Add(Me.txtKey5)
        Me.Controls.Add(Me.txtKey4)
        Me.Controls.Add(Me.txtKey3)
        Me.Controls.Add(Me.txtKey2)
        Me.Controls.Add(Me.txtKey1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dtpExpiryDate)
        Me.Controls.Add(Me.lblExpiresOn)
        Me.Controls.Add(Me.lblCompanyName1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdValidate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnterKey"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents lblExpiresOn As System.Windows.Forms.Label
    Friend WithEvents dtpExpiryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName1 As System.Windows.Forms.Label
    Public WithEvents lblCompanyName As System.Windows.Forms.TextBox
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
End Class
