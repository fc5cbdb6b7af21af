Option Strict Off
Option Explicit On
Partial Class frmMultipleAddresses
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.groupBox2 = New System.Windows.Forms.GroupBox
        Me.Textension = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Tphone = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.TZipCode = New System.Windows.Forms.TextBox
        Me.StaticBox1 = New System.Windows.Forms.Label
        Me.TAddress = New System.Windows.Forms.TextBox
        Me.TCity = New System.Windows.Forms.TextBox
        Me.label5 = New System.Windows.Forms.Label
        Me.label6 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.grdCustomers = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.lblPostCode = New System.Windows.Forms.Label
        Me.cmdSelect = New System.Windows.Forms.Button
        Me.groupBox2.SuspendLayout()
        CType(Me.grdCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.Textension)
        Me.groupBox2.Controls.Add(Me.Label2)
        Me.groupBox2.Controls.Add(Me.Tphone)
        Me.groupBox2.Controls.Add(Me.Label1)
        Me.groupBox2.Controls.Add(Me.cmdSave)
        Me.groupBox2.Controls.Add(Me.TZipCode)
        Me.groupBox2.Controls.Add(Me.StaticBox1)
        Me.groupBox2.Controls.Add(Me.TAddress)
        Me.groupBox2.Controls.Add(Me.TCity)
        Me.groupBox2.Controls.Add(Me.label5)
        Me.groupBox2.Controls.Add(Me.label6)
        Me.groupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.groupBox2.Location = New System.Drawing.Point(248, 308)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(358, 256)
        Me.groupBox2.TabIndex = 3
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "Add/Modify Address"
        '
        'Textension
        '
        Me.Textension.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Textension.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Textension.Location = New System.Drawing.Point(145, 185)
        Me.Textension.MaxLength = 5
        Me.Textension.Name = "Textension"
        Me.Textension.Size = New System.Drawing.Size(89, 22)
        Me.Textension.TabIndex = 4
        Me.Textension.Text = ""
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(8, 185)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Extension"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tphone
        '
        Me.Tphone.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Tphone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Tphone.Location = New System.Drawing.Point(145, 155)
        Me.Tphone.MaxLength = 15
        Me.Tphone.Name = "Tphone"
        Me.Tphone.Size = New System.Drawing.Size(205, 22)
        Me.Tphone.TabIndex = 3
        Me.Tphone.Text = ""
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(8, 155)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Phone Number"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Desktop
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(144, 217)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(94, 38)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "Save"
        '
        'TZipCode
        '
        Me.TZipCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TZipCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TZipCode.Location = New System.Drawing.Point(145, 123)
        Me.TZipCode.MaxLength = 10
        Me.TZipCode.Name = "TZipCode"
        Me.TZipCode.Size = New System.Drawing.Size(205, 22)
        Me.TZipCode.TabIndex = 2
        Me.TZipCode.Text = ""
        '
        'StaticBox1
        '
        Me.StaticBox1.BackColor = System.Drawing.Color.Transparent
        Me.StaticBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.StaticBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StaticBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.StaticBox1.Location = New System.Drawing.Point(8, 123)
        Me.StaticBox1.Name = "StaticBox1"
        Me.StaticBox1.TabIndex = 4
        Me.StaticBox1.Text = "Post Code"
        Me.StaticBox1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TAddress
        '
        Me.TAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TAddress.Location = New System.Drawing.Point(145, 24)
        Me.TAddress.MaxLength = 254
        Me.TAddress.Multiline = True
        Me.TAddress.Name = "TAddress"
        Me.TAddress.Size = New System.Drawing.Size(206, 57)
        Me.TAddress.TabIndex = 0
        Me.TAddress.Text = ""
        '
        'TCity
        '
        Me.TCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TCity.Location = New System.Drawing.Point(145, 91)
        Me.TCity.MaxLength = 30
        Me.TCity.Name = "TCity"
        Me.TCity.Size = New System.Drawing.Size(205, 22)
        Me.TCity.TabIndex = 1
        Me.TCity.Text = ""
        '
        'label5
        '
        Me.label5.BackColor = System.Drawing.Color.Transparent
        Me.label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.label5.Location = New System.Drawing.Point(8, 24)
        Me.label5.Name = "label5"
        Me.label5.TabIndex = 0
        Me.label5.Text = "Address"
        Me.label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label6
        '
        Me.label6.BackColor = System.Drawing.Color.Transparent
        Me.label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.label6.Location = New System.Drawing.Point(8, 91)
        Me.label6.Name = "label6"
        Me.label6.TabIndex = 2
        Me.label6.Text = "City"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Desktop
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(1, 531)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 44)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Close"
        '
        'grdCustomers
        '
        Me.grdCustomers.BackColor = System.Drawing.SystemColors.Window
        Me.grdCustomers.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdCustomers.ColumnInfo = "7,1,0,0,0,75,Columns:0{Width:1;}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:59;Caption:""Sr.No" & _
        """;AllowEditing:False;TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & Microsoft.VisualBasic.ChrW(9) & "2{Width:292;Caption:""Address"";AllowEditing:" & _
        "False;TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & Microsoft.VisualBasic.ChrW(9) & "3{Width:152;Caption:""City"";AllowEditing:False;DataType:" & _
        "System.String;TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & Microsoft.VisualBasic.ChrW(9) & "4{Caption:""Post Code"";AllowEditing:False;" & _
        "}" & Microsoft.VisualBasic.ChrW(9) & "5{Width:111;Caption:""Telephone"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "6{Caption:""Extensio" & _
        "n"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9)
        Me.grdCustomers.ExtendLastCol = True
        Me.grdCustomers.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdCustomers.Location = New System.Drawing.Point(-1, 126)
        Me.grdCustomers.Name = "grdCustomers"
        Me.grdCustomers.Rows.MinSize = 30
        Me.grdCustomers.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdCustomers.Size = New System.Drawing.Size(793, 181)
        Me.grdCustomers.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Alternate{BackColor:214, 241, 250;}" & Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:14" & _
        "7, 205, 230;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & Microsoft.VisualBasic.ChrW(9) & "High" & _
        "light{BackColor:MidnightBlue;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Focus{BackColor:SteelBlu" & _
        "e;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightTex" & _
        "t;}" & Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspa" & _
        "ce;Border:Flat,1,ControlDarkDark,Both;}" & Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "S" & _
        "ubtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDar" & _
        "kDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtot" & _
        "al3{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColo" & _
        "r:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "")
        Me.grdCustomers.TabIndex = 48
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(2, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 23)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(1, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 23)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "Address"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(2, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 23)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "City"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(1, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 23)
        Me.Label8.TabIndex = 52
        Me.Label8.Text = "Post Code"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblName.Location = New System.Drawing.Point(80, 8)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(289, 23)
        Me.lblName.TabIndex = 53
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddress
        '
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAddress.Location = New System.Drawing.Point(80, 26)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(289, 23)
        Me.lblAddress.TabIndex = 54
        Me.lblAddress.Text = "Name"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCity
        '
        Me.lblCity.BackColor = System.Drawing.Color.Transparent
        Me.lblCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblCity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCity.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCity.Location = New System.Drawing.Point(80, 68)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(289, 23)
        Me.lblCity.TabIndex = 55
        Me.lblCity.Text = "Name"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPostCode
        '
        Me.lblPostCode.BackColor = System.Drawing.Color.Transparent
        Me.lblPostCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblPostCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPostCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPostCode.Location = New System.Drawing.Point(80, 95)
        Me.lblPostCode.Name = "lblPostCode"
        Me.lblPostCode.Size = New System.Drawing.Size(289, 23)
        Me.lblPostCode.TabIndex = 56
        Me.lblPostCode.Text = "Name"
        Me.lblPostCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdSelect
        '
        Me.cmdSelect.BackColor = System.Drawing.SystemColors.Desktop
        Me.cmdSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelect.Location = New System.Drawing.Point(106, 531)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(105, 44)
        Me.cmdSelect.TabIndex = 57
        Me.cmdSelect.Text = "Select"
        '
        'frmMultipleAddresses
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(171, Byte), CType(191, Byte), CType(212, Byte))
        Me.ClientSize = New System.Drawing.Size(794, 575)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.lblPostCode)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grdCustomers)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.groupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMultipleAddresses"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add/Modify Multiple Customer Addresses"
        Me.groupBox2.ResumeLayout(False)
        CType(Me.grdCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TZipCode As System.Windows.Forms.TextBox
    Friend WithEvents StaticBox1 As System.Windows.Forms.Label
    Friend WithEvents TAddress As System.Windows.Forms.TextBox
    Friend WithEvents TCity As System.Windows.Forms.TextBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Textension As System.Windows.Forms.TextBox
    Friend WithEvents Tphone As System.Windows.Forms.TextBox
    Friend WithEvents grdCustomers As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblPostCode As System.Windows.Forms.Label
#End Region
End Class
