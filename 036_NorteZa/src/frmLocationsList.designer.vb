<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLocationsList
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
    Friend WithEvents grdCardTypesList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents ViewLocationsStock As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbClose1 As System.Windows.Forms.ToolBarButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnProductList As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btndelete As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLocationsList))
        Me.grdCardTypesList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.ViewLocationsStock = New System.Windows.Forms.ToolBarButton
        Me.tlbClose1 = New System.Windows.Forms.ToolBarButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnclose = New System.Windows.Forms.Button
        Me.btndelete = New System.Windows.Forms.Button
        Me.btnModify = New System.Windows.Forms.Button
        Me.btnProductList = New System.Windows.Forms.Button
        CType(Me.grdCardTypesList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdCardTypesList
        '
        Me.grdCardTypesList.BackColor = System.Drawing.SystemColors.Window
        Me.grdCardTypesList.ColumnInfo = resources.GetString("grdCardTypesList.ColumnInfo")
        Me.grdCardTypesList.ExtendLastCol = True
        Me.grdCardTypesList.Location = New System.Drawing.Point(0, 66)
        Me.grdCardTypesList.Name = "grdCardTypesList"
        Me.grdCardTypesList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdCardTypesList.Size = New System.Drawing.Size(844, 673)
        Me.grdCardTypesList.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdCardTypesList.Styles"))
        Me.grdCardTypesList.TabIndex = 4
        '
        'ViewLocationsStock
        '
        Me.ViewLocationsStock.Name = "ViewLocationsStock"
        Me.ViewLocationsStock.Tag = "Locations Stock"
        Me.ViewLocationsStock.Text = "Products List"
        Me.ViewLocationsStock.ToolTipText = "Locations Stock"
        '
        'tlbClose1
        '
        Me.tlbClose1.Name = "tlbClose1"
        Me.tlbClose1.Tag = "Close"
        Me.tlbClose1.Text = "Close"
        Me.tlbClose1.ToolTipText = "Close"
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(711, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 24)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Locations List"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(0, -1)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 66)
        Me.btnAdd.TabIndex = 21
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(293, -1)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 66)
        Me.btnclose.TabIndex = 24
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btndelete
        '
        Me.btndelete.Location = New System.Drawing.Point(146, -1)
        Me.btndelete.Name = "btndelete"
        Me.btndelete.Size = New System.Drawing.Size(76, 66)
        Me.btndelete.TabIndex = 23
        Me.btndelete.Text = "Delete"
        Me.btndelete.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(73, -1)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(75, 66)
        Me.btnModify.TabIndex = 22
        Me.btnModify.Text = "Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnProductList
        '
        Me.btnProductList.Location = New System.Drawing.Point(220, -1)
        Me.btnProductList.Name = "btnProductList"
        Me.btnProductList.Size = New System.Drawing.Size(75, 66)
        Me.btnProductList.TabIndex = 25
        Me.btnProductList.Text = "Products List"
        Me.btnProductList.UseVisualStyleBackColor = True
        '
        'frmLocationsList
        '
        Me.ClientSize = New System.Drawing.Size(844, 742)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnProductList)
        Me.Controls.Add(Me.btndelete)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.grdCardTypesList)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmLocationsList"
        CType(Me.grdCardTypesList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
