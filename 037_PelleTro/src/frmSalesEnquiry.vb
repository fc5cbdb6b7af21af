''' <summary>
''' The sales enquiry screen the main menu and the sales screen open (New frmSalesEnquiry): frmSalesEnquiry_1.
''' </summary>
Public Class frmSalesEnquiry
    Inherits frmSalesEnquiry_1
End Class
