Partial Class frmProducts
    Inherits System.Windows.Forms.Form

    Friend WithEvents grdCustomerTypes As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents lblCreatedDateTime As Label
	Friend WithEvents lblModifiedDateTime As Label
	Friend WithEvents Label45 As Label
	Friend WithEvents Label46 As Label
	Friend WithEvents chkWeightProduct As CheckBox
	Friend WithEvents Label43 As Label
	Friend WithEvents chkUploadtoweb As CheckBox
	Friend WithEvents Label44 As Label
    Friend WithEvents Button5 As Button
	Private WithEvents PicProduct As PictureBox
	Friend WithEvents cmdImport As Button
	Friend WithEvents Label47 As Label
    Friend WithEvents Label48 As Label

    Friend WithEvents cmbColor As ComboBox
    Friend WithEvents cmbSize As ComboBox
	Friend WithEvents cmdAddtoQueue As Button
	Friend WithEvents chkPriceLast4Digits As CheckBox
	Friend WithEvents Label49 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents txtCostPriceIncVAT As TextBox
	Friend WithEvents cmdCreateCode As Button
	Friend WithEvents cmbSupplier As ComboBox
    Friend WithEvents Label51 As Label
    Friend WithEvents cmdNewSubSubCategory As Button
	Friend WithEvents cmdSample As Button
	Friend WithEvents pnlWeighingScale As Panel
	Friend WithEvents Label52 As Label
	Friend WithEvents Label53 As Label
	Friend WithEvents cmbWeighingScaleDepartments As ComboBox
    Friend WithEvents chkexporttoweighingscale As CheckBox
	Friend WithEvents cmbSubVATLevels As ComboBox
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents grdProductMaxLevel As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents gpMaxLevel As GroupBox
    Friend WithEvents gpBranchwisePricing As GroupBox
    Friend WithEvents chkBrPrice As CheckBox
    Friend WithEvents grdBranchwisePricing As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents chkWeighTEmbeddedProduct As CheckBox
    Friend WithEvents Label54 As Label
    Friend WithEvents rdReorder As RadioButton
    Friend WithEvents rdSuggestedOrder As RadioButton
    Friend WithEvents grpOrdering As GroupBox
    Friend WithEvents lblExpiry As Label
    Friend WithEvents Chknotaweighingproduct As CheckBox
    Friend WithEvents Label55 As Label
    Friend WithEvents lblAvgCostPrice As Label
    Friend WithEvents txtAvgCostPrice As TextBox
    Friend WithEvents chkQtyEmbeededProduct As CheckBox
    Friend WithEvents Label56 As Label
    Friend WithEvents chkDoNotApplyOverallDiscount As CheckBox
    Friend WithEvents lbldonotapplyoveralldiscount As Label
End Class
