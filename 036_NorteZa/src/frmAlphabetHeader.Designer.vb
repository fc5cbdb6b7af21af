<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlphabetHeader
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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
    Public WithEvents grpAlphabets As System.Windows.Forms.GroupBox
    Public WithEvents grpNumbers As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSpace As System.Windows.Forms.Button
    Public CtrlDisplayAt As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpAlphabets = New System.Windows.Forms.GroupBox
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
        Me.grpNumbers = New System.Windows.Forms.GroupBox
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
        Me.grpAlphabets.SuspendLayout()
        Me.grpNumbers.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpAlphabets
        '
        Me.grpAlphabets.BackColor = System.Drawing.Color.Azure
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
        Me.grpAlphabets.Location = New System.Drawing.Point(-2, 480)
        Me.grpAlphabets.Name = "grpAlphabets"
        Me.grpAlphabets.Size = New System.Drawing.Size(971, 274)
        Me.grpAlphabets.TabIndex = 37
        Me.grpAlphabets.TabStop = False
        '
        'CmdSpace
        '
        Me.CmdSpace.BackColor = System.Drawing.Color.White
        Me.CmdSpace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSpace.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSpace.ForeColor = System.Drawing.Color.SteelBlue
        Me.CmdSpace.Location = New System.Drawing.Point(887, 102)
        Me.CmdSpace.Name = "CmdSpace"
        Me.CmdSpace.Size = New System.Drawing.Size(74, 74)
        Me.CmdSpace.TabIndex = 32
        Me.CmdSpace.Text = "SPACE"
        '
        'cmdZ
        '
        Me.cmdZ.BackColor = System.Drawing.Color.White
        Me.cmdZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdZ.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdZ.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdZ.Location = New System.Drawing.Point(138, 191)
        Me.cmdZ.Name = "cmdZ"
        Me.cmdZ.Size = New System.Drawing.Size(74, 74)
        Me.cmdZ.TabIndex = 31
        Me.cmdZ.Text = "Z"
        '
        'cmdY
        '
        Me.cmdY.BackColor = System.Drawing.Color.White
        Me.cmdY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdY.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdY.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdY.Location = New System.Drawing.Point(499, 15)
        Me.cmdY.Name = "cmdY"
        Me.cmdY.Size = New System.Drawing.Size(74, 74)
        Me.cmdY.TabIndex = 30
        Me.cmdY.Text = "Y"
        '
        'cmdX
        '
        Me.cmdX.BackColor = System.Drawing.Color.White
        Me.cmdX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdX.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdX.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdX.Location = New System.Drawing.Point(228, 191)
        Me.cmdX.Name = "cmdX"
        Me.cmdX.Size = New System.Drawing.Size(74, 74)
        Me.cmdX.TabIndex = 27
        Me.cmdX.Text = "X"
        '
        'cmdW
        '
        Me.cmdW.BackColor = System.Drawing.Color.White
        Me.cmdW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdW.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdW.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdW.Location = New System.Drawing.Point(147, 15)
        Me.cmdW.Name = "cmdW"
        Me.cmdW.Size = New System.Drawing.Size(74, 74)
        Me.cmdW.TabIndex = 26
        Me.cmdW.Text = "W"
        '
        'cmdV
        '
        Me.cmdV.BackColor = System.Drawing.Color.White
        Me.cmdV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdV.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdV.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdV.Location = New System.Drawing.Point(408, 191)
        Me.cmdV.Name = "cmdV"
        Me.cmdV.Size = New System.Drawing.Size(74, 74)
        Me.cmdV.TabIndex = 25
        Me.cmdV.Text = "V"
        '
        'cmdU
        '
        Me.cmdU.BackColor = System.Drawing.Color.White
        Me.cmdU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdU.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdU.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdU.Location = New System.Drawing.Point(587, 15)
        Me.cmdU.Name = "cmdU"
        Me.cmdU.Size = New System.Drawing.Size(74, 74)
        Me.cmdU.TabIndex = 24
        Me.cmdU.Text = "U"
        '
        'cmdT
        '
        Me.cmdT.BackColor = System.Drawing.Color.White
        Me.cmdT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdT.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdT.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdT.Location = New System.Drawing.Point(411, 15)
        Me.cmdT.Name = "cmdT"
        Me.cmdT.Size = New System.Drawing.Size(74, 74)
        Me.cmdT.TabIndex = 23
        Me.cmdT.Text = "T"
        '
        'cmdS
        '
        Me.cmdS.BackColor = System.Drawing.Color.White
        Me.cmdS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdS.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdS.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdS.Location = New System.Drawing.Point(187, 103)
        Me.cmdS.Name = "cmdS"
        Me.cmdS.Size = New System.Drawing.Size(74, 74)
        Me.cmdS.TabIndex = 22
        Me.cmdS.Text = "S"
        '
        'cmdR
        '
        Me.cmdR.BackColor = System.Drawing.Color.White
        Me.cmdR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdR.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdR.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdR.Location = New System.Drawing.Point(323, 15)
        Me.cmdR.Name = "cmdR"
        Me.cmdR.Size = New System.Drawing.Size(74, 74)
        Me.cmdR.TabIndex = 21
        Me.cmdR.Text = "R"
        '
        'cmdQ
        '
        Me.cmdQ.BackColor = System.Drawing.Color.White
        Me.cmdQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdQ.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQ.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdQ.Location = New System.Drawing.Point(59, 15)
        Me.cmdQ.Name = "cmdQ"
        Me.cmdQ.Size = New System.Drawing.Size(74, 74)
        Me.cmdQ.TabIndex = 20
        Me.cmdQ.Text = "Q"
        '
        'cmdP
        '
        Me.cmdP.BackColor = System.Drawing.Color.White
        Me.cmdP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdP.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdP.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdP.Location = New System.Drawing.Point(851, 15)
        Me.cmdP.Name = "cmdP"
        Me.cmdP.Size = New System.Drawing.Size(74, 74)
        Me.cmdP.TabIndex = 19
        Me.cmdP.Text = "P"
        '
        'cmdO
        '
        Me.cmdO.BackColor = System.Drawing.Color.White
        Me.cmdO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdO.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdO.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdO.Location = New System.Drawing.Point(763, 15)
        Me.cmdO.Name = "cmdO"
        Me.cmdO.Size = New System.Drawing.Size(74, 74)
        Me.cmdO.TabIndex = 18
        Me.cmdO.Text = "O"
        '
        'cmdN
        '
        Me.cmdN.BackColor = System.Drawing.Color.White
        Me.cmdN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdN.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdN.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdN.Location = New System.Drawing.Point(588, 191)
        Me.cmdN.Name = "cmdN"
        Me.cmdN.Size = New System.Drawing.Size(74, 74)
        Me.cmdN.TabIndex = 17
        Me.cmdN.Text = "N"
        '
        'cmdM
        '
        Me.cmdM.BackColor = System.Drawing.Color.White
        Me.cmdM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdM.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdM.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdM.Location = New System.Drawing.Point(678, 191)
        Me.cmdM.Name = "cmdM"
        Me.cmdM.Size = New System.Drawing.Size(74, 74)
        Me.cmdM.TabIndex = 16
        Me.cmdM.Text = "M"
        '
        'cmdL
        '
        Me.cmdL.BackColor = System.Drawing.Color.White
        Me.cmdL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdL.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdL.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdL.Location = New System.Drawing.Point(803, 103)
        Me.cmdL.Name = "cmdL"
        Me.cmdL.Size = New System.Drawing.Size(74, 74)
        Me.cmdL.TabIndex = 15
        Me.cmdL.Text = "L"
        '
        'cmdK
        '
        Me.cmdK.BackColor = System.Drawing.Color.White
        Me.cmdK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdK.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdK.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdK.Location = New System.Drawing.Point(715, 103)
        Me.cmdK.Name = "cmdK"
        Me.cmdK.Size = New System.Drawing.Size(74, 74)
        Me.cmdK.TabIndex = 14
        Me.cmdK.Text = "K"
        '
        'cmdJ
        '
        Me.cmdJ.BackColor = System.Drawing.Color.White
        Me.cmdJ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdJ.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJ.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdJ.Location = New System.Drawing.Point(627, 103)
        Me.cmdJ.Name = "cmdJ"
        Me.cmdJ.Size = New System.Drawing.Size(74, 74)
        Me.cmdJ.TabIndex = 13
        Me.cmdJ.Text = "J"
        '
        'cmdI
        '
        Me.cmdI.BackColor = System.Drawing.Color.White
        Me.cmdI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdI.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdI.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdI.Location = New System.Drawing.Point(675, 15)
        Me.cmdI.Name = "cmdI"
        Me.cmdI.Size = New System.Drawing.Size(74, 74)
        Me.cmdI.TabIndex = 12
        Me.cmdI.Text = "I"
        '
        'cmdH1
        '
        Me.cmdH1.BackColor = System.Drawing.Color.White
        Me.cmdH1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdH1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdH1.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdH1.Location = New System.Drawing.Point(539, 103)
        Me.cmdH1.Name = "cmdH1"
        Me.cmdH1.Size = New System.Drawing.Size(74, 74)
        Me.cmdH1.TabIndex = 11
        Me.cmdH1.Text = "H"
        '
        'cmdG
        '
        Me.cmdG.BackColor = System.Drawing.Color.White
        Me.cmdG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdG.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdG.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdG.Location = New System.Drawing.Point(451, 103)
        Me.cmdG.Name = "cmdG"
        Me.cmdG.Size = New System.Drawing.Size(74, 74)
        Me.cmdG.TabIndex = 10
        Me.cmdG.Text = "G"
        '
        'cmdF
        '
        Me.cmdF.BackColor = System.Drawing.Color.White
        Me.cmdF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdF.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdF.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdF.Location = New System.Drawing.Point(363, 103)
        Me.cmdF.Name = "cmdF"
        Me.cmdF.Size = New System.Drawing.Size(74, 74)
        Me.cmdF.TabIndex = 9
        Me.cmdF.Text = "F"
        '
        'cmdE
        '
        Me.cmdE.BackColor = System.Drawing.Color.White
        Me.cmdE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdE.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdE.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdE.Location = New System.Drawing.Point(235, 15)
        Me.cmdE.Name = "cmdE"
        Me.cmdE.Size = New System.Drawing.Size(74, 74)
        Me.cmdE.TabIndex = 8
        Me.cmdE.Text = "E"
        '
        'cmdD
        '
        Me.cmdD.BackColor = System.Drawing.Color.White
        Me.cmdD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdD.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdD.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdD.Location = New System.Drawing.Point(275, 103)
        Me.cmdD.Name = "cmdD"
        Me.cmdD.Size = New System.Drawing.Size(74, 74)
        Me.cmdD.TabIndex = 7
        Me.cmdD.Text = "D"
        '
        'cmdC
        '
        Me.cmdC.BackColor = System.Drawing.Color.White
        Me.cmdC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdC.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdC.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdC.Location = New System.Drawing.Point(318, 191)
        Me.cmdC.Name = "cmdC"
        Me.cmdC.Size = New System.Drawing.Size(74, 74)
        Me.cmdC.TabIndex = 6
        Me.cmdC.Text = "C"
        '
        'cmdB
        '
        Me.cmdB.BackColor = System.Drawing.Color.White
        Me.cmdB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdB.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdB.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdB.Location = New System.Drawing.Point(498, 191)
        Me.cmdB.Name = "cmdB"
        Me.cmdB.Size = New System.Drawing.Size(74, 74)
        Me.cmdB.TabIndex = 5
        Me.cmdB.Text = "B"
        '
        'cmdA
        '
        Me.cmdA.BackColor = System.Drawing.Color.White
        Me.cmdA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdA.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdA.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdA.Location = New System.Drawing.Point(99, 103)
        Me.cmdA.Name = "cmdA"
        Me.cmdA.Size = New System.Drawing.Size(74, 74)
        Me.cmdA.TabIndex = 4
        Me.cmdA.Text = "A"
        '
        'cmdClear1
        '
        Me.cmdClear1.BackColor = System.Drawing.Color.White
        Me.cmdClear1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClear1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear1.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdClear1.Location = New System.Drawing.Point(768, 191)
        Me.cmdClear1.Name = "cmdClear1"
        Me.cmdClear1.Size = New System.Drawing.Size(74, 74)
        Me.cmdClear1.TabIndex = 7
        Me.cmdClear1.Text = "CLEAR"
        '
        'grpNumbers
        '
        Me.grpNumbers.BackColor = System.Drawing.Color.Azure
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
        Me.grpNumbers.Location = New System.Drawing.Point(-1, 388)
        Me.grpNumbers.Name = "grpNumbers"
        Me.grpNumbers.Size = New System.Drawing.Size(971, 97)
        Me.grpNumbers.TabIndex = 36
        Me.grpNumbers.TabStop = False
        '
        'cmd9
        '
        Me.cmd9.BackColor = System.Drawing.Color.White
        Me.cmd9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd9.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd9.Location = New System.Drawing.Point(800, 14)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.Size = New System.Drawing.Size(74, 74)
        Me.cmd9.TabIndex = 9
        Me.cmd9.Text = "9"
        '
        'cmd8
        '
        Me.cmd8.BackColor = System.Drawing.Color.White
        Me.cmd8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd8.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd8.Location = New System.Drawing.Point(712, 14)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.Size = New System.Drawing.Size(74, 74)
        Me.cmd8.TabIndex = 8
        Me.cmd8.Text = "8"
        '
        'cmd7
        '
        Me.cmd7.BackColor = System.Drawing.Color.White
        Me.cmd7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd7.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd7.Location = New System.Drawing.Point(624, 14)
        Me.cmd7.Name = "cmd7"
        Me.cmd7.Size = New System.Drawing.Size(74, 74)
        Me.cmd7.TabIndex = 7
        Me.cmd7.Text = "7"
        '
        'cmd6
        '
        Me.cmd6.BackColor = System.Drawing.Color.White
        Me.cmd6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd6.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd6.Location = New System.Drawing.Point(536, 14)
        Me.cmd6.Name = "cmd6"
        Me.cmd6.Size = New System.Drawing.Size(74, 74)
        Me.cmd6.TabIndex = 6
        Me.cmd6.Text = "6"
        '
        'cmd5
        '
        Me.cmd5.BackColor = System.Drawing.Color.White
        Me.cmd5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd5.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd5.Location = New System.Drawing.Point(448, 14)
        Me.cmd5.Name = "cmd5"
        Me.cmd5.Size = New System.Drawing.Size(74, 74)
        Me.cmd5.TabIndex = 5
        Me.cmd5.Text = "5"
        '
        'cmd4
        '
        Me.cmd4.BackColor = System.Drawing.Color.White
        Me.cmd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd4.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd4.Location = New System.Drawing.Point(360, 14)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(74, 74)
        Me.cmd4.TabIndex = 4
        Me.cmd4.Text = "4"
        '
        'cmd3
        '
        Me.cmd3.BackColor = System.Drawing.Color.White
        Me.cmd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd3.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd3.Location = New System.Drawing.Point(272, 14)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.Size = New System.Drawing.Size(74, 74)
        Me.cmd3.TabIndex = 3
        Me.cmd3.Text = "3"
        '
        'cmd2
        '
        Me.cmd2.BackColor = System.Drawing.Color.White
        Me.cmd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd2.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd2.Location = New System.Drawing.Point(184, 14)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(74, 74)
        Me.cmd2.TabIndex = 2
        Me.cmd2.Text = "2"
        '
        'cmd1
        '
        Me.cmd1.BackColor = System.Drawing.Color.White
        Me.cmd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd1.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd1.Location = New System.Drawing.Point(96, 14)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(74, 74)
        Me.cmd1.TabIndex = 1
        Me.cmd1.Text = "1"
        '
        'cmd0
        '
        Me.cmd0.BackColor = System.Drawing.Color.White
        Me.cmd0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd0.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd0.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmd0.Location = New System.Drawing.Point(9, 14)
        Me.cmd0.Name = "cmd0"
        Me.cmd0.Size = New System.Drawing.Size(74, 74)
        Me.cmd0.TabIndex = 0
        Me.cmd0.Text = "0"
        '
        'cmdBkp
        '
        Me.cmdBkp.BackColor = System.Drawing.Color.White
        Me.cmdBkp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBkp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBkp.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdBkp.Location = New System.Drawing.Point(888, 14)
        Me.cmdBkp.Name = "cmdBkp"
        Me.cmdBkp.Size = New System.Drawing.Size(74, 74)
        Me.cmdBkp.TabIndex = 8
        Me.cmdBkp.Text = "BACK"
        '
        'frmAlphabetHeader
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(967, 751)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpAlphabets)
        Me.Controls.Add(Me.grpNumbers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmAlphabetHeader"
        Me.grpAlphabets.ResumeLayout(False)
        Me.grpNumbers.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
