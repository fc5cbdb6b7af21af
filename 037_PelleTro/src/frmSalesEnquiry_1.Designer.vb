<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesEnquiry_1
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

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents dtpOrderDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtpOrderToDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtpOrderFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtOrderRef As System.Windows.Forms.TextBox
    Friend WithEvents cmbTillNo As System.Windows.Forms.ComboBox
    Friend WithEvents grdSalesDtl As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdSelectOrder As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdPrintOrderReceipt As System.Windows.Forms.Button
    Friend WithEvents cmdPrintDeliverynote As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbServedBy As System.Windows.Forms.ComboBox
    Friend WithEvents txtServicesRef As System.Windows.Forms.TextBox
    Friend WithEvents grdSales As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdDepositReceipt As System.Windows.Forms.Button
    Friend WithEvents DomainUpDown1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents cmdCustomerSearch As System.Windows.Forms.Button
    Friend WithEvents txtAccountRef As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents dtOrderToDate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblpaidvalue As System.Windows.Forms.Label
    Friend WithEvents lblOrderValue As System.Windows.Forms.Label
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmbPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents cmdPrintEOD As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grdSalesDtl = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbPaymentType = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtOrderToDate1 = New System.Windows.Forms.DateTimePicker()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.DomainUpDown1 = New System.Windows.Forms.DomainUpDown()
        Me.cmbServedBy = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtServicesRef = New System.Windows.Forms.TextBox()
        Me.cmdCustomerSearch = New System.Windows.Forms.Button()
        Me.txtAccountRef = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbTillNo = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpOrderDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpOrderToDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpOrderFromDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtOrderRef = New System.Windows.Forms.TextBox()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdDepositReceipt = New System.Windows.Forms.Button()
        Me.cmdSelectOrder = New System.Windows.Forms.Button()
        Me.cmdPrintOrderReceipt = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdPrintDeliverynote = New System.Windows.Forms.Button()
        Me.grdSales = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblpaidvalue = New System.Windows.Forms.Label()
        Me.lblOrderValue = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmdPrintEOD = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.grdSalesDtl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdSalesDtl
        '
        Me.grdSalesDtl.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
        Me.grdSalesDtl.BackColor = System.Drawing.Color.White
        Me.grdSalesDtl.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdSalesDtl.ColumnInfo = "9,1,0,0,0,75,Columns:0{Width:1;}" & vbTab & "1{Width:50;Caption:""SrNo"";Visible:False;AllowEditing:False;}" & vbTab & "2{Width:83;Caption:""Code"";AllowEditing:False;TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & vbTab & "3{Width:300;Caption:""Description"";AllowEditing:False;TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & vbTab & "4{Width:45;Caption:""Quantity"";AllowEditing:False;TextAlign:CenterCenter;TextAlignFixed:CenterCenter;ImageAlign:CenterCenter;}" & vbTab & "5{Width:57;Caption:""Unit Price"";AllowEditing:False;DataType:System.Decimal;Format:""0.000"";TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab & "6{Width:221;Caption:""Promotional Discount"";Visible:False;AllowEditing:False;TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & vbTab & "7{Caption:""Discount"";Visible:False;AllowEditing:False;DataType:System.Decimal;Format:""0.00"";TextAlign:LeftCenter;TextAlignFixed:CenterCenter;}" & vbTab & "8{Width:60;Caption:""Total Price"";AllowEditing:False;Format:""0.00"";TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab
        Me.grdSalesDtl.ExtendLastCol = True
        Me.grdSalesDtl.Location = New System.Drawing.Point(374, 84)
        Me.grdSalesDtl.Name = "grdSalesDtl"
        Me.grdSalesDtl.Rows.Count = 1
        Me.grdSalesDtl.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdSalesDtl.Size = New System.Drawing.Size(644, 548)
        Me.grdSalesDtl.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{BackColor:White;}" & vbTab & "Alternate{BackColor:192, 192, 255;}" & vbTab & "Fixed{BackColor:128, 128, 255;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & vbTab & "Highlight{BackColor:MidnightBlue;ForeColor:White;}" & vbTab & "Focus{BackColor:MidnightBlue;ForeColor:White;}" & vbTab & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & vbTab & "Frozen{BackColor:Beige;}" & vbTab & "EmptyArea{BackColor:ActiveCaptionText;Border:Flat,1,ControlDarkDark,Both;}" & vbTab & "GrandTotal{BackColor:Black;ForeColor:White;}" & vbTab & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab)
        Me.grdSalesDtl.TabIndex = 26
        Me.grdSalesDtl.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Lines Or C1.Win.C1FlexGrid.TreeStyleFlags.Symbols Or C1.Win.C1FlexGrid.TreeStyleFlags.ButtonBar
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.cmbPaymentType)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.dtOrderToDate1)
        Me.GroupBox2.Controls.Add(Me.ComboBox1)
        Me.GroupBox2.Controls.Add(Me.DomainUpDown1)
        Me.GroupBox2.Controls.Add(Me.cmbServedBy)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtServicesRef)
        Me.GroupBox2.Controls.Add(Me.cmdCustomerSearch)
        Me.GroupBox2.Controls.Add(Me.txtAccountRef)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.cmbTillNo)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.dtpOrderDate)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.dtpOrderToDate)
        Me.GroupBox2.Controls.Add(Me.dtpOrderFromDate)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtOrderRef)
        Me.GroupBox2.Controls.Add(Me.cmdClear)
        Me.GroupBox2.Controls.Add(Me.cmdSearch)
        Me.GroupBox2.Location = New System.Drawing.Point(45, 27)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(909, 49)
        Me.GroupBox2.TabIndex = 133
        Me.GroupBox2.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(505, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(95, 18)
        Me.Label13.TabIndex = 164
        Me.Label13.Text = "Payment Type:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(360, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 18)
        Me.Label12.TabIndex = 163
        Me.Label12.Text = "Till No:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPaymentType
        '
        Me.cmbPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaymentType.Location = New System.Drawing.Point(602, 16)
        Me.cmbPaymentType.Name = "cmbPaymentType"
        Me.cmbPaymentType.Size = New System.Drawing.Size(128, 21)
        Me.cmbPaymentType.TabIndex = 162
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(200, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 18)
        Me.Label9.TabIndex = 161
        Me.Label9.Text = "To:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtOrderToDate1
        '
        Me.dtOrderToDate1.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtOrderToDate1.CalendarTitleForeColor = System.Drawing.SystemColors.Info
        Me.dtOrderToDate1.CustomFormat = "dd/MM/yyyy"
        Me.dtOrderToDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtOrderToDate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtOrderToDate1.Location = New System.Drawing.Point(232, 15)
        Me.dtOrderToDate1.Name = "dtOrderToDate1"
        Me.dtOrderToDate1.Size = New System.Drawing.Size(114, 22)
        Me.dtOrderToDate1.TabIndex = 160
        Me.dtOrderToDate1.Value = New Date(2003, 10, 24, 0, 0, 0, 0)
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(410, 16)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(84, 21)
        Me.ComboBox1.TabIndex = 159
        '
        'DomainUpDown1
        '
        Me.DomainUpDown1.Location = New System.Drawing.Point(225, 120)
        Me.DomainUpDown1.Name = "DomainUpDown1"
        Me.DomainUpDown1.TabIndex = 158
        Me.DomainUpDown1.Text = "DomainUpDown1"
        '
        'cmbServedBy
        '
        Me.cmbServedBy.BackColor = System.Drawing.Color.White
        Me.cmbServedBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbServedBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbServedBy.Location = New System.Drawing.Point(712, 100)
        Me.cmbServedBy.Name = "cmbServedBy"
        Me.cmbServedBy.Size = New System.Drawing.Size(253, 33)
        Me.cmbServedBy.TabIndex = 157
        Me.cmbServedBy.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(768, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 18)
        Me.Label7.TabIndex = 156
        Me.Label7.Text = "Served By :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(765, 109)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 18)
        Me.Label4.TabIndex = 155
        Me.Label4.Text = "Services Ref :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Visible = False
        '
        'txtServicesRef
        '
        Me.txtServicesRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtServicesRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServicesRef.Location = New System.Drawing.Point(730, 101)
        Me.txtServicesRef.MaxLength = 50
        Me.txtServicesRef.Name = "txtServicesRef"
        Me.txtServicesRef.Size = New System.Drawing.Size(172, 31)
        Me.txtServicesRef.TabIndex = 154
        Me.txtServicesRef.Text = ""
        Me.txtServicesRef.Visible = False
        '
        'cmdCustomerSearch
        '
        Me.cmdCustomerSearch.BackColor = System.Drawing.Color.FromArgb(147, 205, 230)
        Me.cmdCustomerSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCustomerSearch.Location = New System.Drawing.Point(545, 115)
        Me.cmdCustomerSearch.Name = "cmdCustomerSearch"
        Me.cmdCustomerSearch.Size = New System.Drawing.Size(104, 31)
        Me.cmdCustomerSearch.TabIndex = 153
        Me.cmdCustomerSearch.Text = "Select Customer"
        '
        'txtAccountRef
        '
        Me.txtAccountRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccountRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountRef.Location = New System.Drawing.Point(116, 115)
        Me.txtAccountRef.MaxLength = 50
        Me.txtAccountRef.Name = "txtAccountRef"
        Me.txtAccountRef.Size = New System.Drawing.Size(423, 31)
        Me.txtAccountRef.TabIndex = 10
        Me.txtAccountRef.Tag = "Enter Post Code For search"
        Me.txtAccountRef.Text = ""
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 117)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 27)
        Me.Label11.TabIndex = 152
        Me.Label11.Text = "Customer Ref:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTillNo
        '
        Me.cmbTillNo.BackColor = System.Drawing.Color.White
        Me.cmbTillNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTillNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTillNo.Location = New System.Drawing.Point(742, 100)
        Me.cmbTillNo.Name = "cmbTillNo"
        Me.cmbTillNo.Size = New System.Drawing.Size(172, 33)
        Me.cmbTillNo.TabIndex = 7
        Me.cmbTillNo.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(749, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 18)
        Me.Label6.TabIndex = 143
        Me.Label6.Text = "Till No:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(857, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 18)
        Me.Label5.TabIndex = 142
        Me.Label5.Text = "Order Date:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Visible = False
        '
        'dtpOrderDate
        '
        Me.dtpOrderDate.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtpOrderDate.CalendarTitleForeColor = System.Drawing.SystemColors.Info
        Me.dtpOrderDate.Checked = False
        Me.dtpOrderDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpOrderDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpOrderDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOrderDate.Location = New System.Drawing.Point(788, 61)
        Me.dtpOrderDate.Name = "dtpOrderDate"
        Me.dtpOrderDate.ShowCheckBox = True
        Me.dtpOrderDate.Size = New System.Drawing.Size(146, 31)
        Me.dtpOrderDate.TabIndex = 6
        Me.dtpOrderDate.Value = New Date(2003, 10, 24, 0, 0, 0, 0)
        Me.dtpOrderDate.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 18)
        Me.Label2.TabIndex = 137
        Me.Label2.Text = "From:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpOrderToDate
        '
        Me.dtpOrderToDate.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtpOrderToDate.CalendarTitleForeColor = System.Drawing.SystemColors.Info
        Me.dtpOrderToDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpOrderToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpOrderToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOrderToDate.Location = New System.Drawing.Point(910, 21)
        Me.dtpOrderToDate.Name = "dtpOrderToDate"
        Me.dtpOrderToDate.ShowCheckBox = True
        Me.dtpOrderToDate.Size = New System.Drawing.Size(43, 22)
        Me.dtpOrderToDate.TabIndex = 4
        Me.dtpOrderToDate.Value = New Date(2003, 10, 24, 0, 0, 0, 0)
        Me.dtpOrderToDate.Visible = False
        '
        'dtpOrderFromDate
        '
        Me.dtpOrderFromDate.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtpOrderFromDate.CalendarTitleForeColor = System.Drawing.SystemColors.Info
        Me.dtpOrderFromDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpOrderFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpOrderFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOrderFromDate.Location = New System.Drawing.Point(57, 15)
        Me.dtpOrderFromDate.Name = "dtpOrderFromDate"
        Me.dtpOrderFromDate.Size = New System.Drawing.Size(114, 22)
        Me.dtpOrderFromDate.TabIndex = 3
        Me.dtpOrderFromDate.Value = New Date(2003, 10, 24, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(964, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 18)
        Me.Label1.TabIndex = 134
        Me.Label1.Text = "Sales Order Ref :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Visible = False
        '
        'txtOrderRef
        '
        Me.txtOrderRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderRef.Location = New System.Drawing.Point(969, 11)
        Me.txtOrderRef.MaxLength = 50
        Me.txtOrderRef.Name = "txtOrderRef"
        Me.txtOrderRef.Size = New System.Drawing.Size(14, 31)
        Me.txtOrderRef.TabIndex = 0
        Me.txtOrderRef.Text = ""
        Me.txtOrderRef.Visible = False
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.cmdClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.Location = New System.Drawing.Point(825, 13)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(75, 27)
        Me.cmdClear.TabIndex = 12
        Me.cmdClear.Text = "C&lear"
        '
        'cmdSearch
        '
        Me.cmdSearch.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.cmdSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSearch.Location = New System.Drawing.Point(738, 13)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(75, 27)
        Me.cmdSearch.TabIndex = 11
        Me.cmdSearch.Text = "S&earch"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(-10, -6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 18)
        Me.Label3.TabIndex = 138
        Me.Label3.Text = "To Date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(147, 205, 230)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cmdDepositReceipt)
        Me.Panel1.Controls.Add(Me.cmdSelectOrder)
        Me.Panel1.Controls.Add(Me.cmdPrintOrderReceipt)
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(915, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(27, 11)
        Me.Panel1.TabIndex = 134
        Me.Panel1.Visible = False
        '
        'cmdDepositReceipt
        '
        Me.cmdDepositReceipt.BackColor = System.Drawing.Color.FromArgb(147, 205, 230)
        Me.cmdDepositReceipt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDepositReceipt.Location = New System.Drawing.Point(241, 10)
        Me.cmdDepositReceipt.Name = "cmdDepositReceipt"
        Me.cmdDepositReceipt.Size = New System.Drawing.Size(117, 48)
        Me.cmdDepositReceipt.TabIndex = 74
        Me.cmdDepositReceipt.Text = "Print &Deposit Receipt"
        Me.cmdDepositReceipt.Visible = False
        '
        'cmdSelectOrder
        '
        Me.cmdSelectOrder.BackColor = System.Drawing.Color.FromArgb(147, 205, 230)
        Me.cmdSelectOrder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelectOrder.Location = New System.Drawing.Point(901, 12)
        Me.cmdSelectOrder.Name = "cmdSelectOrder"
        Me.cmdSelectOrder.Size = New System.Drawing.Size(117, 48)
        Me.cmdSelectOrder.TabIndex = 73
        Me.cmdSelectOrder.Text = "&Select Order"
        Me.cmdSelectOrder.Visible = False
        '
        'cmdPrintOrderReceipt
        '
        Me.cmdPrintOrderReceipt.BackColor = System.Drawing.Color.FromArgb(147, 205, 230)
        Me.cmdPrintOrderReceipt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintOrderReceipt.Location = New System.Drawing.Point(124, 10)
        Me.cmdPrintOrderReceipt.Name = "cmdPrintOrderReceipt"
        Me.cmdPrintOrderReceipt.Size = New System.Drawing.Size(117, 48)
        Me.cmdPrintOrderReceipt.TabIndex = 70
        Me.cmdPrintOrderReceipt.Text = "&Print Transaction Receipt"
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.FromArgb(147, 205, 230)
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(47, 17)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(77, 41)
        Me.cmdClose.TabIndex = 69
        Me.cmdClose.Text = "C&lose"
        '
        'cmdPrintDeliverynote
        '
        Me.cmdPrintDeliverynote.BackColor = System.Drawing.Color.FromArgb(147, 205, 230)
        Me.cmdPrintDeliverynote.Location = New System.Drawing.Point(28, 537)
        Me.cmdPrintDeliverynote.Name = "cmdPrintDeliverynote"
        Me.cmdPrintDeliverynote.Size = New System.Drawing.Size(117, 48)
        Me.cmdPrintDeliverynote.TabIndex = 71
        Me.cmdPrintDeliverynote.Text = "Print &Delivery Note"
        Me.cmdPrintDeliverynote.Visible = False
        '
        'grdSales
        '
        Me.grdSales.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
        Me.grdSales.BackColor = System.Drawing.Color.White
        Me.grdSales.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdSales.ColumnInfo = "14,1,0,0,0,75,Columns:0{Width:1;}" & vbTab & "1{Width:40;Caption:""SrNo"";AllowEditing:False;TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab & "2{Width:141;Caption:""Transaction Date"";AllowEditing:False;}" & vbTab & "3{Width:160;Caption:""Payment For"";Visible:False;AllowEditing:False;TextAlign:CenterCenter;TextAlignFixed:CenterCenter;ImageAlign:CenterCenter;}" & vbTab & "4{Width:60;Caption:""Till No"";Visible:False;AllowEditing:False;TextAlign:CenterCenter;TextAlignFixed:CenterCenter;ImageAlign:CenterCenter;}" & vbTab & "5{Width:88;Caption:""Total Value"";AllowEditing:False;Format:""0.00"";TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab & "6{Width:80;Caption:""Paid Amount"";Visible:False;AllowEditing:False;Format:""0.00"";TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab & "7{Width:58;Caption:""Change"";Visible:False;AllowEditing:False;Format:""0.00"";TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab & "8{Width:89;Caption:""Customer AccNo"";Visible:False;AllowEditing:False;TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab & "9{Caption:""Served By"";Visible:False;AllowEditing:False;}" & vbTab & "10{Width:72;Caption:""Services Ref"";Visible:False;AllowEditing:False;}" & vbTab & "11{Width:55;Caption:""Sales Ref"";Visible:False;AllowEditing:False;}" & vbTab & "12{Caption:""Payment For"";Visible:False;AllowEditing:False;}" & vbTab & "13{Width:65;Caption:""Correction"";DataType:System.Boolean;ImageAlign:CenterCenter;}" & vbTab
        Me.grdSales.ExtendLastCol = True
        Me.grdSales.Location = New System.Drawing.Point(3, 84)
        Me.grdSales.Name = "grdSales"
        Me.grdSales.Rows.Count = 1
        Me.grdSales.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.grdSales.Size = New System.Drawing.Size(368, 548)
        Me.grdSales.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{BackColor:White;}" & vbTab & "Alternate{BackColor:192, 192, 255;}" & vbTab & "Fixed{BackColor:128, 128, 255;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & vbTab & "Highlight{BackColor:MidnightBlue;ForeColor:White;}" & vbTab & "Focus{BackColor:MidnightBlue;ForeColor:White;}" & vbTab & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & vbTab & "Frozen{BackColor:Beige;}" & vbTab & "EmptyArea{BackColor:ActiveCaptionText;Border:Flat,1,ControlDarkDark,Both;}" & vbTab & "GrandTotal{BackColor:Black;ForeColor:White;}" & vbTab & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab)
        Me.grdSales.TabIndex = 135
        Me.grdSales.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Lines Or C1.Win.C1FlexGrid.TreeStyleFlags.Symbols Or C1.Win.C1FlexGrid.TreeStyleFlags.ButtonBar
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(4, 702)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(77, 40)
        Me.Button1.TabIndex = 136
        Me.Button1.Text = "C&lose"
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.Location = New System.Drawing.Point(81, 702)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(77, 40)
        Me.cmdPrint.TabIndex = 137
        Me.cmdPrint.Text = "&Correct"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(195, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(628, 21)
        Me.Label8.TabIndex = 138
        Me.Label8.Text = "ANY CHANGES DONE CANNOT BE REVERTED BACK"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(191, 660)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(105, 14)
        Me.Label10.TabIndex = 139
        Me.Label10.Text = "Correction Value"
        '
        'lblpaidvalue
        '
        Me.lblpaidvalue.Location = New System.Drawing.Point(276, 660)
        Me.lblpaidvalue.Name = "lblpaidvalue"
        Me.lblpaidvalue.Size = New System.Drawing.Size(71, 12)
        Me.lblpaidvalue.TabIndex = 140
        Me.lblpaidvalue.Text = "0.00"
        Me.lblpaidvalue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOrderValue
        '
        Me.lblOrderValue.Location = New System.Drawing.Point(276, 636)
        Me.lblOrderValue.Name = "lblOrderValue"
        Me.lblOrderValue.Size = New System.Drawing.Size(71, 12)
        Me.lblOrderValue.TabIndex = 142
        Me.lblOrderValue.Text = "0.00"
        Me.lblOrderValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(191, 636)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 12)
        Me.Label14.TabIndex = 141
        Me.Label14.Text = "Order Value"
        '
        'lblBalance
        '
        Me.lblBalance.Location = New System.Drawing.Point(277, 684)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(71, 12)
        Me.lblBalance.TabIndex = 144
        Me.lblBalance.Text = "0.00"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(191, 684)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 12)
        Me.Label16.TabIndex = 143
        Me.Label16.Text = "Balance"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'cmdPrintEOD
        '
        Me.cmdPrintEOD.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.cmdPrintEOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintEOD.Location = New System.Drawing.Point(936, 700)
        Me.cmdPrintEOD.Name = "cmdPrintEOD"
        Me.cmdPrintEOD.Size = New System.Drawing.Size(77, 40)
        Me.cmdPrintEOD.TabIndex = 145
        Me.cmdPrintEOD.Text = "&Print EOD"
        Me.cmdPrintEOD.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(589, 646)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(27, 18)
        Me.Button2.TabIndex = 146
        Me.Button2.Text = "Button2"
        Me.Button2.Visible = False
        '
        'frmSalesEnquiry_1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        Me.ClientSize = New System.Drawing.Size(1018, 743)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.cmdPrintEOD)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lblOrderValue)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblpaidvalue)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.grdSales)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grdSalesDtl)
        Me.Controls.Add(Me.cmdPrintDeliverynote)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSalesEnquiry_1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reconciliation"
        CType(Me.grdSalesDtl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
