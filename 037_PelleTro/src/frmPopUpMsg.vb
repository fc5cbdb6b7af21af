Public Class frmPopUpMsg

    Private Const SND_APPLICATION As Integer = &H80
    Private Const SND_ALIAS As Integer = &H10000
    Private Const SND_ALIAS_ID As Integer = &H110000
    Private Const SND_ASYNC As Integer = &H1
    Private Const SND_FILENAME As Integer = &H20000
    Private Const SND_LOOP As Integer = &H8
    Private Const SND_MEMORY As Integer = &H4
    Private Const SND_NODEFAULT As Integer = &H2
    Private Const SND_NOSTOP As Integer = &H10
    Private Const SND_NOWAIT As Integer = &H2000
    Private Const SND_PURGE As Integer = &H40
    Private Const SND_RESOURCE As Integer = &H40004
    Private Const SND_SYNC As Integer = &H0

    Private Declare Function PlaySound Lib "winmm.dll" Alias "PlaySoundA" (ByVal lpszName As String, ByVal hModule As IntPtr, ByVal dwFlags As Integer) As Integer

    Private Sub frmPopUpMsg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.Red
        ' Focus goes to the small text box instead of OK, so a stray Enter or Space does not press
        ' OK.
        TextBox1.Focus()
        PlaySound1()
        Call ModColorSchemes.SetFormColors(Me)

    End Sub
    Sub PlaySound1()
        Try
            ' The wav file must sit in the folder of the executable.
            ' SND_SYNC makes this call block until the chime ends, so the form shows only
            ' afterwards. Any exception is ignored so the alert still appears.
            Call PlaySound(Application.StartupPath & "\ding.wav", IntPtr.Zero, SND_SYNC)

        Catch
        End Try

    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.Close()

    End Sub

    Private Sub frmPopUpMsg_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Repeated on every activation, so the text box takes focus again whenever the form
        ' regains it.
        TextBox1.Focus()
    End Sub
End Class
