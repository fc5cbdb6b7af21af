Partial Class frmGoodsReceiptConfirmationWOPO
    Inherits System.Windows.Forms.Form

End Class
