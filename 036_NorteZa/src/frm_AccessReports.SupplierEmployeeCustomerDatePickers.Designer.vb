Partial Class frm_AccessReports
    Inherits System.Windows.Forms.Form

    Public WithEvents dtp_Suppliers_ToDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtp_Suppliers_FromDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtp_Employees_ToDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtp_Employees_FromDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtp_Customers_ToDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtp_Customers_FromDate As System.Windows.Forms.DateTimePicker
End Class
