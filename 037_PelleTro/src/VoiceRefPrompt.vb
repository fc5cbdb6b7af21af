''' <summary>
''' Dialog that holds a merchant ID and phone number, both starting as empty strings. Each click
''' handler sets DialogResult before Close, so a ShowDialog caller receives OK or Cancel.
''' </summary>
Public Class VoiceRefPrompt
    Public WaitUntilSettingChoiceTh As Threading.Thread
    Public _MerchantId As String = ""
    Public _PhoneNumber As String = ""
    Public Sub New()

        InitializeComponent()

    End Sub

    Private Sub BTReferralOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BTReferralCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
