''' <summary>
''' Applies the shared colour settings when the form loads, and closes the form when either of its
''' two buttons is clicked.
''' </summary>
Public Class frmExtendedDescription


    Private Sub frmExtendedDescription_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs in Load, before the form is first shown.
        Call prcSetColours(Me)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Close()

    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()

    End Sub


End Class
