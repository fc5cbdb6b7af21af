Partial Class frmGoodsReturn
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblBranchLinesText As System.Windows.Forms.Label
    Friend WithEvents grdIndividualBranches As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblNewUOSTotal As System.Windows.Forms.Label
    Friend WithEvents lblActualUOSTotal As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTotalUOSBranchSummary As System.Windows.Forms.Label
    Friend WithEvents lblTotalIncVAT As System.Windows.Forms.Label
    Friend WithEvents lblVATTotal As System.Windows.Forms.Label
    Friend WithEvents cmdUpdatePrices As System.Windows.Forms.Button
    Friend WithEvents cmdAddProduct As System.Windows.Forms.Button
    Friend WithEvents cmdGetReorderProducts As System.Windows.Forms.Button
    Friend WithEvents cmdImportfromPDA As System.Windows.Forms.Button
    Friend WithEvents cmdDeletequeuefromPDA As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkScanpal As System.Windows.Forms.CheckBox
    Friend WithEvents pnlMissingBarcodes As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtMissingBarcodes As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmdGetAllProducts As System.Windows.Forms.Button
    Friend WithEvents cmbScheme As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmbPurOrdRef As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents pnlprod As System.Windows.Forms.Panel
    Friend WithEvents lblCaseQty As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblProductDescription As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents txtSupplierRef As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
