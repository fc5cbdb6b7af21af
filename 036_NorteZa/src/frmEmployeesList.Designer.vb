<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmployeesList
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents grdEmployeesList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btndelete As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grdEmployeesList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.lblCaption = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnModify = New System.Windows.Forms.Button
        Me.btndelete = New System.Windows.Forms.Button
        Me.btnclose = New System.Windows.Forms.Button
        CType(Me.grdEmployeesList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdEmployeesList
        '
        Me.grdEmployeesList.ExtendLastCol = True
        Me.grdEmployeesList.Location = New System.Drawing.Point(0, 63)
        Me.grdEmployeesList.Name = "grdEmployeesList"
        Me.grdEmployeesList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdEmployeesList.Size = New System.Drawing.Size(846, 560)
        Me.grdEmployeesList.TabIndex = 0
        '
        'lblCaption
        '
        Me.lblCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(690, 16)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(156, 24)
        Me.lblCaption.Text = "Employees List"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(8, 12)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(90, 40)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(104, 12)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(90, 40)
        Me.btnModify.TabIndex = 2
        Me.btnModify.Text = "&Modify"
        '
        'btndelete
        '
        Me.btndelete.Location = New System.Drawing.Point(200, 12)
        Me.btndelete.Name = "btndelete"
        Me.btndelete.Size = New System.Drawing.Size(90, 40)
        Me.btndelete.TabIndex = 3
        Me.btndelete.Text = "&Delete"
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(296, 12)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(90, 40)
        Me.btnclose.TabIndex = 4
        Me.btnclose.Text = "&Close"
        '
        'frmEmployeesList
        '
        Me.ClientSize = New System.Drawing.Size(848, 625)
        Me.Controls.Add(Me.grdEmployeesList)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btndelete)
        Me.Controls.Add(Me.btnclose)
        Me.Name = "frmEmployeesList"
        Me.Text = "Employees List"
        CType(Me.grdEmployeesList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
