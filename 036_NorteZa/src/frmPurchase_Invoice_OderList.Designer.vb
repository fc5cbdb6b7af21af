<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPurchase_Invoice_OderList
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

    Friend WithEvents grdPurchaseOrderList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents tlbPrint As System.Windows.Forms.ToolBarButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPurchase_Invoice_OderList))
        Me.grdPurchaseOrderList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.tlbPrint = New System.Windows.Forms.ToolBarButton
        Me.lblcaption = New System.Windows.Forms.Label
        Me.btnclose = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnView = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        CType(Me.grdPurchaseOrderList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdPurchaseOrderList
        '
        Me.grdPurchaseOrderList.BackColor = System.Drawing.SystemColors.Window
        Me.grdPurchaseOrderList.ColumnInfo = resources.GetString("grdPurchaseOrderList.ColumnInfo")
        Me.grdPurchaseOrderList.ExtendLastCol = True
        Me.grdPurchaseOrderList.Location = New System.Drawing.Point(0, 62)
        Me.grdPurchaseOrderList.Name = "grdPurchaseOrderList"
        Me.grdPurchaseOrderList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdPurchaseOrderList.Size = New System.Drawing.Size(845, 676)
        Me.grdPurchaseOrderList.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdPurchaseOrderList.Styles"))
        Me.grdPurchaseOrderList.TabIndex = 2
        '
        'tlbPrint
        '
        Me.tlbPrint.Name = "tlbPrint"
        Me.tlbPrint.Tag = "Print"
        Me.tlbPrint.Text = "Print"
        Me.tlbPrint.ToolTipText = "Print Purchase Order"
        Me.tlbPrint.Visible = False
        '
        'lblcaption
        '
        Me.lblcaption.AutoEllipsis = True
        Me.lblcaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.lblcaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcaption.ForeColor = System.Drawing.Color.White
        Me.lblcaption.Location = New System.Drawing.Point(563, 27)
        Me.lblcaption.Name = "lblcaption"
        Me.lblcaption.Size = New System.Drawing.Size(279, 24)
        Me.lblcaption.TabIndex = 18
        Me.lblcaption.Text = "Purchase Orders Invoices List"
        Me.lblcaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(209, 0)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(70, 62)
        Me.btnclose.TabIndex = 25
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(140, 0)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(70, 62)
        Me.btnSearch.TabIndex = 24
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnView
        '
        Me.btnView.Location = New System.Drawing.Point(71, 0)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(70, 62)
        Me.btnView.TabIndex = 23
        Me.btnView.Text = "View"
        Me.btnView.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(1, 0)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(70, 62)
        Me.btnAdd.TabIndex = 22
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmPurchase_Invoice_OderList
        '
        Me.ClientSize = New System.Drawing.Size(845, 742)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lblcaption)
        Me.Controls.Add(Me.grdPurchaseOrderList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmPurchase_Invoice_OderList"
        CType(Me.grdPurchaseOrderList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents lblcaption As System.Windows.Forms.Label
End Class
