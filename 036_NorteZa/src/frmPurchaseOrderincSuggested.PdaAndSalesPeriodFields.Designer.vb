Partial Class frmPurchaseOrderincSuggested
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtSupplierRef As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdImportfromPDA As System.Windows.Forms.Button
    Friend WithEvents cmdDeletefromqueue As System.Windows.Forms.Button
    Friend WithEvents cmdDeletequeuefromPDA As System.Windows.Forms.Button
    Friend WithEvents grdMissingProducts As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkScanpal As System.Windows.Forms.CheckBox
    Friend WithEvents pnlMissingBarcodes As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtMissingBarcodes As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmdGetAllProducts As System.Windows.Forms.Button
    Friend WithEvents chkShowProductsSummary As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtSalesPeriod As System.Windows.Forms.TextBox
    Friend WithEvents rdSalesPeriodWeeks As System.Windows.Forms.RadioButton
    Friend WithEvents rdSalesPeriodDays As System.Windows.Forms.RadioButton
    Friend WithEvents txtOrderFor As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
End Class
