Imports NorteZa
Imports Xunit

' The back office's screens share module state (the main screen, the open lists): its test classes run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Jobs through the back office's purchase and stock screens, against the SQL Server stand-in (the test
''' host's database), logged in as the seeded user 1001. Each test puts its own supplier and two products in place:
''' A (12 to a case, stock up to 24) and B (single units, stock up to 10), both reordered below 5.
''' </summary>
Public Class PurchaseStockTests
    Implements IClassFixture(Of SqlStandInFixture), IDisposable

    Private ReadOnly Tag As String = (DateTime.Now.Ticks \ 1000 Mod 100000000).ToString()
    Private ReadOnly Supplier As String = "S" & Tag
    Private ReadOnly A As String = "A" & Tag
    Private ReadOnly B As String = "B" & Tag

    ''' <summary>Each test ends with the back office closed and nobody signed in, as the next one expects.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        SignOut()
    End Sub

    ''' <summary>The supplier and its products A and B, with stock Physical at the shop floor.</summary>
    Private Sub Seed(Optional ByVal stockA As Decimal = 0, Optional ByVal stockB As Decimal = 0)
        SignIn()
        ParamExecute("Insert into Supplier_Details (Supplier_Code,Supplier_Name,Is_Deleted) values (@p0,@p1,'N')", Supplier, "Supplier " & Tag)
        For Each p As Object() In {New Object() {A, 12, 24, 1.5, stockA}, New Object() {B, 1, 10, 0.8, stockB}}
            ParamExecute("Insert into Product_Master (Central_Product_Code,Product_Name,Product_Description,Vat_Percentage,Cost_Price,Physical_Qty,BackOrder_Qty,Reorder_Level,Stock_Max_Level,Is_Deleted) values (@p0,@p0,@p0,20,@p1,0,0,5,@p2,'N')", p(0), p(3), p(2))
            ParamExecute("Insert into Product_Supplier_BarCodes (CentralProductCode,Supplier_Product_Code,Supplier_Code,Purchase_Price,Unit_Of_Sale_Equivalent,Vat_Percentage,Is_Deleted) values (@p0,@p1,@p2,@p3,@p4,20,'N')", p(0), "9" & p(0), Supplier, p(3) * p(1), p(1))
            ParamExecute("Insert into Product_Qty_PriceList (CentralProductCode,Number_Of_Items,Price,Is_Deleted) values (@p0,1,2.99,'N')", p(0))
            If p(4) > 0 Then AddOrDeductStock(p(0), p(4), "SHOP", "Stock In", "test")
        Next
    End Sub

    ''' <summary>The texts of the message boxes seen (their captions dropped).</summary>
    Private Function Texts(ByVal seen As List(Of String)) As String()
        Return seen.Select(Function(m) m.Substring(m.IndexOf(": ") + 2)).ToArray()
    End Function

    Private Function Stock(ByVal code As String) As Decimal
        Return getDecimalValue(Scalar("Select Physical_Qty from Product_Master where Central_Product_Code=@p0", code))
    End Function

    Private Function Btn(ByVal frm As Form, ByVal name As String) As Button
        Return CType(Ctl(frm, name), Button)
    End Function

    ''' <summary>Chooses the combo's item that starts with text.</summary>
    Private Sub Pick(ByVal frm As Form, ByVal name As String, ByVal text As String)
        Dim cmb As ComboBox = CType(Ctl(frm, name), ComboBox)
        For i As Integer = 0 To cmb.Items.Count - 1
            If CStr(cmb.Items(i)).StartsWith(text) Then cmb.SelectedIndex = i
        Next
    End Sub

    Private Sub Press(ByVal box As Control, ByVal key As Char)
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New KeyPressEventArgs(key)})
    End Sub

    Private Function Codes(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid, ByVal col As Integer) As List(Of String)
        Return Enumerable.Range(1, grd.Rows.Count - 1).Select(Function(r) CStr(grd(r, col))).ToList()
    End Function

    ''' <summary>Runs an action on the purchase order screen opened from the list's Add; returns the messages shown.</summary>
    Private Function OnNewOrder(ByVal action As Action(Of Form)) As List(Of String)
        NewMainScreen.mnuPurchaseOrderList.PerformClick()
        Dim list As Form = NewPurchaseOrderList
        Dim seen As List(Of String) = Answering(Sub() Btn(list, "btnAdd").PerformClick(),
                                                Sub(dlg)
                                                    action(dlg)
                                                    If dlg.Visible Then dlg.Close()
                                                End Sub)
        list.Close()
        Return seen
    End Function

    ''' <summary>An order of all the supplier's products, at the packs that fill them up; its code.</summary>
    Private Function MakeOrder() As String
        OnNewOrder(Sub(dlg)
                       Pick(dlg, "cmbSupplierList", Supplier & "-")
                       Btn(dlg, "cmdGetAllProducts").PerformClick()
                       Btn(dlg, "cmdSave").PerformClick()
                   End Sub)
        Return CStr(Scalar("Select PUR_ORDER_CODE from Purchase_Orders where SUPPLIER_CODE=@p0", Supplier))
    End Function

    ''' <summary>Receives every line of the order in full on the goods receipt screen (from the list's Add).</summary>
    Private Function ReceiveAll(ByVal code As String) As List(Of String)
        NewMainScreen.mnuGRN.PerformClick()
        Dim list As Form = NewGRNList
        Dim seen As List(Of String) = Answering(Sub() Btn(list, "btnAdd").PerformClick(),
            Sub(dlg)
                Pick(dlg, "cmbSupplierList", Supplier & "-")
                Pick(dlg, "cmbPurchaseOrderList", code)
                Btn(dlg, "cmdConfirm").PerformClick()
                Dim grd = Grid(dlg, "grdDeliveryNote")
                For r As Integer = 1 To grd.Rows.Count - 1
                    Edit(grd, r, 10, CStr(grd(r, 9)))
                Next
                Btn(dlg, "cmdSave").PerformClick()
                If dlg.Visible Then dlg.Close()
            End Sub)
        list.Close()
        Return seen
    End Function

    <Fact>
    Public Sub PurchaseOrderForTwoProductsIsSavedAndListed()
        Seed()
        Dim seen As List(Of String) = OnNewOrder(Sub(dlg)
                                                     Pick(dlg, "cmbSupplierList", Supplier & "-")
                                                     Btn(dlg, "cmdGetAllProducts").PerformClick()
                                                     Btn(dlg, "cmdSave").PerformClick()
                                                 End Sub)
        Assert.Equal(New String() {"Purchase Order Successfully Processed"}, Texts(seen))
        Dim code As String = CStr(Scalar("Select PUR_ORDER_CODE from Purchase_Orders where SUPPLIER_CODE=@p0 and STATUS='Order Placed'", Supplier))
        Assert.Equal(2, CInt(Scalar("Select count(*) from Purchase_Order_Details where PUR_ORDER_CODE=@p0", code)))
        ' 2 cases of 12 of A, 10 of B: ordered and now on back order.
        Assert.Equal(24D, getDecimalValue(Scalar("Select BackOrder_Qty from Product_Master where Central_Product_Code=@p0", A)))
        Assert.Equal(10D, getDecimalValue(Scalar("Select BackOrder_Qty from Product_Master where Central_Product_Code=@p0", B)))
        NewMainScreen.mnuPurchaseOrderList.PerformClick()
        Assert.Contains(code, Codes(Grid(NewPurchaseOrderList, "grdPurchaseOrderList"), 2))
        NewPurchaseOrderList.Close()
    End Sub

    <Fact>
    Public Sub GoodsReceiptOfTheOrderPutsBothProductsIntoStock()
        Seed()
        Dim code As String = MakeOrder()
        Assert.Equal(New String() {"GRN Process Successfully Done"}, Texts(ReceiveAll(code)))
        Assert.Equal(24D, Stock(A))
        Assert.Equal(10D, Stock(B))
        Assert.Equal(24D, getDecimalValue(Scalar("Select Quantity from Product_StockList where CentralProductCode=@p0 and Location_Code='SHOP'", A)))
        Assert.Equal("Full Order Received", Scalar("Select STATUS from Purchase_Orders where PUR_ORDER_CODE=@p0", code))
        Assert.Equal(0D, getDecimalValue(Scalar("Select BackOrder_Qty from Product_Master where Central_Product_Code=@p0", A)))
    End Sub

    ''' <summary>Goods Receipt > without an order: 3 cases of the supplier's first line, saved. Returns the messages shown.</summary>
    Private Function ReceiveThreeCasesWithoutAnOrder() As List(Of String)
        ActivateGRNWithoutPO = "Yes"
        NewMainScreen.mnuGRN.PerformClick()
        Dim list As Form = NewGRNList
        ReceiveThreeCasesWithoutAnOrder = Answering(Sub() Btn(list, "btnAddWOPO").PerformClick(),
            Sub(dlg)
                Pick(dlg, "cmbSupplierList", Supplier & "-")
                Btn(dlg, "cmdConfirm").PerformClick()
                Edit(Grid(dlg, "grdDeliveryNote"), 1, 10, "3")
                Btn(dlg, "cmdSave").PerformClick()
                If dlg.Visible Then dlg.Close()
            End Sub)
        list.Close()
    End Function

    <Fact>
    Public Sub ReceiptWithoutAnOrderAddsStock()
        Seed()
        Dim seen As List(Of String) = ReceiveThreeCasesWithoutAnOrder()
        Assert.Equal(New String() {"GRN Process Successfully Done"}, Texts(seen))
        ' 3 cases of 12.
        Assert.Equal(36D, Stock(A))
        Assert.Equal(0D, Stock(B))
    End Sub

    <Fact>
    Public Sub ReceiptWithoutAnOrderThatFailsPartWayWritesNothing()
        Seed()
        ' A with no cost price on file: the receipt stops at A's stock, after its GRN, order and stock row were written.
        ParamExecute("Update Product_Master set Cost_Price=NULL where Central_Product_Code=@p0", A)
        Dim seen As List(Of String) = ReceiveThreeCasesWithoutAnOrder()
        Assert.DoesNotContain("GRN Process Successfully Done", Texts(seen))
        Assert.Equal(0, CInt(Scalar("Select count(*) from Grn_Mst where Supplier_Code=@p0", Supplier)))
        Assert.Equal(0, CInt(Scalar("Select count(*) from Purchase_Orders where SUPPLIER_CODE=@p0", Supplier)))
        Assert.Equal(0, CInt(Scalar("Select count(*) from Product_StockList where CentralProductCode=@p0", A)))
    End Sub

    <Fact>
    Public Sub GoodsReturnTakesStockBack()
        Seed(5, 5)
        ' The supplier links: A at 4.80 for a case of 12, B at 5.40 for a case of 6.
        ParamExecute("Update Product_Supplier_BarCodes set Purchase_Price=@p1,Unit_Of_Sale_Equivalent=@p2 where CentralProductCode=@p0", A, 4.8D, 12)
        ParamExecute("Update Product_Supplier_BarCodes set Purchase_Price=@p1,Unit_Of_Sale_Equivalent=@p2 where CentralProductCode=@p0", B, 5.4D, 6)
        NewMainScreen.mnuGoodsReturn.PerformClick()
        Dim list As Form = NewgrnreturnList
        Dim seen As List(Of String) = Answering(Sub() Btn(list, "btnAdd").PerformClick(),
            Sub(dlg)
                Pick(dlg, "cmbSupplierList", Supplier & "-")
                Btn(dlg, "btnShow").PerformClick()
                Dim grd = Grid(dlg, "grdPurchaseOrderList")
                Edit(grd, Codes(grd, 2).IndexOf(A) + 1, 8, "3")
                Edit(grd, Codes(grd, 2).IndexOf(B) + 1, 8, "2")
                Btn(dlg, "cmdSave").PerformClick()
                If dlg.Visible Then dlg.Close()
            End Sub)
        Assert.Equal(New String() {"Entry Saved"}, Texts(seen))
        Assert.Equal(2D, Stock(A))
        Assert.Equal(3D, Stock(B))
        Assert.Equal(2D, getDecimalValue(Scalar("Select Quantity from Product_StockList where CentralProductCode=@p0 and Location_Code='SHOP'", A)))
        ' Each unit at its case price over the units per case: 3 x 0.40 and 2 x 0.90, VAT 20% on both.
        Dim lines As DataTable = ParamTable("Select COST_PRICE,TOTAL_COST from GoodsReturn_Dtl where CENTRALPRODUCTCODE in (@p0,@p1) order by CENTRALPRODUCTCODE", A, B)
        Assert.Equal({0.4D, 1.2D, 0.9D, 1.8D}, lines.Rows.Cast(Of DataRow).SelectMany(Function(r) r.ItemArray.Select(Function(v) getDecimalValue(v))).ToArray())
        Assert.Equal({3D, 0.6D, 3.6D}, ParamTable("Select TotalEx_VAT,Total_VAT,TotalInc_VAT from GoodsReturn_Mst where SUPPLIER_CODE=@p0", Supplier).Rows(0).ItemArray.Select(Function(v) getDecimalValue(v)).ToArray())
        Assert.Equal(1, CInt(Scalar("Select count(*) from GoodsReturn_Mst where SUPPLIER_CODE=@p0", Supplier)))
        ' Refilled after the Add, the list has no row picked: Delete asks for one, and Close closes it.
        Assert.Equal(New String() {"Please Select a row to Delete"}, Texts(Answering(Sub() Btn(list, "btnDelete").PerformClick())))
        Btn(list, "btnClose").PerformClick()
        Assert.True(list.IsDisposed)
    End Sub

    <Fact>
    Public Sub InvoiceIsEnteredAgainstTheOrder()
        Seed()
        Dim code As String = MakeOrder()
        NewMainScreen.mnuInvoiceEntry.PerformClick()
        Dim list As Form = NewPurchaseInvList
        Dim seen As List(Of String) = Answering(Sub() Btn(list, "btnAdd").PerformClick(),
            Sub(dlg)
                Pick(dlg, "cmbSupplierList", Supplier & "-")
                Pick(dlg, "cmbPurchaseOrderList", code)
                Ctl(dlg, "txtSupplierInvRef").Text = "INV" & Tag
                Btn(dlg, "cmdSave").PerformClick()
                If dlg.Visible Then dlg.Close()
            End Sub)
        Assert.Equal(New String() {"Entry Saved"}, Texts(seen))
        Dim inv As DataRow = ParamTable("Select * from Purchase_Inv_Entry_Master where Supp_InvoiceRef=@p0", "INV" & Tag).Rows(0)
        Assert.Equal(code, inv("Internal_PurchaseRef"))
        Assert.Equal(getDecimalValue(Scalar("Select TotalInc_VAT from Purchase_Orders where PUR_ORDER_CODE=@p0", code)), getDecimalValue(inv("Gross_Total")))
        Assert.Equal(2, CInt(Scalar("Select count(*) from Purchase_Inv_Entry_Detail where Pur_Inv_MasterID=@p0", inv("PurchaseRefID"))))
        Assert.Contains("INV" & Tag, Codes(Grid(list, "grdPurchaseOrderList"), 2))
        list.Close()
    End Sub

    <Fact>
    Public Sub LocationIsAddedAndAProductLinkedToIt()
        Seed()
        NewMainScreen.mnuLocations.PerformClick()
        Dim list As Form = NewMainScreen.MdiChildren.Last(Function(f) TypeOf f Is frmLocationsList)
        Dim seen As List(Of String) = Answering(Sub() Btn(list, "btnAdd").PerformClick(),
            Sub(dlg)
                Ctl(dlg, "txtLocationCode").Text = "L" & Tag
                Ctl(dlg, "txtDescription").Text = "Back room"
                CType(Ctl(dlg, "cmdSave"), Button).PerformClick()
                If dlg.Visible Then dlg.Close()
            End Sub)
        Assert.Equal(New String() {RecordAdded}, Texts(seen))
        Assert.Contains("L" & Tag, Codes(Grid(list, "grdCardTypesList"), 2))
        ' The product is linked by giving it stock at the new location.
        Dim adjust As New frmStockAdjsutmentLocations With {.SelectedCode = A, .Description = A}
        seen = Answering(Sub() adjust.ShowDialog(),
            Sub(dlg)
                Dim grd = Grid(dlg, "grdLocations")
                Edit(grd, Codes(grd, 0).IndexOf("L" & Tag) + 1, 5, "4")
                Ctl(dlg, "cmbReason").Text = "Stock found"
                Btn(dlg, "cmdSave").PerformClick()
                dlg.Close()
            End Sub)
        Assert.Equal(New String() {RecordUpdated}, Texts(seen))
        Assert.Equal(4D, getDecimalValue(Scalar("Select Quantity from View_LocationsStock where Location_Code=@p0 and Central_Product_Code=@p1", "L" & Tag, A)))
        list.Close()
    End Sub

    <Fact>
    Public Sub StockAdjustmentChangesStockAndShowsInItsList()
        Seed(5)
        NewMainScreen.mnuStockAdjustment.PerformClick()
        Dim list As Form = NewStockAdjustment
        Btn(list, "btnShowAll").PerformClick()
        Dim grd = Grid(list, "grdProductsList")
        grd.Select(Codes(grd, 2).IndexOf(A) + 1, 2)
        Dim seen As List(Of String) = Answering(Sub() Btn(list, "btnAdd").PerformClick(),
            Sub(dlg)
                Edit(Grid(dlg, "grdLocations"), 1, 5, "7")
                Ctl(dlg, "cmbReason").Text = "Miscount"
                Btn(dlg, "cmdSave").PerformClick()
                dlg.Close()
            End Sub)
        Assert.Equal(New String() {RecordUpdated}, Texts(seen))
        Assert.Equal(7D, Stock(A))
        Btn(list, "btnShowAll").PerformClick()
        Assert.Equal(7D, getDecimalValue(grd(Codes(grd, 2).IndexOf(A) + 1, 4)))
        Assert.Equal(2D, getDecimalValue(Scalar("Select Qty from Stock_Transactions where CentralProductCode=@p0 and TransactionType='Adjustment'", A)))
        list.Close()
    End Sub

    <Fact>
    Public Sub StockMovementMovesStockAndShowsInItsList()
        Seed(5)
        ParamExecute("Insert into Locations_Master (Location_Code,Description,ShopFloor,Is_Deleted) values (@p0,'Store','N','N')", "M" & Tag)
        NewMainScreen.mnuStockMovement.PerformClick()
        Dim frm As Form = NewMainScreen.MdiChildren.Last(Function(f) TypeOf f Is frmStockMovementList)
        Ctl(frm, "txtProductCode").Text = A
        Press(Ctl(frm, "txtProductCode"), ChrW(13))
        Pick(frm, "cmbFromLocation", "SHOP")
        Pick(frm, "cmbToLocation", "M" & Tag)
        Ctl(frm, "txtQty").Text = "2"
        Dim seen As List(Of String) = Answering(Sub() Btn(frm, "cmdMove").PerformClick())
        Assert.Empty(seen)
        Assert.Equal(3D, getDecimalValue(Scalar("Select Quantity from Product_StockList where CentralProductCode=@p0 and Location_Code='SHOP'", A)))
        Assert.Equal(2D, getDecimalValue(Scalar("Select Quantity from Product_StockList where CentralProductCode=@p0 and Location_Code=@p1", A, "M" & Tag)))
        Dim grd = Grid(frm, "grdStockMovement")
        Assert.Equal(A, grd(1, 3))
        Assert.Equal("M" & Tag, grd(1, 6))
        frm.Close()
    End Sub

    <Fact>
    Public Sub ReorderSuggestionListsTheProductUnderItsReorderLevel()
        Seed(2, 20)
        Dim listed As List(Of String) = Nothing
        OnNewOrder(Sub(dlg)
                       Pick(dlg, "cmbSupplierList", Supplier & "-")
                       Btn(dlg, "cmdGetReorderProducts").PerformClick()
                       listed = Codes(Grid(dlg, "grdPurchaseOrderList"), 2).Where(Function(c) c <> "").ToList()
                   End Sub)
        Assert.Equal(New String() {A}, listed.ToArray())
    End Sub

    <Fact>
    Public Sub SavingAnOrderWithNoSupplierShowsTheWarning()
        SignIn()
        Dim seen As List(Of String) = OnNewOrder(Sub(dlg) Btn(dlg, "cmdSave").PerformClick())
        Assert.Equal(New String() {"Please select the Supplier for raising the Purchase Order"}, Texts(seen))
    End Sub
End Class
