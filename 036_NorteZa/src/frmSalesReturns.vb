''' <summary>
''' The returns screen the till's menu and sales screens open (New frmSalesReturns): frmSalesReturns_EV.
''' </summary>
Public Class frmSalesReturns
    Inherits frmSalesReturns_EV
End Class
