Partial Class FrmPromoBundle1
    Inherits frmPromotionsHeader

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkStoresList As System.Windows.Forms.CheckedListBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents BtnAddType As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents LblCategory As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid3 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents C1flexgrid1 As C1.Win.C1FlexGrid.C1FlexGrid

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPromoBundle1))
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.BtnAddType = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.LblCategory = New System.Windows.Forms.Label
        Me.C1FlexGrid3 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.C1flexgrid1 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkStoresList = New System.Windows.Forms.CheckedListBox
        Me.Panel2.SuspendLayout()
        CType(Me.C1FlexGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1flexgrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Value = New Date(2015, 11, 3, 0, 0, 0, 0)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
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
        'txtPromotionName
        '
        Me.txtPromotionName.BackColor = System.Drawing.Color.White
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(214, 207)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Amount of Bundle"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(336, 208)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 32
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(162, 233)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 23)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Maximum Products of Bundle"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBox1.Location = New System.Drawing.Point(336, 234)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 34
        Me.ComboBox1.Visible = False
        '
        'BtnAddType
        '
        Me.BtnAddType.Location = New System.Drawing.Point(192, 448)
        Me.BtnAddType.Name = "BtnAddType"
        Me.BtnAddType.Size = New System.Drawing.Size(75, 40)
        Me.BtnAddType.TabIndex = 38
        Me.BtnAddType.Tag = "0"
        Me.BtnAddType.Text = "Add Category"
        Me.BtnAddType.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(440, 472)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 23)
        Me.Button1.TabIndex = 40
        Me.Button1.Text = "Add Product"
        Me.Button1.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(600, 472)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(96, 23)
        Me.Button3.TabIndex = 41
        Me.Button3.Text = "Delete Product"
        Me.Button3.Visible = False
        '
        'LblCategory
        '
        Me.LblCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCategory.Location = New System.Drawing.Point(480, 240)
        Me.LblCategory.Name = "LblCategory"
        Me.LblCategory.Size = New System.Drawing.Size(176, 23)
        Me.LblCategory.TabIndex = 43
        Me.LblCategory.Text = "categoryName"
        Me.LblCategory.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C1FlexGrid3
        '
        Me.C1FlexGrid3.BackColor = System.Drawing.SystemColors.Window
        Me.C1FlexGrid3.ColumnInfo = "5,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:37;Caption:""Sr No"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:119;Caption:""Produ" & _
            "ct Code"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:163;Caption:""Name"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:67;Caption:""Price"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.C1FlexGrid3.ExtendLastCol = True
        Me.C1FlexGrid3.Location = New System.Drawing.Point(352, 268)
        Me.C1FlexGrid3.Name = "C1FlexGrid3"
        Me.C1FlexGrid3.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FlexGrid3.Size = New System.Drawing.Size(424, 243)
        Me.C1FlexGrid3.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("C1FlexGrid3.Styles"))
        Me.C1FlexGrid3.TabIndex = 45
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(192, 448)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(64, 40)
        Me.Button4.TabIndex = 46
        Me.Button4.Tag = "0"
        Me.Button4.Text = "Edit Category"
        Me.Button4.Visible = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(632, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 23)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Day 1"
        Me.Label9.Visible = False
        '
        'C1flexgrid1
        '
        Me.C1flexgrid1.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1flexgrid1.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1flexgrid1.BackColor = System.Drawing.Color.White
        Me.C1flexgrid1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.C1flexgrid1.ColumnInfo = resources.GetString("C1flexgrid1.ColumnInfo")
        Me.C1flexgrid1.ExtendLastCol = True
        Me.C1flexgrid1.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1flexgrid1.Location = New System.Drawing.Point(8, 268)
        Me.C1flexgrid1.Name = "C1flexgrid1"
        Me.C1flexgrid1.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1flexgrid1.Size = New System.Drawing.Size(304, 93)
        Me.C1flexgrid1.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("C1flexgrid1.Styles"))
        Me.C1flexgrid1.TabIndex = 155
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.chkStoresList)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 364)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(251, 147)
        Me.GroupBox3.TabIndex = 156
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
        Me.chkStoresList.Location = New System.Drawing.Point(3, 14)
        Me.chkStoresList.Name = "chkStoresList"
        Me.chkStoresList.Size = New System.Drawing.Size(219, 94)
        Me.chkStoresList.TabIndex = 0
        '
        'FrmPromoBundle1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.C1flexgrid1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.C1FlexGrid3)
        Me.Controls.Add(Me.LblCategory)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BtnAddType)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label3)
        Me.Name = "FrmPromoBundle1"
        Me.Text = "PROMOTION FOR BUNDLE OF PRODUCTS OF FIXED PRICE"
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.TextBox1, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.ComboBox1, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.BtnAddType, 0)
        Me.Controls.SetChildIndex(Me.Button1, 0)
        Me.Controls.SetChildIndex(Me.Button3, 0)
        Me.Controls.SetChildIndex(Me.LblCategory, 0)
        Me.Controls.SetChildIndex(Me.C1FlexGrid3, 0)
        Me.Controls.SetChildIndex(Me.Button4, 0)
        Me.Controls.SetChildIndex(Me.Label9, 0)
        Me.Controls.SetChildIndex(Me.C1flexgrid1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox3, 0)
        Me.Panel2.ResumeLayout(False)
        CType(Me.C1FlexGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1flexgrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
