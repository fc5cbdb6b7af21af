<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewEmployee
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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbTitle As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtTown As System.Windows.Forms.TextBox
    Friend WithEvents txtCounty As System.Windows.Forms.TextBox
    Friend WithEvents txtPostCode As System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneNo As System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chkAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents chkSales As System.Windows.Forms.CheckBox
    Friend WithEvents chkDiscount As System.Windows.Forms.CheckBox
    Friend WithEvents chkProducts As System.Windows.Forms.CheckBox
    Friend WithEvents chkPurchaseOrders As System.Windows.Forms.CheckBox
    Friend WithEvents chkReports As System.Windows.Forms.CheckBox
    Friend WithEvents chkStockMaintainace As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkCustomers As System.Windows.Forms.CheckBox
    Friend WithEvents tvwAccessRights As System.Windows.Forms.TreeView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents cmbEmployeeType As System.Windows.Forms.ComboBox
    Friend WithEvents lblSalaryDef As System.Windows.Forms.Label
    Friend WithEvents cmdPaymentLog As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents chkExternal As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtSwipeID As System.Windows.Forms.TextBox
    Friend WithEvents cmdFingerPrint1 As System.Windows.Forms.Button
    Friend WithEvents cmdFingerPrint2 As System.Windows.Forms.Button
    Friend WithEvents cmdClearFingerPrints As System.Windows.Forms.Button
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents lblstaffgroup As System.Windows.Forms.Label
    Friend WithEvents cmbAccessGroup As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblstaffgroup = New System.Windows.Forms.Label
        Me.cmbAccessGroup = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtSwipeID = New System.Windows.Forms.TextBox
        Me.chkExternal = New System.Windows.Forms.CheckBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblSalaryDef = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cmbEmployeeType = New System.Windows.Forms.ComboBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.txtMobileNo = New System.Windows.Forms.TextBox
        Me.txtPhoneNo = New System.Windows.Forms.TextBox
        Me.txtPostCode = New System.Windows.Forms.TextBox
        Me.txtCounty = New System.Windows.Forms.TextBox
        Me.txtTown = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.txtMiddleName = New System.Windows.Forms.TextBox
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbTitle = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkCustomers = New System.Windows.Forms.CheckBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.chkReports = New System.Windows.Forms.CheckBox
        Me.chkStockMaintainace = New System.Windows.Forms.CheckBox
        Me.chkPurchaseOrders = New System.Windows.Forms.CheckBox
        Me.chkProducts = New System.Windows.Forms.CheckBox
        Me.chkDiscount = New System.Windows.Forms.CheckBox
        Me.chkSales = New System.Windows.Forms.CheckBox
        Me.chkAdmin = New System.Windows.Forms.CheckBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.tvwAccessRights = New System.Windows.Forms.TreeView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdClearFingerPrints = New System.Windows.Forms.Button
        Me.cmdFingerPrint2 = New System.Windows.Forms.Button
        Me.cmdFingerPrint1 = New System.Windows.Forms.Button
        Me.cmdPaymentLog = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCaption = New System.Windows.Forms.Label
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblstaffgroup)
        Me.GroupBox1.Controls.Add(Me.cmbAccessGroup)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.txtSwipeID)
        Me.GroupBox1.Controls.Add(Me.chkExternal)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.lblSalaryDef)
        Me.GroupBox1.Controls.Add(Me.txtAmount)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.cmbEmployeeType)
        Me.GroupBox1.Controls.Add(Me.txtPassword)
        Me.GroupBox1.Controls.Add(Me.txtUserName)
        Me.GroupBox1.Controls.Add(Me.txtEmail)
        Me.GroupBox1.Controls.Add(Me.txtMobileNo)
        Me.GroupBox1.Controls.Add(Me.txtPhoneNo)
        Me.GroupBox1.Controls.Add(Me.txtPostCode)
        Me.GroupBox1.Controls.Add(Me.txtCounty)
        Me.GroupBox1.Controls.Add(Me.txtTown)
        Me.GroupBox1.Controls.Add(Me.txtAddress)
        Me.GroupBox1.Controls.Add(Me.txtLastName)
        Me.GroupBox1.Controls.Add(Me.txtMiddleName)
        Me.GroupBox1.Controls.Add(Me.txtFirstName)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbTitle)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(214, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(365, 501)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lblstaffgroup
        '
        Me.lblstaffgroup.Location = New System.Drawing.Point(40, 474)
        Me.lblstaffgroup.Name = "lblstaffgroup"
        Me.lblstaffgroup.Size = New System.Drawing.Size(87, 24)
        Me.lblstaffgroup.TabIndex = 33
        Me.lblstaffgroup.Text = "Access Group"
        Me.lblstaffgroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbAccessGroup
        '
        Me.cmbAccessGroup.BackColor = System.Drawing.Color.MintCream
        Me.cmbAccessGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAccessGroup.Items.AddRange(New Object() {"Permanent", "Temp"})
        Me.cmbAccessGroup.Location = New System.Drawing.Point(144, 476)
        Me.cmbAccessGroup.Name = "cmbAccessGroup"
        Me.cmbAccessGroup.Size = New System.Drawing.Size(206, 21)
        Me.cmbAccessGroup.TabIndex = 32
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(41, 384)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(87, 24)
        Me.Label24.TabIndex = 31
        Me.Label24.Text = "Swipe ID"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSwipeID
        '
        Me.txtSwipeID.BackColor = System.Drawing.Color.MintCream
        Me.txtSwipeID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSwipeID.Location = New System.Drawing.Point(144, 386)
        Me.txtSwipeID.MaxLength = 100
        Me.txtSwipeID.Name = "txtSwipeID"
        Me.txtSwipeID.Size = New System.Drawing.Size(192, 20)
        Me.txtSwipeID.TabIndex = 13
        '
        'chkExternal
        '
        Me.chkExternal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkExternal.Location = New System.Drawing.Point(144, 415)
        Me.chkExternal.Name = "chkExternal"
        Me.chkExternal.Size = New System.Drawing.Size(17, 21)
        Me.chkExternal.TabIndex = 14
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(41, 413)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(99, 24)
        Me.Label23.TabIndex = 29
        Me.Label23.Text = "External Employee"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSalaryDef
        '
        Me.lblSalaryDef.Location = New System.Drawing.Point(248, 416)
        Me.lblSalaryDef.Name = "lblSalaryDef"
        Me.lblSalaryDef.Size = New System.Drawing.Size(100, 24)
        Me.lblSalaryDef.TabIndex = 28
        Me.lblSalaryDef.Text = "Salary"
        Me.lblSalaryDef.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAmount
        '
        Me.txtAmount.BackColor = System.Drawing.Color.MintCream
        Me.txtAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmount.Location = New System.Drawing.Point(263, 445)
        Me.txtAmount.MaxLength = 10
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(87, 20)
        Me.txtAmount.TabIndex = 16
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(40, 443)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 24)
        Me.Label22.TabIndex = 27
        Me.Label22.Text = "Employee Type"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbEmployeeType
        '
        Me.cmbEmployeeType.BackColor = System.Drawing.Color.MintCream
        Me.cmbEmployeeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEmployeeType.Items.AddRange(New Object() {"Permanent", "Temp"})
        Me.cmbEmployeeType.Location = New System.Drawing.Point(144, 445)
        Me.cmbEmployeeType.Name = "cmbEmployeeType"
        Me.cmbEmployeeType.Size = New System.Drawing.Size(106, 21)
        Me.cmbEmployeeType.TabIndex = 15
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.MintCream
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Location = New System.Drawing.Point(144, 357)
        Me.txtPassword.MaxLength = 10
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(100, 20)
        Me.txtPassword.TabIndex = 12
        '
        'txtUserName
        '
        Me.txtUserName.BackColor = System.Drawing.Color.MintCream
        Me.txtUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserName.Location = New System.Drawing.Point(144, 328)
        Me.txtUserName.MaxLength = 10
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(100, 20)
        Me.txtUserName.TabIndex = 11
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Location = New System.Drawing.Point(144, 299)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(192, 20)
        Me.txtEmail.TabIndex = 10
        '
        'txtMobileNo
        '
        Me.txtMobileNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobileNo.Location = New System.Drawing.Point(144, 270)
        Me.txtMobileNo.MaxLength = 50
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(192, 20)
        Me.txtMobileNo.TabIndex = 9
        '
        'txtPhoneNo
        '
        Me.txtPhoneNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPhoneNo.Location = New System.Drawing.Point(144, 241)
        Me.txtPhoneNo.MaxLength = 50
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.txtPhoneNo.Size = New System.Drawing.Size(192, 20)
        Me.txtPhoneNo.TabIndex = 8
        '
        'txtPostCode
        '
        Me.txtPostCode.BackColor = System.Drawing.Color.MintCream
        Me.txtPostCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPostCode.Location = New System.Drawing.Point(144, 212)
        Me.txtPostCode.MaxLength = 20
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.Size = New System.Drawing.Size(101, 20)
        Me.txtPostCode.TabIndex = 7
        '
        'txtCounty
        '
        Me.txtCounty.BackColor = System.Drawing.Color.MintCream
        Me.txtCounty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCounty.Location = New System.Drawing.Point(144, 183)
        Me.txtCounty.MaxLength = 30
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Size = New System.Drawing.Size(192, 20)
        Me.txtCounty.TabIndex = 6
        '
        'txtTown
        '
        Me.txtTown.BackColor = System.Drawing.Color.MintCream
        Me.txtTown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTown.Location = New System.Drawing.Point(144, 154)
        Me.txtTown.MaxLength = 30
        Me.txtTown.Name = "txtTown"
        Me.txtTown.Size = New System.Drawing.Size(192, 20)
        Me.txtTown.TabIndex = 5
        '
        'txtAddress
        '
        Me.txtAddress.BackColor = System.Drawing.Color.MintCream
        Me.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress.Location = New System.Drawing.Point(144, 125)
        Me.txtAddress.MaxLength = 50
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(192, 20)
        Me.txtAddress.TabIndex = 4
        '
        'txtLastName
        '
        Me.txtLastName.BackColor = System.Drawing.Color.MintCream
        Me.txtLastName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastName.Location = New System.Drawing.Point(144, 96)
        Me.txtLastName.MaxLength = 50
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(192, 20)
        Me.txtLastName.TabIndex = 3
        '
        'txtMiddleName
        '
        Me.txtMiddleName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMiddleName.Location = New System.Drawing.Point(144, 67)
        Me.txtMiddleName.MaxLength = 50
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(192, 20)
        Me.txtMiddleName.TabIndex = 2
        '
        'txtFirstName
        '
        Me.txtFirstName.BackColor = System.Drawing.Color.MintCream
        Me.txtFirstName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirstName.Location = New System.Drawing.Point(144, 38)
        Me.txtFirstName.MaxLength = 50
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(192, 20)
        Me.txtFirstName.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(40, 355)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(87, 24)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "PassCode"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(40, 326)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 24)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "User Code"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(40, 297)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 24)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Email"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(40, 268)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 24)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Mobile Number"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(40, 239)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 24)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Phone Number"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(40, 210)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 24)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Post Code"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(40, 181)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 24)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "County"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(40, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 24)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Town"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(40, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 24)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Address"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(40, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 24)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Last Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(40, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 24)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Middle Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(40, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 24)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "First Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTitle
        '
        Me.cmbTitle.BackColor = System.Drawing.Color.MintCream
        Me.cmbTitle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTitle.Location = New System.Drawing.Point(144, 9)
        Me.cmbTitle.Name = "cmbTitle"
        Me.cmbTitle.Size = New System.Drawing.Size(86, 21)
        Me.cmbTitle.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(40, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Title"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkCustomers)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.chkReports)
        Me.GroupBox2.Controls.Add(Me.chkStockMaintainace)
        Me.GroupBox2.Controls.Add(Me.chkPurchaseOrders)
        Me.GroupBox2.Controls.Add(Me.chkProducts)
        Me.GroupBox2.Controls.Add(Me.chkDiscount)
        Me.GroupBox2.Controls.Add(Me.chkSales)
        Me.GroupBox2.Controls.Add(Me.chkAdmin)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.tvwAccessRights)
        Me.GroupBox2.Location = New System.Drawing.Point(696, 65)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(10, 17)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Access Rights"
        Me.GroupBox2.Visible = False
        '
        'chkCustomers
        '
        Me.chkCustomers.Location = New System.Drawing.Point(200, 220)
        Me.chkCustomers.Name = "chkCustomers"
        Me.chkCustomers.Size = New System.Drawing.Size(15, 24)
        Me.chkCustomers.TabIndex = 21
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(79, 224)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 23)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "Customers"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkReports
        '
        Me.chkReports.Location = New System.Drawing.Point(200, 251)
        Me.chkReports.Name = "chkReports"
        Me.chkReports.Size = New System.Drawing.Size(15, 24)
        Me.chkReports.TabIndex = 19
        '
        'chkStockMaintainace
        '
        Me.chkStockMaintainace.Location = New System.Drawing.Point(200, 191)
        Me.chkStockMaintainace.Name = "chkStockMaintainace"
        Me.chkStockMaintainace.Size = New System.Drawing.Size(15, 24)
        Me.chkStockMaintainace.TabIndex = 18
        '
        'chkPurchaseOrders
        '
        Me.chkPurchaseOrders.Location = New System.Drawing.Point(200, 164)
        Me.chkPurchaseOrders.Name = "chkPurchaseOrders"
        Me.chkPurchaseOrders.Size = New System.Drawing.Size(15, 24)
        Me.chkPurchaseOrders.TabIndex = 17
        '
        'chkProducts
        '
        Me.chkProducts.Location = New System.Drawing.Point(200, 130)
        Me.chkProducts.Name = "chkProducts"
        Me.chkProducts.Size = New System.Drawing.Size(15, 24)
        Me.chkProducts.TabIndex = 16
        '
        'chkDiscount
        '
        Me.chkDiscount.Location = New System.Drawing.Point(200, 98)
        Me.chkDiscount.Name = "chkDiscount"
        Me.chkDiscount.Size = New System.Drawing.Size(15, 24)
        Me.chkDiscount.TabIndex = 15
        '
        'chkSales
        '
        Me.chkSales.Location = New System.Drawing.Point(200, 66)
        Me.chkSales.Name = "chkSales"
        Me.chkSales.Size = New System.Drawing.Size(15, 24)
        Me.chkSales.TabIndex = 14
        '
        'chkAdmin
        '
        Me.chkAdmin.Location = New System.Drawing.Point(200, 32)
        Me.chkAdmin.Name = "chkAdmin"
        Me.chkAdmin.Size = New System.Drawing.Size(15, 24)
        Me.chkAdmin.TabIndex = 13
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(79, 257)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 23)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "Reports"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(79, 196)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(100, 23)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "Stock Maintainace"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(79, 163)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 23)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "Purchase Orders"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(79, 130)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 23)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Products"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(79, 97)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 23)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "Discount"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(79, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 23)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Sales"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(79, 31)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 23)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Admin"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tvwAccessRights
        '
        Me.tvwAccessRights.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvwAccessRights.CheckBoxes = True
        Me.tvwAccessRights.Location = New System.Drawing.Point(-36, 115)
        Me.tvwAccessRights.Name = "tvwAccessRights"
        Me.tvwAccessRights.Size = New System.Drawing.Size(133, 130)
        Me.tvwAccessRights.TabIndex = 23
        Me.tvwAccessRights.Visible = False
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel1.Controls.Add(Me.cmdClearFingerPrints)
        Me.Panel1.Controls.Add(Me.cmdFingerPrint2)
        Me.Panel1.Controls.Add(Me.cmdFingerPrint1)
        Me.Panel1.Controls.Add(Me.cmdPaymentLog)
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Location = New System.Drawing.Point(0, 531)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(872, 59)
        Me.Panel1.TabIndex = 22
        '
        'cmdClearFingerPrints
        '
        Me.cmdClearFingerPrints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClearFingerPrints.ForeColor = System.Drawing.Color.White
        Me.cmdClearFingerPrints.Location = New System.Drawing.Point(351, 8)
        Me.cmdClearFingerPrints.Name = "cmdClearFingerPrints"
        Me.cmdClearFingerPrints.Size = New System.Drawing.Size(91, 48)
        Me.cmdClearFingerPrints.TabIndex = 22
        Me.cmdClearFingerPrints.Text = "Clear Finger Prints"
        '
        'cmdFingerPrint2
        '
        Me.cmdFingerPrint2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFingerPrint2.ForeColor = System.Drawing.Color.White
        Me.cmdFingerPrint2.Location = New System.Drawing.Point(552, 8)
        Me.cmdFingerPrint2.Name = "cmdFingerPrint2"
        Me.cmdFingerPrint2.Size = New System.Drawing.Size(91, 48)
        Me.cmdFingerPrint2.TabIndex = 20
        Me.cmdFingerPrint2.Text = "Finger Print &2"
        Me.cmdFingerPrint2.Visible = False
        '
        'cmdFingerPrint1
        '
        Me.cmdFingerPrint1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFingerPrint1.ForeColor = System.Drawing.Color.White
        Me.cmdFingerPrint1.Location = New System.Drawing.Point(456, 8)
        Me.cmdFingerPrint1.Name = "cmdFingerPrint1"
        Me.cmdFingerPrint1.Size = New System.Drawing.Size(91, 48)
        Me.cmdFingerPrint1.TabIndex = 19
        Me.cmdFingerPrint1.Text = "Finger Print &1"
        Me.cmdFingerPrint1.Visible = False
        '
        'cmdPaymentLog
        '
        Me.cmdPaymentLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPaymentLog.ForeColor = System.Drawing.Color.White
        Me.cmdPaymentLog.Location = New System.Drawing.Point(672, 8)
        Me.cmdPaymentLog.Name = "cmdPaymentLog"
        Me.cmdPaymentLog.Size = New System.Drawing.Size(112, 48)
        Me.cmdPaymentLog.TabIndex = 17
        Me.cmdPaymentLog.Text = "&Payment Log"
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.Color.White
        Me.cmdClose.Location = New System.Drawing.Point(13, 7)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(91, 48)
        Me.cmdClose.TabIndex = 18
        Me.cmdClose.Text = "&Close"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.White
        Me.cmdSave.Location = New System.Drawing.Point(104, 7)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(91, 48)
        Me.cmdSave.TabIndex = 17
        Me.cmdSave.Text = "&Save"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel2.Controls.Add(Me.lblCaption)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(872, 32)
        Me.Panel2.TabIndex = 24
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(8, 5)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(216, 22)
        Me.lblCaption.TabIndex = 4
        Me.lblCaption.Text = "Employee Information"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmNewEmployee
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(792, 591)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewEmployee"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
