<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockConversion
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

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFromProduct As System.Windows.Forms.TextBox
    Friend WithEvents lblFromDescription As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFromQty As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtToProduct As System.Windows.Forms.TextBox
    Friend WithEvents lblToDescription As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtToQty As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
    Friend WithEvents cmdConvert As System.Windows.Forms.Button
    Friend WithEvents grdConversions As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFromProduct = New System.Windows.Forms.TextBox
        Me.lblFromDescription = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFromQty = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtToProduct = New System.Windows.Forms.TextBox
        Me.lblToDescription = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtToQty = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbLocation = New System.Windows.Forms.ComboBox
        Me.cmdConvert = New System.Windows.Forms.Button
        Me.grdConversions = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        CType(Me.grdConversions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(0, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 66)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(600, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(240, 24)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Stock Conversion"
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtFromProduct)
        Me.GroupBox1.Controls.Add(Me.lblFromDescription)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtFromQty)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtToProduct)
        Me.GroupBox1.Controls.Add(Me.lblToDescription)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtToQty)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbLocation)
        Me.GroupBox1.Controls.Add(Me.cmdConvert)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 68)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(844, 80)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.Text = "Convert Stock"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "From Product"
        '
        'txtFromProduct
        '
        Me.txtFromProduct.Location = New System.Drawing.Point(90, 20)
        Me.txtFromProduct.Name = "txtFromProduct"
        Me.txtFromProduct.Size = New System.Drawing.Size(110, 20)
        Me.txtFromProduct.TabIndex = 4
        Me.txtFromProduct.Text = ""
        '
        'lblFromDescription
        '
        Me.lblFromDescription.Location = New System.Drawing.Point(205, 20)
        Me.lblFromDescription.Name = "lblFromDescription"
        Me.lblFromDescription.Size = New System.Drawing.Size(250, 20)
        Me.lblFromDescription.TabIndex = 5
        Me.lblFromDescription.Text = ""
        Me.lblFromDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(465, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Qty"
        '
        'txtFromQty
        '
        Me.txtFromQty.Location = New System.Drawing.Point(495, 20)
        Me.txtFromQty.Name = "txtFromQty"
        Me.txtFromQty.Size = New System.Drawing.Size(60, 20)
        Me.txtFromQty.TabIndex = 7
        Me.txtFromQty.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "To Product"
        '
        'txtToProduct
        '
        Me.txtToProduct.Location = New System.Drawing.Point(90, 48)
        Me.txtToProduct.Name = "txtToProduct"
        Me.txtToProduct.Size = New System.Drawing.Size(110, 20)
        Me.txtToProduct.TabIndex = 9
        Me.txtToProduct.Text = ""
        '
        'lblToDescription
        '
        Me.lblToDescription.Location = New System.Drawing.Point(205, 48)
        Me.lblToDescription.Name = "lblToDescription"
        Me.lblToDescription.Size = New System.Drawing.Size(250, 20)
        Me.lblToDescription.TabIndex = 10
        Me.lblToDescription.Text = ""
        Me.lblToDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(465, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 20)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Qty"
        '
        'txtToQty
        '
        Me.txtToQty.Location = New System.Drawing.Point(495, 48)
        Me.txtToQty.Name = "txtToQty"
        Me.txtToQty.Size = New System.Drawing.Size(60, 20)
        Me.txtToQty.TabIndex = 12
        Me.txtToQty.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(565, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 20)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Location"
        '
        'cmbLocation
        '
        Me.cmbLocation.Location = New System.Drawing.Point(620, 20)
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(90, 21)
        Me.cmbLocation.TabIndex = 14
        Me.cmbLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmdConvert
        '
        Me.cmdConvert.Location = New System.Drawing.Point(720, 24)
        Me.cmdConvert.Name = "cmdConvert"
        Me.cmdConvert.Size = New System.Drawing.Size(110, 44)
        Me.cmdConvert.TabIndex = 15
        Me.cmdConvert.Text = "&Convert"
        Me.cmdConvert.UseVisualStyleBackColor = True
        '
        'grdConversions
        '
        Me.grdConversions.ColumnInfo = "8,1,0,0,0,85,Columns:" & "0{Width:1;}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:40;Caption:""Sr.No."";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "2{Width:120;Caption:""Date"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "3{Width:150;Caption:""Reference"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "4{Width:100;Caption:""Product Code"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "5{Width:220;Caption:""Description"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "6{Width:60;Caption:""Qty"";AllowEditing:False;DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "7{Width:80;Caption:""Location"";AllowEditing:False;}"
        Me.grdConversions.ExtendLastCol = True
        Me.grdConversions.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdConversions.AllowEditing = False
        Me.grdConversions.Location = New System.Drawing.Point(0, 150)
        Me.grdConversions.Name = "grdConversions"
        Me.grdConversions.Size = New System.Drawing.Size(844, 590)
        Me.grdConversions.TabIndex = 16
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmStockConversion
        '
        Me.ClientSize = New System.Drawing.Size(844, 742)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grdConversions)
        Me.Name = "frmStockConversion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stock Conversion"
        CType(Me.grdConversions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
