Public Class pnlHeader
    Public Delegate Sub ButtonClicked(ByVal sender As Object, ByVal e As System.EventArgs)

    'custom event so that it can be used in main form
    Public Event aButtonClicked As ButtonClicked

    ''' <summary>
    ''' Handles all five buttons; hosts tell them apart by sender, whose Tag names the action.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click, cmdDelete.Click, cmdModify.Click, cmdPrint.Click, cmdAdd.Click
        RaiseEvent aButtonClicked(sender, e)
    End Sub
    
End Class
