<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockTakeNew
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
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents grdStockTake As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbLocation = New System.Windows.Forms.ComboBox
        Me.cmdShow = New System.Windows.Forms.Button
        Me.grdStockTake = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        CType(Me.grdStockTake, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Location"
        '
        'cmbLocation
        '
        Me.cmbLocation.Location = New System.Drawing.Point(70, 10)
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(150, 21)
        Me.cmbLocation.TabIndex = 1
        Me.cmbLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmdShow
        '
        Me.cmdShow.Location = New System.Drawing.Point(230, 6)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(120, 28)
        Me.cmdShow.TabIndex = 2
        Me.cmdShow.Text = "&Show Products"
        Me.cmdShow.UseVisualStyleBackColor = True
        '
        'grdStockTake
        '
        Me.grdStockTake.ColumnInfo = "7,1,0,0,0,85,Columns:" & "0{Width:1;}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:40;Caption:""Sr.No."";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "2{Width:110;Caption:""Product Code"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "3{Width:290;Caption:""Description"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "4{Width:90;Caption:""Current Qty"";AllowEditing:False;DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "5{Width:90;Caption:""Counted Qty"";DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "6{Width:80;Caption:""Variance"";AllowEditing:False;DataType:System.Decimal;}"
        Me.grdStockTake.ExtendLastCol = True
        Me.grdStockTake.AllowEditing = True
        Me.grdStockTake.Location = New System.Drawing.Point(10, 40)
        Me.grdStockTake.Name = "grdStockTake"
        Me.grdStockTake.Size = New System.Drawing.Size(740, 460)
        Me.grdStockTake.TabIndex = 3
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(540, 516)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(110, 30)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "&Update Stock"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(660, 516)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 30)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmStockTakeNew
        '
        Me.ClientSize = New System.Drawing.Size(760, 560)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbLocation)
        Me.Controls.Add(Me.cmdShow)
        Me.Controls.Add(Me.grdStockTake)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmStockTakeNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stock Take"
        CType(Me.grdStockTake, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
