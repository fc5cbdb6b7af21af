Partial Class frmNewAppointment
    Inherits System.Windows.Forms.Form

    Friend WithEvents grdMainService As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdDeleteLine As System.Windows.Forms.Button
    Friend WithEvents txtServiceBarCode As System.Windows.Forms.TextBox
    Friend WithEvents lblPreDefinedDiscountValue As System.Windows.Forms.Label
    Friend WithEvents lblPredefinedDiscPerc As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Services_Total_Final As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents cmbDiscountReason As System.Windows.Forms.ComboBox
    Friend WithEvents lblOverallDiscountPercentage1 As System.Windows.Forms.TextBox
    Friend WithEvents lblOverallDiscountPercentage As System.Windows.Forms.Label
    Friend WithEvents cmdCancelWholeAppointment As System.Windows.Forms.Button
    Friend WithEvents lblCreditAvailable As System.Windows.Forms.Label
    Friend WithEvents lblCreditAvailableCaption As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblGratuity As System.Windows.Forms.Label
    Friend WithEvents cmdDeactivateDiscount As System.Windows.Forms.Button
    Friend WithEvents cmdActivateDiscount As System.Windows.Forms.Button
End Class
