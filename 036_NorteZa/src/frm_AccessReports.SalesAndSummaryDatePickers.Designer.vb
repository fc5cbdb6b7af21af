Partial Class frm_AccessReports
    Inherits System.Windows.Forms.Form

    Public WithEvents dtp_Sales_ToDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtp_Sales_FromDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtp_Summary_FromDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtp_Summary_ToDate As System.Windows.Forms.DateTimePicker
End Class
