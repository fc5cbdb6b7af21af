Imports NorteZa

''' <summary>The back office as the test classes open it: frmMain shown and signed in as the seeded user 1001.</summary>
Public Module BackOffice
    ''' <summary>Shows frmMain (unless it is running) and signs in through its login dialog.</summary>
    Public Sub SignIn()
        If NewMainScreen IsNot Nothing Then Return
        Answering(Sub()
                      NewMainScreen = New frmMain
                      NewMainScreen.Show()
                  End Sub,
                  Sub(dlg)
                      Ctl(dlg, "txtUserCode").Text = "1001"
                      Ctl(dlg, "txtPasscode").Text = "1234"
                      CType(Ctl(dlg, "cmdOK"), Button).PerformClick()
                  End Sub)
    End Sub

    ''' <summary>Closes the back office with nobody signed in, as the next test expects.</summary>
    Public Sub SignOut()
        If NewMainScreen IsNot Nothing Then NewMainScreen.Close()
        NewMainScreen = Nothing
        gUserID = ""
    End Sub
End Module
