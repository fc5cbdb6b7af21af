<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProductSearch))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdClearExcelQueue = New System.Windows.Forms.Button()
        Me.cmdAddtoexcelQueue = New System.Windows.Forms.Button()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.cmbCategoryLevel4 = New System.Windows.Forms.ComboBox()
        Me.cmbCategoryLevel3 = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmdSelectAll = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtBarCode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbVat = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbUnitOfSale = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.cmbSupplierName = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbCategoryLevel2 = New System.Windows.Forms.ComboBox()
        Me.cmbCategoryLevel1 = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtProductName = New System.Windows.Forms.TextBox()
        Me.txtCentralProductCode = New System.Windows.Forms.TextBox()
        Me.grdProductsList = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.cmbAisle = New System.Windows.Forms.ComboBox()
        Me.lblAisle = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdProductsList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cmdClearExcelQueue)
        Me.Panel2.Controls.Add(Me.cmdAddtoexcelQueue)
        Me.Panel2.Controls.Add(Me.cmdExport)
        Me.Panel2.Controls.Add(Me.cmbCategoryLevel4)
        Me.Panel2.Controls.Add(Me.cmbCategoryLevel3)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.cmdSelectAll)
        Me.Panel2.Controls.Add(Me.cmdClose)
        Me.Panel2.Controls.Add(Me.cmdSelect)
        Me.Panel2.Location = New System.Drawing.Point(0, 511)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(792, 62)
        Me.Panel2.TabIndex = 30
        '
        'cmdClearExcelQueue
        '
        Me.cmdClearExcelQueue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClearExcelQueue.Location = New System.Drawing.Point(506, 9)
        Me.cmdClearExcelQueue.Name = "cmdClearExcelQueue"
        Me.cmdClearExcelQueue.Size = New System.Drawing.Size(93, 48)
        Me.cmdClearExcelQueue.TabIndex = 97
        Me.cmdClearExcelQueue.Text = "C&lear Excel Queue"
        Me.cmdClearExcelQueue.Visible = False
        '
        'cmdAddtoexcelQueue
        '
        Me.cmdAddtoexcelQueue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddtoexcelQueue.Location = New System.Drawing.Point(606, 8)
        Me.cmdAddtoexcelQueue.Name = "cmdAddtoexcelQueue"
        Me.cmdAddtoexcelQueue.Size = New System.Drawing.Size(93, 48)
        Me.cmdAddtoexcelQueue.TabIndex = 96
        Me.cmdAddtoexcelQueue.Text = "&Add to Excel Queue"
        Me.cmdAddtoexcelQueue.Visible = False
        '
        'cmdExport
        '
        Me.cmdExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.Location = New System.Drawing.Point(699, 8)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(87, 48)
        Me.cmdExport.TabIndex = 95
        Me.cmdExport.Text = "E&xport"
        Me.cmdExport.Visible = False
        '
        'cmbCategoryLevel4
        '
        Me.cmbCategoryLevel4.BackColor = System.Drawing.Color.White
        Me.cmbCategoryLevel4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel4.ItemHeight = 13
        Me.cmbCategoryLevel4.Location = New System.Drawing.Point(402, 36)
        Me.cmbCategoryLevel4.Name = "cmbCategoryLevel4"
        Me.cmbCategoryLevel4.Size = New System.Drawing.Size(69, 21)
        Me.cmbCategoryLevel4.TabIndex = 92
        Me.cmbCategoryLevel4.Visible = False
        '
        'cmbCategoryLevel3
        '
        Me.cmbCategoryLevel3.BackColor = System.Drawing.Color.White
        Me.cmbCategoryLevel3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel3.ItemHeight = 13
        Me.cmbCategoryLevel3.Location = New System.Drawing.Point(398, 8)
        Me.cmbCategoryLevel3.Name = "cmbCategoryLevel3"
        Me.cmbCategoryLevel3.Size = New System.Drawing.Size(69, 21)
        Me.cmbCategoryLevel3.TabIndex = 91
        Me.cmbCategoryLevel3.Visible = False
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(380, 35)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(87, 24)
        Me.Label26.TabIndex = 94
        Me.Label26.Text = "Category Level4"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label26.Visible = False
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(380, 6)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(87, 24)
        Me.Label27.TabIndex = 93
        Me.Label27.Text = "Category Level3"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label27.Visible = False
        '
        'cmdSelectAll
        '
        Me.cmdSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelectAll.Location = New System.Drawing.Point(251, 7)
        Me.cmdSelectAll.Name = "cmdSelectAll"
        Me.cmdSelectAll.Size = New System.Drawing.Size(119, 48)
        Me.cmdSelectAll.TabIndex = 20
        Me.cmdSelectAll.Text = "S&elect All"
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(13, 7)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(119, 48)
        Me.cmdClose.TabIndex = 19
        Me.cmdClose.Text = "&Close"
        '
        'cmdSelect
        '
        Me.cmdSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelect.Location = New System.Drawing.Point(132, 7)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(119, 48)
        Me.cmdSelect.TabIndex = 18
        Me.cmdSelect.Text = "&Select"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.cmbAisle)
        Me.GroupBox1.Controls.Add(Me.lblAisle)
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
        Me.GroupBox1.Size = New System.Drawing.Size(778, 135)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enter Your Search Criteria"
        '
        'txtBarCode
        '
        Me.txtBarCode.BackColor = System.Drawing.Color.White
        Me.txtBarCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBarCode.Location = New System.Drawing.Point(458, 105)
        Me.txtBarCode.MaxLength = 20
        Me.txtBarCode.Name = "txtBarCode"
        Me.txtBarCode.Size = New System.Drawing.Size(151, 20)
        Me.txtBarCode.TabIndex = 112
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(371, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 24)
        Me.Label6.TabIndex = 111
        Me.Label6.Text = "Bar Code"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVat
        '
        Me.cmbVat.BackColor = System.Drawing.Color.White
        Me.cmbVat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVat.ItemHeight = 13
        Me.cmbVat.Location = New System.Drawing.Point(611, 105)
        Me.cmbVat.Name = "cmbVat"
        Me.cmbVat.Size = New System.Drawing.Size(62, 21)
        Me.cmbVat.TabIndex = 110
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(16, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 24)
        Me.Label5.TabIndex = 109
        Me.Label5.Text = "Product Code"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(16, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 24)
        Me.Label4.TabIndex = 108
        Me.Label4.Text = "Product Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbUnitOfSale
        '
        Me.cmbUnitOfSale.BackColor = System.Drawing.Color.White
        Me.cmbUnitOfSale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnitOfSale.ItemHeight = 13
        Me.cmbUnitOfSale.Location = New System.Drawing.Point(107, 105)
        Me.cmbUnitOfSale.Name = "cmbUnitOfSale"
        Me.cmbUnitOfSale.Size = New System.Drawing.Size(119, 21)
        Me.cmbUnitOfSale.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(16, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 24)
        Me.Label3.TabIndex = 106
        Me.Label3.Text = "Unit Of Sale"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(16, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 24)
        Me.Label2.TabIndex = 105
        Me.Label2.Text = "Description"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.White
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.Location = New System.Drawing.Point(107, 77)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(257, 20)
        Me.txtDescription.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(578, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(31, 24)
        Me.Label14.TabIndex = 103
        Me.Label14.Text = "VAT"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.cmbSupplierName.Location = New System.Drawing.Point(458, 21)
        Me.cmbSupplierName.Name = "cmbSupplierName"
        Me.cmbSupplierName.Size = New System.Drawing.Size(215, 21)
        Me.cmbSupplierName.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(371, 19)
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
        Me.cmbCategoryLevel1.Location = New System.Drawing.Point(458, 49)
        Me.cmbCategoryLevel1.Name = "cmbCategoryLevel1"
        Me.cmbCategoryLevel1.Size = New System.Drawing.Size(215, 21)
        Me.cmbCategoryLevel1.TabIndex = 6
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(371, 75)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(87, 24)
        Me.Label28.TabIndex = 88
        Me.Label28.Text = "Sub Category"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(371, 47)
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
        Me.txtProductName.Location = New System.Drawing.Point(107, 49)
        Me.txtProductName.MaxLength = 50
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.Size = New System.Drawing.Size(257, 20)
        Me.txtProductName.TabIndex = 1
        '
        'txtCentralProductCode
        '
        Me.txtCentralProductCode.BackColor = System.Drawing.Color.White
        Me.txtCentralProductCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCentralProductCode.Location = New System.Drawing.Point(107, 21)
        Me.txtCentralProductCode.MaxLength = 20
        Me.txtCentralProductCode.Name = "txtCentralProductCode"
        Me.txtCentralProductCode.Size = New System.Drawing.Size(257, 20)
        Me.txtCentralProductCode.TabIndex = 0
        '
        'grdProductsList
        '
        Me.grdProductsList.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.grdProductsList.BackColor = System.Drawing.Color.White
        Me.grdProductsList.ColumnInfo = resources.GetString("grdProductsList.ColumnInfo")
        Me.grdProductsList.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdProductsList.Location = New System.Drawing.Point(5, 173)
        Me.grdProductsList.Name = "grdProductsList"
        Me.grdProductsList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.grdProductsList.Size = New System.Drawing.Size(781, 336)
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
        'cmbAisle
        '
        Me.cmbAisle.BackColor = System.Drawing.Color.White
        Me.cmbAisle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAisle.ItemHeight = 13
        Me.cmbAisle.Location = New System.Drawing.Point(263, 106)
        Me.cmbAisle.Name = "cmbAisle"
        Me.cmbAisle.Size = New System.Drawing.Size(101, 21)
        Me.cmbAisle.TabIndex = 113
        '
        'lblAisle
        '
        Me.lblAisle.BackColor = System.Drawing.Color.White
        Me.lblAisle.Location = New System.Drawing.Point(229, 102)
        Me.lblAisle.Name = "lblAisle"
        Me.lblAisle.Size = New System.Drawing.Size(52, 24)
        Me.lblAisle.TabIndex = 114
        Me.lblAisle.Text = "Aisle"
        Me.lblAisle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmProductSearch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.grdProductsList)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProductSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grdProductsList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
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
    Friend WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents cmdClearExcelQueue As System.Windows.Forms.Button
    Friend WithEvents cmdAddtoexcelQueue As System.Windows.Forms.Button
    Friend WithEvents cmbAisle As System.Windows.Forms.ComboBox
    Friend WithEvents lblAisle As System.Windows.Forms.Label
End Class
