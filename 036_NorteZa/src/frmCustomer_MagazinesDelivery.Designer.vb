<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomer_MagazinesDelivery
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCaption = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmbAddressLine2 = New System.Windows.Forms.ComboBox
        Me.cmbShift = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpSelectDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbEmployeeLinkedTo = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblWeekDay = New System.Windows.Forms.Label
        Me.grdCustomers = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grdCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel2.Controls.Add(Me.lblCaption)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(872, 34)
        Me.Panel2.TabIndex = 157
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(8, 5)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(216, 22)
        Me.lblCaption.TabIndex = 4
        Me.lblCaption.Text = "Customer Magazine Deliveries"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Location = New System.Drawing.Point(-1, 681)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1019, 64)
        Me.Panel1.TabIndex = 158
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(13, 8)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(148, 48)
        Me.cmdClose.TabIndex = 6
        Me.cmdClose.Text = "C&lose"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(161, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(148, 48)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "&Save"
        '
        'cmbAddressLine2
        '
        Me.cmbAddressLine2.BackColor = System.Drawing.Color.MintCream
        Me.cmbAddressLine2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAddressLine2.ItemHeight = 13
        Me.cmbAddressLine2.Location = New System.Drawing.Point(160, 49)
        Me.cmbAddressLine2.Name = "cmbAddressLine2"
        Me.cmbAddressLine2.Size = New System.Drawing.Size(196, 21)
        Me.cmbAddressLine2.TabIndex = 159
        Me.cmbAddressLine2.Tag = "Category Level 1 ¬~¬!"
        '
        'cmbShift
        '
        Me.cmbShift.BackColor = System.Drawing.Color.MintCream
        Me.cmbShift.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShift.ItemHeight = 13
        Me.cmbShift.Location = New System.Drawing.Point(608, 49)
        Me.cmbShift.Name = "cmbShift"
        Me.cmbShift.Size = New System.Drawing.Size(196, 21)
        Me.cmbShift.TabIndex = 160
        Me.cmbShift.Tag = "Category Level 1 ¬~¬!"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(520, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 24)
        Me.Label1.TabIndex = 162
        Me.Label1.Text = "Selected Date:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpSelectDate
        '
        Me.dtpSelectDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpSelectDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSelectDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSelectDate.Location = New System.Drawing.Point(608, 82)
        Me.dtpSelectDate.Name = "dtpSelectDate"
        Me.dtpSelectDate.Size = New System.Drawing.Size(113, 20)
        Me.dtpSelectDate.TabIndex = 161
        Me.dtpSelectDate.Value = New Date(2004, 6, 7, 0, 0, 0, 0)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(39, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 24)
        Me.Label2.TabIndex = 163
        Me.Label2.Text = "Delivery Group:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbEmployeeLinkedTo
        '
        Me.cmbEmployeeLinkedTo.BackColor = System.Drawing.Color.MintCream
        Me.cmbEmployeeLinkedTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEmployeeLinkedTo.ItemHeight = 13
        Me.cmbEmployeeLinkedTo.Location = New System.Drawing.Point(160, 82)
        Me.cmbEmployeeLinkedTo.Name = "cmbEmployeeLinkedTo"
        Me.cmbEmployeeLinkedTo.Size = New System.Drawing.Size(196, 21)
        Me.cmbEmployeeLinkedTo.TabIndex = 164
        Me.cmbEmployeeLinkedTo.Tag = "Category Level 1 ¬~¬!"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(39, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 24)
        Me.Label3.TabIndex = 165
        Me.Label3.Text = "Employee Linked To:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(520, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 24)
        Me.Label4.TabIndex = 166
        Me.Label4.Text = "Shift:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWeekDay
        '
        Me.lblWeekDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeekDay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblWeekDay.Location = New System.Drawing.Point(728, 80)
        Me.lblWeekDay.Name = "lblWeekDay"
        Me.lblWeekDay.Size = New System.Drawing.Size(94, 24)
        Me.lblWeekDay.TabIndex = 167
        Me.lblWeekDay.Text = "WeekDay"
        Me.lblWeekDay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdCustomers
        '
        Me.grdCustomers.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.grdCustomers.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.RestrictCols
        Me.grdCustomers.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.grdCustomers.BackColor = System.Drawing.Color.White
        Me.grdCustomers.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdCustomers.ColumnInfo = "13,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:40;Caption:""Sr.No"";AllowEditing:False;TextAlign" & _
            ":CenterCenter;TextAlignFixed:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:89;Caption:""Acc No"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:80;Capt" & _
            "ion:""Account Type"";Visible:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:178;Caption:""Customer Name"";AllowEditing:False;DataType:System.String;T" & _
            "extAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:167;Caption:""Address Line 1"";AllowEditing:False;DataType:System.String;TextAlign" & _
            ":LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:99;Caption:""Code"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:122;Caption:""Description"";AllowEdit" & _
            "ing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:29;Caption:""Pick"";Visible:False;DataType:System.Boolean;ImageAlign:CenterCenter;" & _
            "}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Width:62;Caption:""Last Date"";Visible:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "10{Width:53;Caption:""Days Gap"";Vis" & _
            "ible:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "11{Caption:""DeliveryDtlID"";Visible:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "12{Caption" & _
            ":""Magazine Type"";Visible:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.grdCustomers.ExtendLastCol = True
        Me.grdCustomers.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdCustomers.Location = New System.Drawing.Point(0, 120)
        Me.grdCustomers.Name = "grdCustomers"
        Me.grdCustomers.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.grdCustomers.Size = New System.Drawing.Size(846, 560)
        Me.grdCustomers.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{BackColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:129, 17" & _
            "3, 220;ForeColor:Black;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:223, 239, 255;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focu" & _
            "s{BackColor:223, 239, 255;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:SlateGray;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackCol" & _
            "or:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtota" & _
            "l0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "S" & _
            "ubtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "S" & _
            "ubtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.grdCustomers.TabIndex = 168
        '
        'frmCustomer_MagazinesDelivery
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(847, 744)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdCustomers)
        Me.Controls.Add(Me.lblWeekDay)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbEmployeeLinkedTo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpSelectDate)
        Me.Controls.Add(Me.cmbShift)
        Me.Controls.Add(Me.cmbAddressLine2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmCustomer_MagazinesDelivery"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.grdCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents dtpSelectDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grdCustomers As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmbAddressLine2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEmployeeLinkedTo As System.Windows.Forms.ComboBox
    Friend WithEvents cmbShift As System.Windows.Forms.ComboBox
    Friend WithEvents lblWeekDay As System.Windows.Forms.Label
End Class
