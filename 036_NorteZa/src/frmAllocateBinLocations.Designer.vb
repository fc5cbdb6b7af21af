<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAllocateBinLocations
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblReceivedQty As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblAllocatedQty As System.Windows.Forms.Label
    Friend WithEvents grdLocations As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblProduct = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblReceivedQty = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblAllocatedQty = New System.Windows.Forms.Label
        Me.grdLocations = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        CType(Me.grdLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Product"
        '
        'lblProduct
        '
        Me.lblProduct.Location = New System.Drawing.Point(100, 10)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(400, 20)
        Me.lblProduct.TabIndex = 1
        Me.lblProduct.Text = ""
        Me.lblProduct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Received Qty"
        '
        'lblReceivedQty
        '
        Me.lblReceivedQty.Location = New System.Drawing.Point(100, 36)
        Me.lblReceivedQty.Name = "lblReceivedQty"
        Me.lblReceivedQty.Size = New System.Drawing.Size(80, 20)
        Me.lblReceivedQty.TabIndex = 3
        Me.lblReceivedQty.Text = ""
        Me.lblReceivedQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(200, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Allocated"
        '
        'lblAllocatedQty
        '
        Me.lblAllocatedQty.Location = New System.Drawing.Point(270, 36)
        Me.lblAllocatedQty.Name = "lblAllocatedQty"
        Me.lblAllocatedQty.Size = New System.Drawing.Size(80, 20)
        Me.lblAllocatedQty.TabIndex = 5
        Me.lblAllocatedQty.Text = "0"
        Me.lblAllocatedQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'grdLocations
        '
        Me.grdLocations.ColumnInfo = "5,1,0,0,0,85,Columns:" & "0{Width:1;}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:40;Caption:""Sr.No."";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "2{Width:100;Caption:""Location"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "3{Width:220;Caption:""Description"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "4{Width:80;Caption:""Qty"";DataType:System.Decimal;}"
        Me.grdLocations.ExtendLastCol = True
        Me.grdLocations.AllowEditing = True
        Me.grdLocations.Location = New System.Drawing.Point(10, 64)
        Me.grdLocations.Name = "grdLocations"
        Me.grdLocations.Size = New System.Drawing.Size(500, 300)
        Me.grdLocations.TabIndex = 6
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(330, 376)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(85, 30)
        Me.cmdOK.TabIndex = 7
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(425, 376)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(85, 30)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmAllocateBinLocations
        '
        Me.ClientSize = New System.Drawing.Size(520, 420)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblReceivedQty)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblAllocatedQty)
        Me.Controls.Add(Me.grdLocations)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Name = "frmAllocateBinLocations"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Allocate Locations"
        CType(Me.grdLocations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
