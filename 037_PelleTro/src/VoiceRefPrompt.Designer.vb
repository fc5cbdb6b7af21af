<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VoiceRefPrompt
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
    Private components As System.ComponentModel.IContainer = Nothing

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBReferralMsg = New System.Windows.Forms.Label()
        Me.LBMerchantId = New System.Windows.Forms.Label()
        Me.LBPhoneNumber = New System.Windows.Forms.Label()
        Me.BTReferralOK = New System.Windows.Forms.Button()
        Me.BTReferralCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'pictureBox1
        '
        Me.pictureBox1.Location = New System.Drawing.Point(3, 2)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(69, 65)
        Me.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictureBox1.TabIndex = 0
        Me.pictureBox1.TabStop = False
        '
        'LBReferralMsg
        '
        Me.LBReferralMsg.AutoSize = True
        Me.LBReferralMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBReferralMsg.Location = New System.Drawing.Point(77, 13)
        Me.LBReferralMsg.Name = "LBReferralMsg"
        Me.LBReferralMsg.Size = New System.Drawing.Size(67, 13)
        Me.LBReferralMsg.TabIndex = 1
        Me.LBReferralMsg.Text = "Referral Msg"
        '
        'LBMerchantId
        '
        Me.LBMerchantId.AutoSize = True
        Me.LBMerchantId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBMerchantId.Location = New System.Drawing.Point(77, 31)
        Me.LBMerchantId.Name = "LBMerchantId"
        Me.LBMerchantId.Size = New System.Drawing.Size(30, 13)
        Me.LBMerchantId.TabIndex = 2
        Me.LBMerchantId.Text = "MID "
        '
        'LBPhoneNumber
        '
        Me.LBPhoneNumber.AutoSize = True
        Me.LBPhoneNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBPhoneNumber.Location = New System.Drawing.Point(77, 49)
        Me.LBPhoneNumber.Name = "LBPhoneNumber"
        Me.LBPhoneNumber.Size = New System.Drawing.Size(27, 13)
        Me.LBPhoneNumber.TabIndex = 3
        Me.LBPhoneNumber.Text = "Call "
        '
        'BTReferralOK
        '
        Me.BTReferralOK.Location = New System.Drawing.Point(75, 70)
        Me.BTReferralOK.Name = "BTReferralOK"
        Me.BTReferralOK.Size = New System.Drawing.Size(80, 23)
        Me.BTReferralOK.TabIndex = 4
        Me.BTReferralOK.Text = "OK"
        Me.BTReferralOK.UseVisualStyleBackColor = True
        AddHandler Me.BTReferralOK.Click, AddressOf Me.BTReferralOK_Click
        '
        'BTReferralCancel
        '
        Me.BTReferralCancel.Location = New System.Drawing.Point(160, 70)
        Me.BTReferralCancel.Name = "BTReferralCancel"
        Me.BTReferralCancel.Size = New System.Drawing.Size(80, 23)
        Me.BTReferralCancel.TabIndex = 5
        Me.BTReferralCancel.Text = "Cancel"
        Me.BTReferralCancel.UseVisualStyleBackColor = True
        AddHandler Me.BTReferralCancel.Click, AddressOf Me.BTReferralCancel_Click
        '
        'VoiceRefPrompt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(314, 99)
        Me.Controls.Add(Me.BTReferralCancel)
        Me.Controls.Add(Me.BTReferralOK)
        Me.Controls.Add(Me.LBPhoneNumber)
        Me.Controls.Add(Me.LBMerchantId)
        Me.Controls.Add(Me.LBReferralMsg)
        Me.Controls.Add(Me.pictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VoiceRefPrompt"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Notification"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private pictureBox1 As System.Windows.Forms.PictureBox
    Private BTReferralOK As System.Windows.Forms.Button
    Private BTReferralCancel As System.Windows.Forms.Button
    Public LBMerchantId As System.Windows.Forms.Label
    Public LBPhoneNumber As System.Windows.Forms.Label
    Public LBReferralMsg As System.Windows.Forms.Label

End Class
