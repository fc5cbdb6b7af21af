<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFamilyGroupSearch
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

    Friend WithEvents grdProductsList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents cmbCategoryLevel4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCategoryLevel3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCategoryLevel2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCategoryLevel1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtProductName As System.Windows.Forms.TextBox
    Friend WithEvents txtCentralProductCode As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdSelectAll As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtProductDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtFamilyGroupName As System.Windows.Forms.TextBox
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents txtFamilyGroupDescription As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFamilyGroupSearch))
        Me.grdProductsList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtFamilyGroupDescription = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFamilyGroupName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtProductDescription = New System.Windows.Forms.TextBox
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.cmbCategoryLevel4 = New System.Windows.Forms.ComboBox
        Me.cmbCategoryLevel3 = New System.Windows.Forms.ComboBox
        Me.cmbCategoryLevel2 = New System.Windows.Forms.ComboBox
        Me.cmbCategoryLevel1 = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtProductName = New System.Windows.Forms.TextBox
        Me.txtCentralProductCode = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdSelectAll = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdSelect = New System.Windows.Forms.Button
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        CType(Me.grdProductsList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdProductsList
        '
        Me.grdProductsList.BackColor = System.Drawing.SystemColors.Window
        Me.grdProductsList.ColumnInfo = "3,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:100;Caption:""Family Group Name"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Widt" & _
            "h:128;Caption:""Family Group Description"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.grdProductsList.ExtendLastCol = True
        Me.grdProductsList.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdProductsList.Location = New System.Drawing.Point(7, 173)
        Me.grdProductsList.Name = "grdProductsList"
        Me.grdProductsList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.grdProductsList.Size = New System.Drawing.Size(781, 338)
        Me.grdProductsList.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdProductsList.Styles"))
        Me.grdProductsList.TabIndex = 35
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.txtFamilyGroupDescription)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtFamilyGroupName)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtProductDescription)
        Me.GroupBox1.Controls.Add(Me.cmdClear)
        Me.GroupBox1.Controls.Add(Me.cmdSearch)
        Me.GroupBox1.Controls.Add(Me.cmbCategoryLevel4)
        Me.GroupBox1.Controls.Add(Me.cmbCategoryLevel3)
        Me.GroupBox1.Controls.Add(Me.cmbCategoryLevel2)
        Me.GroupBox1.Controls.Add(Me.cmbCategoryLevel1)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.txtProductName)
        Me.GroupBox1.Controls.Add(Me.txtCentralProductCode)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(778, 166)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enter Your Search Criteria"
        '
        'txtFamilyGroupDescription
        '
        Me.txtFamilyGroupDescription.BackColor = System.Drawing.Color.White
        Me.txtFamilyGroupDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFamilyGroupDescription.Location = New System.Drawing.Point(125, 51)
        Me.txtFamilyGroupDescription.MaxLength = 20
        Me.txtFamilyGroupDescription.Name = "txtFamilyGroupDescription"
        Me.txtFamilyGroupDescription.Size = New System.Drawing.Size(192, 20)
        Me.txtFamilyGroupDescription.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(18, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 24)
        Me.Label7.TabIndex = 112
        Me.Label7.Text = "Family Group Description"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFamilyGroupName
        '
        Me.txtFamilyGroupName.BackColor = System.Drawing.Color.White
        Me.txtFamilyGroupName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFamilyGroupName.Location = New System.Drawing.Point(125, 21)
        Me.txtFamilyGroupName.MaxLength = 20
        Me.txtFamilyGroupName.Name = "txtFamilyGroupName"
        Me.txtFamilyGroupName.Size = New System.Drawing.Size(192, 20)
        Me.txtFamilyGroupName.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(18, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 24)
        Me.Label6.TabIndex = 110
        Me.Label6.Text = "Family Group Name"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(18, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 25)
        Me.Label5.TabIndex = 109
        Me.Label5.Text = "Central Code"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(18, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 25)
        Me.Label4.TabIndex = 108
        Me.Label4.Text = "Product Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(356, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 25)
        Me.Label2.TabIndex = 105
        Me.Label2.Text = "Product Description"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProductDescription
        '
        Me.txtProductDescription.BackColor = System.Drawing.Color.White
        Me.txtProductDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProductDescription.Location = New System.Drawing.Point(458, 21)
        Me.txtProductDescription.MaxLength = 50
        Me.txtProductDescription.Name = "txtProductDescription"
        Me.txtProductDescription.Size = New System.Drawing.Size(192, 20)
        Me.txtProductDescription.TabIndex = 4
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdClear.Location = New System.Drawing.Point(675, 87)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(85, 48)
        Me.cmdClear.TabIndex = 10
        Me.cmdClear.Text = "C&lear"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'cmdSearch
        '
        Me.cmdSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdSearch.Location = New System.Drawing.Point(675, 31)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(85, 48)
        Me.cmdSearch.TabIndex = 9
        Me.cmdSearch.Text = "S&earch"
        Me.cmdSearch.UseVisualStyleBackColor = False
        '
        'cmbCategoryLevel4
        '
        Me.cmbCategoryLevel4.BackColor = System.Drawing.Color.White
        Me.cmbCategoryLevel4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel4.ItemHeight = 13
        Me.cmbCategoryLevel4.Location = New System.Drawing.Point(647, 135)
        Me.cmbCategoryLevel4.Name = "cmbCategoryLevel4"
        Me.cmbCategoryLevel4.Size = New System.Drawing.Size(27, 21)
        Me.cmbCategoryLevel4.TabIndex = 8
        Me.cmbCategoryLevel4.Visible = False
        '
        'cmbCategoryLevel3
        '
        Me.cmbCategoryLevel3.BackColor = System.Drawing.Color.White
        Me.cmbCategoryLevel3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel3.ItemHeight = 13
        Me.cmbCategoryLevel3.Location = New System.Drawing.Point(681, 137)
        Me.cmbCategoryLevel3.Name = "cmbCategoryLevel3"
        Me.cmbCategoryLevel3.Size = New System.Drawing.Size(22, 21)
        Me.cmbCategoryLevel3.TabIndex = 7
        Me.cmbCategoryLevel3.Visible = False
        '
        'cmbCategoryLevel2
        '
        Me.cmbCategoryLevel2.BackColor = System.Drawing.Color.White
        Me.cmbCategoryLevel2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel2.ItemHeight = 13
        Me.cmbCategoryLevel2.Location = New System.Drawing.Point(458, 80)
        Me.cmbCategoryLevel2.Name = "cmbCategoryLevel2"
        Me.cmbCategoryLevel2.Size = New System.Drawing.Size(196, 21)
        Me.cmbCategoryLevel2.TabIndex = 6
        '
        'cmbCategoryLevel1
        '
        Me.cmbCategoryLevel1.BackColor = System.Drawing.Color.White
        Me.cmbCategoryLevel1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel1.ItemHeight = 13
        Me.cmbCategoryLevel1.Location = New System.Drawing.Point(458, 51)
        Me.cmbCategoryLevel1.Name = "cmbCategoryLevel1"
        Me.cmbCategoryLevel1.Size = New System.Drawing.Size(196, 21)
        Me.cmbCategoryLevel1.TabIndex = 5
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(590, 132)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(33, 24)
        Me.Label26.TabIndex = 90
        Me.Label26.Text = "Category Level4"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label26.Visible = False
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(623, 130)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(25, 24)
        Me.Label27.TabIndex = 89
        Me.Label27.Text = "Category Level3"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label27.Visible = False
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(355, 80)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(87, 24)
        Me.Label28.TabIndex = 88
        Me.Label28.Text = "Brand"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(355, 49)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(87, 24)
        Me.Label29.TabIndex = 87
        Me.Label29.Text = "Category"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProductName
        '
        Me.txtProductName.BackColor = System.Drawing.Color.White
        Me.txtProductName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProductName.Location = New System.Drawing.Point(125, 109)
        Me.txtProductName.MaxLength = 50
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.Size = New System.Drawing.Size(192, 20)
        Me.txtProductName.TabIndex = 3
        '
        'txtCentralProductCode
        '
        Me.txtCentralProductCode.BackColor = System.Drawing.Color.White
        Me.txtCentralProductCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCentralProductCode.Location = New System.Drawing.Point(125, 78)
        Me.txtCentralProductCode.MaxLength = 20
        Me.txtCentralProductCode.Name = "txtCentralProductCode"
        Me.txtCentralProductCode.Size = New System.Drawing.Size(192, 20)
        Me.txtCentralProductCode.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cmdSelectAll)
        Me.Panel2.Controls.Add(Me.cmdClose)
        Me.Panel2.Controls.Add(Me.cmdSelect)
        Me.Panel2.Location = New System.Drawing.Point(0, 512)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(792, 62)
        Me.Panel2.TabIndex = 33
        '
        'cmdSelectAll
        '
        Me.cmdSelectAll.Location = New System.Drawing.Point(309, 7)
        Me.cmdSelectAll.Name = "cmdSelectAll"
        Me.cmdSelectAll.Size = New System.Drawing.Size(148, 48)
        Me.cmdSelectAll.TabIndex = 20
        Me.cmdSelectAll.Text = "S&elect All"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(13, 7)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(148, 48)
        Me.cmdClose.TabIndex = 19
        Me.cmdClose.Text = "&Close"
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(161, 7)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(148, 48)
        Me.cmdSelect.TabIndex = 18
        Me.cmdSelect.Text = "&Select"
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmFamilyGroupSearch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me.grdProductsList)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFamilyGroupSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Family Group Search"
        CType(Me.grdProductsList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
