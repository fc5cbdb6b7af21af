Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAlphabetHeader
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents grpAlphabets As System.Windows.Forms.GroupBox
	Public WithEvents grpNumbers As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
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
#End Region
End Class
