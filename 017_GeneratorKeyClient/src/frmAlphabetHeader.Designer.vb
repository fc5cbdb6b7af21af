<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAlphabetHeader
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents grpAlphabets As System.Windows.Forms.GroupBox
    Public WithEvents grpNumbers As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpAlphabets = New System.Windows.Forms.GroupBox
        Me.grpNumbers = New System.Windows.Forms.GroupBox
        Me.SuspendLayout()
        '
        'grpAlphabets
        '
        Me.grpAlphabets.BackColor = System.Drawing.Color.Azure
        Me.grpAlphabets.Location = New System.Drawing.Point(-2, 480)
        Me.grpAlphabets.Name = "grpAlphabets"
        Me.grpAlphabets.Size = New System.Drawing.Size(971, 274)
        Me.grpAlphabets.TabIndex = 37
        Me.grpAlphabets.TabStop = False
        '
        'grpNumbers
        '
        Me.grpNumbers.BackColor = System.Drawing.Color.Azure
        Me.grpNumbers.Location = New System.Drawing.Point(142, 389)
        Me.grpNumbers.Name = "grpNumbers"
        Me.grpNumbers.Size = New System.Drawing.Size(760, 82)
        Me.grpNumbers.TabIndex = 36
        Me.grpNumbers.TabStop = False
        '
        'frmAlphabetHeader
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(967, 751)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpAlphabets)
        Me.Controls.Add(Me.grpNumbers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmAlphabetHeader"
        Me.ResumeLayout(False)

    End Sub
End Class
