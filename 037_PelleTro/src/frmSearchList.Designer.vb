<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchList
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchList))
        Me.grdSearchGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
		Me.Panel2 = New System.Windows.Forms.Panel
		Me.cmdNew = New System.Windows.Forms.Button
		Me.cmdClose = New System.Windows.Forms.Button
		Me.cmdSelect = New System.Windows.Forms.Button
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.cmbSearchBy = New System.Windows.Forms.ComboBox
		Me.cmdClear = New System.Windows.Forms.Button
		Me.cmdSearch = New System.Windows.Forms.Button
		Me.txtSearchValue = New System.Windows.Forms.TextBox
		Me.dtpToDate = New System.Windows.Forms.DateTimePicker
		Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
		Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        CType(Me.grdSearchGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel2.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'grdSearchGrid
		'
        Me.grdSearchGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
		Me.grdSearchGrid.BackColor = System.Drawing.Color.White
        Me.grdSearchGrid.ColumnInfo = resources.GetString("grdSearchGrid.ColumnInfo")
        Me.grdSearchGrid.ExtendLastCol = True
        Me.grdSearchGrid.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdSearchGrid.Location = New System.Drawing.Point(-4, 60)
		Me.grdSearchGrid.Name = "grdSearchGrid"
		Me.grdSearchGrid.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
		Me.grdSearchGrid.Size = New System.Drawing.Size(794, 445)
		Me.grdSearchGrid.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdSearchGrid.Styles"))
		Me.grdSearchGrid.TabIndex = 33
		'
		'Panel2
		'
		Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
		Me.Panel2.Controls.Add(Me.cmdNew)
		Me.Panel2.Controls.Add(Me.cmdClose)
		Me.Panel2.Controls.Add(Me.cmdSelect)
		Me.Panel2.Location = New System.Drawing.Point(-2, 513)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(798, 62)
		Me.Panel2.TabIndex = 34
		'
		'cmdNew
		'
		Me.cmdNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdNew.Location = New System.Drawing.Point(643, 6)
		Me.cmdNew.Name = "cmdNew"
		Me.cmdNew.Size = New System.Drawing.Size(148, 48)
		Me.cmdNew.TabIndex = 20
		Me.cmdNew.Text = "&New"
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
		Me.GroupBox1.BackColor = System.Drawing.Color.White
		Me.GroupBox1.Controls.Add(Me.Label5)
		Me.GroupBox1.Controls.Add(Me.Label4)
		Me.GroupBox1.Controls.Add(Me.cmbSearchBy)
		Me.GroupBox1.Controls.Add(Me.cmdClear)
		Me.GroupBox1.Controls.Add(Me.cmdSearch)
		Me.GroupBox1.Controls.Add(Me.txtSearchValue)
		Me.GroupBox1.Controls.Add(Me.dtpToDate)
		Me.GroupBox1.Controls.Add(Me.dtpFromDate)
		Me.GroupBox1.Location = New System.Drawing.Point(-1, -1)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(794, 58)
		Me.GroupBox1.TabIndex = 35
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Enter Your Search Criteria"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.White
		Me.Label5.Location = New System.Drawing.Point(24, 20)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(57, 24)
		Me.Label5.TabIndex = 109
		Me.Label5.Text = "Search By"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.White
		Me.Label4.Location = New System.Drawing.Point(270, 22)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(64, 24)
		Me.Label4.TabIndex = 108
		Me.Label4.Text = "Enter Value"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cmbSearchBy
		'
		Me.cmbSearchBy.BackColor = System.Drawing.Color.White
		Me.cmbSearchBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbSearchBy.ItemHeight = 13
		Me.cmbSearchBy.Location = New System.Drawing.Point(88, 22)
		Me.cmbSearchBy.Name = "cmbSearchBy"
		Me.cmbSearchBy.Size = New System.Drawing.Size(177, 21)
		Me.cmbSearchBy.TabIndex = 0
		'
		'cmdClear
		'
		Me.cmdClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
		Me.cmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClear.Location = New System.Drawing.Point(728, 17)
		Me.cmdClear.Name = "cmdClear"
		Me.cmdClear.Size = New System.Drawing.Size(61, 33)
		Me.cmdClear.TabIndex = 5
		Me.cmdClear.Text = "C&lear"
		Me.cmdClear.UseVisualStyleBackColor = False
		'
		'cmdSearch
		'
		Me.cmdSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
		Me.cmdSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSearch.Location = New System.Drawing.Point(654, 17)
		Me.cmdSearch.Name = "cmdSearch"
		Me.cmdSearch.Size = New System.Drawing.Size(65, 33)
		Me.cmdSearch.TabIndex = 4
		Me.cmdSearch.Text = "S&earch"
		Me.cmdSearch.UseVisualStyleBackColor = False
		'
		'txtSearchValue
		'
		Me.txtSearchValue.BackColor = System.Drawing.Color.White
		Me.txtSearchValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtSearchValue.Location = New System.Drawing.Point(336, 24)
		Me.txtSearchValue.MaxLength = 50
		Me.txtSearchValue.Name = "txtSearchValue"
		Me.txtSearchValue.Size = New System.Drawing.Size(314, 20)
		Me.txtSearchValue.TabIndex = 1
		'
		'dtpToDate
		'
		Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.dtpToDate.Location = New System.Drawing.Point(484, 24)
		Me.dtpToDate.Name = "dtpToDate"
		Me.dtpToDate.Size = New System.Drawing.Size(125, 20)
		Me.dtpToDate.TabIndex = 3
		Me.dtpToDate.Visible = False
		'
		'dtpFromDate
		'
		Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.dtpFromDate.Location = New System.Drawing.Point(336, 24)
		Me.dtpFromDate.Name = "dtpFromDate"
		Me.dtpFromDate.Size = New System.Drawing.Size(125, 20)
		Me.dtpFromDate.TabIndex = 2
		Me.dtpFromDate.Visible = False
		'
		'NetResize1
		'
		Me.NetResize1.ParentControl = Me
		'
		'frmSearchList
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(792, 573)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.Panel2)
		Me.Controls.Add(Me.grdSearchGrid)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSearchList"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Search List"
        CType(Me.grdSearchGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel2.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents cmdNew As System.Windows.Forms.Button
	Friend WithEvents cmdClose As System.Windows.Forms.Button
	Friend WithEvents cmdSelect As System.Windows.Forms.Button
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbSearchBy As System.Windows.Forms.ComboBox
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearchValue As System.Windows.Forms.TextBox
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents grdSearchGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
#End Region
End Class
