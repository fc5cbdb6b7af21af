<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdjustSignOut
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
    Friend WithEvents lstSignedIn As System.Windows.Forms.ListBox
    Friend WithEvents lblSignOut As System.Windows.Forms.Label
    Friend WithEvents dtpSignOut As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdSignOut As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstSignedIn = New System.Windows.Forms.ListBox()
        Me.lblSignOut = New System.Windows.Forms.Label()
        Me.dtpSignOut = New System.Windows.Forms.DateTimePicker()
        Me.cmdSignOut = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lstSignedIn
        '
        Me.lstSignedIn.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSignedIn.Location = New System.Drawing.Point(12, 12)
        Me.lstSignedIn.Name = "lstSignedIn"
        Me.lstSignedIn.Size = New System.Drawing.Size(560, 260)
        Me.lstSignedIn.TabIndex = 0
        '
        'lblSignOut
        '
        Me.lblSignOut.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSignOut.Location = New System.Drawing.Point(12, 290)
        Me.lblSignOut.Name = "lblSignOut"
        Me.lblSignOut.Size = New System.Drawing.Size(160, 30)
        Me.lblSignOut.TabIndex = 1
        Me.lblSignOut.Text = "Sign Out At:"
        '
        'dtpSignOut
        '
        Me.dtpSignOut.CustomFormat = "dd MMMM yyyy HH:mm"
        Me.dtpSignOut.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSignOut.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSignOut.Location = New System.Drawing.Point(180, 287)
        Me.dtpSignOut.Name = "dtpSignOut"
        Me.dtpSignOut.Size = New System.Drawing.Size(392, 27)
        Me.dtpSignOut.TabIndex = 2
        '
        'cmdSignOut
        '
        Me.cmdSignOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdSignOut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSignOut.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSignOut.ForeColor = System.Drawing.Color.White
        Me.cmdSignOut.Location = New System.Drawing.Point(222, 334)
        Me.cmdSignOut.Name = "cmdSignOut"
        Me.cmdSignOut.Size = New System.Drawing.Size(170, 70)
        Me.cmdSignOut.TabIndex = 3
        Me.cmdSignOut.Text = "&Sign Out"
        Me.cmdSignOut.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.White
        Me.cmdExit.Location = New System.Drawing.Point(402, 334)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(170, 70)
        Me.cmdExit.TabIndex = 4
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'frmAdjustSignOut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 416)
        Me.ControlBox = False
        Me.Controls.Add(Me.lstSignedIn)
        Me.Controls.Add(Me.lblSignOut)
        Me.Controls.Add(Me.dtpSignOut)
        Me.Controls.Add(Me.cmdSignOut)
        Me.Controls.Add(Me.cmdExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmAdjustSignOut"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Adjust Sign Out"
        Me.ResumeLayout(False)

    End Sub
End Class
