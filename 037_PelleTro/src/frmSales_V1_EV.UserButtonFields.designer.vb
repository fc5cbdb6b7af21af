Partial Class frmSales_V1_EV
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdUser2 As System.Windows.Forms.Button
    Friend WithEvents cmdUser3 As System.Windows.Forms.Button
    Friend WithEvents cmduser4 As System.Windows.Forms.Button
    Friend WithEvents cmduser5 As System.Windows.Forms.Button
    Friend WithEvents cmdUser6 As System.Windows.Forms.Button
End Class
