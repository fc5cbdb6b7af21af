''' <summary>
''' The open purchase order lines of one product (GBackOrderProduct): what is ordered and not yet received.
''' </summary>
Public Class frmBackOrderStock
    Public GBackOrderProduct As String
    Public GBackOrderProductDescription As String

    Private Sub frmBackOrderStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        lblProduct.Text = GBackOrderProduct & " - " & GBackOrderProductDescription
        grdBackOrders.Rows.Count = 2
        ParamFillGrid("Select POD_ID,'',Purchase_Orders.PUR_ORDER_CODE,Purchase_Orders.ORDER_DATE,Purchase_Orders.SUPPLIER_CODE,QTY_IN_UOS,isNull(QTY_RECEIVED,0),Purchase_Orders.STATUS from Purchase_Order_Details,Purchase_Orders where Purchase_Orders.PUR_ORDER_CODE=Purchase_Order_Details.PUR_ORDER_CODE and Purchase_Orders.IS_DELETED='N' and Purchase_Orders.STATUS<>'Full Order Received' and CentralProductCode=@p0 Order By POD_ID desc", grdBackOrders, GBackOrderProduct)
        lblTotalBackOrder.Text = getDecimalValue(ParamScalar("Select isNull(BackOrder_Qty,0) from Product_Master where Central_Product_Code=@p0", GBackOrderProduct))
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
