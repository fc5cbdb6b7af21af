''' <summary>
''' Shown before the login when the till has a fingerprint reader (HasBiometric and
''' HasBiometricOnTill). A match leaves the user's code in BiometricLoginID, which frmLogin then
''' signs in. Stand-in: no reader is attached here, so the screen only offers the pass code
''' login and BiometricLoginID stays empty.
''' </summary>
Public Class frmBiometricCall

    Private Sub frmBiometricCall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BiometricLoginID = ""
        Try
            SetFormColors(Me)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdPasscode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPasscode.Click
        Me.Close()
    End Sub
End Class
