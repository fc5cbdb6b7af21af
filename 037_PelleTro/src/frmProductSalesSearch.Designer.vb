<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductSalesSearch
    Inherits PelleTro.frmAlphabetHeader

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

    Friend WithEvents TabSearch As System.Windows.Forms.TabControl
    Friend WithEvents tabProductSearch As System.Windows.Forms.TabPage
    Friend WithEvents tabStockSearch As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grdProductsList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtProductQtyStockLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtProductName As System.Windows.Forms.TextBox
    Friend WithEvents txtProductCode As System.Windows.Forms.TextBox
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents grdProductLocations As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdShowStock As System.Windows.Forms.Button
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCentralCode As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabSearch = New System.Windows.Forms.TabControl
        Me.tabProductSearch = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCentralCode = New System.Windows.Forms.TextBox
        Me.cmdSelect = New System.Windows.Forms.Button
        Me.txtCategory = New System.Windows.Forms.TextBox
        Me.cmdShowStock = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtProductName = New System.Windows.Forms.TextBox
        Me.txtProductCode = New System.Windows.Forms.TextBox
        Me.grdProductsList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.tabStockSearch = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.txtProductQtyStockLocation = New System.Windows.Forms.TextBox
        Me.grdProductLocations = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdClose = New System.Windows.Forms.Button
        Me.grpAlphabets.SuspendLayout()
        Me.TabSearch.SuspendLayout()
        Me.tabProductSearch.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdProductsList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStockSearch.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdProductLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpAlphabets
        '
        Me.grpAlphabets.Controls.Add(Me.cmdClose)
        Me.grpAlphabets.Location = New System.Drawing.Point(-2, 440)
        Me.grpAlphabets.Name = "grpAlphabets"
        Me.grpAlphabets.Size = New System.Drawing.Size(971, 315)
        Me.grpAlphabets.Controls.SetChildIndex(Me.cmdClose, 0)
        '
        'grpNumbers
        '
        Me.grpNumbers.Location = New System.Drawing.Point(-1, 344)
        Me.grpNumbers.Name = "grpNumbers"
        Me.grpNumbers.Size = New System.Drawing.Size(971, 113)
        '
        'TabSearch
        '
        Me.TabSearch.Controls.Add(Me.tabProductSearch)
        Me.TabSearch.Controls.Add(Me.tabStockSearch)
        Me.TabSearch.Location = New System.Drawing.Point(-1, 1)
        Me.TabSearch.Name = "TabSearch"
        Me.TabSearch.Padding = New System.Drawing.Point(201, 3)
        Me.TabSearch.SelectedIndex = 0
        Me.TabSearch.Size = New System.Drawing.Size(968, 343)
        Me.TabSearch.TabIndex = 38
        '
        'tabProductSearch
        '
        Me.tabProductSearch.Controls.Add(Me.Panel1)
        Me.tabProductSearch.Location = New System.Drawing.Point(4, 22)
        Me.tabProductSearch.Name = "tabProductSearch"
        Me.tabProductSearch.Size = New System.Drawing.Size(960, 317)
        Me.tabProductSearch.TabIndex = 0
        Me.tabProductSearch.Text = "Product Search"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.grdProductsList)
        Me.Panel1.Location = New System.Drawing.Point(3, -16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(955, 334)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(214, Byte), CType(241, Byte), CType(250, Byte))
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtCentralCode)
        Me.GroupBox2.Controls.Add(Me.cmdSelect)
        Me.GroupBox2.Controls.Add(Me.txtCategory)
        Me.GroupBox2.Controls.Add(Me.cmdShowStock)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtDescription)
        Me.GroupBox2.Controls.Add(Me.cmdClear)
        Me.GroupBox2.Controls.Add(Me.cmdSearch)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtProductName)
        Me.GroupBox2.Controls.Add(Me.txtProductCode)
        Me.GroupBox2.Location = New System.Drawing.Point(-1, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(952, 103)
        Me.GroupBox2.TabIndex = 42
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Enter Your Search Criteria"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(214, Byte), CType(241, Byte), CType(250, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 18)
        Me.Label4.TabIndex = 112
        Me.Label4.Text = "Product Code"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCentralCode
        '
        Me.txtCentralCode.BackColor = System.Drawing.Color.White
        Me.txtCentralCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCentralCode.Location = New System.Drawing.Point(111, 79)
        Me.txtCentralCode.MaxLength = 50
        Me.txtCentralCode.Name = "txtCentralCode"
        Me.txtCentralCode.Size = New System.Drawing.Size(192, 20)
        Me.txtCentralCode.TabIndex = 2
        Me.txtCentralCode.Text = ""
        '
        'cmdSelect
        '
        Me.cmdSelect.BackColor = System.Drawing.Color.FromArgb(CType(61, Byte), CType(117, Byte), CType(177, Byte))
        Me.cmdSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelect.ForeColor = System.Drawing.Color.White
        Me.cmdSelect.Location = New System.Drawing.Point(863, 26)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(79, 44)
        Me.cmdSelect.TabIndex = 8
        Me.cmdSelect.Text = "&Select"
        '
        'txtCategory
        '
        Me.txtCategory.BackColor = System.Drawing.Color.White
        Me.txtCategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCategory.Location = New System.Drawing.Point(406, 50)
        Me.txtCategory.MaxLength = 50
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(192, 20)
        Me.txtCategory.TabIndex = 4
        Me.txtCategory.Text = ""
        '
        'cmdShowStock
        '
        Me.cmdShowStock.BackColor = System.Drawing.Color.FromArgb(CType(61, Byte), CType(117, Byte), CType(177, Byte))
        Me.cmdShowStock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdShowStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowStock.ForeColor = System.Drawing.Color.White
        Me.cmdShowStock.Location = New System.Drawing.Point(778, 26)
        Me.cmdShowStock.Name = "cmdShowStock"
        Me.cmdShowStock.Size = New System.Drawing.Size(79, 44)
        Me.cmdShowStock.TabIndex = 7
        Me.cmdShowStock.Text = "Show &Stock"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(214, Byte), CType(241, Byte), CType(250, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 24)
        Me.Label1.TabIndex = 109
        Me.Label1.Text = "Bar Code"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(214, Byte), CType(241, Byte), CType(250, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 24)
        Me.Label3.TabIndex = 108
        Me.Label3.Text = "Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(214, Byte), CType(241, Byte), CType(250, Byte))
        Me.Label6.Location = New System.Drawing.Point(316, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 24)
        Me.Label6.TabIndex = 105
        Me.Label6.Text = "Description"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.White
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.Location = New System.Drawing.Point(406, 22)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(192, 20)
        Me.txtDescription.TabIndex = 3
        Me.txtDescription.Text = ""
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.Color.FromArgb(CType(61, Byte), CType(117, Byte), CType(177, Byte))
        Me.cmdClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.ForeColor = System.Drawing.Color.White
        Me.cmdClear.Location = New System.Drawing.Point(693, 26)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(79, 44)
        Me.cmdClear.TabIndex = 6
        Me.cmdClear.Text = "C&lear"
        '
        'cmdSearch
        '
        Me.cmdSearch.BackColor = System.Drawing.Color.FromArgb(CType(61, Byte), CType(117, Byte), CType(177, Byte))
        Me.cmdSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSearch.ForeColor = System.Drawing.Color.White
        Me.cmdSearch.Location = New System.Drawing.Point(608, 26)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(79, 44)
        Me.cmdSearch.TabIndex = 5
        Me.cmdSearch.Text = "S&earch"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(214, Byte), CType(241, Byte), CType(250, Byte))
        Me.Label7.Location = New System.Drawing.Point(316, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 24)
        Me.Label7.TabIndex = 87
        Me.Label7.Text = "Category "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProductName
        '
        Me.txtProductName.BackColor = System.Drawing.Color.White
        Me.txtProductName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProductName.Location = New System.Drawing.Point(111, 50)
        Me.txtProductName.MaxLength = 50
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.Size = New System.Drawing.Size(192, 20)
        Me.txtProductName.TabIndex = 1
        Me.txtProductName.Text = ""
        '
        'txtProductCode
        '
        Me.txtProductCode.BackColor = System.Drawing.Color.White
        Me.txtProductCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProductCode.Location = New System.Drawing.Point(112, 23)
        Me.txtProductCode.MaxLength = 20
        Me.txtProductCode.Name = "txtProductCode"
        Me.txtProductCode.Size = New System.Drawing.Size(192, 20)
        Me.txtProductCode.TabIndex = 0
        Me.txtProductCode.Text = ""
        '
        'grdProductsList
        '
        Me.grdProductsList.BackColor = System.Drawing.SystemColors.Window
        Me.grdProductsList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdProductsList.ColumnInfo = "9,1,0,0,0,75,Columns:0{Width:1;}" & vbTab & "1{Caption:""Sr.No."";}" & vbTab & "2{Caption:""Product Code"";AllowEditing:False;}" & vbTab & "3{Width:100;Caption:""Bar Code"";AllowEditing:False;}" & vbTab & "4{Width:151;Caption:""Name"";AllowEditing:False;}" & vbTab & "5{Width:295;Caption:""Description"";}" & vbTab & "6{Width:0;Caption:""Available Stock"";Visible:False;ImageAlign:CenterCenter;}" & vbTab & "7{Width:86;Caption:""Unit Of Sale"";}" & vbTab & "8{Width:140;Caption:""Main Category"";}" & vbTab
        Me.grdProductsList.ExtendLastCol = True
        Me.grdProductsList.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdProductsList.Location = New System.Drawing.Point(2, 119)
        Me.grdProductsList.Name = "grdProductsList"
        Me.grdProductsList.Rows.MinSize = 30
        Me.grdProductsList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdProductsList.Size = New System.Drawing.Size(951, 212)
        Me.grdProductsList.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Alternate{BackColor:214, 241, 250;}" & vbTab & "Fixed{BackColor:147, 205, 230;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & vbTab & "Highlight{BackColor:MidnightBlue;ForeColor:White;}" & vbTab & "Focus{BackColor:MidnightBlue;ForeColor:White;}" & vbTab & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & vbTab & "Frozen{BackColor:Beige;}" & vbTab & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & vbTab & "GrandTotal{BackColor:Black;ForeColor:White;}" & vbTab & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab)
        Me.grdProductsList.TabIndex = 7
        '
        'tabStockSearch
        '
        Me.tabStockSearch.Controls.Add(Me.Panel2)
        Me.tabStockSearch.Location = New System.Drawing.Point(4, 22)
        Me.tabStockSearch.Name = "tabStockSearch"
        Me.tabStockSearch.Size = New System.Drawing.Size(960, 317)
        Me.tabStockSearch.TabIndex = 1
        Me.tabStockSearch.Text = "Stock Search"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.grdProductLocations)
        Me.Panel2.Location = New System.Drawing.Point(1, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(955, 356)
        Me.Panel2.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(214, Byte), CType(241, Byte), CType(250, Byte))
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.txtProductQtyStockLocation)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(952, 71)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enter Your Search Criteria"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(214, Byte), CType(241, Byte), CType(250, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 24)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "Product Code"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(61, Byte), CType(117, Byte), CType(177, Byte))
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(416, 13)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(79, 44)
        Me.Button3.TabIndex = 11
        Me.Button3.Text = "C&lear"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(61, Byte), CType(117, Byte), CType(177, Byte))
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(324, 13)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(79, 44)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "S&earch"
        '
        'txtProductQtyStockLocation
        '
        Me.txtProductQtyStockLocation.BackColor = System.Drawing.Color.White
        Me.txtProductQtyStockLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProductQtyStockLocation.Location = New System.Drawing.Point(112, 25)
        Me.txtProductQtyStockLocation.MaxLength = 20
        Me.txtProductQtyStockLocation.Name = "txtProductQtyStockLocation"
        Me.txtProductQtyStockLocation.Size = New System.Drawing.Size(192, 20)
        Me.txtProductQtyStockLocation.TabIndex = 0
        Me.txtProductQtyStockLocation.Text = ""
        '
        'grdProductLocations
        '
        Me.grdProductLocations.BackColor = System.Drawing.SystemColors.Window
        Me.grdProductLocations.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdProductLocations.ColumnInfo = "6,1,0,0,0,75,Columns:0{Width:1;}" & vbTab & "1{Caption:""Sr.No"";TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab & "2{Width:100;Caption:""Central Code"";AllowEditing:False;TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & vbTab & "3{Width:469;Caption:""Description"";TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & vbTab & "4{Width:136;Caption:""Location"";TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & vbTab & "5{Width:140;Caption:""Available Stock "";TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab
        Me.grdProductLocations.ExtendLastCol = True
        Me.grdProductLocations.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdProductLocations.Location = New System.Drawing.Point(0, 72)
        Me.grdProductLocations.Name = "grdProductLocations"
        Me.grdProductLocations.Rows.MinSize = 30
        Me.grdProductLocations.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.grdProductLocations.Size = New System.Drawing.Size(953, 240)
        Me.grdProductLocations.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Alternate{BackColor:214, 241, 250;}" & vbTab & "Fixed{BackColor:147, 205, 230;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & vbTab & "Highlight{BackColor:MidnightBlue;ForeColor:White;}" & vbTab & "Focus{BackColor:MidnightBlue;ForeColor:White;}" & vbTab & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & vbTab & "Frozen{BackColor:Beige;}" & vbTab & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & vbTab & "GrandTotal{BackColor:Black;ForeColor:White;}" & vbTab & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab)
        Me.grdProductLocations.TabIndex = 39
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(205, Byte), CType(230, Byte))
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(46, 192)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(74, 74)
        Me.cmdClose.TabIndex = 32
        Me.cmdClose.Text = "Cl&ose"
        '
        'frmProductSalesSearch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(969, 753)
        Me.Controls.Add(Me.TabSearch)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProductSalesSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product Search"
        Me.Controls.SetChildIndex(Me.grpNumbers, 0)
        Me.Controls.SetChildIndex(Me.grpAlphabets, 0)
        Me.Controls.SetChildIndex(Me.TabSearch, 0)
        Me.grpAlphabets.ResumeLayout(False)
        Me.TabSearch.ResumeLayout(False)
        Me.tabProductSearch.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.grdProductsList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabStockSearch.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdProductLocations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
