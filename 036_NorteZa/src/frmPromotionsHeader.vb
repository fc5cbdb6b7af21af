''' <summary>
''' The header every promotion editor shares (FrmPromoBundle1, FrmFreelessPriceProduct,
''' frmPromotionProductsDiscount): name, description, the from/to dates and the Save/Close bar in
''' Panel2. The editors handle the buttons and write the Promotions_Master row themselves.
''' </summary>
Public Class frmPromotionsHeader

    Private Sub frmPromotionsHeader_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblCaption.Text = Me.Text
    End Sub

End Class
