<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGoodsReceivedNoteList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnAddWOPO As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbSupplierList As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtGRNRef As System.Windows.Forms.TextBox
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents grdGRNList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnAddWOPO = New System.Windows.Forms.Button
        Me.btnView = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbSupplierList = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtGRNRef = New System.Windows.Forms.TextBox
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.cmdClear = New System.Windows.Forms.Button
        Me.grdGRNList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        CType(Me.grdGRNList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(0, 0)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 66)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "Receive Order"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnAddWOPO
        '
        Me.btnAddWOPO.Location = New System.Drawing.Point(75, 0)
        Me.btnAddWOPO.Name = "btnAddWOPO"
        Me.btnAddWOPO.Size = New System.Drawing.Size(75, 66)
        Me.btnAddWOPO.TabIndex = 1
        Me.btnAddWOPO.Text = "Receive without Order"
        Me.btnAddWOPO.UseVisualStyleBackColor = True
        '
        'btnView
        '
        Me.btnView.Location = New System.Drawing.Point(150, 0)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(75, 66)
        Me.btnView.TabIndex = 2
        Me.btnView.Text = "View"
        Me.btnView.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(225, 0)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 66)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(300, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 66)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(600, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(240, 24)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Goods Received Notes"
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtpFromDate)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtpToDate)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbSupplierList)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtGRNRef)
        Me.GroupBox1.Controls.Add(Me.cmdSearch)
        Me.GroupBox1.Controls.Add(Me.cmdClear)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 68)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(844, 60)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.Text = "Search"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "From"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Location = New System.Drawing.Point(48, 22)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpFromDate.TabIndex = 8
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpFromDate.ShowCheckBox = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(166, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 20)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "To"
        '
        'dtpToDate
        '
        Me.dtpToDate.Location = New System.Drawing.Point(192, 22)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpToDate.TabIndex = 10
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpToDate.ShowCheckBox = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(310, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 20)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Supplier"
        '
        'cmbSupplierList
        '
        Me.cmbSupplierList.Location = New System.Drawing.Point(366, 22)
        Me.cmbSupplierList.Name = "cmbSupplierList"
        Me.cmbSupplierList.Size = New System.Drawing.Size(170, 21)
        Me.cmbSupplierList.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(544, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 20)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "GRN Ref"
        '
        'txtGRNRef
        '
        Me.txtGRNRef.Location = New System.Drawing.Point(614, 22)
        Me.txtGRNRef.Name = "txtGRNRef"
        Me.txtGRNRef.Size = New System.Drawing.Size(100, 20)
        Me.txtGRNRef.TabIndex = 14
        Me.txtGRNRef.Text = ""
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(720, 18)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(55, 28)
        Me.cmdSearch.TabIndex = 15
        Me.cmdSearch.Text = "&Search"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(780, 18)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(55, 28)
        Me.cmdClear.TabIndex = 16
        Me.cmdClear.Text = "C&lear"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'grdGRNList
        '
        Me.grdGRNList.ColumnInfo = "8,1,0,0,0,85,Columns:" & "0{Width:1;}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:40;Caption:""Sr.No."";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "2{Width:190;Caption:""GRN No"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "3{Width:120;Caption:""GRN Date"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "4{Width:190;Caption:""Order Ref"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "5{Width:90;Caption:""Supplier"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "6{Width:130;Caption:""Status"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "7{Width:90;Caption:""Supplier Inv Ref"";AllowEditing:False;}"
        Me.grdGRNList.ExtendLastCol = True
        Me.grdGRNList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdGRNList.AllowEditing = False
        Me.grdGRNList.Location = New System.Drawing.Point(0, 130)
        Me.grdGRNList.Name = "grdGRNList"
        Me.grdGRNList.Size = New System.Drawing.Size(844, 610)
        Me.grdGRNList.TabIndex = 17
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmGoodsReceivedNoteList
        '
        Me.ClientSize = New System.Drawing.Size(844, 742)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnAddWOPO)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grdGRNList)
        Me.Name = "frmGoodsReceivedNoteList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Goods Received Notes"
        CType(Me.grdGRNList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
