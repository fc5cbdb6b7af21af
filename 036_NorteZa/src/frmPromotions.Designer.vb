<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPromotions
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

    Friend WithEvents txtSearchValue As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents grdBuyingProducts As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbProduct3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbProduct2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents cmbProduct1 As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPromotions))
        Me.txtSearchValue = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.grdBuyingProducts = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbProduct3 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbProduct2 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbProduct1 = New System.Windows.Forms.ComboBox
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        CType(Me.grdBuyingProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSearchValue
        '
        Me.txtSearchValue.BackColor = System.Drawing.Color.White
        Me.txtSearchValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchValue.Location = New System.Drawing.Point(88, 77)
        Me.txtSearchValue.MaxLength = 50
        Me.txtSearchValue.Multiline = True
        Me.txtSearchValue.Name = "txtSearchValue"
        Me.txtSearchValue.Size = New System.Drawing.Size(560, 40)
        Me.txtSearchValue.TabIndex = 179
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 32)
        Me.Label5.TabIndex = 178
        Me.Label5.Text = "Product Description"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(336, 413)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 48)
        Me.Button1.TabIndex = 177
        Me.Button1.Text = "&Close"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(224, 413)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(108, 48)
        Me.cmdSave.TabIndex = 176
        Me.cmdSave.Text = "&Save"
        '
        'grdBuyingProducts
        '
        Me.grdBuyingProducts.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.RestrictCols
        Me.grdBuyingProducts.BackColor = System.Drawing.SystemColors.Window
        Me.grdBuyingProducts.ColumnInfo = resources.GetString("grdBuyingProducts.ColumnInfo")
        Me.grdBuyingProducts.ExtendLastCol = True
        Me.grdBuyingProducts.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
        Me.grdBuyingProducts.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdBuyingProducts.Location = New System.Drawing.Point(24, 125)
        Me.grdBuyingProducts.Name = "grdBuyingProducts"
        Me.grdBuyingProducts.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.grdBuyingProducts.Size = New System.Drawing.Size(624, 272)
        Me.grdBuyingProducts.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdBuyingProducts.Styles"))
        Me.grdBuyingProducts.TabIndex = 175
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(448, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 22)
        Me.Label3.TabIndex = 174
        Me.Label3.Text = "Product"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbProduct3
        '
        Me.cmbProduct3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProduct3.Location = New System.Drawing.Point(512, 45)
        Me.cmbProduct3.Name = "cmbProduct3"
        Me.cmbProduct3.Size = New System.Drawing.Size(136, 21)
        Me.cmbProduct3.TabIndex = 173
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(240, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 22)
        Me.Label2.TabIndex = 172
        Me.Label2.Text = "Product"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbProduct2
        '
        Me.cmbProduct2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProduct2.Location = New System.Drawing.Point(304, 45)
        Me.cmbProduct2.Name = "cmbProduct2"
        Me.cmbProduct2.Size = New System.Drawing.Size(136, 21)
        Me.cmbProduct2.TabIndex = 171
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(272, -3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 24)
        Me.Label1.TabIndex = 170
        Me.Label1.Text = "Promotions"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 22)
        Me.Label4.TabIndex = 169
        Me.Label4.Text = "Product"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbProduct1
        '
        Me.cmbProduct1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProduct1.Location = New System.Drawing.Point(88, 45)
        Me.cmbProduct1.Name = "cmbProduct1"
        Me.cmbProduct1.Size = New System.Drawing.Size(144, 21)
        Me.cmbProduct1.TabIndex = 168
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmPromotions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(672, 474)
        Me.Controls.Add(Me.txtSearchValue)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.grdBuyingProducts)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbProduct3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbProduct2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbProduct1)
        Me.Name = "frmPromotions"
        Me.Text = "frmPromotions"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdBuyingProducts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
