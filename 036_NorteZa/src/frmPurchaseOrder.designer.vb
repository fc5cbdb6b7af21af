Partial Class frmPurchaseOrder
    Inherits System.Windows.Forms.Form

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
End Class
