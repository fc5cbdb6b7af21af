Partial Class frmCustomerDetails_New
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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
        Me.txtyear = New System.Windows.Forms.TextBox
        Me.txtAge = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtCustomerName = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtHearAboutUs = New System.Windows.Forms.TextBox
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
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.gbMeasurements = New System.Windows.Forms.GroupBox
        Me.btnCylinderAdd = New System.Windows.Forms.Button
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.chkDependent = New System.Windows.Forms.CheckBox
        Me.txtDepAge = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtDName = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.RdCylinderLeftMI = New System.Windows.Forms.RadioButton
        Me.RdCylinderLeftPL = New System.Windows.Forms.RadioButton
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.RdCylinderRightPL = New System.Windows.Forms.RadioButton
        Me.RdCylinderRightMI = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.ChkComplimentry = New System.Windows.Forms.CheckBox
        Me.dtpNextVisit = New System.Windows.Forms.DateTimePicker
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.txtDECL = New System.Windows.Forms.TextBox
        Me.txtDECR = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtIPDL = New System.Windows.Forms.TextBox
        Me.txtIPDR = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtPowerL = New System.Windows.Forms.TextBox
        Me.txtPowerR = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtDiameterL = New System.Windows.Forms.TextBox
        Me.txtDiameterR = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtBCurrveL = New System.Windows.Forms.TextBox
        Me.txtBCurrveR = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.cmbParamBaseL = New System.Windows.Forms.ComboBox
        Me.cmbParamBaseR = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtParamL = New System.Windows.Forms.TextBox
        Me.txtParamR = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtAdditionL = New System.Windows.Forms.TextBox
        Me.txtAdditionR = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.RdSphereRM = New System.Windows.Forms.RadioButton
        Me.RdSphereRP = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RdSphereLM = New System.Windows.Forms.RadioButton
        Me.RdSphereLP = New System.Windows.Forms.RadioButton
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtAxisL = New System.Windows.Forms.TextBox
        Me.txtAxisR = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.CmbCylinderL = New System.Windows.Forms.ComboBox
        Me.cmbsphereL = New System.Windows.Forms.ComboBox
        Me.CmbCylinderR = New System.Windows.Forms.ComboBox
        Me.cmbsphereR = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.btnSpAdd = New System.Windows.Forms.Button
        Me.gbVisit = New System.Windows.Forms.GroupBox
        Me.txtVisitDate = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtVisitNum = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.gbDoc = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.cmbDocname = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtdocno = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.gbMeasurements.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gbVisit.SuspendLayout()
        Me.gbDoc.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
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
        Me.cmdCategory2.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdCategory2.Location = New System.Drawing.Point(501, 19)
        Me.cmdCategory2.Name = "cmdCategory2"
        Me.cmdCategory2.Size = New System.Drawing.Size(57, 21)
        Me.cmdCategory2.TabIndex = 119
        Me.cmdCategory2.Text = "&New"
        Me.cmdCategory2.Visible = False
        '
        'cmdCategory1
        '
        Me.cmdCategory1.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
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
        Me.cmdClose.TabIndex = 16
        Me.cmdClose.Text = "&Close"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(161, 7)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(148, 48)
        Me.cmdSave.TabIndex = 15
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
        Me.TabControl1.Controls.Add(Me.TabPage2)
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
        Me.GroupBox1.Controls.Add(Me.txtyear)
        Me.GroupBox1.Controls.Add(Me.txtAge)
        Me.GroupBox1.Controls.Add(Me.Label62)
        Me.GroupBox1.Controls.Add(Me.Label61)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.txtCustomerName)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.txtHearAboutUs)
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
        'txtyear
        '
        Me.txtyear.BackColor = System.Drawing.Color.White
        Me.txtyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtyear.Location = New System.Drawing.Point(453, 16)
        Me.txtyear.MaxLength = 4
        Me.txtyear.Name = "txtyear"
        Me.txtyear.Size = New System.Drawing.Size(58, 20)
        Me.txtyear.TabIndex = 11
        Me.txtyear.Tag = "Credit Limit"
        Me.txtyear.Text = ""
        '
        'txtAge
        '
        Me.txtAge.AutoSize = False
        Me.txtAge.BackColor = System.Drawing.Color.White
        Me.txtAge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(699, 16)
        Me.txtAge.MaxLength = 7
        Me.txtAge.Name = "txtAge"
        Me.txtAge.ReadOnly = True
        Me.txtAge.Size = New System.Drawing.Size(58, 20)
        Me.txtAge.TabIndex = 159
        Me.txtAge.Tag = "Credit Limit"
        Me.txtAge.Text = ""
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(601, 14)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(58, 24)
        Me.Label62.TabIndex = 158
        Me.Label62.Text = "Age"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(333, 14)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(100, 24)
        Me.Label61.TabIndex = 156
        Me.Label61.Text = "Birth Year"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(305, 94)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 20)
        Me.Button1.TabIndex = 155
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
        Me.txtCustomerName.TabIndex = 0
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
        'txtHearAboutUs
        '
        Me.txtHearAboutUs.BackColor = System.Drawing.Color.White
        Me.txtHearAboutUs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHearAboutUs.Location = New System.Drawing.Point(453, 211)
        Me.txtHearAboutUs.MaxLength = 50
        Me.txtHearAboutUs.Name = "txtHearAboutUs"
        Me.txtHearAboutUs.Size = New System.Drawing.Size(305, 20)
        Me.txtHearAboutUs.TabIndex = 15
        Me.txtHearAboutUs.Tag = "Credit Limit"
        Me.txtHearAboutUs.Text = ""
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(333, 211)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(110, 24)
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
        Me.GroupBox2.Location = New System.Drawing.Point(324, 284)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(31, 27)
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
        Me.txt_cust_HomeNumber.TabIndex = 6
        Me.txt_cust_HomeNumber.Tag = "Phone Number"
        Me.txt_cust_HomeNumber.Text = ""
        '
        'Label24
        '
        Me.Label24.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label24.Location = New System.Drawing.Point(14, 326)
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
        Me.txtaddressLine2.TabIndex = 2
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
        Me.txt_cust_MobileNumber.TabIndex = 8
        Me.txt_cust_MobileNumber.Tag = "Fax Number"
        Me.txt_cust_MobileNumber.Text = ""
        '
        'Label17
        '
        Me.Label17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.Location = New System.Drawing.Point(14, 404)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(87, 24)
        Me.Label17.TabIndex = 98
        Me.Label17.Text = "Fax Number"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPopUpNotes
        '
        Me.txtPopUpNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPopUpNotes.Location = New System.Drawing.Point(453, 133)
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
        Me.Label19.Location = New System.Drawing.Point(333, 133)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(96, 24)
        Me.Label19.TabIndex = 97
        Me.Label19.Text = "Pop Up Notes"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCreditLimit
        '
        Me.txtCreditLimit.BackColor = System.Drawing.Color.White
        Me.txtCreditLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCreditLimit.Location = New System.Drawing.Point(453, 94)
        Me.txtCreditLimit.MaxLength = 7
        Me.txtCreditLimit.Name = "txtCreditLimit"
        Me.txtCreditLimit.Size = New System.Drawing.Size(101, 20)
        Me.txtCreditLimit.TabIndex = 13
        Me.txtCreditLimit.Tag = "Credit Limit"
        Me.txtCreditLimit.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(333, 92)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(83, 24)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Credit Limit"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCustomerType
        '
        Me.cmbCustomerType.BackColor = System.Drawing.Color.Azure
        Me.cmbCustomerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustomerType.ItemHeight = 13
        Me.cmbCustomerType.Location = New System.Drawing.Point(453, 55)
        Me.cmbCustomerType.Name = "cmbCustomerType"
        Me.cmbCustomerType.Size = New System.Drawing.Size(304, 21)
        Me.cmbCustomerType.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(333, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 24)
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
        Me.txtEmail.TabIndex = 10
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
        Me.txt_cust_WorkNumber.TabIndex = 7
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
        Me.txt_cust_FaxNumber.TabIndex = 9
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
        Me.txtPostCode.TabIndex = 5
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
        Me.txtCounty.TabIndex = 4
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
        Me.txtTown.TabIndex = 3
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
        Me.txtAddressLine1.TabIndex = 1
        Me.txtAddressLine1.Tag = "Address"
        Me.txtAddressLine1.Text = ""
        '
        'Label11
        '
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(17, 449)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 24)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Email"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Location = New System.Drawing.Point(14, 365)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 24)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Mobile Number"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Location = New System.Drawing.Point(14, 287)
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
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.gbMeasurements)
        Me.TabPage2.Controls.Add(Me.gbVisit)
        Me.TabPage2.Controls.Add(Me.gbDoc)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(786, 487)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Other Details"
        '
        'gbMeasurements
        '
        Me.gbMeasurements.Controls.Add(Me.btnCylinderAdd)
        Me.gbMeasurements.Controls.Add(Me.txtRemarks)
        Me.gbMeasurements.Controls.Add(Me.Label60)
        Me.gbMeasurements.Controls.Add(Me.GroupBox4)
        Me.gbMeasurements.Controls.Add(Me.Panel5)
        Me.gbMeasurements.Controls.Add(Me.Panel4)
        Me.gbMeasurements.Controls.Add(Me.GroupBox3)
        Me.gbMeasurements.Controls.Add(Me.Label53)
        Me.gbMeasurements.Controls.Add(Me.txtDECL)
        Me.gbMeasurements.Controls.Add(Me.txtDECR)
        Me.gbMeasurements.Controls.Add(Me.Label45)
        Me.gbMeasurements.Controls.Add(Me.txtIPDL)
        Me.gbMeasurements.Controls.Add(Me.txtIPDR)
        Me.gbMeasurements.Controls.Add(Me.Label44)
        Me.gbMeasurements.Controls.Add(Me.txtPowerL)
        Me.gbMeasurements.Controls.Add(Me.txtPowerR)
        Me.gbMeasurements.Controls.Add(Me.Label43)
        Me.gbMeasurements.Controls.Add(Me.txtDiameterL)
        Me.gbMeasurements.Controls.Add(Me.txtDiameterR)
        Me.gbMeasurements.Controls.Add(Me.Label42)
        Me.gbMeasurements.Controls.Add(Me.txtBCurrveL)
        Me.gbMeasurements.Controls.Add(Me.txtBCurrveR)
        Me.gbMeasurements.Controls.Add(Me.Label41)
        Me.gbMeasurements.Controls.Add(Me.cmbParamBaseL)
        Me.gbMeasurements.Controls.Add(Me.cmbParamBaseR)
        Me.gbMeasurements.Controls.Add(Me.Label40)
        Me.gbMeasurements.Controls.Add(Me.txtParamL)
        Me.gbMeasurements.Controls.Add(Me.txtParamR)
        Me.gbMeasurements.Controls.Add(Me.Label39)
        Me.gbMeasurements.Controls.Add(Me.txtAdditionL)
        Me.gbMeasurements.Controls.Add(Me.txtAdditionR)
        Me.gbMeasurements.Controls.Add(Me.Panel3)
        Me.gbMeasurements.Controls.Add(Me.Panel2)
        Me.gbMeasurements.Controls.Add(Me.Label32)
        Me.gbMeasurements.Controls.Add(Me.txtAxisL)
        Me.gbMeasurements.Controls.Add(Me.txtAxisR)
        Me.gbMeasurements.Controls.Add(Me.Label31)
        Me.gbMeasurements.Controls.Add(Me.Label30)
        Me.gbMeasurements.Controls.Add(Me.Label33)
        Me.gbMeasurements.Controls.Add(Me.CmbCylinderL)
        Me.gbMeasurements.Controls.Add(Me.cmbsphereL)
        Me.gbMeasurements.Controls.Add(Me.CmbCylinderR)
        Me.gbMeasurements.Controls.Add(Me.cmbsphereR)
        Me.gbMeasurements.Controls.Add(Me.Label34)
        Me.gbMeasurements.Controls.Add(Me.btnSpAdd)
        Me.gbMeasurements.Location = New System.Drawing.Point(17, 123)
        Me.gbMeasurements.Name = "gbMeasurements"
        Me.gbMeasurements.Size = New System.Drawing.Size(752, 352)
        Me.gbMeasurements.TabIndex = 8
        Me.gbMeasurements.TabStop = False
        Me.gbMeasurements.Text = "M E A S U R E M E N T S"
        '
        'btnCylinderAdd
        '
        Me.btnCylinderAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCylinderAdd.Location = New System.Drawing.Point(169, 74)
        Me.btnCylinderAdd.Name = "btnCylinderAdd"
        Me.btnCylinderAdd.Size = New System.Drawing.Size(15, 20)
        Me.btnCylinderAdd.TabIndex = 158
        Me.btnCylinderAdd.Text = ".."
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(408, 248)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(336, 80)
        Me.txtRemarks.TabIndex = 30
        Me.txtRemarks.Text = ""
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(416, 228)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(88, 16)
        Me.Label60.TabIndex = 50
        Me.Label60.Text = "R E M A R K S"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label59)
        Me.GroupBox4.Controls.Add(Me.chkDependent)
        Me.GroupBox4.Controls.Add(Me.txtDepAge)
        Me.GroupBox4.Controls.Add(Me.Label58)
        Me.GroupBox4.Controls.Add(Me.txtDName)
        Me.GroupBox4.Controls.Add(Me.Label57)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(408, 136)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(336, 88)
        Me.GroupBox4.TabIndex = 49
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "D E P E N D E N T"
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(12, 63)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(88, 16)
        Me.Label59.TabIndex = 22
        Me.Label59.Text = "Dependent"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDependent
        '
        Me.chkDependent.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDependent.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkDependent.Location = New System.Drawing.Point(110, 61)
        Me.chkDependent.Name = "chkDependent"
        Me.chkDependent.Size = New System.Drawing.Size(16, 24)
        Me.chkDependent.TabIndex = 29
        '
        'txtDepAge
        '
        Me.txtDepAge.Location = New System.Drawing.Point(110, 40)
        Me.txtDepAge.Name = "txtDepAge"
        Me.txtDepAge.Size = New System.Drawing.Size(66, 20)
        Me.txtDepAge.TabIndex = 28
        Me.txtDepAge.Text = ""
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(12, 40)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(88, 16)
        Me.Label58.TabIndex = 4
        Me.Label58.Text = "Age"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDName
        '
        Me.txtDName.Location = New System.Drawing.Point(110, 17)
        Me.txtDName.Name = "txtDName"
        Me.txtDName.Size = New System.Drawing.Size(218, 20)
        Me.txtDName.TabIndex = 26
        Me.txtDName.Text = ""
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(12, 17)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(88, 16)
        Me.Label57.TabIndex = 2
        Me.Label57.Text = "Number"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.RdCylinderLeftMI)
        Me.Panel5.Controls.Add(Me.RdCylinderLeftPL)
        Me.Panel5.Location = New System.Drawing.Point(354, 72)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(48, 25)
        Me.Panel5.TabIndex = 48
        '
        'RdCylinderLeftMI
        '
        Me.RdCylinderLeftMI.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RdCylinderLeftMI.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RdCylinderLeftMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdCylinderLeftMI.Location = New System.Drawing.Point(28, 4)
        Me.RdCylinderLeftMI.Name = "RdCylinderLeftMI"
        Me.RdCylinderLeftMI.Size = New System.Drawing.Size(16, 16)
        Me.RdCylinderLeftMI.TabIndex = 18
        Me.RdCylinderLeftMI.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'RdCylinderLeftPL
        '
        Me.RdCylinderLeftPL.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RdCylinderLeftPL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RdCylinderLeftPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdCylinderLeftPL.Location = New System.Drawing.Point(4, 4)
        Me.RdCylinderLeftPL.Name = "RdCylinderLeftPL"
        Me.RdCylinderLeftPL.Size = New System.Drawing.Size(16, 16)
        Me.RdCylinderLeftPL.TabIndex = 17
        Me.RdCylinderLeftPL.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.RdCylinderRightPL)
        Me.Panel4.Controls.Add(Me.RdCylinderRightMI)
        Me.Panel4.Location = New System.Drawing.Point(24, 72)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(48, 25)
        Me.Panel4.TabIndex = 47
        '
        'RdCylinderRightPL
        '
        Me.RdCylinderRightPL.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RdCylinderRightPL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RdCylinderRightPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdCylinderRightPL.Location = New System.Drawing.Point(6, 3)
        Me.RdCylinderRightPL.Name = "RdCylinderRightPL"
        Me.RdCylinderRightPL.Size = New System.Drawing.Size(16, 16)
        Me.RdCylinderRightPL.TabIndex = 8
        Me.RdCylinderRightPL.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'RdCylinderRightMI
        '
        Me.RdCylinderRightMI.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RdCylinderRightMI.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RdCylinderRightMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdCylinderRightMI.Location = New System.Drawing.Point(27, 3)
        Me.RdCylinderRightMI.Name = "RdCylinderRightMI"
        Me.RdCylinderRightMI.Size = New System.Drawing.Size(16, 16)
        Me.RdCylinderRightMI.TabIndex = 9
        Me.RdCylinderRightMI.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label56)
        Me.GroupBox3.Controls.Add(Me.ChkComplimentry)
        Me.GroupBox3.Controls.Add(Me.dtpNextVisit)
        Me.GroupBox3.Controls.Add(Me.Label55)
        Me.GroupBox3.Controls.Add(Me.Label54)
        Me.GroupBox3.Controls.Add(Me.cmbType)
        Me.GroupBox3.Location = New System.Drawing.Point(408, 32)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(336, 104)
        Me.GroupBox3.TabIndex = 46
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "R E F R A C T I O N"
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(10, 72)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(88, 16)
        Me.Label56.TabIndex = 20
        Me.Label56.Text = "Complemantery"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkComplimentry
        '
        Me.ChkComplimentry.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkComplimentry.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChkComplimentry.Location = New System.Drawing.Point(110, 70)
        Me.ChkComplimentry.Name = "ChkComplimentry"
        Me.ChkComplimentry.Size = New System.Drawing.Size(16, 24)
        Me.ChkComplimentry.TabIndex = 25
        '
        'dtpNextVisit
        '
        Me.dtpNextVisit.CustomFormat = "dd/MM/yyyy"
        Me.dtpNextVisit.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNextVisit.Location = New System.Drawing.Point(108, 44)
        Me.dtpNextVisit.Name = "dtpNextVisit"
        Me.dtpNextVisit.Size = New System.Drawing.Size(128, 20)
        Me.dtpNextVisit.TabIndex = 24
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(10, 46)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(88, 16)
        Me.Label55.TabIndex = 17
        Me.Label55.Text = "Next Visit"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(10, 21)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(88, 16)
        Me.Label54.TabIndex = 16
        Me.Label54.Text = "Type"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbType.Items.AddRange(New Object() {"Distance", "Reading"})
        Me.cmbType.Location = New System.Drawing.Point(108, 16)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(144, 23)
        Me.cmbType.TabIndex = 23
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(176, 304)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(72, 16)
        Me.Label53.TabIndex = 45
        Me.Label53.Text = "DEC"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDECL
        '
        Me.txtDECL.Location = New System.Drawing.Point(256, 304)
        Me.txtDECL.Name = "txtDECL"
        Me.txtDECL.Size = New System.Drawing.Size(93, 20)
        Me.txtDECL.TabIndex = 22
        Me.txtDECL.Text = ""
        Me.txtDECL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDECR
        '
        Me.txtDECR.Location = New System.Drawing.Point(72, 304)
        Me.txtDECR.Name = "txtDECR"
        Me.txtDECR.Size = New System.Drawing.Size(95, 20)
        Me.txtDECR.TabIndex = 21
        Me.txtDECR.Text = ""
        Me.txtDECR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(176, 280)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(72, 16)
        Me.Label45.TabIndex = 42
        Me.Label45.Text = "IPD"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtIPDL
        '
        Me.txtIPDL.Location = New System.Drawing.Point(256, 279)
        Me.txtIPDL.Name = "txtIPDL"
        Me.txtIPDL.Size = New System.Drawing.Size(93, 20)
        Me.txtIPDL.TabIndex = 20
        Me.txtIPDL.Text = ""
        Me.txtIPDL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIPDR
        '
        Me.txtIPDR.Location = New System.Drawing.Point(72, 279)
        Me.txtIPDR.Name = "txtIPDR"
        Me.txtIPDR.Size = New System.Drawing.Size(95, 20)
        Me.txtIPDR.TabIndex = 19
        Me.txtIPDR.Text = ""
        Me.txtIPDR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(176, 257)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(72, 16)
        Me.Label44.TabIndex = 39
        Me.Label44.Text = "Power"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPowerL
        '
        Me.txtPowerL.Location = New System.Drawing.Point(256, 254)
        Me.txtPowerL.Name = "txtPowerL"
        Me.txtPowerL.Size = New System.Drawing.Size(93, 20)
        Me.txtPowerL.TabIndex = 18
        Me.txtPowerL.Text = ""
        Me.txtPowerL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPowerR
        '
        Me.txtPowerR.Location = New System.Drawing.Point(72, 254)
        Me.txtPowerR.Name = "txtPowerR"
        Me.txtPowerR.Size = New System.Drawing.Size(95, 20)
        Me.txtPowerR.TabIndex = 17
        Me.txtPowerR.Text = ""
        Me.txtPowerR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(176, 232)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(72, 16)
        Me.Label43.TabIndex = 36
        Me.Label43.Text = "Diameter"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDiameterL
        '
        Me.txtDiameterL.Location = New System.Drawing.Point(256, 229)
        Me.txtDiameterL.Name = "txtDiameterL"
        Me.txtDiameterL.Size = New System.Drawing.Size(93, 20)
        Me.txtDiameterL.TabIndex = 16
        Me.txtDiameterL.Text = ""
        Me.txtDiameterL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDiameterR
        '
        Me.txtDiameterR.Location = New System.Drawing.Point(72, 229)
        Me.txtDiameterR.Name = "txtDiameterR"
        Me.txtDiameterR.Size = New System.Drawing.Size(95, 20)
        Me.txtDiameterR.TabIndex = 15
        Me.txtDiameterR.Text = ""
        Me.txtDiameterR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(176, 206)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(72, 16)
        Me.Label42.TabIndex = 33
        Me.Label42.Text = "Base Currve"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBCurrveL
        '
        Me.txtBCurrveL.Location = New System.Drawing.Point(256, 204)
        Me.txtBCurrveL.Name = "txtBCurrveL"
        Me.txtBCurrveL.Size = New System.Drawing.Size(93, 20)
        Me.txtBCurrveL.TabIndex = 14
        Me.txtBCurrveL.Text = ""
        Me.txtBCurrveL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBCurrveR
        '
        Me.txtBCurrveR.Location = New System.Drawing.Point(72, 204)
        Me.txtBCurrveR.Name = "txtBCurrveR"
        Me.txtBCurrveR.Size = New System.Drawing.Size(95, 20)
        Me.txtBCurrveR.TabIndex = 13
        Me.txtBCurrveR.Text = ""
        Me.txtBCurrveR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(176, 179)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(72, 16)
        Me.Label41.TabIndex = 30
        Me.Label41.Text = "Prism Base "
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbParamBaseL
        '
        Me.cmbParamBaseL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParamBaseL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbParamBaseL.Items.AddRange(New Object() {"In", "Out"})
        Me.cmbParamBaseL.Location = New System.Drawing.Point(256, 176)
        Me.cmbParamBaseL.Name = "cmbParamBaseL"
        Me.cmbParamBaseL.Size = New System.Drawing.Size(93, 23)
        Me.cmbParamBaseL.TabIndex = 12
        '
        'cmbParamBaseR
        '
        Me.cmbParamBaseR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParamBaseR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbParamBaseR.Items.AddRange(New Object() {"In", "Out"})
        Me.cmbParamBaseR.Location = New System.Drawing.Point(72, 176)
        Me.cmbParamBaseR.Name = "cmbParamBaseR"
        Me.cmbParamBaseR.Size = New System.Drawing.Size(95, 23)
        Me.cmbParamBaseR.TabIndex = 11
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(184, 152)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(56, 16)
        Me.Label40.TabIndex = 27
        Me.Label40.Text = "Prism"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtParamL
        '
        Me.txtParamL.Location = New System.Drawing.Point(256, 151)
        Me.txtParamL.Name = "txtParamL"
        Me.txtParamL.Size = New System.Drawing.Size(93, 20)
        Me.txtParamL.TabIndex = 10
        Me.txtParamL.Text = ""
        Me.txtParamL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtParamR
        '
        Me.txtParamR.Location = New System.Drawing.Point(72, 151)
        Me.txtParamR.Name = "txtParamR"
        Me.txtParamR.Size = New System.Drawing.Size(95, 20)
        Me.txtParamR.TabIndex = 9
        Me.txtParamR.Text = ""
        Me.txtParamR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(185, 126)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(56, 16)
        Me.Label39.TabIndex = 24
        Me.Label39.Text = "Addition"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAdditionL
        '
        Me.txtAdditionL.Location = New System.Drawing.Point(257, 126)
        Me.txtAdditionL.Name = "txtAdditionL"
        Me.txtAdditionL.Size = New System.Drawing.Size(93, 20)
        Me.txtAdditionL.TabIndex = 8
        Me.txtAdditionL.Text = ""
        Me.txtAdditionL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAdditionR
        '
        Me.txtAdditionR.Location = New System.Drawing.Point(72, 126)
        Me.txtAdditionR.Name = "txtAdditionR"
        Me.txtAdditionR.Size = New System.Drawing.Size(95, 20)
        Me.txtAdditionR.TabIndex = 7
        Me.txtAdditionR.Text = ""
        Me.txtAdditionR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.RdSphereRM)
        Me.Panel3.Controls.Add(Me.RdSphereRP)
        Me.Panel3.Location = New System.Drawing.Point(24, 32)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(48, 40)
        Me.Panel3.TabIndex = 21
        '
        'RdSphereRM
        '
        Me.RdSphereRM.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RdSphereRM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RdSphereRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdSphereRM.Location = New System.Drawing.Point(27, 0)
        Me.RdSphereRM.Name = "RdSphereRM"
        Me.RdSphereRM.Size = New System.Drawing.Size(16, 32)
        Me.RdSphereRM.TabIndex = 5
        Me.RdSphereRM.Text = "-"
        Me.RdSphereRM.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'RdSphereRP
        '
        Me.RdSphereRP.CausesValidation = False
        Me.RdSphereRP.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RdSphereRP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RdSphereRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdSphereRP.Location = New System.Drawing.Point(6, 0)
        Me.RdSphereRP.Name = "RdSphereRP"
        Me.RdSphereRP.Size = New System.Drawing.Size(16, 32)
        Me.RdSphereRP.TabIndex = 4
        Me.RdSphereRP.Text = "+"
        Me.RdSphereRP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RdSphereLM)
        Me.Panel2.Controls.Add(Me.RdSphereLP)
        Me.Panel2.Location = New System.Drawing.Point(354, 32)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(48, 40)
        Me.Panel2.TabIndex = 20
        '
        'RdSphereLM
        '
        Me.RdSphereLM.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RdSphereLM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RdSphereLM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdSphereLM.Location = New System.Drawing.Point(28, 1)
        Me.RdSphereLM.Name = "RdSphereLM"
        Me.RdSphereLM.Size = New System.Drawing.Size(16, 32)
        Me.RdSphereLM.TabIndex = 14
        Me.RdSphereLM.Text = "-"
        Me.RdSphereLM.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'RdSphereLP
        '
        Me.RdSphereLP.CausesValidation = False
        Me.RdSphereLP.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RdSphereLP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RdSphereLP.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdSphereLP.Location = New System.Drawing.Point(4, 1)
        Me.RdSphereLP.Name = "RdSphereLP"
        Me.RdSphereLP.Size = New System.Drawing.Size(16, 32)
        Me.RdSphereLP.TabIndex = 11
        Me.RdSphereLP.Text = "+"
        Me.RdSphereLP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(185, 101)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(56, 16)
        Me.Label32.TabIndex = 18
        Me.Label32.Text = "Axis"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAxisL
        '
        Me.txtAxisL.Location = New System.Drawing.Point(257, 101)
        Me.txtAxisL.Name = "txtAxisL"
        Me.txtAxisL.Size = New System.Drawing.Size(93, 20)
        Me.txtAxisL.TabIndex = 6
        Me.txtAxisL.Text = ""
        Me.txtAxisL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAxisR
        '
        Me.txtAxisR.Location = New System.Drawing.Point(73, 101)
        Me.txtAxisR.Name = "txtAxisR"
        Me.txtAxisR.Size = New System.Drawing.Size(95, 20)
        Me.txtAxisR.TabIndex = 5
        Me.txtAxisR.Text = ""
        Me.txtAxisR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(185, 76)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(56, 16)
        Me.Label31.TabIndex = 15
        Me.Label31.Text = "Cylinder"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(185, 51)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(56, 16)
        Me.Label30.TabIndex = 14
        Me.Label30.Text = "Sphere"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(291, 32)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(23, 16)
        Me.Label33.TabIndex = 9
        Me.Label33.Text = "Left"
        '
        'CmbCylinderL
        '
        Me.CmbCylinderL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCylinderL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCylinderL.Location = New System.Drawing.Point(257, 74)
        Me.CmbCylinderL.Name = "CmbCylinderL"
        Me.CmbCylinderL.Size = New System.Drawing.Size(93, 23)
        Me.CmbCylinderL.TabIndex = 4
        '
        'cmbsphereL
        '
        Me.cmbsphereL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsphereL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbsphereL.Location = New System.Drawing.Point(257, 48)
        Me.cmbsphereL.Name = "cmbsphereL"
        Me.cmbsphereL.Size = New System.Drawing.Size(93, 23)
        Me.cmbsphereL.TabIndex = 2
        '
        'CmbCylinderR
        '
        Me.CmbCylinderR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCylinderR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCylinderR.Location = New System.Drawing.Point(73, 74)
        Me.CmbCylinderR.Name = "CmbCylinderR"
        Me.CmbCylinderR.Size = New System.Drawing.Size(95, 23)
        Me.CmbCylinderR.TabIndex = 3
        '
        'cmbsphereR
        '
        Me.cmbsphereR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsphereR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbsphereR.Location = New System.Drawing.Point(73, 48)
        Me.cmbsphereR.Name = "cmbsphereR"
        Me.cmbsphereR.Size = New System.Drawing.Size(95, 23)
        Me.cmbsphereR.TabIndex = 1
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(103, 29)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(31, 16)
        Me.Label34.TabIndex = 4
        Me.Label34.Text = "Right"
        '
        'btnSpAdd
        '
        Me.btnSpAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSpAdd.Location = New System.Drawing.Point(169, 50)
        Me.btnSpAdd.Name = "btnSpAdd"
        Me.btnSpAdd.Size = New System.Drawing.Size(15, 20)
        Me.btnSpAdd.TabIndex = 157
        Me.btnSpAdd.Text = ".."
        '
        'gbVisit
        '
        Me.gbVisit.Controls.Add(Me.txtVisitDate)
        Me.gbVisit.Controls.Add(Me.Label35)
        Me.gbVisit.Controls.Add(Me.txtVisitNum)
        Me.gbVisit.Controls.Add(Me.Label36)
        Me.gbVisit.Enabled = False
        Me.gbVisit.Location = New System.Drawing.Point(17, 11)
        Me.gbVisit.Name = "gbVisit"
        Me.gbVisit.TabIndex = 6
        Me.gbVisit.TabStop = False
        Me.gbVisit.Text = "V I S I T"
        '
        'txtVisitDate
        '
        Me.txtVisitDate.Location = New System.Drawing.Point(72, 56)
        Me.txtVisitDate.Name = "txtVisitDate"
        Me.txtVisitDate.TabIndex = 3
        Me.txtVisitDate.Text = ""
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(8, 56)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(28, 16)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "Date"
        '
        'txtVisitNum
        '
        Me.txtVisitNum.Location = New System.Drawing.Point(72, 24)
        Me.txtVisitNum.Name = "txtVisitNum"
        Me.txtVisitNum.TabIndex = 1
        Me.txtVisitNum.Text = ""
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(8, 24)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(44, 16)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Number"
        '
        'gbDoc
        '
        Me.gbDoc.Controls.Add(Me.Button2)
        Me.gbDoc.Controls.Add(Me.cmbDocname)
        Me.gbDoc.Controls.Add(Me.Label37)
        Me.gbDoc.Controls.Add(Me.txtdocno)
        Me.gbDoc.Controls.Add(Me.Label38)
        Me.gbDoc.Location = New System.Drawing.Point(233, 11)
        Me.gbDoc.Name = "gbDoc"
        Me.gbDoc.Size = New System.Drawing.Size(472, 100)
        Me.gbDoc.TabIndex = 7
        Me.gbDoc.TabStop = False
        Me.gbDoc.Text = "D O C T O R"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(408, 56)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 20)
        Me.Button2.TabIndex = 156
        Me.Button2.Text = ".."
        '
        'cmbDocname
        '
        Me.cmbDocname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocname.Location = New System.Drawing.Point(72, 56)
        Me.cmbDocname.Name = "cmbDocname"
        Me.cmbDocname.Size = New System.Drawing.Size(328, 21)
        Me.cmbDocname.TabIndex = 0
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(8, 56)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(34, 16)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "Name"
        '
        'txtdocno
        '
        Me.txtdocno.Location = New System.Drawing.Point(72, 24)
        Me.txtdocno.Name = "txtdocno"
        Me.txtdocno.ReadOnly = True
        Me.txtdocno.Size = New System.Drawing.Size(80, 20)
        Me.txtdocno.TabIndex = 1
        Me.txtdocno.Text = ""
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(8, 24)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(44, 16)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Number"
        '
        'frmCustomerDetails_New
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomerDetails_New"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Details"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.gbMeasurements.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.gbVisit.ResumeLayout(False)
        Me.gbDoc.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
