<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerPayment
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblPostCode As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grdCustomers As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblCreditLimit As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCredirAvailable As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CBPayMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents chkAllOrders As System.Windows.Forms.CheckBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPostCode = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.grdCustomers = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.lblCreditLimit = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblCredirAvailable = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CBPayMode = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmdSelect = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.chkAllOrders = New System.Windows.Forms.CheckBox
        CType(Me.grdCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPostCode
        '
        Me.lblPostCode.BackColor = System.Drawing.Color.Transparent
        Me.lblPostCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblPostCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPostCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPostCode.Location = New System.Drawing.Point(80, 91)
        Me.lblPostCode.Name = "lblPostCode"
        Me.lblPostCode.Size = New System.Drawing.Size(289, 23)
        Me.lblPostCode.TabIndex = 64
        Me.lblPostCode.Text = "Name"
        Me.lblPostCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCity
        '
        Me.lblCity.BackColor = System.Drawing.Color.Transparent
        Me.lblCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblCity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCity.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCity.Location = New System.Drawing.Point(80, 64)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(289, 23)
        Me.lblCity.TabIndex = 63
        Me.lblCity.Text = "Name"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddress
        '
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAddress.Location = New System.Drawing.Point(80, 20)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(289, 23)
        Me.lblAddress.TabIndex = 62
        Me.lblAddress.Text = "Name"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblName.Location = New System.Drawing.Point(80, 4)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(289, 23)
        Me.lblName.TabIndex = 61
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(1, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 23)
        Me.Label8.TabIndex = 60
        Me.Label8.Text = "Post Code"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(2, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 23)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = "City"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(1, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 23)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Address"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(2, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 23)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdCustomers
        '
        Me.grdCustomers.BackColor = System.Drawing.SystemColors.Window
        Me.grdCustomers.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdCustomers.ColumnInfo = "10,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width" & _
            ":59;Caption:""Sr.No"";AllowEditing:False;TextAlign:CenterCenter;TextAlignFixed:Ce" & _
            "nterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:121;Caption:""Invoiced Date"";AllowEditing:False;TextAlign:LeftCent" & _
            "er;TextAlignFixed:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:109;Caption:""Invoice Ref"";AllowEditing:False;DataType:Syste" & _
            "m.String;TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Caption:""Ordered By"";AllowEdit" & _
            "ing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:105;Caption:""Customer Order Ref"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "6{Width:72;Caption:""Order Value"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:76;Caption:""Paid"";AllowEditing:" & _
            "False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:59;Caption:""Pay"";DataType:System.Boolean;TextAlign:CenterCenter;TextAlignF" & _
            "ixed:CenterCenter;ImageAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Caption:""Value to Allocate"";DataType:System.Dec" & _
            "imal;Format:""0.00"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.grdCustomers.ExtendLastCol = True
        Me.grdCustomers.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdCustomers.Location = New System.Drawing.Point(-1, 130)
        Me.grdCustomers.Name = "grdCustomers"
        Me.grdCustomers.Rows.MinSize = 20
        Me.grdCustomers.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdCustomers.Size = New System.Drawing.Size(793, 262)
        Me.grdCustomers.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Alternate{BackColor:214, 241, 250;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackCo" & _
            "lor:147, 205, 230;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Midnight" & _
            "Blue;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{BackColor:SteelBlue;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{" & _
            "BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyAre" & _
            "a{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:Whi" & _
            "te;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{Bac" & _
            "kColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Sub" & _
            "total3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White" & _
            ";}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;Fore" & _
            "Color:White;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.grdCustomers.TabIndex = 65
        '
        'lblCreditLimit
        '
        Me.lblCreditLimit.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblCreditLimit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCreditLimit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCreditLimit.Location = New System.Drawing.Point(507, 5)
        Me.lblCreditLimit.Name = "lblCreditLimit"
        Me.lblCreditLimit.Size = New System.Drawing.Size(257, 21)
        Me.lblCreditLimit.TabIndex = 67
        Me.lblCreditLimit.Text = "0.00"
        Me.lblCreditLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(397, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 23)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "Credit Limit"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCredirAvailable
        '
        Me.lblCredirAvailable.BackColor = System.Drawing.Color.Transparent
        Me.lblCredirAvailable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblCredirAvailable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCredirAvailable.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCredirAvailable.Location = New System.Drawing.Point(508, 32)
        Me.lblCredirAvailable.Name = "lblCredirAvailable"
        Me.lblCredirAvailable.Size = New System.Drawing.Size(257, 21)
        Me.lblCredirAvailable.TabIndex = 69
        Me.lblCredirAvailable.Text = "0.00"
        Me.lblCredirAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(398, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 23)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Credit Available"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotal
        '
        Me.txtTotal.Enabled = False
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtTotal.Location = New System.Drawing.Point(675, 408)
        Me.txtTotal.MaxLength = 30
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(115, 22)
        Me.txtTotal.TabIndex = 70
        Me.txtTotal.Text = "0.00"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CBPayMode)
        Me.GroupBox1.Location = New System.Drawing.Point(192, 392)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(386, 129)
        Me.GroupBox1.TabIndex = 71
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PaymentDetails"
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtNotes.Location = New System.Drawing.Point(110, 47)
        Me.txtNotes.MaxLength = 500
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(271, 76)
        Me.txtNotes.TabIndex = 71
        Me.txtNotes.Text = ""
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(8, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 23)
        Me.Label5.TabIndex = 68
        Me.Label5.Text = "Notes"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(6, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 23)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "Payment Type"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CBPayMode
        '
        Me.CBPayMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBPayMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBPayMode.Items.AddRange(New Object() {"CASH", "CARD", "CHEQUE"})
        Me.CBPayMode.Location = New System.Drawing.Point(110, 16)
        Me.CBPayMode.Name = "CBPayMode"
        Me.CBPayMode.Size = New System.Drawing.Size(178, 24)
        Me.CBPayMode.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(579, 408)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 23)
        Me.Label9.TabIndex = 72
        Me.Label9.Text = "Total To Pay"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdSelect
        '
        Me.cmdSelect.BackColor = System.Drawing.SystemColors.Desktop
        Me.cmdSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelect.Location = New System.Drawing.Point(104, 528)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(105, 44)
        Me.cmdSelect.TabIndex = 74
        Me.cmdSelect.Text = "Save"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Desktop
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(0, 528)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 44)
        Me.Button1.TabIndex = 73
        Me.Button1.Text = "Close"
        '
        'chkAllOrders
        '
        Me.chkAllOrders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllOrders.Location = New System.Drawing.Point(402, 60)
        Me.chkAllOrders.Name = "chkAllOrders"
        Me.chkAllOrders.Size = New System.Drawing.Size(162, 30)
        Me.chkAllOrders.TabIndex = 75
        Me.chkAllOrders.Text = "Check All Orders"
        '
        'frmCustomerPayment
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me.chkAllOrders)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.lblCredirAvailable)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblCreditLimit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.grdCustomers)
        Me.Controls.Add(Me.lblPostCode)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Name = "frmCustomerPayment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Payments"
        CType(Me.grdCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
