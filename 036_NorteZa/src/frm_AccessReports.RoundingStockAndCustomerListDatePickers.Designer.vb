Partial Class frm_AccessReports
    Inherits System.Windows.Forms.Form

    Public WithEvents dtp_Employees_RoundingDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtp_Inventory_StockMovement_ToDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtp_Inventory_StockMovement_FromDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtp_CustomersList_ToDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtp_CustomersList_FromDate As System.Windows.Forms.DateTimePicker
End Class
