<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPromotionsList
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
    Friend WithEvents grdPromotionsList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents btnAddDiscount As System.Windows.Forms.Button
    Friend WithEvents btnAddBundle As System.Windows.Forms.Button
    Friend WithEvents btnAddFreeless As System.Windows.Forms.Button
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
        Me.grdPromotionsList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnAddDiscount = New System.Windows.Forms.Button
        Me.btnAddBundle = New System.Windows.Forms.Button
        Me.btnAddFreeless = New System.Windows.Forms.Button
        Me.btnModify = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPromotionsList, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblCaption.Text = "Promotions List"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'grdPromotionsList
        '
        Me.grdPromotionsList.AllowEditing = False
        Me.grdPromotionsList.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
        Me.grdPromotionsList.BackColor = System.Drawing.SystemColors.Window
        Me.grdPromotionsList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdPromotionsList.ExtendLastCol = True
        Me.grdPromotionsList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grdPromotionsList.Location = New System.Drawing.Point(0, 61)
        Me.grdPromotionsList.Name = "grdPromotionsList"
        Me.grdPromotionsList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdPromotionsList.Size = New System.Drawing.Size(844, 683)
        Me.grdPromotionsList.TabIndex = 1
        '
        'btnAddDiscount
        '
        Me.btnAddDiscount.Location = New System.Drawing.Point(0, -5)
        Me.btnAddDiscount.Name = "btnAddDiscount"
        Me.btnAddDiscount.Size = New System.Drawing.Size(62, 66)
        Me.btnAddDiscount.TabIndex = 18
        Me.btnAddDiscount.Text = "Discount"
        Me.btnAddDiscount.UseVisualStyleBackColor = True
        '
        'btnAddBundle
        '
        Me.btnAddBundle.Location = New System.Drawing.Point(60, -5)
        Me.btnAddBundle.Name = "btnAddBundle"
        Me.btnAddBundle.Size = New System.Drawing.Size(62, 66)
        Me.btnAddBundle.TabIndex = 19
        Me.btnAddBundle.Text = "Bundle"
        Me.btnAddBundle.UseVisualStyleBackColor = True
        '
        'btnAddFreeless
        '
        Me.btnAddFreeless.Location = New System.Drawing.Point(120, -5)
        Me.btnAddFreeless.Name = "btnAddFreeless"
        Me.btnAddFreeless.Size = New System.Drawing.Size(62, 66)
        Me.btnAddFreeless.TabIndex = 20
        Me.btnAddFreeless.Text = "Free Item"
        Me.btnAddFreeless.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(180, -5)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(62, 66)
        Me.btnModify.TabIndex = 21
        Me.btnModify.Text = "Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(240, -5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 66)
        Me.btnDelete.TabIndex = 22
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(300, -5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(62, 66)
        Me.btnClose.TabIndex = 23
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmPromotionsList
        '
        Me.ClientSize = New System.Drawing.Size(845, 742)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btnAddFreeless)
        Me.Controls.Add(Me.btnAddBundle)
        Me.Controls.Add(Me.btnAddDiscount)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.grdPromotionsList)
        Me.Name = "frmPromotionsList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Promotions List"
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPromotionsList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
