<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockRequestLists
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

    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnReceive As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grdRequests As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents grdRequestLines As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnReceive = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.grdRequests = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.grdRequestLines = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        CType(Me.grdRequests, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRequestLines, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(0, 0)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 66)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "New Request"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnReceive
        '
        Me.btnReceive.Location = New System.Drawing.Point(75, 0)
        Me.btnReceive.Name = "btnReceive"
        Me.btnReceive.Size = New System.Drawing.Size(75, 66)
        Me.btnReceive.TabIndex = 1
        Me.btnReceive.Text = "Receive"
        Me.btnReceive.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(150, 0)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 66)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "Cancel Request"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(225, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 66)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(600, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(240, 24)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Stock Requests"
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdRequests
        '
        Me.grdRequests.ColumnInfo = "8,1,0,0,0,85,Columns:" & "0{Width:1;}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:40;Caption:""Sr.No."";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "2{Width:190;Caption:""Request Ref"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "3{Width:120;Caption:""Request Date"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "4{Width:120;Caption:""Request From"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "5{Width:100;Caption:""Status"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "6{Width:80;Caption:""Requested By"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "7{Width:190;Caption:""Notes"";AllowEditing:False;}"
        Me.grdRequests.ExtendLastCol = True
        Me.grdRequests.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdRequests.AllowEditing = False
        Me.grdRequests.Location = New System.Drawing.Point(0, 68)
        Me.grdRequests.Name = "grdRequests"
        Me.grdRequests.Size = New System.Drawing.Size(844, 380)
        Me.grdRequests.TabIndex = 5
        '
        'grdRequestLines
        '
        Me.grdRequestLines.ColumnInfo = "5,1,0,0,0,85,Columns:" & "0{Width:1;}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:40;Caption:""Sr.No."";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "2{Width:110;Caption:""Product Code"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "3{Width:300;Caption:""Description"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "4{Width:90;Caption:""Requested Qty"";AllowEditing:False;DataType:System.Decimal;}"
        Me.grdRequestLines.ExtendLastCol = True
        Me.grdRequestLines.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdRequestLines.AllowEditing = False
        Me.grdRequestLines.Location = New System.Drawing.Point(0, 450)
        Me.grdRequestLines.Name = "grdRequestLines"
        Me.grdRequestLines.Size = New System.Drawing.Size(844, 290)
        Me.grdRequestLines.TabIndex = 6
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmStockRequestLists
        '
        Me.ClientSize = New System.Drawing.Size(844, 742)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnReceive)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grdRequests)
        Me.Controls.Add(Me.grdRequestLines)
        Me.Name = "frmStockRequestLists"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stock Requests"
        CType(Me.grdRequests, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRequestLines, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
