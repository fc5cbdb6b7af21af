<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImport_SamsungTRNS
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
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents cmdLoad As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
    Friend WithEvents grdImport As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.cmdLoad = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbLocation = New System.Windows.Forms.ComboBox
        Me.grdImport = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        CType(Me.grdImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "File"
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(50, 10)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(440, 20)
        Me.txtFileName.TabIndex = 1
        Me.txtFileName.Text = ""
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(495, 8)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(35, 24)
        Me.cmdBrowse.TabIndex = 2
        Me.cmdBrowse.Text = "..."
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'cmdLoad
        '
        Me.cmdLoad.Location = New System.Drawing.Point(535, 8)
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.Size = New System.Drawing.Size(95, 24)
        Me.cmdLoad.TabIndex = 3
        Me.cmdLoad.Text = "&Load"
        Me.cmdLoad.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Location"
        '
        'cmbLocation
        '
        Me.cmbLocation.Location = New System.Drawing.Point(70, 38)
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(150, 21)
        Me.cmbLocation.TabIndex = 5
        Me.cmbLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'grdImport
        '
        Me.grdImport.ColumnInfo = "7,1,0,0,0,85,Columns:" & "0{Width:1;}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:40;Caption:""Sr.No."";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "2{Width:110;Caption:""Barcode"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "3{Width:100;Caption:""Product Code"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "4{Width:200;Caption:""Description"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "5{Width:80;Caption:""Counted Qty"";AllowEditing:False;DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "6{Width:80;Caption:""Current Qty"";AllowEditing:False;DataType:System.Decimal;}"
        Me.grdImport.ExtendLastCol = True
        Me.grdImport.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdImport.AllowEditing = False
        Me.grdImport.Location = New System.Drawing.Point(10, 66)
        Me.grdImport.Name = "grdImport"
        Me.grdImport.Size = New System.Drawing.Size(620, 360)
        Me.grdImport.TabIndex = 6
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(420, 440)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(110, 30)
        Me.cmdUpdate.TabIndex = 7
        Me.cmdUpdate.Text = "&Update Stock"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(540, 440)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 30)
        Me.cmdClose.TabIndex = 8
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmImport_SamsungTRNS
        '
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.cmdLoad)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbLocation)
        Me.Controls.Add(Me.grdImport)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmImport_SamsungTRNS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Handheld Stock Take"
        CType(Me.grdImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
