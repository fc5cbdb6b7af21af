Partial Class frmPaymentForm_1
    Inherits System.Windows.Forms.Form

    Public WithEvents cmd10 As System.Windows.Forms.Button
    Public WithEvents cmd20 As System.Windows.Forms.Button
    Public WithEvents cmd50 As System.Windows.Forms.Button
    Public WithEvents cmd00 As System.Windows.Forms.Button
    Public WithEvents cmddot As System.Windows.Forms.Button
    Public WithEvents cmdNearestValue As System.Windows.Forms.Button
    Public WithEvents cmdExactValue As System.Windows.Forms.Button

End Class
