Imports System.IO
Imports NorteZa
Imports Xunit

' A goods receipt in cases valued at its unit cost, and Import Old Data's Change Codes, each
' with the tests of its screens (the other parts of these classes).

Partial Public Class PurchaseStockTests
    <Fact>
    Public Sub GoodsReceiptOfCasesIsValuedAtTheUnitCost()
        Seed()
        ParamExecute("Update Product_Supplier_BarCodes set Purchase_Price=4.8 where CentralProductCode=@p0", A)
        Assert.Equal(New String() {"GRN Process Successfully Done"}, Texts(ReceiveAll(MakeOrder())))
        Dim frm As frm_AccessReports = OpenReports()
        frm.rdStockMaintainance.Checked = True
        frm.lst_Inventory_Menu.SelectedItem = "Stock Valuation"
        frm.txt_Inventory_ProductCode.Text = A
        Assert.Empty(Answering(Sub() frm.cmd_Print_Inventory.PerformClick(), Sub(dlg) dlg.Close()))
        frm.Close()
        ' 2 cases of 12 at 4.80 a case: 24 units at 0.40.
        Dim row As DataRow = ParamTable("Select Physical_Qty,Cost_Price from StockValuation where Central_Product_Code=@p0", A).Rows(0)
        Assert.Equal(24D, getDecimalValue(row(0)))
        Assert.Equal(0.4D, getDecimalValue(row(1)))
    End Sub
End Class

Partial Public Class StockAndAppointmentTests
    <Fact>
    Public Sub ChangeCodesRenamesAProductFromTheWorkbook()
        Dim old As String = Product("CO" & Tag), renamed As String = "CN" & Tag
        AddOrDeductStock(old, 5, "SHOP", "Stock In", "test")
        OnWorkbook(New Object()() {New Object() {"Old", "New"}, New Object() {old, renamed}},
                   Sub()
                       NewMainScreen.MenuItem1.PerformClick()
                       Dim seen As List(Of String) = Answering(Sub() Clicked(Ctl(Child(Of frmImportOldData)(), "cmdChangeCodes")))
                       Assert.Equal(New String() {AppTitle & ": Updated sucessfully"}, seen.ToArray())
                   End Sub)
        NewMainScreen.mnuProducts.PerformClick()
        Dim list As C1.Win.C1FlexGrid.C1FlexGrid = Grid(NewProductsList, "grdProductsList")
        Dim codes As List(Of String) = Enumerable.Range(1, list.Rows.Count - 1).Select(Function(r) CStr(list(r, 0))).ToList()
        Assert.Contains(renamed, codes)
        Assert.DoesNotContain(old, codes)
        ' Its price and stock go with it.
        Assert.Equal(2.5D, getDecimalValue(Scalar("Select Price from Product_Qty_PriceList where CentralProductCode=@p0", renamed)))
        Assert.Equal(5D, getDecimalValue(Scalar("Select Quantity from Product_StockList where CentralProductCode=@p0 and Location_Code='SHOP'", renamed)))
    End Sub
End Class
