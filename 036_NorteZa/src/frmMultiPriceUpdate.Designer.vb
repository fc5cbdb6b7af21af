<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMultiPriceUpdate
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMultiPriceUpdate))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmbBranch = New System.Windows.Forms.ComboBox
        Me.lblBranchCaption = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rdValue = New System.Windows.Forms.RadioButton
        Me.rdPercentage = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rdDecrease = New System.Windows.Forms.RadioButton
        Me.rdIncrease = New System.Windows.Forms.RadioButton
        Me.txtVal = New System.Windows.Forms.TextBox
        Me.cmbCategoryLevel4 = New System.Windows.Forms.ComboBox
        Me.cmbCategoryLevel3 = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.cmdSelectAll = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdUpdatePrice = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbSubCategory = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtBarCode = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbVat = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbUnitOfSale = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.cmbSupplierName = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbCategoryLevel2 = New System.Windows.Forms.ComboBox
        Me.cmbCategoryLevel1 = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtProductName = New System.Windows.Forms.TextBox
        Me.txtCentralProductCode = New System.Windows.Forms.TextBox
        Me.grdProductsList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblCaption = New System.Windows.Forms.Label
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdProductsList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cmbBranch)
        Me.Panel2.Controls.Add(Me.lblBranchCaption)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.txtVal)
        Me.Panel2.Controls.Add(Me.cmbCategoryLevel4)
        Me.Panel2.Controls.Add(Me.cmbCategoryLevel3)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.cmdSelectAll)
        Me.Panel2.Controls.Add(Me.cmdClose)
        Me.Panel2.Controls.Add(Me.cmdUpdatePrice)
        Me.Panel2.Location = New System.Drawing.Point(0, 511)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(792, 62)
        Me.Panel2.TabIndex = 30
        '
        'cmbBranch
        '
        Me.cmbBranch.BackColor = System.Drawing.Color.White
        Me.cmbBranch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBranch.ItemHeight = 13
        Me.cmbBranch.Location = New System.Drawing.Point(146, 20)
        Me.cmbBranch.Name = "cmbBranch"
        Me.cmbBranch.Size = New System.Drawing.Size(196, 21)
        Me.cmbBranch.TabIndex = 101
        Me.cmbBranch.Visible = False
        '
        'lblBranchCaption
        '
        Me.lblBranchCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblBranchCaption.Location = New System.Drawing.Point(98, 19)
        Me.lblBranchCaption.Name = "lblBranchCaption"
        Me.lblBranchCaption.Size = New System.Drawing.Size(46, 24)
        Me.lblBranchCaption.TabIndex = 102
        Me.lblBranchCaption.Text = "Branch"
        Me.lblBranchCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBranchCaption.Visible = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(565, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 16)
        Me.Label10.TabIndex = 100
        Me.Label10.Text = "Value:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdValue)
        Me.GroupBox3.Controls.Add(Me.rdPercentage)
        Me.GroupBox3.Location = New System.Drawing.Point(444, 1)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(121, 59)
        Me.GroupBox3.TabIndex = 99
        Me.GroupBox3.TabStop = False
        '
        'rdValue
        '
        Me.rdValue.Location = New System.Drawing.Point(7, 35)
        Me.rdValue.Name = "rdValue"
        Me.rdValue.Size = New System.Drawing.Size(99, 19)
        Me.rdValue.TabIndex = 96
        Me.rdValue.Text = "Value"
        '
        'rdPercentage
        '
        Me.rdPercentage.Checked = True
        Me.rdPercentage.Location = New System.Drawing.Point(7, 13)
        Me.rdPercentage.Name = "rdPercentage"
        Me.rdPercentage.Size = New System.Drawing.Size(106, 18)
        Me.rdPercentage.TabIndex = 95
        Me.rdPercentage.TabStop = True
        Me.rdPercentage.Text = "Percentage (%)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdDecrease)
        Me.GroupBox2.Controls.Add(Me.rdIncrease)
        Me.GroupBox2.Location = New System.Drawing.Point(344, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(100, 59)
        Me.GroupBox2.TabIndex = 98
        Me.GroupBox2.TabStop = False
        '
        'rdDecrease
        '
        Me.rdDecrease.Location = New System.Drawing.Point(6, 37)
        Me.rdDecrease.Name = "rdDecrease"
        Me.rdDecrease.Size = New System.Drawing.Size(92, 18)
        Me.rdDecrease.TabIndex = 96
        Me.rdDecrease.Text = "Decrease"
        '
        'rdIncrease
        '
        Me.rdIncrease.Checked = True
        Me.rdIncrease.Location = New System.Drawing.Point(6, 11)
        Me.rdIncrease.Name = "rdIncrease"
        Me.rdIncrease.Size = New System.Drawing.Size(92, 20)
        Me.rdIncrease.TabIndex = 95
        Me.rdIncrease.TabStop = True
        Me.rdIncrease.Text = "Increase"
        '
        'txtVal
        '
        Me.txtVal.Location = New System.Drawing.Point(612, 18)
        Me.txtVal.Name = "txtVal"
        Me.txtVal.Size = New System.Drawing.Size(61, 20)
        Me.txtVal.TabIndex = 97
        Me.txtVal.Text = "0.00"
        '
        'cmbCategoryLevel4
        '
        Me.cmbCategoryLevel4.BackColor = System.Drawing.Color.White
        Me.cmbCategoryLevel4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel4.ItemHeight = 13
        Me.cmbCategoryLevel4.Location = New System.Drawing.Point(753, 37)
        Me.cmbCategoryLevel4.Name = "cmbCategoryLevel4"
        Me.cmbCategoryLevel4.Size = New System.Drawing.Size(31, 21)
        Me.cmbCategoryLevel4.TabIndex = 92
        Me.cmbCategoryLevel4.Visible = False
        '
        'cmbCategoryLevel3
        '
        Me.cmbCategoryLevel3.BackColor = System.Drawing.Color.White
        Me.cmbCategoryLevel3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel3.ItemHeight = 13
        Me.cmbCategoryLevel3.Location = New System.Drawing.Point(760, 8)
        Me.cmbCategoryLevel3.Name = "cmbCategoryLevel3"
        Me.cmbCategoryLevel3.Size = New System.Drawing.Size(24, 21)
        Me.cmbCategoryLevel3.TabIndex = 91
        Me.cmbCategoryLevel3.Visible = False
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(762, 35)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(1, 24)
        Me.Label26.TabIndex = 94
        Me.Label26.Text = "Category Level4"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label26.Visible = False
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(762, 6)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(1, 24)
        Me.Label27.TabIndex = 93
        Me.Label27.Text = "Category Level3"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label27.Visible = False
        '
        'cmdSelectAll
        '
        Me.cmdSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelectAll.Location = New System.Drawing.Point(746, 10)
        Me.cmdSelectAll.Name = "cmdSelectAll"
        Me.cmdSelectAll.Size = New System.Drawing.Size(31, 48)
        Me.cmdSelectAll.TabIndex = 20
        Me.cmdSelectAll.Text = "S&elect All"
        Me.cmdSelectAll.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(6, 6)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 48)
        Me.cmdClose.TabIndex = 19
        Me.cmdClose.Text = "&Close"
        '
        'cmdUpdatePrice
        '
        Me.cmdUpdatePrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdatePrice.Location = New System.Drawing.Point(678, 11)
        Me.cmdUpdatePrice.Name = "cmdUpdatePrice"
        Me.cmdUpdatePrice.Size = New System.Drawing.Size(64, 35)
        Me.cmdUpdatePrice.TabIndex = 18
        Me.cmdUpdatePrice.Text = "&Update Price"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.cmbSubCategory)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtBarCode)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbVat)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbUnitOfSale)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtDescription)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.cmdClear)
        Me.GroupBox1.Controls.Add(Me.cmdSearch)
        Me.GroupBox1.Controls.Add(Me.cmbSupplierName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbCategoryLevel2)
        Me.GroupBox1.Controls.Add(Me.cmbCategoryLevel1)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.txtProductName)
        Me.GroupBox1.Controls.Add(Me.txtCentralProductCode)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(778, 161)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enter Your Search Criteria"
        '
        'cmbSubCategory
        '
        Me.cmbSubCategory.BackColor = System.Drawing.Color.White
        Me.cmbSubCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubCategory.ItemHeight = 13
        Me.cmbSubCategory.Location = New System.Drawing.Point(458, 49)
        Me.cmbSubCategory.Name = "cmbSubCategory"
        Me.cmbSubCategory.Size = New System.Drawing.Size(215, 21)
        Me.cmbSubCategory.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(366, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 24)
        Me.Label9.TabIndex = 119
        Me.Label9.Text = "Sub Category"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBarCode
        '
        Me.txtBarCode.BackColor = System.Drawing.Color.White
        Me.txtBarCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBarCode.Location = New System.Drawing.Point(458, 105)
        Me.txtBarCode.MaxLength = 20
        Me.txtBarCode.Name = "txtBarCode"
        Me.txtBarCode.Size = New System.Drawing.Size(214, 20)
        Me.txtBarCode.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(366, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 24)
        Me.Label6.TabIndex = 111
        Me.Label6.Text = "Bar Code"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVat
        '
        Me.cmbVat.BackColor = System.Drawing.Color.White
        Me.cmbVat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVat.ItemHeight = 13
        Me.cmbVat.Location = New System.Drawing.Point(458, 130)
        Me.cmbVat.Name = "cmbVat"
        Me.cmbVat.Size = New System.Drawing.Size(60, 21)
        Me.cmbVat.TabIndex = 110
        Me.cmbVat.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(24, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 24)
        Me.Label5.TabIndex = 109
        Me.Label5.Text = "Product Code"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(24, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 24)
        Me.Label4.TabIndex = 108
        Me.Label4.Text = "Product Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbUnitOfSale
        '
        Me.cmbUnitOfSale.BackColor = System.Drawing.Color.White
        Me.cmbUnitOfSale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnitOfSale.ItemHeight = 13
        Me.cmbUnitOfSale.Location = New System.Drawing.Point(125, 131)
        Me.cmbUnitOfSale.Name = "cmbUnitOfSale"
        Me.cmbUnitOfSale.Size = New System.Drawing.Size(115, 21)
        Me.cmbUnitOfSale.TabIndex = 355
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(24, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 24)
        Me.Label3.TabIndex = 106
        Me.Label3.Text = "Unit Of Sale"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(24, 75)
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
        Me.txtDescription.Location = New System.Drawing.Point(125, 77)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(192, 20)
        Me.txtDescription.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(366, 129)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 24)
        Me.Label14.TabIndex = 103
        Me.Label14.Text = "VAT"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.Visible = False
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.cmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.Location = New System.Drawing.Point(685, 77)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(85, 48)
        Me.cmdClear.TabIndex = 11
        Me.cmdClear.Text = "C&lear"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'cmdSearch
        '
        Me.cmdSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.cmdSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSearch.Location = New System.Drawing.Point(685, 21)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(85, 48)
        Me.cmdSearch.TabIndex = 10
        Me.cmdSearch.Text = "S&earch"
        Me.cmdSearch.UseVisualStyleBackColor = False
        '
        'cmbSupplierName
        '
        Me.cmbSupplierName.BackColor = System.Drawing.Color.White
        Me.cmbSupplierName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSupplierName.ItemHeight = 13
        Me.cmbSupplierName.Location = New System.Drawing.Point(125, 105)
        Me.cmbSupplierName.Name = "cmbSupplierName"
        Me.cmbSupplierName.Size = New System.Drawing.Size(196, 21)
        Me.cmbSupplierName.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(24, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 24)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "Supplier Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCategoryLevel2
        '
        Me.cmbCategoryLevel2.BackColor = System.Drawing.Color.White
        Me.cmbCategoryLevel2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel2.ItemHeight = 13
        Me.cmbCategoryLevel2.Location = New System.Drawing.Point(458, 77)
        Me.cmbCategoryLevel2.Name = "cmbCategoryLevel2"
        Me.cmbCategoryLevel2.Size = New System.Drawing.Size(215, 21)
        Me.cmbCategoryLevel2.TabIndex = 7
        '
        'cmbCategoryLevel1
        '
        Me.cmbCategoryLevel1.BackColor = System.Drawing.Color.White
        Me.cmbCategoryLevel1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel1.ItemHeight = 13
        Me.cmbCategoryLevel1.Location = New System.Drawing.Point(458, 19)
        Me.cmbCategoryLevel1.Name = "cmbCategoryLevel1"
        Me.cmbCategoryLevel1.Size = New System.Drawing.Size(215, 21)
        Me.cmbCategoryLevel1.TabIndex = 5
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(366, 75)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(91, 24)
        Me.Label28.TabIndex = 88
        Me.Label28.Text = "Brand"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(366, 17)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(91, 24)
        Me.Label29.TabIndex = 87
        Me.Label29.Text = "Category"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProductName
        '
        Me.txtProductName.BackColor = System.Drawing.Color.White
        Me.txtProductName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProductName.Location = New System.Drawing.Point(125, 49)
        Me.txtProductName.MaxLength = 50
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.Size = New System.Drawing.Size(192, 20)
        Me.txtProductName.TabIndex = 1
        '
        'txtCentralProductCode
        '
        Me.txtCentralProductCode.BackColor = System.Drawing.Color.White
        Me.txtCentralProductCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCentralProductCode.Location = New System.Drawing.Point(125, 21)
        Me.txtCentralProductCode.MaxLength = 20
        Me.txtCentralProductCode.Name = "txtCentralProductCode"
        Me.txtCentralProductCode.Size = New System.Drawing.Size(192, 20)
        Me.txtCentralProductCode.TabIndex = 0
        '
        'grdProductsList
        '
        Me.grdProductsList.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.grdProductsList.BackColor = System.Drawing.Color.White
        Me.grdProductsList.ColumnInfo = resources.GetString("grdProductsList.ColumnInfo")
        Me.grdProductsList.ExtendLastCol = True
        Me.grdProductsList.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdProductsList.Location = New System.Drawing.Point(5, 203)
        Me.grdProductsList.Name = "grdProductsList"
        Me.grdProductsList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.grdProductsList.Size = New System.Drawing.Size(781, 306)
        Me.grdProductsList.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdProductsList.Styles"))
        Me.grdProductsList.TabIndex = 32
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel3.Controls.Add(Me.lblCaption)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(872, 30)
        Me.Panel3.TabIndex = 33
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(8, 5)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(216, 22)
        Me.lblCaption.TabIndex = 4
        Me.lblCaption.Text = "Product Search"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmMultiPriceUpdate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.grdProductsList)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMultiPriceUpdate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grdProductsList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCategoryLevel2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCategoryLevel1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents grdProductsList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmbUnitOfSale As System.Windows.Forms.ComboBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents cmbSupplierName As System.Windows.Forms.ComboBox
    Friend WithEvents txtProductName As System.Windows.Forms.TextBox
    Friend WithEvents txtCentralProductCode As System.Windows.Forms.TextBox
    Friend WithEvents cmdSelectAll As System.Windows.Forms.Button
    Friend WithEvents cmbVat As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents cmbCategoryLevel4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCategoryLevel3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtBarCode As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbSubCategory As System.Windows.Forms.ComboBox
    Friend WithEvents rdIncrease As System.Windows.Forms.RadioButton
    Friend WithEvents rdDecrease As System.Windows.Forms.RadioButton
    Friend WithEvents txtVal As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdUpdatePrice As System.Windows.Forms.Button
    Friend WithEvents rdValue As System.Windows.Forms.RadioButton
    Friend WithEvents rdPercentage As System.Windows.Forms.RadioButton
    Friend WithEvents cmbBranch As System.Windows.Forms.ComboBox
    Friend WithEvents lblBranchCaption As System.Windows.Forms.Label
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
End Class
