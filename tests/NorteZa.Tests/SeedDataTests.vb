Imports System.IO
Imports NorteZa
Imports Xunit

''' <summary>
''' Jobs through the back office's screens on the database as database/schema builds it (the seeded
''' products P1001 Cola, P1002 Orange Juice, W2001 Apples, misc product 9999 and customer C0001), logged in as 1001.
''' </summary>
Public Class SeedDataTests
    Implements IClassFixture(Of SqlStandInFixture), IDisposable

    Private ReadOnly Tag As String = (DateTime.Now.Ticks \ 1000 Mod 100000000).ToString()

    Public Sub New()
        SignIn()
    End Sub

    ''' <summary>Each test ends with the back office closed and nobody signed in, as the next one expects.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        SignOut()
    End Sub

    Private Shared Function Column(ByVal frm As Form, ByVal name As String, ByVal col As Integer) As List(Of String)
        Dim g As C1.Win.C1FlexGrid.C1FlexGrid = Grid(frm, name)
        Return Enumerable.Range(1, g.Rows.Count - 1).Select(Function(r) CStr(g(r, col))).ToList()
    End Function

    ''' <summary>Chooses the combo's first item that starts with text.</summary>
    Private Shared Sub Pick(ByVal frm As Form, ByVal name As String, ByVal text As String)
        Dim cmb As ComboBox = CType(Ctl(frm, name), ComboBox)
        cmb.SelectedIndex = cmb.FindString(text)
    End Sub

    ''' <summary>In the sales screen's customer search, finds the account and selects it.</summary>
    Private Shared Sub SelectCustomer(ByVal search As Form, ByVal acc As String)
        Ctl(search, "txtAccNo").Text = acc
        Click(search, "cmdSearch")
        Grid(search, "grdCustomerSearch").Select(1, 2)
        Click(search, "cmdSelect")
    End Sub

    <Fact>
    Public Sub SeededProductsMiscAndCustomersServeTheSalesScreen()
        NewMainScreen.mnuSales.PerformClick()
        Dim frm As Form = NewSalesScreen
        Assert.Empty(Answering(Sub() Enter(Ctl(frm, "txtProductCode"), "P1001")))
        Assert.Empty(Answering(Sub() Click(frm, "cmdMisc"), Sub(pad)
                                                                Ctl(pad, "txtDiscount").Text = "2.50"
                                                                Click(pad, "cmdOK")
                                                            End Sub))
        Assert.Equal(New String() {"P1001", "9999"}, Column(frm, "grdSales", 0).Where(Function(c) c <> "").ToArray())
        Assert.Equal("3.30", Ctl(frm, "lblNettAmounttoPay").Text)

        Assert.Empty(Answering(Sub() Click(frm, "cmdCustomer"), Sub(search) SelectCustomer(search, "C0001")))
        Assert.Equal("Jane Walker", Ctl(frm, "lblCustomerName").Text)
        Assert.Equal("C0001", Ctl(frm, "lblAddress").Tag)

        ' A customer added through the search's New Customer is chosen the same way.
        Dim acc As String = "N" & Tag
        Dim seen As List(Of String) = Answering(Sub() Click(frm, "cmdCustomer"), Sub(dlg)
                                                                    If TypeOf dlg Is frmCustomerDetails Then
                                                                        Ctl(dlg, "txtAccNo").Text = acc
                                                                        Ctl(dlg, "txtCustomerName").Text = "Acme Stores"
                                                                        Ctl(dlg, "txtAddressLine1").Text = "Mill Road"
                                                                        Ctl(dlg, "txtTown").Text = "Leeds"
                                                                        Ctl(dlg, "txtPostCode").Text = "LS"
                                                                        Pick(dlg, "cmbCustomerType", "Staff")
                                                                        Click(dlg, "cmdSave")
                                                                    Else
                                                                        Click(dlg, "cmdNewCustomer")
                                                                        SelectCustomer(dlg, acc)
                                                                    End If
                                                                End Sub)
        Assert.Equal(New String() {AppTitle & ": " & RecordAdded}, seen.ToArray())
        Assert.Equal(acc, Ctl(frm, "lblAddress").Tag)
    End Sub

    <Fact>
    Public Sub SeededProductOpensForModifyOnTheMultiCurrencyProductScreen()
        Dim cost As String = ""
        gMultiCurrency = True
        Try
            Assert.Empty(ModifyProduct("P1001", Sub(dlg)
                                                    Assert.IsType(Of frmProducts_MultiCurrency)(dlg)
                                                    cost = Ctl(dlg, "txtCostPrice").Text
                                                    dlg.Close()
                                                End Sub))
        Finally
            gMultiCurrency = False
        End Try
        Assert.Equal("0.500", cost)
    End Sub

    <Fact>
    Public Sub CreateCodeGivesANewCodeEachTime()
        NewMainScreen.mnuProducts.PerformClick()
        Dim codes As New List(Of String)
        Answering(Sub() Click(NewProductsList, "btnAdd"), Sub(dlg)
                                                              Click(dlg, "cmdCreateCode")
                                                              codes.Add(Ctl(dlg, "txtCentralProductCode").Text)
                                                              Click(dlg, "cmdCreateCode")
                                                              codes.Add(Ctl(dlg, "txtCentralProductCode").Text)
                                                              dlg.Close()
                                                          End Sub)
        Assert.DoesNotContain("0", codes)
        Assert.NotEqual(codes(0), codes(1))
        Assert.Equal(0, CInt(Scalar("Select count(*) from Product_Master where Central_Product_Code in (@p0,@p1)", codes(0), codes(1))))
    End Sub

    <Fact>
    Public Sub GoodsReceiptLineOfASeededProductIsClickedAndReceived()
        ParamExecute("Insert into Supplier_Details (Supplier_Code,Supplier_Name,Is_Deleted) values (@p0,'Seed Supplies','N')", "S" & Tag)
        ParamExecute("Insert into Purchase_Orders (PURCHASE_ID,PUR_ORDER_CODE,ORDER_DATE,SUPPLIER_CODE,STATUS) values (@p0,@p1,getdate(),@p2,'Order Placed')", CLng(Tag), "PO" & Tag, "S" & Tag)
        ParamExecute("Insert into Purchase_Order_Details (PUR_ORDER_CODE,CentralProductCode,SUPP_PROD_CODE,QTY_IN_UOP,QTY_IN_UOS,COST_PER_UOP) values (@p0,'P1001','P1001',6,6,0.5)", "PO" & Tag)
        Dim stock As Decimal = getDecimalValue(Scalar("Select Physical_Qty from Product_Master where Central_Product_Code='P1001'"))
        Dim cost As String = ""
        NewMainScreen.mnuGRN.PerformClick()
        Dim seen As List(Of String) = Answering(Sub() Click(NewGRNList, "btnAdd"), Sub(dlg)
                                                                                      Pick(dlg, "cmbSupplierList", "S" & Tag & "-")
                                                                                      Pick(dlg, "cmbPurchaseOrderList", "PO" & Tag)
                                                                                      Click(dlg, "cmdConfirm")
                                                                                      Dim grd As C1.Win.C1FlexGrid.C1FlexGrid = Grid(dlg, "grdDeliveryNote")
                                                                                      grd.Select(1, 10)
                                                                                      cost = Ctl(dlg, "txtCostPrice").Text
                                                                                      grd.StartEditing(1, 10)
                                                                                      grd.Editor.Text = "6"
                                                                                      grd.FinishEditing(False)
                                                                                      Click(dlg, "cmdSave")
                                                                                      If dlg.Visible Then dlg.Close()
                                                                                  End Sub)
        Assert.Contains(": GRN Process Successfully Done", String.Join(vbLf, seen))
        Assert.Equal("0.5000", cost)
        Assert.Equal(stock + 6, getDecimalValue(Scalar("Select Physical_Qty from Product_Master where Central_Product_Code='P1001'")))
    End Sub

    <Fact>
    Public Sub ClearPrintQueueMarksTheQueue()
        ParamExecute("Insert into ShelfEdge_ProductsList(ProductCode) values ('P1002')")
        Dim frm As frm_AccessReports = OpenReports()
        frm.lstProductsMenu.SelectedItem = "Shelf Edge Tickets"
        Assert.Contains(": Cleared print queue", String.Join(vbLf, Answering(Sub() frm.cmdClearPrintQueue.PerformClick())))
        Assert.Equal(0, CInt(Scalar("Select count(*) from ShelfEdge_ProductsList where isNull(printedref,0)=0")))
        frm.Close()
    End Sub

    <Fact>
    Public Sub ReportingScreensCustomerSearchFindsTheSeededCustomer()
        Dim frm As frm_AccessReports = OpenReports()
        frm.rdSales.Checked = True
        frm.lst_Sales_Menu.SelectedItem = "Sold Items Summary List"
        Assert.Empty(Answering(Sub() frm.cmd_Sales_SelectCustomer.PerformClick(), Sub(dlg)
                                                                                      CType(Ctl(dlg, "cmbSearchBy"), ComboBox).Text = "Account No."
                                                                                      Ctl(dlg, "txtSearchValue").Text = "C0001"
                                                                                      Click(dlg, "cmdSearch")
                                                                                      Grid(dlg, "grdSearchGrid").Select(1, 2)
                                                                                      Click(dlg, "cmdSelect")
                                                                                  End Sub))
        Assert.Equal("C0001", frm.txt_Sales_CustomerName.Tag)
        Assert.Equal("Jane Walker", frm.txt_Sales_CustomerName.Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub StockValuationForOneCategoryListsOnlyThatCategory()
        Dim frm As frm_AccessReports = OpenReports()
        frm.rdStockMaintainance.Checked = True
        frm.lst_Inventory_Menu.SelectedItem = "Stock Valuation"
        frm.cmb_Inventory_Category.Text = "Fresh Produce"
        Dim since As DateTime = DateTime.Now.AddSeconds(-1)
        Assert.Empty(Answering(Sub() frm.cmd_Print_Inventory.PerformClick(), Sub(dlg)
                                                                                 Click(dlg, "cmdPrint")
                                                                                 dlg.Close()
                                                                             End Sub))
        Dim printed As String = File.ReadAllText(New DirectoryInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Spool")).GetFiles("*.txt") _
            .Where(Function(f) f.LastWriteTime >= since).OrderBy(Function(f) f.Name).Last().FullName)
        Assert.Contains("Apples", printed)
        Assert.DoesNotContain("Cola", printed)
        frm.Close()
    End Sub

    <Fact>
    Public Sub NameTitleIsAddedAndListed()
        NewMainScreen.mnuNameTitlesList.PerformClick()
        Dim frm As frmNameTitles = NewMainScreen.MdiChildren.OfType(Of frmNameTitles)().Last()
        Dim grd As C1.Win.C1FlexGrid.C1FlexGrid = Grid(frm, "grdTitlesList")
        grd(grd.Rows.Count - 1, 2) = "Dr" & Tag
        Assert.Equal(New String() {RecordUpdated}, Answering(Sub() Click(frm, "cmdSave")).Select(Function(m) m.Substring(m.IndexOf(": ") + 2)).ToArray())
        Dim row As Integer = Column(frm, "grdTitlesList", 2).IndexOf("Dr" & Tag) + 1
        Assert.True(row > 0)
        Assert.Equal(CInt(Scalar("Select Title_Id from Titles_Master where Title_Name=@p0", "Dr" & Tag)), CInt(grd(row, 0)))
        frm.Close()
    End Sub

    <Fact>
    Public Sub FreeLessPricePromotionSavesAndAClashingOneIsRefused()
        NewMainScreen.mnuPromotions.PerformClick()
        Dim list As Form = NewPromotionsList
        Dim seen As New List(Of String)
        Try
            For Each name As String In New String() {"Cheapest free " & Tag, "Clash " & Tag}
                seen.AddRange(Answering(Sub() Click(list, "btnAddFreeless"), Sub(dlg)
                                                                                 If TypeOf dlg Is frmProductSearch Then
                                                                                     CType(dlg, frmProductSearch).SearchStr = "'P1002'"
                                                                                     dlg.Close()
                                                                                     Exit Sub
                                                                                 End If
                                                                                 Ctl(dlg, "txtPromotionName").Text = name
                                                                                 Ctl(dlg, "txtDescription").Text = "Buy 2 get 1"
                                                                                 CType(Ctl(dlg, "ComboBox1"), ComboBox).SelectedIndex = 1
                                                                                 CType(Ctl(dlg, "ComboBox2"), ComboBox).SelectedIndex = 0
                                                                                 Grid(dlg, "grdPromotionGrid").Select(1, 2)
                                                                                 dlg.GetType().GetMethod("grdPromotionGrid_DoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg, New Object() {Nothing, EventArgs.Empty})
                                                                                 Click(dlg, "cmdSave")
                                                                                 If dlg.Visible Then dlg.Close()
                                                                             End Sub))
            Next
            Assert.Equal(New String() {RecordAdded, "P1002 product exists in different promotion,Cheapest free " & Tag}, seen.Select(Function(m) m.Substring(m.IndexOf(": ") + 2)).ToArray())
            Assert.Equal("P1002", Scalar("Select p.Product_Id from PromotionProducts p inner join Promotions_Master m on m.Promotion_Id=p.PromotionId where m.Promotion_Name=@p0 and m.Type_Of_Promotion='Free Less Price Products On Purchase'", "Cheapest free " & Tag))
            Assert.Equal(0, CInt(Scalar("Select count(*) from Promotions_Master where Promotion_Name=@p0", "Clash " & Tag)))
        Finally
            ParamExecute("Delete from PromotionProducts where PromotionId in (Select Promotion_Id from Promotions_Master where Promotion_Name=@p0)", "Cheapest free " & Tag)
            ParamExecute("Delete from Promotions_Master where Promotion_Name=@p0", "Cheapest free " & Tag)
        End Try
    End Sub

    <Fact>
    Public Sub BundlePromotionOpensForModify()
        Dim id As Long = 40000 + CLng(Tag) Mod 10000
        ParamExecute("Insert into Promotions_Master (Promotion_Id,Promotion_Name,Description,Promotion_From,Promotion_To,Type_Of_Promotion,Param1OrAmount,Param2OrCount) values (@p0,@p1,'Any two juices',getdate(),getdate(),'Bundle For Fixed Price',2.5,2)", id, "Bundle " & Tag)
        ParamExecute("Insert into PromotionsBundle (Promotion_Id,Serial_No,Quantity,Clasification) values (@p0,1,2,'Juices')", id)
        ParamExecute("Insert into PromotionProducts (PromotionId,Serial_No,Product_Id) values (@p0,'1','P1002')", id)
        Try
            NewMainScreen.mnuPromotions.PerformClick()
            Dim list As Form = NewPromotionsList
            Grid(list, "grdPromotionsList").Select(Column(list, "grdPromotionsList", 0).IndexOf(CStr(id)) + 1, 2)
            Dim shown As String = ""
            Assert.Empty(Answering(Sub() Click(list, "btnModify"), Sub(dlg)
                                                                       shown = CStr(Grid(dlg, "C1flexgrid1")(1, 2)) & "|" & Ctl(dlg, "txtPromotionName").Text
                                                                       dlg.Close()
                                                                   End Sub))
            Assert.Equal("Juices|Bundle " & Tag, shown)
        Finally
            ParamExecute("Delete from PromotionProducts where PromotionId=@p0", id)
            ParamExecute("Delete from PromotionsBundle where Promotion_Id=@p0", id)
            ParamExecute("Delete from Promotions_Master where Promotion_Id=@p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub BundlePromotionUpdatedKeepsItsProductsOnceAndItsCreator()
        Dim id As Long = 40000 + (CLng(Tag) + 5000) Mod 10000
        ParamExecute("Insert into Promotions_Master (Promotion_Id,Promotion_Name,Description,Promotion_From,Promotion_To,Type_Of_Promotion,Param1OrAmount,Param2OrCount,CreatedBy) values (@p0,@p1,'Any two juices',getdate(),getdate(),'Bundle For Fixed Price',2.5,2,'999')", id, "Bundle " & Tag)
        ParamExecute("Insert into PromotionsBundle (Promotion_Id,Serial_No,Quantity,Clasification) values (@p0,1,2,'Juices')", id)
        ParamExecute("Insert into PromotionProducts (PromotionId,Serial_No,Product_Id) values (@p0,'1','P1002')", id)
        Try
            NewMainScreen.mnuPromotions.PerformClick()
            Dim list As Form = NewPromotionsList
            Grid(list, "grdPromotionsList").Select(Column(list, "grdPromotionsList", 0).IndexOf(CStr(id)) + 1, 2)
            Answering(Sub() Click(list, "btnModify"), Sub(dlg) Click(dlg, "cmdSave"))
            Assert.Equal(1, CInt(Scalar("Select count(*) from PromotionProducts where PromotionId=@p0", id)))
            Assert.Equal("999", CStr(Scalar("Select CreatedBy from Promotions_Master where Promotion_Id=@p0", id)))
        Finally
            ParamExecute("Delete from PromotionProducts where PromotionId=@p0", id)
            ParamExecute("Delete from PromotionsBundle where Promotion_Id=@p0", id)
            ParamExecute("Delete from Promotions_Master where Promotion_Id=@p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub RoundsScreenListsTheCustomersLinkedToTheRound()
        NewMainScreen.mnuCustomerMagazineLink.PerformClick()
        Dim link As frmCustomer_MagazineList = NewMainScreen.MdiChildren.OfType(Of frmCustomer_MagazineList)().Last()
        Ctl(link, "txtCustomerAccNo").Text = "C0001"
        Pick(link, "cmbMagazine", "P1002 - ")
        Pick(link, "cmbMagazineType", "Weekly")
        Ctl(link, "cmbDeliveryGroup").Text = "Round " & Tag
        Assert.Empty(Answering(Sub() Click(link, "cmdAdd")))
        link.Close()

        NewMainScreen.mnuCustomerMagazineRounding.PerformClick()
        Dim rounds As frmCustomer_MagazinesDelivery = NewMainScreen.MdiChildren.OfType(Of frmCustomer_MagazinesDelivery)().Last()
        Pick(rounds, "cmbShift", "Morning")
        Assert.Empty(Answering(Sub() Pick(rounds, "cmbAddressLine2", "Round " & Tag)))
        Assert.Contains("C0001", Column(rounds, "grdCustomers", 2))
        rounds.Close()
    End Sub
End Class
