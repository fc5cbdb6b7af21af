<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGoodsReturnList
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

    Friend WithEvents grdPurchaseOrderList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents tlbPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbSupplierList As System.Windows.Forms.ComboBox
    Friend WithEvents dtpPurchaseToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpPurchaseFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnPrintlabel As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents txtOrderRef As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGoodsReturnList))
        Me.grdPurchaseOrderList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.tlbPrint = New System.Windows.Forms.ToolBarButton
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtOrderRef = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbSupplierList = New System.Windows.Forms.ComboBox
        Me.dtpPurchaseToDate = New System.Windows.Forms.DateTimePicker
        Me.dtpPurchaseFromDate = New System.Windows.Forms.DateTimePicker
        Me.btnPrintlabel = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnModify = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        CType(Me.grdPurchaseOrderList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdPurchaseOrderList
        '
        Me.grdPurchaseOrderList.BackColor = System.Drawing.SystemColors.Window
        Me.grdPurchaseOrderList.ColumnInfo = resources.GetString("grdPurchaseOrderList.ColumnInfo")
        Me.grdPurchaseOrderList.ExtendLastCol = True
        Me.grdPurchaseOrderList.Location = New System.Drawing.Point(0, 64)
        Me.grdPurchaseOrderList.Name = "grdPurchaseOrderList"
        Me.grdPurchaseOrderList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdPurchaseOrderList.Size = New System.Drawing.Size(845, 679)
        Me.grdPurchaseOrderList.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdPurchaseOrderList.Styles"))
        Me.grdPurchaseOrderList.TabIndex = 2
        '
        'tlbPrint
        '
        Me.tlbPrint.DropDownMenu = Me.ContextMenu1
        Me.tlbPrint.Name = "tlbPrint"
        Me.tlbPrint.Tag = "Print"
        Me.tlbPrint.Text = "Print"
        Me.tlbPrint.ToolTipText = "Print Purchase Order"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Suppliers Purchase Order"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Internal Purchase Order"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "Internal Purchase Order Other Currency"
        Me.MenuItem3.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(763, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 34)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Purchase Return List"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtOrderRef)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmdClear)
        Me.GroupBox1.Controls.Add(Me.cmdSearch)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbSupplierList)
        Me.GroupBox1.Controls.Add(Me.dtpPurchaseToDate)
        Me.GroupBox1.Controls.Add(Me.dtpPurchaseFromDate)
        Me.GroupBox1.Location = New System.Drawing.Point(442, -5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(403, 66)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'txtOrderRef
        '
        Me.txtOrderRef.Location = New System.Drawing.Point(289, 39)
        Me.txtOrderRef.Name = "txtOrderRef"
        Me.txtOrderRef.Size = New System.Drawing.Size(52, 20)
        Me.txtOrderRef.TabIndex = 38
        '
        'Label5
        '
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label5.Location = New System.Drawing.Point(292, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 20)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Order Ref"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(345, 40)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(51, 25)
        Me.cmdClear.TabIndex = 36
        Me.cmdClear.Text = "Clear"
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(345, 12)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(51, 25)
        Me.cmdSearch.TabIndex = 35
        Me.cmdSearch.Text = "Search"
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label4.Location = New System.Drawing.Point(3, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 20)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Supplier"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.Location = New System.Drawing.Point(152, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 20)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "To Date"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.Location = New System.Drawing.Point(5, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 20)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "From Date"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSupplierList
        '
        Me.cmbSupplierList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSupplierList.Location = New System.Drawing.Point(63, 39)
        Me.cmbSupplierList.Name = "cmbSupplierList"
        Me.cmbSupplierList.Size = New System.Drawing.Size(224, 21)
        Me.cmbSupplierList.TabIndex = 5
        '
        'dtpPurchaseToDate
        '
        Me.dtpPurchaseToDate.Checked = False
        Me.dtpPurchaseToDate.CustomFormat = "dd/MM/yy"
        Me.dtpPurchaseToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPurchaseToDate.Location = New System.Drawing.Point(199, 13)
        Me.dtpPurchaseToDate.Name = "dtpPurchaseToDate"
        Me.dtpPurchaseToDate.ShowCheckBox = True
        Me.dtpPurchaseToDate.Size = New System.Drawing.Size(86, 20)
        Me.dtpPurchaseToDate.TabIndex = 4
        Me.dtpPurchaseToDate.Value = New Date(2003, 11, 15, 0, 0, 0, 0)
        '
        'dtpPurchaseFromDate
        '
        Me.dtpPurchaseFromDate.Checked = False
        Me.dtpPurchaseFromDate.CustomFormat = "dd/MM/yy"
        Me.dtpPurchaseFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPurchaseFromDate.Location = New System.Drawing.Point(63, 13)
        Me.dtpPurchaseFromDate.Name = "dtpPurchaseFromDate"
        Me.dtpPurchaseFromDate.ShowCheckBox = True
        Me.dtpPurchaseFromDate.Size = New System.Drawing.Size(86, 20)
        Me.dtpPurchaseFromDate.TabIndex = 3
        Me.dtpPurchaseFromDate.Value = New Date(2003, 11, 15, 0, 0, 0, 0)
        '
        'btnPrintlabel
        '
        Me.btnPrintlabel.Location = New System.Drawing.Point(290, -1)
        Me.btnPrintlabel.Name = "btnPrintlabel"
        Me.btnPrintlabel.Size = New System.Drawing.Size(75, 65)
        Me.btnPrintlabel.TabIndex = 31
        Me.btnPrintlabel.Text = "Print"
        Me.btnPrintlabel.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(218, -1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 65)
        Me.btnClose.TabIndex = 30
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(146, -1)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 65)
        Me.btnDelete.TabIndex = 29
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(73, -1)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(75, 65)
        Me.btnModify.TabIndex = 28
        Me.btnModify.Text = "Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(0, -1)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 65)
        Me.btnAdd.TabIndex = 27
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmGoodsReturnList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(845, 742)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnPrintlabel)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grdPurchaseOrderList)
        Me.Name = "frmGoodsReturnList"
        CType(Me.grdPurchaseOrderList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
