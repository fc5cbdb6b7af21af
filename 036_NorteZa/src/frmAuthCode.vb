''' <summary>
''' A referred card payment: staff ring the number shown and type the authorisation code they are given. The caller
''' reads AuthCode after the form closes ("" when closed without one).
''' </summary>
Public Class frmAuthCode
    Public PhoneNumber As String
    Public AuthCode As String = ""

    Private Sub frmAuthCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        lblPhoneNumber.Text = "Please call " & PhoneNumber & " for the authorisation code"
        txtAuthCode.Focus()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If Trim(txtAuthCode.Text) = "" Then
            MsgBox("Please enter the Authorisation Code", MsgBoxStyle.Information, AppTitle)
            txtAuthCode.Focus()
            Exit Sub
        End If
        AuthCode = Trim(txtAuthCode.Text)
        Me.Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
