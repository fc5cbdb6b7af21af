<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.Label1 = New System.Windows.Forms.Label
    Me.txtTransId = New System.Windows.Forms.TextBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.txttablenumber = New System.Windows.Forms.TextBox
    Me.Label3 = New System.Windows.Forms.Label
    Me.txtSalesType = New System.Windows.Forms.TextBox
    Me.Label4 = New System.Windows.Forms.Label
    Me.txtAmount = New System.Windows.Forms.TextBox
    Me.Label5 = New System.Windows.Forms.Label
    Me.Label6 = New System.Windows.Forms.Label
    Me.txtpgtr = New System.Windows.Forms.TextBox
    Me.Label7 = New System.Windows.Forms.Label
    Me.Label8 = New System.Windows.Forms.Label
    Me.Label9 = New System.Windows.Forms.Label
    Me.txtcashbackamt = New System.Windows.Forms.TextBox
    Me.Label10 = New System.Windows.Forms.Label
    Me.txtCardNumber = New System.Windows.Forms.TextBox
    Me.Label11 = New System.Windows.Forms.Label
    Me.txtStartDate = New System.Windows.Forms.TextBox
    Me.Label12 = New System.Windows.Forms.Label
    Me.Label13 = New System.Windows.Forms.Label
    Me.txtEndDate = New System.Windows.Forms.TextBox
    Me.Label14 = New System.Windows.Forms.Label
    Me.txtcv2 = New System.Windows.Forms.TextBox
    Me.Label15 = New System.Windows.Forms.Label
    Me.btn_Start = New System.Windows.Forms.Button
    Me.Label16 = New System.Windows.Forms.Label
    Me.txtIssueNumber = New System.Windows.Forms.TextBox
    Me.Btn_Close = New System.Windows.Forms.Button
    Me.Label17 = New System.Windows.Forms.Label
    Me.txtAddress1 = New System.Windows.Forms.TextBox
    Me.Label18 = New System.Windows.Forms.Label
    Me.txtAddress2 = New System.Windows.Forms.TextBox
    Me.Label19 = New System.Windows.Forms.Label
    Me.txtPostCode = New System.Windows.Forms.TextBox
    Me.Btn_TransactionLists = New System.Windows.Forms.Button
    Me.grdTransactionlists = New C1.Win.C1FlexGrid.C1FlexGrid
    Me.Timer1 = New System.Timers.Timer
    Me.btn_ReFresh = New System.Windows.Forms.Button
    Me.TxtFromDate = New System.Windows.Forms.TextBox
    Me.txtToDate = New System.Windows.Forms.TextBox
    Me.Label20 = New System.Windows.Forms.Label
    Me.Label21 = New System.Windows.Forms.Label
    CType(Me.grdTransactionlists, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Timer1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(16, 48)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(104, 24)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "Transaction Id"
    '
    'txtTransId
    '
    Me.txtTransId.Location = New System.Drawing.Point(160, 48)
    Me.txtTransId.Name = "txtTransId"
    Me.txtTransId.Size = New System.Drawing.Size(192, 20)
    Me.txtTransId.TabIndex = 1
    Me.txtTransId.Text = ""
    '
    'Label2
    '
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(384, 48)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(112, 24)
    Me.Label2.TabIndex = 2
    Me.Label2.Text = "Table Number"
    '
    'txttablenumber
    '
    Me.txttablenumber.Location = New System.Drawing.Point(504, 48)
    Me.txttablenumber.Name = "txttablenumber"
    Me.txttablenumber.Size = New System.Drawing.Size(192, 20)
    Me.txttablenumber.TabIndex = 3
    Me.txttablenumber.Text = ""
    '
    'Label3
    '
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(16, 88)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(96, 24)
    Me.Label3.TabIndex = 4
    Me.Label3.Text = "Sale Type"
    '
    'txtSalesType
    '
    Me.txtSalesType.Location = New System.Drawing.Point(160, 88)
    Me.txtSalesType.Name = "txtSalesType"
    Me.txtSalesType.Size = New System.Drawing.Size(192, 20)
    Me.txtSalesType.TabIndex = 5
    Me.txtSalesType.Text = "Sales"
    '
    'Label4
    '
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(384, 88)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(96, 24)
    Me.Label4.TabIndex = 6
    Me.Label4.Text = "Amount"
    '
    'txtAmount
    '
    Me.txtAmount.Location = New System.Drawing.Point(504, 88)
    Me.txtAmount.Name = "txtAmount"
    Me.txtAmount.Size = New System.Drawing.Size(192, 20)
    Me.txtAmount.TabIndex = 7
    Me.txtAmount.Text = "10.00"
    '
    'Label5
    '
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.Firebrick
    Me.Label5.Location = New System.Drawing.Point(216, 152)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(320, 48)
    Me.Label5.TabIndex = 8
    Me.Label5.Text = "Sales(0), Refund (20), CNPS (0,1), CNPR(20,1), Cash Back (9) and Cancel (3) if CN" & _
    "PS then 0  and CNP = 1. If CNPR then 20 and CNP = 1"
    '
    'Label6
    '
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(384, 128)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(96, 16)
    Me.Label6.TabIndex = 9
    Me.Label6.Text = "PGTR"
    '
    'txtpgtr
    '
    Me.txtpgtr.Location = New System.Drawing.Point(504, 120)
    Me.txtpgtr.Name = "txtpgtr"
    Me.txtpgtr.Size = New System.Drawing.Size(88, 20)
    Me.txtpgtr.TabIndex = 10
    Me.txtpgtr.Text = ""
    '
    'Label7
    '
    Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.Location = New System.Drawing.Point(16, 168)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(192, 16)
    Me.Label7.TabIndex = 11
    Me.Label7.Text = "Customer Not Present Transaction"
    Me.Label7.Visible = False
    '
    'Label8
    '
    Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.ForeColor = System.Drawing.Color.Firebrick
    Me.Label8.Location = New System.Drawing.Point(608, 120)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(80, 16)
    Me.Label8.TabIndex = 12
    Me.Label8.Text = "Only Cancel"
    '
    'Label9
    '
    Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.Location = New System.Drawing.Point(16, 128)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(112, 24)
    Me.Label9.TabIndex = 13
    Me.Label9.Text = "Cashback Amount"
    '
    'txtcashbackamt
    '
    Me.txtcashbackamt.Location = New System.Drawing.Point(160, 128)
    Me.txtcashbackamt.Name = "txtcashbackamt"
    Me.txtcashbackamt.Size = New System.Drawing.Size(192, 20)
    Me.txtcashbackamt.TabIndex = 14
    Me.txtcashbackamt.Text = ""
    '
    'Label10
    '
    Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label10.Location = New System.Drawing.Point(16, 200)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(96, 24)
    Me.Label10.TabIndex = 15
    Me.Label10.Text = "Card Number"
    '
    'txtCardNumber
    '
    Me.txtCardNumber.Location = New System.Drawing.Point(128, 200)
    Me.txtCardNumber.Name = "txtCardNumber"
    Me.txtCardNumber.Size = New System.Drawing.Size(192, 20)
    Me.txtCardNumber.TabIndex = 16
    Me.txtCardNumber.Text = ""
    '
    'Label11
    '
    Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.Location = New System.Drawing.Point(368, 200)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(96, 16)
    Me.Label11.TabIndex = 17
    Me.Label11.Text = "Start Date"
    '
    'txtStartDate
    '
    Me.txtStartDate.Location = New System.Drawing.Point(472, 200)
    Me.txtStartDate.Name = "txtStartDate"
    Me.txtStartDate.Size = New System.Drawing.Size(96, 20)
    Me.txtStartDate.TabIndex = 18
    Me.txtStartDate.Text = ""
    '
    'Label12
    '
    Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.ForeColor = System.Drawing.Color.Firebrick
    Me.Label12.Location = New System.Drawing.Point(592, 200)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(100, 16)
    Me.Label12.TabIndex = 19
    Me.Label12.Text = "Eg. 1205"
    '
    'Label13
    '
    Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label13.Location = New System.Drawing.Point(16, 240)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(96, 16)
    Me.Label13.TabIndex = 20
    Me.Label13.Text = "End Date"
    '
    'txtEndDate
    '
    Me.txtEndDate.Location = New System.Drawing.Point(128, 232)
    Me.txtEndDate.Name = "txtEndDate"
    Me.txtEndDate.Size = New System.Drawing.Size(96, 20)
    Me.txtEndDate.TabIndex = 21
    Me.txtEndDate.Text = ""
    '
    'Label14
    '
    Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label14.Location = New System.Drawing.Point(368, 240)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(96, 16)
    Me.Label14.TabIndex = 22
    Me.Label14.Text = "CV2 number"
    '
    'txtcv2
    '
    Me.txtcv2.Location = New System.Drawing.Point(472, 240)
    Me.txtcv2.Name = "txtcv2"
    Me.txtcv2.Size = New System.Drawing.Size(96, 20)
    Me.txtcv2.TabIndex = 23
    Me.txtcv2.Text = ""
    '
    'Label15
    '
    Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label15.ForeColor = System.Drawing.Color.Firebrick
    Me.Label15.Location = New System.Drawing.Point(232, 232)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(100, 16)
    Me.Label15.TabIndex = 24
    Me.Label15.Text = "Eg. 1208"
    '
    'btn_Start
    '
    Me.btn_Start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btn_Start.Location = New System.Drawing.Point(704, 96)
    Me.btn_Start.Name = "btn_Start"
    Me.btn_Start.Size = New System.Drawing.Size(96, 32)
    Me.btn_Start.TabIndex = 25
    Me.btn_Start.Text = "Start"
    '
    'Label16
    '
    Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label16.Location = New System.Drawing.Point(16, 272)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(96, 16)
    Me.Label16.TabIndex = 26
    Me.Label16.Text = "Issue Number"
    '
    'txtIssueNumber
    '
    Me.txtIssueNumber.Location = New System.Drawing.Point(128, 272)
    Me.txtIssueNumber.Name = "txtIssueNumber"
    Me.txtIssueNumber.Size = New System.Drawing.Size(96, 20)
    Me.txtIssueNumber.TabIndex = 27
    Me.txtIssueNumber.Text = ""
    '
    'Btn_Close
    '
    Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Btn_Close.Location = New System.Drawing.Point(744, 688)
    Me.Btn_Close.Name = "Btn_Close"
    Me.Btn_Close.Size = New System.Drawing.Size(96, 32)
    Me.Btn_Close.TabIndex = 28
    Me.Btn_Close.Text = "Close"
    '
    'Label17
    '
    Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label17.Location = New System.Drawing.Point(16, 312)
    Me.Label17.Name = "Label17"
    Me.Label17.Size = New System.Drawing.Size(96, 24)
    Me.Label17.TabIndex = 29
    Me.Label17.Text = "Address 1"
    '
    'txtAddress1
    '
    Me.txtAddress1.Location = New System.Drawing.Point(128, 312)
    Me.txtAddress1.Name = "txtAddress1"
    Me.txtAddress1.Size = New System.Drawing.Size(192, 20)
    Me.txtAddress1.TabIndex = 30
    Me.txtAddress1.Text = ""
    '
    'Label18
    '
    Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label18.Location = New System.Drawing.Point(352, 312)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(96, 24)
    Me.Label18.TabIndex = 31
    Me.Label18.Text = "Address 2"
    '
    'txtAddress2
    '
    Me.txtAddress2.Location = New System.Drawing.Point(464, 312)
    Me.txtAddress2.Name = "txtAddress2"
    Me.txtAddress2.Size = New System.Drawing.Size(192, 20)
    Me.txtAddress2.TabIndex = 32
    Me.txtAddress2.Text = ""
    '
    'Label19
    '
    Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label19.Location = New System.Drawing.Point(16, 352)
    Me.Label19.Name = "Label19"
    Me.Label19.Size = New System.Drawing.Size(96, 24)
    Me.Label19.TabIndex = 33
    Me.Label19.Text = "PostCode"
    '
    'txtPostCode
    '
    Me.txtPostCode.Location = New System.Drawing.Point(128, 352)
    Me.txtPostCode.Name = "txtPostCode"
    Me.txtPostCode.Size = New System.Drawing.Size(192, 20)
    Me.txtPostCode.TabIndex = 34
    Me.txtPostCode.Text = ""
    '
    'Btn_TransactionLists
    '
    Me.Btn_TransactionLists.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Btn_TransactionLists.Location = New System.Drawing.Point(588, 688)
    Me.Btn_TransactionLists.Name = "Btn_TransactionLists"
    Me.Btn_TransactionLists.Size = New System.Drawing.Size(136, 32)
    Me.Btn_TransactionLists.TabIndex = 35
    Me.Btn_TransactionLists.Text = "Find Transactions"
    '
    'grdTransactionlists
    '
    Me.grdTransactionlists.BackColor = System.Drawing.SystemColors.Window
    Me.grdTransactionlists.ColumnInfo = "9,1,0,0,0,75,Columns:0{Caption:""Transaction ID"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:100;Caption:""Transaction ID"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:75;Caption:""Target Ref"";AllowEditing" & _
    ":False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Caption:""Amount"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:125;Caption" & _
    ":""Transaction Type"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:100;Caption:""Date Time"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Caption:""Table Number"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:125;Captio" & _
    "n:""Status"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:75;Caption:""Till Status"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9)
    Me.grdTransactionlists.Location = New System.Drawing.Point(8, 416)
    Me.grdTransactionlists.Name = "grdTransactionlists"
    Me.grdTransactionlists.Rows.MinSize = 30
    Me.grdTransactionlists.Size = New System.Drawing.Size(848, 256)
    Me.grdTransactionlists.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight" & _
    ";ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Froz" & _
    "en{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{B" & _
    "ackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Sub" & _
    "total1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White" & _
    ";}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:Whi" & _
    "te;}" & Global.Microsoft.VisualBasic.ChrW(9))
    Me.grdTransactionlists.TabIndex = 36
    '
    'Timer1
    '
    Me.Timer1.Enabled = True
    Me.Timer1.Interval = 30000
    Me.Timer1.SynchronizingObject = Me
    '
    'btn_ReFresh
    '
    Me.btn_ReFresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btn_ReFresh.Location = New System.Drawing.Point(24, 688)
    Me.btn_ReFresh.Name = "btn_ReFresh"
    Me.btn_ReFresh.Size = New System.Drawing.Size(104, 32)
    Me.btn_ReFresh.TabIndex = 37
    Me.btn_ReFresh.Text = "Refresh Grid"
    '
    'TxtFromDate
    '
    Me.TxtFromDate.Location = New System.Drawing.Point(248, 696)
    Me.TxtFromDate.Name = "TxtFromDate"
    Me.TxtFromDate.TabIndex = 38
    Me.TxtFromDate.Text = ""
    '
    'txtToDate
    '
    Me.txtToDate.Location = New System.Drawing.Point(468, 696)
    Me.txtToDate.Name = "txtToDate"
    Me.txtToDate.TabIndex = 39
    Me.txtToDate.Text = ""
    '
    'Label20
    '
    Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label20.Location = New System.Drawing.Point(148, 696)
    Me.Label20.Name = "Label20"
    Me.Label20.Size = New System.Drawing.Size(80, 16)
    Me.Label20.TabIndex = 40
    Me.Label20.Text = "From Date"
    '
    'Label21
    '
    Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label21.Location = New System.Drawing.Point(368, 696)
    Me.Label21.Name = "Label21"
    Me.Label21.Size = New System.Drawing.Size(80, 16)
    Me.Label21.TabIndex = 41
    Me.Label21.Text = "To Date"
    '
    'Form1
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.BackColor = System.Drawing.Color.SkyBlue
    Me.ClientSize = New System.Drawing.Size(864, 741)
    Me.Controls.Add(Me.Label21)
    Me.Controls.Add(Me.Label20)
    Me.Controls.Add(Me.txtToDate)
    Me.Controls.Add(Me.TxtFromDate)
    Me.Controls.Add(Me.txtcashbackamt)
    Me.Controls.Add(Me.txtpgtr)
    Me.Controls.Add(Me.txtAmount)
    Me.Controls.Add(Me.txtSalesType)
    Me.Controls.Add(Me.txttablenumber)
    Me.Controls.Add(Me.txtTransId)
    Me.Controls.Add(Me.btn_ReFresh)
    Me.Controls.Add(Me.grdTransactionlists)
    Me.Controls.Add(Me.Btn_TransactionLists)
    Me.Controls.Add(Me.Label19)
    Me.Controls.Add(Me.Label18)
    Me.Controls.Add(Me.Label17)
    Me.Controls.Add(Me.Btn_Close)
    Me.Controls.Add(Me.Label16)
    Me.Controls.Add(Me.btn_Start)
    Me.Controls.Add(Me.Label15)
    Me.Controls.Add(Me.Label14)
    Me.Controls.Add(Me.Label13)
    Me.Controls.Add(Me.Label12)
    Me.Controls.Add(Me.Label11)
    Me.Controls.Add(Me.Label10)
    Me.Controls.Add(Me.Label9)
    Me.Controls.Add(Me.Label8)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.txtPostCode)
    Me.Controls.Add(Me.txtAddress2)
    Me.Controls.Add(Me.txtAddress1)
    Me.Controls.Add(Me.txtIssueNumber)
    Me.Controls.Add(Me.txtcv2)
    Me.Controls.Add(Me.txtEndDate)
    Me.Controls.Add(Me.txtStartDate)
    Me.Controls.Add(Me.txtCardNumber)
    Me.Name = "Form1"
    Me.Text = "BlueTooth Chip and Pin"
    CType(Me.grdTransactionlists, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Timer1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents txtTransId As System.Windows.Forms.TextBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents txtSalesType As System.Windows.Forms.TextBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents txtAmount As System.Windows.Forms.TextBox
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents txtpgtr As System.Windows.Forms.TextBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents txtcashbackamt As System.Windows.Forms.TextBox
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents txtCardNumber As System.Windows.Forms.TextBox
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents txtStartDate As System.Windows.Forms.TextBox
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents txtEndDate As System.Windows.Forms.TextBox
  Friend WithEvents Label14 As System.Windows.Forms.Label
  Friend WithEvents Label15 As System.Windows.Forms.Label
  Friend WithEvents txtcv2 As System.Windows.Forms.TextBox
  Friend WithEvents btn_Start As System.Windows.Forms.Button
  Friend WithEvents Label16 As System.Windows.Forms.Label
  Friend WithEvents txtIssueNumber As System.Windows.Forms.TextBox
  Friend WithEvents Btn_Close As System.Windows.Forms.Button
  Friend WithEvents txttablenumber As System.Windows.Forms.TextBox
  Friend WithEvents Label17 As System.Windows.Forms.Label
  Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
  Friend WithEvents Label18 As System.Windows.Forms.Label
  Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
  Friend WithEvents Label19 As System.Windows.Forms.Label
  Friend WithEvents txtPostCode As System.Windows.Forms.TextBox
  Friend WithEvents Btn_TransactionLists As System.Windows.Forms.Button
  Friend WithEvents grdTransactionlists As C1.Win.C1FlexGrid.C1FlexGrid
  Friend WithEvents Timer1 As System.Timers.Timer
  Friend WithEvents btn_ReFresh As System.Windows.Forms.Button
  Friend WithEvents TxtFromDate As System.Windows.Forms.TextBox
  Friend WithEvents txtToDate As System.Windows.Forms.TextBox
  Friend WithEvents Label20 As System.Windows.Forms.Label
  Friend WithEvents Label21 As System.Windows.Forms.Label

End Class
