<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerDetails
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

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdCategory2 As System.Windows.Forms.Button
    Friend WithEvents cmdCategory1 As System.Windows.Forms.Button
    Friend WithEvents cmbSubActivity As System.Windows.Forms.ComboBox
    Friend WithEvents cmbActivity As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtaddressLine2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAccNo As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtPopUpNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCreditLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbCustomerType As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtPostCode As System.Windows.Forms.TextBox
    Friend WithEvents txtCounty As System.Windows.Forms.TextBox
    Friend WithEvents txtTown As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents dtpAccOpenedDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_Dr_WorkNumber As System.Windows.Forms.TextBox
    Friend WithEvents txt_Dr_MobileNumber As System.Windows.Forms.TextBox
    Friend WithEvents txt_Dr_HomeNumber As System.Windows.Forms.TextBox
    Friend WithEvents txt_Dr_Name_Address As System.Windows.Forms.TextBox
    Friend WithEvents txt_cust_HomeNumber As System.Windows.Forms.TextBox
    Friend WithEvents txt_cust_MobileNumber As System.Windows.Forms.TextBox
    Friend WithEvents txt_cust_WorkNumber As System.Windows.Forms.TextBox
    Friend WithEvents txt_cust_FaxNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtAddressLine1 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbTitle As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents dtp_DOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Public WithEvents dtpCustomerSignedDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents chkCustomerSigned As System.Windows.Forms.CheckBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtTratmentFor As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents cmbGender As System.Windows.Forms.ComboBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents chkDoNotPrintOnInvoice As System.Windows.Forms.CheckBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtHearAboutUs1 As System.Windows.Forms.TextBox
    Friend WithEvents txtHearAboutUs As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents chkexportCustomer As System.Windows.Forms.CheckBox
    Friend WithEvents txtBarcode As System.Windows.Forms.TextBox
    Friend WithEvents lblBarcode As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dtpAccOpenedDt = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtContactPerson = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmdCategory2 = New System.Windows.Forms.Button
        Me.cmdCategory1 = New System.Windows.Forms.Button
        Me.cmbSubActivity = New System.Windows.Forms.ComboBox
        Me.cmbActivity = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.chkexportCustomer = New System.Windows.Forms.CheckBox
        Me.txtHearAboutUs = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtCustomerName = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtHearAboutUs1 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkDoNotPrintOnInvoice = New System.Windows.Forms.CheckBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.cmbGender = New System.Windows.Forms.ComboBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtTratmentFor = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.dtpCustomerSignedDate = New System.Windows.Forms.DateTimePicker
        Me.Label48 = New System.Windows.Forms.Label
        Me.chkCustomerSigned = New System.Windows.Forms.CheckBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.dtp_DOB = New System.Windows.Forms.DateTimePicker
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.txtMiddleName = New System.Windows.Forms.TextBox
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbTitle = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_Dr_WorkNumber = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txt_Dr_MobileNumber = New System.Windows.Forms.TextBox
        Me.txt_Dr_HomeNumber = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.txt_Dr_Name_Address = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txt_cust_HomeNumber = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtaddressLine2 = New System.Windows.Forms.TextBox
        Me.txtAccNo = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txt_cust_MobileNumber = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtPopUpNotes = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtCreditLimit = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbCustomerType = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.txt_cust_WorkNumber = New System.Windows.Forms.TextBox
        Me.txt_cust_FaxNumber = New System.Windows.Forms.TextBox
        Me.txtPostCode = New System.Windows.Forms.TextBox
        Me.txtCounty = New System.Windows.Forms.TextBox
        Me.txtTown = New System.Windows.Forms.TextBox
        Me.txtAddressLine1 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtBarcode = New System.Windows.Forms.TextBox
        Me.lblBarcode = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(205, Byte), CType(230, Byte))
        Me.Panel1.Controls.Add(Me.dtpAccOpenedDt)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.txtCountry)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtContactPerson)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.txtCompanyName)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.cmdCategory2)
        Me.Panel1.Controls.Add(Me.cmdCategory1)
        Me.Panel1.Controls.Add(Me.cmbSubActivity)
        Me.Panel1.Controls.Add(Me.cmbActivity)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Controls.Add(Me.cmdPrint)
        Me.Panel1.Location = New System.Drawing.Point(0, 514)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(792, 62)
        Me.Panel1.TabIndex = 1
        '
        'dtpAccOpenedDt
        '
        Me.dtpAccOpenedDt.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtpAccOpenedDt.CalendarTitleForeColor = System.Drawing.SystemColors.Info
        Me.dtpAccOpenedDt.CustomFormat = "dd/MM/yyyy"
        Me.dtpAccOpenedDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpAccOpenedDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAccOpenedDt.Location = New System.Drawing.Point(522, 32)
        Me.dtpAccOpenedDt.Name = "dtpAccOpenedDt"
        Me.dtpAccOpenedDt.Size = New System.Drawing.Size(196, 20)
        Me.dtpAccOpenedDt.TabIndex = 126
        Me.dtpAccOpenedDt.Value = New Date(2003, 9, 30, 0, 0, 0, 0)
        Me.dtpAccOpenedDt.Visible = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(501, 29)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 24)
        Me.Label14.TabIndex = 127
        Me.Label14.Text = "Account Opened on"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.Visible = False
        '
        'txtCountry
        '
        Me.txtCountry.BackColor = System.Drawing.Color.White
        Me.txtCountry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCountry.Location = New System.Drawing.Point(501, 29)
        Me.txtCountry.MaxLength = 20
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(191, 20)
        Me.txtCountry.TabIndex = 124
        Me.txtCountry.Tag = "Country"
        Me.txtCountry.Text = ""
        Me.txtCountry.Visible = False
        '
        'Label13
        '
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.Location = New System.Drawing.Point(547, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(87, 24)
        Me.Label13.TabIndex = 125
        Me.Label13.Text = "Country"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.Visible = False
        '
        'txtContactPerson
        '
        Me.txtContactPerson.BackColor = System.Drawing.Color.Azure
        Me.txtContactPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactPerson.Location = New System.Drawing.Point(501, 24)
        Me.txtContactPerson.MaxLength = 200
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(193, 20)
        Me.txtContactPerson.TabIndex = 122
        Me.txtContactPerson.Tag = "Contact Person"
        Me.txtContactPerson.Text = ""
        Me.txtContactPerson.Visible = False
        '
        'Label23
        '
        Me.Label23.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label23.Location = New System.Drawing.Point(501, 17)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(87, 24)
        Me.Label23.TabIndex = 123
        Me.Label23.Text = "Contact Person:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label23.Visible = False
        '
        'txtCompanyName
        '
        Me.txtCompanyName.BackColor = System.Drawing.Color.Azure
        Me.txtCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompanyName.Location = New System.Drawing.Point(501, 28)
        Me.txtCompanyName.MaxLength = 200
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(193, 20)
        Me.txtCompanyName.TabIndex = 120
        Me.txtCompanyName.Tag = "Company Name"
        Me.txtCompanyName.Text = ""
        Me.txtCompanyName.Visible = False
        '
        'Label18
        '
        Me.Label18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label18.Location = New System.Drawing.Point(501, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 24)
        Me.Label18.TabIndex = 121
        Me.Label18.Text = "Company Name"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label18.Visible = False
        '
        'cmdCategory2
        '
        Me.cmdCategory2.BackColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(205, Byte), CType(230, Byte))
        Me.cmdCategory2.Location = New System.Drawing.Point(501, 19)
        Me.cmdCategory2.Name = "cmdCategory2"
        Me.cmdCategory2.Size = New System.Drawing.Size(57, 21)
        Me.cmdCategory2.TabIndex = 119
        Me.cmdCategory2.Text = "&New"
        Me.cmdCategory2.Visible = False
        '
        'cmdCategory1
        '
        Me.cmdCategory1.BackColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(205, Byte), CType(230, Byte))
        Me.cmdCategory1.Location = New System.Drawing.Point(501, 16)
        Me.cmdCategory1.Name = "cmdCategory1"
        Me.cmdCategory1.Size = New System.Drawing.Size(57, 21)
        Me.cmdCategory1.TabIndex = 118
        Me.cmdCategory1.Text = "&New"
        Me.cmdCategory1.Visible = False
        '
        'cmbSubActivity
        '
        Me.cmbSubActivity.BackColor = System.Drawing.Color.Azure
        Me.cmbSubActivity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubActivity.ItemHeight = 13
        Me.cmbSubActivity.Location = New System.Drawing.Point(501, 29)
        Me.cmbSubActivity.Name = "cmbSubActivity"
        Me.cmbSubActivity.Size = New System.Drawing.Size(235, 21)
        Me.cmbSubActivity.TabIndex = 115
        Me.cmbSubActivity.Visible = False
        '
        'cmbActivity
        '
        Me.cmbActivity.BackColor = System.Drawing.Color.Azure
        Me.cmbActivity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbActivity.ItemHeight = 13
        Me.cmbActivity.Location = New System.Drawing.Point(501, 30)
        Me.cmbActivity.Name = "cmbActivity"
        Me.cmbActivity.Size = New System.Drawing.Size(235, 21)
        Me.cmbActivity.TabIndex = 114
        Me.cmbActivity.Visible = False
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(501, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(104, 24)
        Me.Label22.TabIndex = 117
        Me.Label22.Text = "Sub Activity"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label22.Visible = False
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(501, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(104, 24)
        Me.Label21.TabIndex = 116
        Me.Label21.Text = "Activity"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label21.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(13, 7)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(148, 48)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "&Close"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(161, 7)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(148, 48)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "&Save"
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(501, 9)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(116, 31)
        Me.cmdPrint.TabIndex = 106
        Me.cmdPrint.Text = "&Print"
        Me.cmdPrint.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(-2, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(794, 513)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(786, 487)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Customer Details"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtBarcode)
        Me.GroupBox1.Controls.Add(Me.lblBarcode)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.chkexportCustomer)
        Me.GroupBox1.Controls.Add(Me.txtHearAboutUs)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.txtCustomerName)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.txtHearAboutUs1)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.txt_cust_HomeNumber)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtaddressLine2)
        Me.GroupBox1.Controls.Add(Me.txtAccNo)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txt_cust_MobileNumber)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtPopUpNotes)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtCreditLimit)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.cmbCustomerType)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtEmail)
        Me.GroupBox1.Controls.Add(Me.txt_cust_WorkNumber)
        Me.GroupBox1.Controls.Add(Me.txt_cust_FaxNumber)
        Me.GroupBox1.Controls.Add(Me.txtPostCode)
        Me.GroupBox1.Controls.Add(Me.txtCounty)
        Me.GroupBox1.Controls.Add(Me.txtTown)
        Me.GroupBox1.Controls.Add(Me.txtAddressLine1)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(780, 485)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(340, 287)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(124, 24)
        Me.Label30.TabIndex = 157
        Me.Label30.Text = "Export Customer"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkexportCustomer
        '
        Me.chkexportCustomer.Location = New System.Drawing.Point(469, 287)
        Me.chkexportCustomer.Name = "chkexportCustomer"
        Me.chkexportCustomer.Size = New System.Drawing.Size(35, 24)
        Me.chkexportCustomer.TabIndex = 156
        '
        'txtHearAboutUs
        '
        Me.txtHearAboutUs.BackColor = System.Drawing.Color.White
        Me.txtHearAboutUs.ItemHeight = 13
        Me.txtHearAboutUs.Location = New System.Drawing.Point(463, 174)
        Me.txtHearAboutUs.MaxLength = 50
        Me.txtHearAboutUs.Name = "txtHearAboutUs"
        Me.txtHearAboutUs.Size = New System.Drawing.Size(305, 21)
        Me.txtHearAboutUs.TabIndex = 15
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(306, 95)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 20)
        Me.Button1.TabIndex = 154
        Me.Button1.Text = ".."
        '
        'txtCustomerName
        '
        Me.txtCustomerName.BackColor = System.Drawing.Color.Azure
        Me.txtCustomerName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustomerName.Location = New System.Drawing.Point(111, 55)
        Me.txtCustomerName.MaxLength = 60
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Size = New System.Drawing.Size(192, 20)
        Me.txtCustomerName.TabIndex = 1
        Me.txtCustomerName.Tag = "Address"
        Me.txtCustomerName.Text = ""
        '
        'Label29
        '
        Me.Label29.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label29.Location = New System.Drawing.Point(13, 53)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(87, 24)
        Me.Label29.TabIndex = 153
        Me.Label29.Text = "Customer Name"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHearAboutUs1
        '
        Me.txtHearAboutUs1.BackColor = System.Drawing.Color.White
        Me.txtHearAboutUs1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHearAboutUs1.Location = New System.Drawing.Point(464, 213)
        Me.txtHearAboutUs1.MaxLength = 50
        Me.txtHearAboutUs1.Name = "txtHearAboutUs1"
        Me.txtHearAboutUs1.Size = New System.Drawing.Size(304, 20)
        Me.txtHearAboutUs1.TabIndex = 150
        Me.txtHearAboutUs1.Tag = "Credit Limit"
        Me.txtHearAboutUs1.Text = ""
        Me.txtHearAboutUs1.Visible = False
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(339, 171)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(115, 24)
        Me.Label50.TabIndex = 147
        Me.Label50.Text = "How Did You Hear About Us"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkDoNotPrintOnInvoice)
        Me.GroupBox2.Controls.Add(Me.Label51)
        Me.GroupBox2.Controls.Add(Me.cmbGender)
        Me.GroupBox2.Controls.Add(Me.Label52)
        Me.GroupBox2.Controls.Add(Me.txtTratmentFor)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.GroupBox9)
        Me.GroupBox2.Controls.Add(Me.dtp_DOB)
        Me.GroupBox2.Controls.Add(Me.Label49)
        Me.GroupBox2.Controls.Add(Me.txtLastName)
        Me.GroupBox2.Controls.Add(Me.txtMiddleName)
        Me.GroupBox2.Controls.Add(Me.txtFirstName)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cmbTitle)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txt_Dr_WorkNumber)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.txt_Dr_MobileNumber)
        Me.GroupBox2.Controls.Add(Me.txt_Dr_HomeNumber)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.txt_Dr_Name_Address)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Location = New System.Drawing.Point(324, 290)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(34, 18)
        Me.GroupBox2.TabIndex = 125
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Doctor's Details"
        Me.GroupBox2.Visible = False
        '
        'chkDoNotPrintOnInvoice
        '
        Me.chkDoNotPrintOnInvoice.Location = New System.Drawing.Point(279, 73)
        Me.chkDoNotPrintOnInvoice.Name = "chkDoNotPrintOnInvoice"
        Me.chkDoNotPrintOnInvoice.Size = New System.Drawing.Size(19, 21)
        Me.chkDoNotPrintOnInvoice.TabIndex = 154
        Me.chkDoNotPrintOnInvoice.Visible = False
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Location = New System.Drawing.Point(148, 73)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(128, 24)
        Me.Label51.TabIndex = 155
        Me.Label51.Text = "Do Not Print on Invoice"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label51.Visible = False
        '
        'cmbGender
        '
        Me.cmbGender.BackColor = System.Drawing.Color.Azure
        Me.cmbGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGender.Items.AddRange(New Object() {"Male", "Female"})
        Me.cmbGender.Location = New System.Drawing.Point(246, 73)
        Me.cmbGender.Name = "cmbGender"
        Me.cmbGender.Size = New System.Drawing.Size(86, 21)
        Me.cmbGender.TabIndex = 152
        Me.cmbGender.Visible = False
        '
        'Label52
        '
        Me.Label52.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label52.Location = New System.Drawing.Point(115, 73)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(87, 24)
        Me.Label52.TabIndex = 153
        Me.Label52.Text = "Gender"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label52.Visible = False
        '
        'txtTratmentFor
        '
        Me.txtTratmentFor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTratmentFor.Location = New System.Drawing.Point(219, 74)
        Me.txtTratmentFor.MaxLength = 200
        Me.txtTratmentFor.Name = "txtTratmentFor"
        Me.txtTratmentFor.Size = New System.Drawing.Size(130, 20)
        Me.txtTratmentFor.TabIndex = 149
        Me.txtTratmentFor.Tag = "Mobile Number"
        Me.txtTratmentFor.Text = ""
        Me.txtTratmentFor.Visible = False
        '
        'Label46
        '
        Me.Label46.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label46.Location = New System.Drawing.Point(97, 73)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(126, 24)
        Me.Label46.TabIndex = 150
        Me.Label46.Text = "Which Treatment Do You Require ?"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label46.Visible = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.dtpCustomerSignedDate)
        Me.GroupBox9.Controls.Add(Me.Label48)
        Me.GroupBox9.Controls.Add(Me.chkCustomerSigned)
        Me.GroupBox9.Controls.Add(Me.Label47)
        Me.GroupBox9.Location = New System.Drawing.Point(60, 66)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(326, 38)
        Me.GroupBox9.TabIndex = 148
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Visible = False
        '
        'dtpCustomerSignedDate
        '
        Me.dtpCustomerSignedDate.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtpCustomerSignedDate.CalendarTitleForeColor = System.Drawing.SystemColors.Info
        Me.dtpCustomerSignedDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpCustomerSignedDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpCustomerSignedDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCustomerSignedDate.Location = New System.Drawing.Point(193, 12)
        Me.dtpCustomerSignedDate.Name = "dtpCustomerSignedDate"
        Me.dtpCustomerSignedDate.Size = New System.Drawing.Size(99, 20)
        Me.dtpCustomerSignedDate.TabIndex = 27
        Me.dtpCustomerSignedDate.Value = New Date(2003, 9, 30, 0, 0, 0, 0)
        '
        'Label48
        '
        Me.Label48.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label48.Location = New System.Drawing.Point(126, 10)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(87, 24)
        Me.Label48.TabIndex = 147
        Me.Label48.Text = "Signed Date"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCustomerSigned
        '
        Me.chkCustomerSigned.Location = New System.Drawing.Point(100, 11)
        Me.chkCustomerSigned.Name = "chkCustomerSigned"
        Me.chkCustomerSigned.Size = New System.Drawing.Size(19, 21)
        Me.chkCustomerSigned.TabIndex = 28
        '
        'Label47
        '
        Me.Label47.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label47.Location = New System.Drawing.Point(9, 10)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(87, 24)
        Me.Label47.TabIndex = 146
        Me.Label47.Text = "Signed"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtp_DOB
        '
        Me.dtp_DOB.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtp_DOB.CalendarTitleForeColor = System.Drawing.SystemColors.Info
        Me.dtp_DOB.CustomFormat = "dd/MM/yyyy"
        Me.dtp_DOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_DOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_DOB.Location = New System.Drawing.Point(235, 75)
        Me.dtp_DOB.Name = "dtp_DOB"
        Me.dtp_DOB.Size = New System.Drawing.Size(108, 20)
        Me.dtp_DOB.TabIndex = 146
        Me.dtp_DOB.Value = New Date(2003, 9, 30, 0, 0, 0, 0)
        Me.dtp_DOB.Visible = False
        '
        'Label49
        '
        Me.Label49.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label49.Location = New System.Drawing.Point(104, 73)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(97, 24)
        Me.Label49.TabIndex = 147
        Me.Label49.Text = "Date Of Birth"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label49.Visible = False
        '
        'txtLastName
        '
        Me.txtLastName.BackColor = System.Drawing.Color.Azure
        Me.txtLastName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastName.Location = New System.Drawing.Point(176, 122)
        Me.txtLastName.MaxLength = 50
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(192, 20)
        Me.txtLastName.TabIndex = 136
        Me.txtLastName.Tag = "Last Name"
        Me.txtLastName.Text = ""
        Me.txtLastName.Visible = False
        '
        'txtMiddleName
        '
        Me.txtMiddleName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMiddleName.Location = New System.Drawing.Point(176, 91)
        Me.txtMiddleName.MaxLength = 50
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(192, 20)
        Me.txtMiddleName.TabIndex = 135
        Me.txtMiddleName.Tag = "Middle Name"
        Me.txtMiddleName.Text = ""
        Me.txtMiddleName.Visible = False
        '
        'txtFirstName
        '
        Me.txtFirstName.BackColor = System.Drawing.Color.Azure
        Me.txtFirstName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirstName.Location = New System.Drawing.Point(176, 60)
        Me.txtFirstName.MaxLength = 100
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(193, 20)
        Me.txtFirstName.TabIndex = 134
        Me.txtFirstName.Tag = "First Name"
        Me.txtFirstName.Text = ""
        Me.txtFirstName.Visible = False
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(78, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 24)
        Me.Label4.TabIndex = 140
        Me.Label4.Text = "Last Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(78, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 24)
        Me.Label3.TabIndex = 139
        Me.Label3.Text = "Middle Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Visible = False
        '
        'Label2
        '
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(78, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 24)
        Me.Label2.TabIndex = 138
        Me.Label2.Text = "First Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Visible = False
        '
        'cmbTitle
        '
        Me.cmbTitle.BackColor = System.Drawing.Color.Azure
        Me.cmbTitle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTitle.Location = New System.Drawing.Point(176, 28)
        Me.cmbTitle.Name = "cmbTitle"
        Me.cmbTitle.Size = New System.Drawing.Size(86, 21)
        Me.cmbTitle.TabIndex = 133
        Me.cmbTitle.Visible = False
        '
        'Label1
        '
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(78, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 24)
        Me.Label1.TabIndex = 137
        Me.Label1.Text = "Title"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Visible = False
        '
        'txt_Dr_WorkNumber
        '
        Me.txt_Dr_WorkNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Dr_WorkNumber.Location = New System.Drawing.Point(108, 112)
        Me.txt_Dr_WorkNumber.MaxLength = 50
        Me.txt_Dr_WorkNumber.Name = "txt_Dr_WorkNumber"
        Me.txt_Dr_WorkNumber.Size = New System.Drawing.Size(192, 20)
        Me.txt_Dr_WorkNumber.TabIndex = 25
        Me.txt_Dr_WorkNumber.Tag = "Phone Number"
        Me.txt_Dr_WorkNumber.Text = ""
        '
        'Label26
        '
        Me.Label26.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label26.Location = New System.Drawing.Point(11, 112)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(87, 24)
        Me.Label26.TabIndex = 132
        Me.Label26.Text = "Work Number"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Dr_MobileNumber
        '
        Me.txt_Dr_MobileNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Dr_MobileNumber.Location = New System.Drawing.Point(108, 144)
        Me.txt_Dr_MobileNumber.MaxLength = 50
        Me.txt_Dr_MobileNumber.Name = "txt_Dr_MobileNumber"
        Me.txt_Dr_MobileNumber.Size = New System.Drawing.Size(192, 20)
        Me.txt_Dr_MobileNumber.TabIndex = 26
        Me.txt_Dr_MobileNumber.Tag = "Mobile Number"
        Me.txt_Dr_MobileNumber.Text = ""
        '
        'txt_Dr_HomeNumber
        '
        Me.txt_Dr_HomeNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Dr_HomeNumber.Location = New System.Drawing.Point(108, 80)
        Me.txt_Dr_HomeNumber.MaxLength = 50
        Me.txt_Dr_HomeNumber.Name = "txt_Dr_HomeNumber"
        Me.txt_Dr_HomeNumber.Size = New System.Drawing.Size(192, 20)
        Me.txt_Dr_HomeNumber.TabIndex = 24
        Me.txt_Dr_HomeNumber.Tag = "Phone Number"
        Me.txt_Dr_HomeNumber.Text = ""
        '
        'Label27
        '
        Me.Label27.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label27.Location = New System.Drawing.Point(11, 136)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(87, 24)
        Me.Label27.TabIndex = 130
        Me.Label27.Text = "Mobile Number"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label28.Location = New System.Drawing.Point(11, 80)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(87, 24)
        Me.Label28.TabIndex = 129
        Me.Label28.Text = "Home Number"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Dr_Name_Address
        '
        Me.txt_Dr_Name_Address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Dr_Name_Address.Location = New System.Drawing.Point(108, 16)
        Me.txt_Dr_Name_Address.MaxLength = 400
        Me.txt_Dr_Name_Address.Multiline = True
        Me.txt_Dr_Name_Address.Name = "txt_Dr_Name_Address"
        Me.txt_Dr_Name_Address.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_Dr_Name_Address.Size = New System.Drawing.Size(308, 53)
        Me.txt_Dr_Name_Address.TabIndex = 23
        Me.txt_Dr_Name_Address.Tag = "Pop Up Notes"
        Me.txt_Dr_Name_Address.Text = ""
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(9, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(91, 24)
        Me.Label25.TabIndex = 126
        Me.Label25.Text = "Name && Address"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_cust_HomeNumber
        '
        Me.txt_cust_HomeNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_HomeNumber.Location = New System.Drawing.Point(111, 289)
        Me.txt_cust_HomeNumber.MaxLength = 50
        Me.txt_cust_HomeNumber.Name = "txt_cust_HomeNumber"
        Me.txt_cust_HomeNumber.Size = New System.Drawing.Size(192, 20)
        Me.txt_cust_HomeNumber.TabIndex = 7
        Me.txt_cust_HomeNumber.Tag = "Phone Number"
        Me.txt_cust_HomeNumber.Text = ""
        '
        'Label24
        '
        Me.Label24.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label24.Location = New System.Drawing.Point(13, 326)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(87, 24)
        Me.Label24.TabIndex = 116
        Me.Label24.Text = "Work Number"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label20.Location = New System.Drawing.Point(13, 131)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 24)
        Me.Label20.TabIndex = 107
        Me.Label20.Text = "Address Line 2"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtaddressLine2
        '
        Me.txtaddressLine2.BackColor = System.Drawing.Color.White
        Me.txtaddressLine2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtaddressLine2.Location = New System.Drawing.Point(111, 133)
        Me.txtaddressLine2.MaxLength = 100
        Me.txtaddressLine2.Name = "txtaddressLine2"
        Me.txtaddressLine2.Size = New System.Drawing.Size(192, 20)
        Me.txtaddressLine2.TabIndex = 3
        Me.txtaddressLine2.Tag = "Address Line 2"
        Me.txtaddressLine2.Text = ""
        '
        'txtAccNo
        '
        Me.txtAccNo.BackColor = System.Drawing.Color.Azure
        Me.txtAccNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccNo.Location = New System.Drawing.Point(111, 16)
        Me.txtAccNo.MaxLength = 10
        Me.txtAccNo.Name = "txtAccNo"
        Me.txtAccNo.Size = New System.Drawing.Size(86, 20)
        Me.txtAccNo.TabIndex = 0
        Me.txtAccNo.Tag = "Account Reference"
        Me.txtAccNo.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(13, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(92, 24)
        Me.Label12.TabIndex = 101
        Me.Label12.Text = "Account Number"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_cust_MobileNumber
        '
        Me.txt_cust_MobileNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_MobileNumber.Location = New System.Drawing.Point(111, 367)
        Me.txt_cust_MobileNumber.MaxLength = 50
        Me.txt_cust_MobileNumber.Name = "txt_cust_MobileNumber"
        Me.txt_cust_MobileNumber.Size = New System.Drawing.Size(192, 20)
        Me.txt_cust_MobileNumber.TabIndex = 9
        Me.txt_cust_MobileNumber.Tag = "Fax Number"
        Me.txt_cust_MobileNumber.Text = ""
        '
        'Label17
        '
        Me.Label17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.Location = New System.Drawing.Point(13, 404)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(87, 24)
        Me.Label17.TabIndex = 98
        Me.Label17.Text = "Fax Number"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPopUpNotes
        '
        Me.txtPopUpNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPopUpNotes.Location = New System.Drawing.Point(463, 95)
        Me.txtPopUpNotes.MaxLength = 500
        Me.txtPopUpNotes.Multiline = True
        Me.txtPopUpNotes.Name = "txtPopUpNotes"
        Me.txtPopUpNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPopUpNotes.Size = New System.Drawing.Size(305, 63)
        Me.txtPopUpNotes.TabIndex = 14
        Me.txtPopUpNotes.Tag = "Pop Up Notes"
        Me.txtPopUpNotes.Text = ""
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(339, 93)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 24)
        Me.Label19.TabIndex = 97
        Me.Label19.Text = "Pop Up Notes"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCreditLimit
        '
        Me.txtCreditLimit.BackColor = System.Drawing.Color.White
        Me.txtCreditLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCreditLimit.Location = New System.Drawing.Point(463, 56)
        Me.txtCreditLimit.MaxLength = 7
        Me.txtCreditLimit.Name = "txtCreditLimit"
        Me.txtCreditLimit.Size = New System.Drawing.Size(101, 20)
        Me.txtCreditLimit.TabIndex = 13
        Me.txtCreditLimit.Tag = "Credit Limit"
        Me.txtCreditLimit.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(339, 54)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 24)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Credit Limit"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCustomerType
        '
        Me.cmbCustomerType.BackColor = System.Drawing.Color.Azure
        Me.cmbCustomerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustomerType.ItemHeight = 13
        Me.cmbCustomerType.Location = New System.Drawing.Point(463, 17)
        Me.cmbCustomerType.Name = "cmbCustomerType"
        Me.cmbCustomerType.Size = New System.Drawing.Size(305, 21)
        Me.cmbCustomerType.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(339, 15)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(105, 24)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Customer Type"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Location = New System.Drawing.Point(111, 445)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(192, 20)
        Me.txtEmail.TabIndex = 11
        Me.txtEmail.Tag = "Email"
        Me.txtEmail.Text = ""
        '
        'txt_cust_WorkNumber
        '
        Me.txt_cust_WorkNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_WorkNumber.Location = New System.Drawing.Point(111, 328)
        Me.txt_cust_WorkNumber.MaxLength = 50
        Me.txt_cust_WorkNumber.Name = "txt_cust_WorkNumber"
        Me.txt_cust_WorkNumber.Size = New System.Drawing.Size(192, 20)
        Me.txt_cust_WorkNumber.TabIndex = 8
        Me.txt_cust_WorkNumber.Tag = "Mobile Number"
        Me.txt_cust_WorkNumber.Text = ""
        '
        'txt_cust_FaxNumber
        '
        Me.txt_cust_FaxNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_FaxNumber.Location = New System.Drawing.Point(111, 406)
        Me.txt_cust_FaxNumber.MaxLength = 50
        Me.txt_cust_FaxNumber.Name = "txt_cust_FaxNumber"
        Me.txt_cust_FaxNumber.Size = New System.Drawing.Size(192, 20)
        Me.txt_cust_FaxNumber.TabIndex = 10
        Me.txt_cust_FaxNumber.Tag = "Phone Number"
        Me.txt_cust_FaxNumber.Text = ""
        '
        'txtPostCode
        '
        Me.txtPostCode.BackColor = System.Drawing.Color.Azure
        Me.txtPostCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPostCode.Location = New System.Drawing.Point(111, 250)
        Me.txtPostCode.MaxLength = 20
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.Size = New System.Drawing.Size(101, 20)
        Me.txtPostCode.TabIndex = 6
        Me.txtPostCode.Tag = "Post Code"
        Me.txtPostCode.Text = ""
        '
        'txtCounty
        '
        Me.txtCounty.BackColor = System.Drawing.Color.White
        Me.txtCounty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCounty.Location = New System.Drawing.Point(111, 211)
        Me.txtCounty.MaxLength = 30
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Size = New System.Drawing.Size(192, 20)
        Me.txtCounty.TabIndex = 5
        Me.txtCounty.Tag = "County"
        Me.txtCounty.Text = ""
        '
        'txtTown
        '
        Me.txtTown.BackColor = System.Drawing.Color.Azure
        Me.txtTown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTown.Location = New System.Drawing.Point(111, 172)
        Me.txtTown.MaxLength = 30
        Me.txtTown.Name = "txtTown"
        Me.txtTown.Size = New System.Drawing.Size(192, 20)
        Me.txtTown.TabIndex = 4
        Me.txtTown.Tag = "Town"
        Me.txtTown.Text = ""
        '
        'txtAddressLine1
        '
        Me.txtAddressLine1.BackColor = System.Drawing.Color.Azure
        Me.txtAddressLine1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddressLine1.Location = New System.Drawing.Point(111, 94)
        Me.txtAddressLine1.MaxLength = 100
        Me.txtAddressLine1.Name = "txtAddressLine1"
        Me.txtAddressLine1.Size = New System.Drawing.Size(192, 20)
        Me.txtAddressLine1.TabIndex = 2
        Me.txtAddressLine1.Tag = "Address"
        Me.txtAddressLine1.Text = ""
        '
        'Label11
        '
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(14, 443)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 24)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Email"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Location = New System.Drawing.Point(13, 365)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 24)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Mobile Number"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Location = New System.Drawing.Point(13, 287)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 24)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Home Number"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(13, 248)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 24)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Post Code"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(13, 209)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 24)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "County"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(13, 170)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 24)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Town"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(13, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 24)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Address Line 1"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBarcode
        '
        Me.txtBarcode.BackColor = System.Drawing.Color.White
        Me.txtBarcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBarcode.Location = New System.Drawing.Point(464, 250)
        Me.txtBarcode.MaxLength = 20
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(129, 20)
        Me.txtBarcode.TabIndex = 158
        Me.txtBarcode.Tag = ""
        Me.txtBarcode.Text = ""
        '
        'lblBarcode
        '
        Me.lblBarcode.BackColor = System.Drawing.Color.Transparent
        Me.lblBarcode.ForeColor = System.Drawing.Color.Black
        Me.lblBarcode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBarcode.Location = New System.Drawing.Point(334, 248)
        Me.lblBarcode.Name = "lblBarcode"
        Me.lblBarcode.Size = New System.Drawing.Size(87, 24)
        Me.lblBarcode.TabIndex = 159
        Me.lblBarcode.Text = "Barcode"
        Me.lblBarcode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmCustomerDetails
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(214, Byte), CType(241, Byte), CType(250, Byte))
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomerDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Details"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
