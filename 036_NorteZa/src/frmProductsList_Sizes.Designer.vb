<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductsList_Sizes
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
    Friend WithEvents grdProductsList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblCaption As System.Windows.Forms.Label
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
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.grdProductsList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnModify = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProductsList, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblCaption.Text = "Clothing Products List"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'grdProductsList
        '
        Me.grdProductsList.AllowEditing = False
        Me.grdProductsList.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
        Me.grdProductsList.BackColor = System.Drawing.SystemColors.Window
        Me.grdProductsList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdProductsList.ExtendLastCol = True
        Me.grdProductsList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grdProductsList.Location = New System.Drawing.Point(0, 61)
        Me.grdProductsList.Name = "grdProductsList"
        Me.grdProductsList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdProductsList.Size = New System.Drawing.Size(844, 683)
        Me.grdProductsList.TabIndex = 1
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
        'frmProductsList_Sizes
        '
        Me.ClientSize = New System.Drawing.Size(845, 742)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.grdProductsList)
        Me.Name = "frmProductsList_Sizes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Clothing Products List"
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProductsList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
