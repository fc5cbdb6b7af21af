<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSubCategoriesList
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

    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents grdSubCategoriesList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents cmbCategoryLevel1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblCategoryName As System.Windows.Forms.Label
    Friend WithEvents txtCategoryName As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblCaption = New System.Windows.Forms.Label
        Me.lblCategory = New System.Windows.Forms.Label
        Me.cmbCategoryLevel1 = New System.Windows.Forms.ComboBox
        Me.lblCategoryName = New System.Windows.Forms.Label
        Me.txtCategoryName = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.grdSubCategoriesList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnModify = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSubCategoriesList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCaption
        '
        Me.lblCaption.AutoEllipsis = True
        Me.lblCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(597, 15)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(236, 24)
        Me.lblCaption.TabIndex = 17
        Me.lblCaption.Text = "Sub Categories List"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'grdSubCategoriesList
        '
        Me.grdSubCategoriesList.AllowEditing = False
        Me.grdSubCategoriesList.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
        Me.grdSubCategoriesList.BackColor = System.Drawing.SystemColors.Window
        Me.grdSubCategoriesList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdSubCategoriesList.ExtendLastCol = True
        Me.grdSubCategoriesList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grdSubCategoriesList.Location = New System.Drawing.Point(0, 100)
        Me.grdSubCategoriesList.Name = "grdSubCategoriesList"
        Me.grdSubCategoriesList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdSubCategoriesList.Size = New System.Drawing.Size(844, 644)
        Me.grdSubCategoriesList.TabIndex = 1
        '
        'lblCategory
        '
        Me.lblCategory.Location = New System.Drawing.Point(8, 70)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(90, 21)
        Me.lblCategory.TabIndex = 2
        Me.lblCategory.Text = "Category"
        '
        'cmbCategoryLevel1
        '
        Me.cmbCategoryLevel1.Location = New System.Drawing.Point(100, 70)
        Me.cmbCategoryLevel1.Name = "cmbCategoryLevel1"
        Me.cmbCategoryLevel1.Size = New System.Drawing.Size(200, 21)
        Me.cmbCategoryLevel1.TabIndex = 3
        '
        'lblCategoryName
        '
        Me.lblCategoryName.Location = New System.Drawing.Point(310, 70)
        Me.lblCategoryName.Name = "lblCategoryName"
        Me.lblCategoryName.Size = New System.Drawing.Size(90, 21)
        Me.lblCategoryName.TabIndex = 4
        Me.lblCategoryName.Text = "Sub Category"
        '
        'txtCategoryName
        '
        Me.txtCategoryName.Location = New System.Drawing.Point(400, 70)
        Me.txtCategoryName.Name = "txtCategoryName"
        Me.txtCategoryName.Size = New System.Drawing.Size(180, 21)
        Me.txtCategoryName.TabIndex = 5
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(590, 70)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(80, 21)
        Me.lblDescription.TabIndex = 6
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(670, 70)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(170, 21)
        Me.txtDescription.TabIndex = 7
        Me.cmbCategoryLevel1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCategoryName.MaxLength = 50
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(0, -5)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(62, 66)
        Me.btnAdd.TabIndex = 18
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(60, -5)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(62, 66)
        Me.btnModify.TabIndex = 19
        Me.btnModify.Text = "Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(120, -5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 66)
        Me.btnDelete.TabIndex = 20
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(180, -5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(62, 66)
        Me.btnClose.TabIndex = 21
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmSubCategoriesList
        '
        Me.ClientSize = New System.Drawing.Size(845, 742)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lblCategory)
        Me.Controls.Add(Me.cmbCategoryLevel1)
        Me.Controls.Add(Me.lblCategoryName)
        Me.Controls.Add(Me.txtCategoryName)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.grdSubCategoriesList)
        Me.Name = "frmSubCategoriesList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Sub Categories List"
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSubCategoriesList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
