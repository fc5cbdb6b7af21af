Partial Class frmGoodsReceiptConfirmation
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblMultiBranchingOrderCaption As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents grdProductPricing As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtCostPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCasePrice As System.Windows.Forms.TextBox
    Friend WithEvents txtProductcode As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents grdMultipleProducts As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents txtSupplierInvRef As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtCaseQty1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCasePrice1 As System.Windows.Forms.TextBox
    Friend WithEvents pnlAddNewProduct As System.Windows.Forms.Panel
    Friend WithEvents cmdAddtoGRN As System.Windows.Forms.Button
    Friend WithEvents txtReceivedcases As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
End Class
