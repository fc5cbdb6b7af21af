<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackOrderStock
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents grdBackOrders As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTotalBackOrder As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblProduct = New System.Windows.Forms.Label
        Me.grdBackOrders = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTotalBackOrder = New System.Windows.Forms.Label
        Me.cmdClose = New System.Windows.Forms.Button
        CType(Me.grdBackOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Product"
        '
        'lblProduct
        '
        Me.lblProduct.Location = New System.Drawing.Point(70, 10)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(560, 20)
        Me.lblProduct.TabIndex = 1
        Me.lblProduct.Text = ""
        Me.lblProduct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'grdBackOrders
        '
        Me.grdBackOrders.ColumnInfo = "8,1,0,0,0,85,Columns:" & "0{Width:1;}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:40;Caption:""Sr.No."";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "2{Width:170;Caption:""Order Ref"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "3{Width:90;Caption:""Order Date"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "4{Width:80;Caption:""Supplier"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "5{Width:80;Caption:""Ordered UOS"";AllowEditing:False;DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "6{Width:70;Caption:""Received"";AllowEditing:False;DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "7{Width:110;Caption:""Status"";AllowEditing:False;}"
        Me.grdBackOrders.ExtendLastCol = True
        Me.grdBackOrders.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdBackOrders.AllowEditing = False
        Me.grdBackOrders.Location = New System.Drawing.Point(10, 40)
        Me.grdBackOrders.Name = "grdBackOrders"
        Me.grdBackOrders.Size = New System.Drawing.Size(620, 300)
        Me.grdBackOrders.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 352)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Back Order"
        '
        'lblTotalBackOrder
        '
        Me.lblTotalBackOrder.Location = New System.Drawing.Point(90, 350)
        Me.lblTotalBackOrder.Name = "lblTotalBackOrder"
        Me.lblTotalBackOrder.Size = New System.Drawing.Size(100, 20)
        Me.lblTotalBackOrder.TabIndex = 4
        Me.lblTotalBackOrder.Text = "0"
        Me.lblTotalBackOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(540, 360)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 30)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmBackOrderStock
        '
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.grdBackOrders)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTotalBackOrder)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmBackOrderStock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Back Orders"
        CType(Me.grdBackOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
