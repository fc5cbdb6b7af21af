<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomersList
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
    Friend WithEvents tlbShowAll As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbSearch As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbClose1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents grdCustomers As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents tlbShowSales As System.Windows.Forms.ToolBarButton
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomersList))
        Me.tlbShowAll = New System.Windows.Forms.ToolBarButton()
        Me.tlbSearch = New System.Windows.Forms.ToolBarButton()
        Me.tlbClose1 = New System.Windows.Forms.ToolBarButton()
        Me.grdCustomers = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.tlbShowSales = New System.Windows.Forms.ToolBarButton()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        CType(Me.grdCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlbShowAll
        '
        Me.tlbShowAll.Name = "tlbShowAll"
        '
        'tlbSearch
        '
        Me.tlbSearch.Name = "tlbSearch"
        '
        'tlbClose1
        '
        Me.tlbClose1.Name = "tlbClose1"
        '
        'grdCustomers
        '
        Me.grdCustomers.BackColor = System.Drawing.SystemColors.Window
        Me.grdCustomers.ColumnInfo = resources.GetString("grdCustomers.ColumnInfo")
        Me.grdCustomers.ExtendLastCol = True
        Me.grdCustomers.Location = New System.Drawing.Point(-1, 57)
        Me.grdCustomers.Name = "grdCustomers"
        Me.grdCustomers.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdCustomers.Size = New System.Drawing.Size(844, 681)
        Me.grdCustomers.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdCustomers.Styles"))
        Me.grdCustomers.TabIndex = 1
        '
        'tlbShowSales
        '
        Me.tlbShowSales.Name = "tlbShowSales"
        Me.tlbShowSales.Tag = "Sales"
        Me.tlbShowSales.Text = "Payment/Sales"
        Me.tlbShowSales.ToolTipText = "Customer Payment / Sales History"
        Me.tlbShowSales.Visible = False
        '
        'lblCaption
        '
        Me.lblCaption.AutoEllipsis = True
        Me.lblCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(708, 23)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(135, 24)
        Me.lblCaption.TabIndex = 21
        Me.lblCaption.Text = "Customer List"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(364, -3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 60)
        Me.Button3.TabIndex = 41
        Me.Button3.Text = "Close"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(145, -3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 60)
        Me.Button2.TabIndex = 40
        Me.Button2.Text = "Delete"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(72, -3)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(75, 60)
        Me.btnModify.TabIndex = 39
        Me.btnModify.Text = "Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(-1, -3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 60)
        Me.btnAdd.TabIndex = 38
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(218, -3)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 60)
        Me.btnShowAll.TabIndex = 42
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(291, -3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 60)
        Me.btnSearch.TabIndex = 43
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'frmCustomersList
        '
        Me.ClientSize = New System.Drawing.Size(844, 742)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnShowAll)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.grdCustomers)
        Me.Name = "frmCustomersList"
        CType(Me.grdCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
End Class
