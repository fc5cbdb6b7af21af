<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFreelessPriceProduct
    Inherits NorteZa.frmPromotionsHeader

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFreelessPriceProduct))
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.grdPromotionGrid = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label9 = New System.Windows.Forms.Label
        Me.BtnAddPro = New System.Windows.Forms.Button
        Me.BtnDelPro = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkStoresList = New System.Windows.Forms.CheckedListBox
        Me.Panel2.SuspendLayout()
        CType(Me.grdPromotionGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(-1, 611)
        Me.Panel2.Size = New System.Drawing.Size(808, 62)
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdClose.ForeColor = System.Drawing.Color.White
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.cmdSave.ForeColor = System.Drawing.Color.White
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(128, 202)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(184, 23)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Total number of purchase products"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(160, 232)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 23)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Total No. of Free Products"
        '
        'ComboBox1
        '
        Me.ComboBox1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBox1.Location = New System.Drawing.Point(336, 202)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 33
        Me.ComboBox1.Text = "SELECT"
        '
        'ComboBox2
        '
        Me.ComboBox2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBox2.Location = New System.Drawing.Point(336, 232)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox2.TabIndex = 34
        Me.ComboBox2.Text = "SELECT"
        '
        'grdPromotionGrid
        '
        Me.grdPromotionGrid.BackColor = System.Drawing.SystemColors.Window
        Me.grdPromotionGrid.ColumnInfo = resources.GetString("grdPromotionGrid.ColumnInfo")
        Me.grdPromotionGrid.ExtendLastCol = True
        Me.grdPromotionGrid.Location = New System.Drawing.Point(-1, 258)
        Me.grdPromotionGrid.Name = "grdPromotionGrid"
        Me.grdPromotionGrid.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdPromotionGrid.Size = New System.Drawing.Size(804, 202)
        Me.grdPromotionGrid.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdPromotionGrid.Styles"))
        Me.grdPromotionGrid.TabIndex = 36
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(656, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 32)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "1 day"
        Me.Label9.Visible = False
        '
        'BtnAddPro
        '
        Me.BtnAddPro.Location = New System.Drawing.Point(488, 480)
        Me.BtnAddPro.Name = "BtnAddPro"
        Me.BtnAddPro.Size = New System.Drawing.Size(75, 23)
        Me.BtnAddPro.TabIndex = 38
        Me.BtnAddPro.Text = "Add Product"
        Me.BtnAddPro.Visible = False
        '
        'BtnDelPro
        '
        Me.BtnDelPro.Location = New System.Drawing.Point(608, 480)
        Me.BtnDelPro.Name = "BtnDelPro"
        Me.BtnDelPro.Size = New System.Drawing.Size(88, 23)
        Me.BtnDelPro.TabIndex = 39
        Me.BtnDelPro.Text = "Delete Product"
        Me.BtnDelPro.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.chkStoresList)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 460)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(251, 147)
        Me.GroupBox3.TabIndex = 40
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Promotions Applicable In"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(1, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(250, 32)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "* No need to check any store if it is applicable in all stores"
        '
        'chkStoresList
        '
        Me.chkStoresList.FormattingEnabled = True
        Me.chkStoresList.Location = New System.Drawing.Point(1, 14)
        Me.chkStoresList.Name = "chkStoresList"
        Me.chkStoresList.Size = New System.Drawing.Size(219, 94)
        Me.chkStoresList.TabIndex = 0
        '
        'FrmFreelessPriceProduct
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(802, 675)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BtnDelPro)
        Me.Controls.Add(Me.BtnAddPro)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.grdPromotionGrid)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Name = "FrmFreelessPriceProduct"
        Me.Text = "FREE LOW PRICE PRODUCT FOR LIST OF PURCHASES"
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.ComboBox1, 0)
        Me.Controls.SetChildIndex(Me.ComboBox2, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.grdPromotionGrid, 0)
        Me.Controls.SetChildIndex(Me.Label9, 0)
        Me.Controls.SetChildIndex(Me.BtnAddPro, 0)
        Me.Controls.SetChildIndex(Me.BtnDelPro, 0)
        Me.Controls.SetChildIndex(Me.GroupBox3, 0)
        Me.Panel2.ResumeLayout(False)
        CType(Me.grdPromotionGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents grdPromotionGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnAddPro As System.Windows.Forms.Button
    Friend WithEvents BtnDelPro As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkStoresList As System.Windows.Forms.CheckedListBox
End Class
