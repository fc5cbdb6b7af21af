<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServiceSearch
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCategoryLevel1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents cmdSelectAll As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents chkMixedTreatments As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbVatPercentage As System.Windows.Forms.ComboBox
    Friend WithEvents txtServiceName As System.Windows.Forms.TextBox
    Friend WithEvents txtServiceCode As System.Windows.Forms.TextBox
    Friend WithEvents grdServiceList As C1.Win.C1FlexGrid.C1FlexGrid

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdSelectAll = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkMixedTreatments = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbVatPercentage = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.cmbCategoryLevel1 = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtServiceName = New System.Windows.Forms.TextBox()
        Me.txtServiceCode = New System.Windows.Forms.TextBox()
        Me.grdServiceList = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdServiceList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(135, Byte), CType(159, Byte), CType(142, Byte))
        Me.Panel2.Controls.Add(Me.cmdSelectAll)
        Me.Panel2.Controls.Add(Me.cmdClose)
        Me.Panel2.Controls.Add(Me.cmdSelect)
        Me.Panel2.Location = New System.Drawing.Point(0, 511)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(792, 62)
        Me.Panel2.TabIndex = 30
        '
        'cmdSelectAll
        '
        Me.cmdSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelectAll.Location = New System.Drawing.Point(309, 7)
        Me.cmdSelectAll.Name = "cmdSelectAll"
        Me.cmdSelectAll.Size = New System.Drawing.Size(148, 48)
        Me.cmdSelectAll.TabIndex = 20
        Me.cmdSelectAll.Text = "S&elect All"
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(13, 7)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(148, 48)
        Me.cmdClose.TabIndex = 19
        Me.cmdClose.Text = "&Close"
        '
        'cmdSelect
        '
        Me.cmdSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelect.Location = New System.Drawing.Point(161, 7)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(148, 48)
        Me.cmdSelect.TabIndex = 18
        Me.cmdSelect.Text = "&Select"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkMixedTreatments)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbVatPercentage)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtDescription)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.cmdClear)
        Me.GroupBox1.Controls.Add(Me.cmdSearch)
        Me.GroupBox1.Controls.Add(Me.cmbCategoryLevel1)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.txtServiceName)
        Me.GroupBox1.Controls.Add(Me.txtServiceCode)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 41)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(781, 122)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enter Your Search Criteria"
        '
        'chkMixedTreatments
        '
        Me.chkMixedTreatments.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkMixedTreatments.Location = New System.Drawing.Point(482, 81)
        Me.chkMixedTreatments.Name = "chkMixedTreatments"
        Me.chkMixedTreatments.Size = New System.Drawing.Size(17, 22)
        Me.chkMixedTreatments.TabIndex = 111
        '
        'Label1
        '
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.Location = New System.Drawing.Point(322, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 24)
        Me.Label1.TabIndex = 112
        Me.Label1.Text = "Mixed Treatments / Services"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVatPercentage
        '
        Me.cmbVatPercentage.BackColor = System.Drawing.Color.White
        Me.cmbVatPercentage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVatPercentage.ItemHeight = 13
        Me.cmbVatPercentage.Location = New System.Drawing.Point(482, 25)
        Me.cmbVatPercentage.Name = "cmbVatPercentage"
        Me.cmbVatPercentage.Size = New System.Drawing.Size(98, 21)
        Me.cmbVatPercentage.TabIndex = 110
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label5.Location = New System.Drawing.Point(4, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 24)
        Me.Label5.TabIndex = 109
        Me.Label5.Text = "Service Code"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label4.Location = New System.Drawing.Point(4, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 24)
        Me.Label4.TabIndex = 108
        Me.Label4.Text = "Service Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.Location = New System.Drawing.Point(4, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 24)
        Me.Label2.TabIndex = 105
        Me.Label2.Text = "Description"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.White
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.Location = New System.Drawing.Point(106, 81)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(192, 20)
        Me.txtDescription.TabIndex = 2
        Me.txtDescription.Text = ""
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label14.Location = New System.Drawing.Point(322, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 24)
        Me.Label14.TabIndex = 103
        Me.Label14.Text = "VAT"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.Color.FromArgb(CType(135, Byte), CType(159, Byte), CType(142, Byte))
        Me.cmdClear.Location = New System.Drawing.Point(685, 69)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(85, 48)
        Me.cmdClear.TabIndex = 11
        Me.cmdClear.Text = "C&lear"
        '
        'cmdSearch
        '
        Me.cmdSearch.BackColor = System.Drawing.Color.FromArgb(CType(135, Byte), CType(159, Byte), CType(142, Byte))
        Me.cmdSearch.Location = New System.Drawing.Point(685, 13)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(85, 48)
        Me.cmdSearch.TabIndex = 10
        Me.cmdSearch.Text = "S&earch"
        '
        'cmbCategoryLevel1
        '
        Me.cmbCategoryLevel1.BackColor = System.Drawing.Color.White
        Me.cmbCategoryLevel1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel1.ItemHeight = 13
        Me.cmbCategoryLevel1.Location = New System.Drawing.Point(482, 53)
        Me.cmbCategoryLevel1.Name = "cmbCategoryLevel1"
        Me.cmbCategoryLevel1.Size = New System.Drawing.Size(196, 21)
        Me.cmbCategoryLevel1.TabIndex = 6
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.White
        Me.Label29.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label29.Location = New System.Drawing.Point(322, 51)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(87, 24)
        Me.Label29.TabIndex = 87
        Me.Label29.Text = "Category"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtServiceName
        '
        Me.txtServiceName.BackColor = System.Drawing.Color.White
        Me.txtServiceName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtServiceName.Location = New System.Drawing.Point(106, 53)
        Me.txtServiceName.MaxLength = 50
        Me.txtServiceName.Name = "txtServiceName"
        Me.txtServiceName.Size = New System.Drawing.Size(192, 20)
        Me.txtServiceName.TabIndex = 1
        Me.txtServiceName.Text = ""
        '
        'txtServiceCode
        '
        Me.txtServiceCode.BackColor = System.Drawing.Color.White
        Me.txtServiceCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtServiceCode.Location = New System.Drawing.Point(106, 25)
        Me.txtServiceCode.MaxLength = 20
        Me.txtServiceCode.Name = "txtServiceCode"
        Me.txtServiceCode.Size = New System.Drawing.Size(192, 20)
        Me.txtServiceCode.TabIndex = 0
        Me.txtServiceCode.Text = ""
        '
        'grdServiceList
        '
        Me.grdServiceList.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.grdServiceList.BackColor = System.Drawing.Color.White
        Me.grdServiceList.ColumnInfo = "7,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Caption:""Sr.No"";AllowEditing:False;DataType:System.Int64;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:100;Caption:""Service Code"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:235;Caption:""Name"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:67;Caption:""VAT"";AllowEditing:False;DataType:System.Decimal;Format:""##.##"";TextAlign:CenterCenter;TextAlignFixed:CenterCenter;ImageAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:206;Caption:""Main Category"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:75;Caption:""Mixed Treatments"";AllowEditing:False;DataType:System.Boolean;ImageAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.grdServiceList.ExtendLastCol = True
        Me.grdServiceList.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdServiceList.Location = New System.Drawing.Point(7, 176)
        Me.grdServiceList.Name = "grdServiceList"
        Me.grdServiceList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.grdServiceList.Size = New System.Drawing.Size(781, 325)
        Me.grdServiceList.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{BackColor:White;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:230, 240, 230;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:135, 159, 142;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.grdServiceList.TabIndex = 32
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(135, Byte), CType(159, Byte), CType(142, Byte))
        Me.Panel1.Controls.Add(Me.lblCaption)
        Me.Panel1.Location = New System.Drawing.Point(-1, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(872, 32)
        Me.Panel1.TabIndex = 33
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(8, 5)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(216, 22)
        Me.lblCaption.TabIndex = 4
        Me.lblCaption.Text = "Services Search"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmServiceSearch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.grdServiceList)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmServiceSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdServiceList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
