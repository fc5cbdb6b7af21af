''' <summary>
''' On-screen keyboard for touch tills. CallingForm is shown as the heading; gEnteredText comes
''' in as the starting text and holds the typed text after Enter. Cancel leaves gEnteredText as
''' it came in.
''' </summary>
Public Class frmAlphaNumericPad

    Public CallingForm As String = ""
    Public gEnteredText As String = ""

    Private Sub frmAlphaNumericPad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblCallingForm.Text = CallingForm
        txtEntered.Text = gEnteredText
        ' One key per character of each row, in the order of a keyboard.
        Dim rows() As String = {"1234567890", "QWERTYUIOP", "ASDFGHJKL@", "ZXCVBNM,.-"}
        For r As Integer = 0 To rows.Length - 1
            For c As Integer = 0 To rows(r).Length - 1
                Dim key As New Button
                key.Text = rows(r).Substring(c, 1)
                key.Font = cmdSpace.Font
                key.Size = New Size(70, 60)
                key.Location = New Point(12 + c * 76 + r * 20, 110 + r * 66)
                AddHandler key.Click, AddressOf cmdKey_Click
                Me.Controls.Add(key)
            Next
        Next
        Try
            ModColorSchemes.SetFormColors(Me)
        Catch ex As Exception
        End Try
        txtEntered.Focus()
        txtEntered.SelectionStart = txtEntered.Text.Length
    End Sub

    Private Sub cmdKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpace.Click
        Dim key As Button = CType(sender, Button)
        txtEntered.Text = txtEntered.Text & IIf(key Is cmdSpace, " ", key.Text)
    End Sub

    Private Sub cmdBkp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBkp.Click
        If Len(txtEntered.Text) = 0 Then Exit Sub
        txtEntered.Text = Mid(txtEntered.Text, 1, Len(txtEntered.Text) - 1)
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        txtEntered.Text = ""
    End Sub

    Private Sub cmdEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnter.Click
        gEnteredText = txtEntered.Text
        Me.Close()
    End Sub

    Private Sub txtEntered_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEntered.KeyPress
        If Asc(e.KeyChar) = 13 Then cmdEnter_Click(Me, e)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
