''' <summary>
''' Misc item panel of the sales screens: the screen sets ClickedButton ("VAT", "NON VAT", "Pay out",
''' "Pay point", "Pay zone") and calls LoadButtons; the user types a description and a price (the keypad
''' writes into txtPrice) and Enter raises aButtonClicked, which the screen turns into a grid line.
''' </summary>
Public Class MiscCtrl
    Public Delegate Sub ButtonClicked(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event aButtonClicked As ButtonClicked

    Private _ClickedButton As String = ""

    Public Property ClickedButton() As String
        Get
            Return _ClickedButton
        End Get
        Set(ByVal value As String)
            _ClickedButton = value
        End Set
    End Property

    Public Sub LoadButtons()
        lblTitle.Text = ClickedButton
        txtPrice.Text = ""
        If txtDescription.Text = "" Then
            txtDescription.Focus()
        Else
            txtPrice.Focus()
        End If
    End Sub

    Private Sub cmdDigit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd0.Click, cmd1.Click, cmd2.Click, _
    cmd3.Click, cmd4.Click, cmd5.Click, cmd6.Click, cmd7.Click, cmd8.Click, cmd9.Click, cmd00.Click
        txtPrice.Text = txtPrice.Text & CType(sender, Button).Text
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        txtPrice.Text = ""
    End Sub

    Private Sub cmdEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnter.Click
        RaiseEvent aButtonClicked(sender, e)
    End Sub

    Private Sub txtPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrice.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            RaiseEvent aButtonClicked(cmdEnter, EventArgs.Empty)
        End If
    End Sub
End Class
