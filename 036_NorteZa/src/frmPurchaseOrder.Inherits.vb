Partial Public Class frmPurchaseOrder
    Inherits Form

End Class
