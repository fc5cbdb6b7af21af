<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTillCategories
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
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents grdCategoriesList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmbTill As System.Windows.Forms.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTillCategories))
        Me.grdCategoriesList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbTill = New System.Windows.Forms.ComboBox
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.chkAll = New System.Windows.Forms.CheckBox
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        CType(Me.grdCategoriesList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdCategoriesList
        '
        Me.grdCategoriesList.BackColor = System.Drawing.SystemColors.Window
        Me.grdCategoriesList.ColumnInfo = resources.GetString("grdCategoriesList.ColumnInfo")
        Me.grdCategoriesList.ExtendLastCol = True
        Me.grdCategoriesList.Location = New System.Drawing.Point(0, 33)
        Me.grdCategoriesList.Name = "grdCategoriesList"
        Me.grdCategoriesList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ByColumn
        Me.grdCategoriesList.Size = New System.Drawing.Size(484, 528)
        Me.grdCategoriesList.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdCategoriesList.Styles"))
        Me.grdCategoriesList.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(96, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 16)
        Me.Label4.TabIndex = 147
        Me.Label4.Text = "TILL NO :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTill
        '
        Me.cmbTill.BackColor = System.Drawing.Color.Azure
        Me.cmbTill.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTill.ItemHeight = 13
        Me.cmbTill.Location = New System.Drawing.Point(164, 9)
        Me.cmbTill.Name = "cmbTill"
        Me.cmbTill.Size = New System.Drawing.Size(196, 21)
        Me.cmbTill.TabIndex = 148
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(0, 563)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(140, 46)
        Me.cmdClose.TabIndex = 149
        Me.cmdClose.Text = "Close"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(140, 563)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(140, 46)
        Me.cmdSave.TabIndex = 150
        Me.cmdSave.Text = "Save"
        '
        'chkAll
        '
        Me.chkAll.Location = New System.Drawing.Point(382, 12)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(99, 18)
        Me.chkAll.TabIndex = 151
        Me.chkAll.Text = "Check All"
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmTillCategories
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(482, 610)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmbTill)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.grdCategoriesList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmTillCategories"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Till Categories"
        CType(Me.grdCategoriesList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
End Class
