Partial Class frmPopUpOptions

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Friend WithEvents DefaultPanelControl1 As PelleTro.DefaultPanelControl
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DefaultPanelControl1 = New PelleTro.DefaultPanelControl
        Me.SuspendLayout()
        '
        'DefaultPanelControl1
        '
        Me.DefaultPanelControl1.Location = New System.Drawing.Point(-2, 0)
        Me.DefaultPanelControl1.Name = "DefaultPanelControl1"
        Me.DefaultPanelControl1.Size = New System.Drawing.Size(473, 338)
        Me.DefaultPanelControl1.TabIndex = 144
        '
        'frmPopUpOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(470, 339)
        Me.ControlBox = False
        Me.Controls.Add(Me.DefaultPanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmPopUpOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
