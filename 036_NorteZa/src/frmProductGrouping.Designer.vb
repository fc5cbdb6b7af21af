<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductGrouping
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtGroupName As System.Windows.Forms.TextBox
    Friend WithEvents txtGroupQty As System.Windows.Forms.TextBox
    Friend WithEvents txtGroupPrice As System.Windows.Forms.TextBox
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtProductCode As System.Windows.Forms.TextBox
    Friend WithEvents cmdAddProduct As System.Windows.Forms.Button
    Friend WithEvents grdGroupProducts As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtGroupName = New System.Windows.Forms.TextBox
        Me.txtGroupQty = New System.Windows.Forms.TextBox
        Me.txtGroupPrice = New System.Windows.Forms.TextBox
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.txtProductCode = New System.Windows.Forms.TextBox
        Me.cmdAddProduct = New System.Windows.Forms.Button
        Me.grdGroupProducts = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        CType(Me.grdGroupProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.Text = "Group Name"
        '
        'txtGroupName
        '
        Me.txtGroupName.Location = New System.Drawing.Point(120, 12)
        Me.txtGroupName.MaxLength = 100
        Me.txtGroupName.Name = "txtGroupName"
        Me.txtGroupName.Size = New System.Drawing.Size(360, 20)
        Me.txtGroupName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.Text = "Quantity"
        '
        'txtGroupQty
        '
        Me.txtGroupQty.Location = New System.Drawing.Point(120, 42)
        Me.txtGroupQty.Name = "txtGroupQty"
        Me.txtGroupQty.Size = New System.Drawing.Size(80, 20)
        Me.txtGroupQty.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(240, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.Text = "Group Price"
        '
        'txtGroupPrice
        '
        Me.txtGroupPrice.Location = New System.Drawing.Point(350, 42)
        Me.txtGroupPrice.Name = "txtGroupPrice"
        Me.txtGroupPrice.Size = New System.Drawing.Size(80, 20)
        Me.txtGroupPrice.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.Text = "Start Date"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpStartDate.Location = New System.Drawing.Point(120, 72)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpStartDate.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(240, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.Text = "End Date"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEndDate.Location = New System.Drawing.Point(350, 72)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpEndDate.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.Text = "Product Code"
        '
        'txtProductCode
        '
        Me.txtProductCode.Location = New System.Drawing.Point(120, 105)
        Me.txtProductCode.Name = "txtProductCode"
        Me.txtProductCode.Size = New System.Drawing.Size(200, 20)
        Me.txtProductCode.TabIndex = 5
        '
        'cmdAddProduct
        '
        Me.cmdAddProduct.Location = New System.Drawing.Point(330, 102)
        Me.cmdAddProduct.Name = "cmdAddProduct"
        Me.cmdAddProduct.Size = New System.Drawing.Size(100, 26)
        Me.cmdAddProduct.TabIndex = 6
        Me.cmdAddProduct.Text = "&Add Product"
        '
        'grdGroupProducts
        '
        Me.grdGroupProducts.AllowEditing = False
        Me.grdGroupProducts.ExtendLastCol = True
        Me.grdGroupProducts.Location = New System.Drawing.Point(0, 138)
        Me.grdGroupProducts.Name = "grdGroupProducts"
        Me.grdGroupProducts.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdGroupProducts.Size = New System.Drawing.Size(500, 300)
        Me.grdGroupProducts.TabIndex = 7
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(0, 444)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(140, 46)
        Me.cmdClose.TabIndex = 9
        Me.cmdClose.Text = "&Close"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(140, 444)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(140, 46)
        Me.cmdSave.TabIndex = 8
        Me.cmdSave.Text = "&Save"
        '
        'frmProductGrouping
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(500, 492)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.grdGroupProducts)
        Me.Controls.Add(Me.cmdAddProduct)
        Me.Controls.Add(Me.txtProductCode)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtpStartDate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtGroupPrice)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtGroupQty)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtGroupName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProductGrouping"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product Grouping"
        CType(Me.grdGroupProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
