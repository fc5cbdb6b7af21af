Imports ADODB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ManageTables
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents BClose As System.Windows.Forms.Button
    Public WithEvents SelectedTablesList As System.Windows.Forms.Label
    Public WithEvents Panel1 As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.SelectedTablesList = New System.Windows.Forms.Label
        Me.BClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel1.Location = New System.Drawing.Point(1, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(600, 600)
        Me.Panel1.TabIndex = 0
        '
        'SelectedTablesList
        '
        Me.SelectedTablesList.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SelectedTablesList.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectedTablesList.Location = New System.Drawing.Point(2, 603)
        Me.SelectedTablesList.Name = "SelectedTablesList"
        Me.SelectedTablesList.Size = New System.Drawing.Size(599, 76)
        Me.SelectedTablesList.TabIndex = 1
        '
        'BClose
        '
        Me.BClose.BackColor = System.Drawing.Color.AliceBlue
        Me.BClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BClose.Location = New System.Drawing.Point(1, 680)
        Me.BClose.Name = "BClose"
        Me.BClose.Size = New System.Drawing.Size(120, 51)
        Me.BClose.TabIndex = 3
        Me.BClose.Text = "Close"
        '
        'ManageTables
        '
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.Controls.Add(Me.BClose)
        Me.Controls.Add(Me.SelectedTablesList)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ManageTables"
        Me.Size = New System.Drawing.Size(602, 730)
        Me.ResumeLayout(False)

    End Sub

End Class
