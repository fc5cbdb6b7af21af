''' <summary>
''' End of day cash-up when cashing up is done from the back office (CashingUpfromBO = "Yes"): a blind count, the
''' expected figures are shown only once the cash has been counted. Otherwise as frmEndOfDayBalancing.
''' </summary>
Public Class frmEndOfDayBalancing_verification
    Inherits frmEndOfDayBalancing

    Public Sub New()
        MyBase.New()
        BlindCount = True
        Me.Text = "End Of Day Balancing Verification"
    End Sub
End Class
