Imports System.IO
Imports NorteZa
Imports Xunit

''' <summary>
''' The menu jobs of the back office (exports, exchange rate, payment denominations, zero out stock, products
''' quick entry, goods return, the sale's VAT), opened from its menus after the seeded user 1001 signs in, against the
''' SQL Server stand-in (the test host's database).
''' </summary>
Public Class MenuScreensTests
    Implements IClassFixture(Of SqlStandInFixture), IDisposable

    Private ReadOnly Run As String = (DateTime.Now.Ticks \ 1000 Mod 1000000).ToString("000000")

    Public Sub New()
        SignIn()
    End Sub

    ''' <summary>Each test ends with the back office closed and nobody signed in, as the next one expects.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        SignOut()
    End Sub

    <Fact>
    Public Sub ExportCsvWritesItsFileIntoTheCsvFolder()
        ' ExporttoCSV makes C:\obsatiaCSV with Directory calls, which MONO_IOMAP does not map: the folder is made here
        ' where its file opens land (the working folder's C:/obsatiaCSV).
        Directory.CreateDirectory("C:/obsatiaCSV")
        File.Delete("C:/obsatiaCSV/Products.csv")
        Dim seen As List(Of String) = Answering(Sub() NewMainScreen.MenuItem6.PerformClick())
        Assert.Equal(New String() {AppTitle & ": Exported to C:\obsatiaCSV\Products.csv", AppTitle & ": Export completed"}, seen.ToArray())
        Dim lines As String() = File.ReadAllLines("C:/obsatiaCSV/Products.csv")
        Assert.StartsWith("Central_Product_Code,", lines(0))
        Assert.Contains(lines, Function(l) l.StartsWith("P1001,"))
    End Sub

    <Fact>
    Public Sub EmptyExchangeRateIsRefusedAndTheScreenStaysOpen()
        NewMainScreen.mnuExchangeRate.PerformClick()
        Dim frm As frmExchangeRateScreen = Child(Of frmExchangeRateScreen)()
        Ctl(frm, "cmbCurrency").Text = "USD"
        Ctl(frm, "txtExchangeRate").Text = ""
        Dim seen As List(Of String) = Answering(Sub() Click(frm, "cmdSave"))
        Assert.Equal(New String() {AppTitle & ": Exchange Rate cannot be Empty "}, seen.ToArray())
        Assert.True(frm.Visible)
        Assert.Equal(0, CInt(Scalar("Select count(*) from ExchangeRates_Log where CurrencyValue='USD'")))
    End Sub

    <Fact>
    Public Sub PaymentDenominationsSavesAChangedValue()
        NewMainScreen.mnuDisplayPaymentDenominations.PerformClick()
        Dim frm As frmPaymentScreenCashDenominations = Child(Of frmPaymentScreenCashDenominations)()
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(frm, "grdDenominationGrid")
        Assert.Equal("50.00", grid(1, 1))
        grid(1, 2) = 100D
        Dim seen As List(Of String) = Answering(Sub() Click(frm, "cmdSave"))
        Assert.Equal(New String() {AppTitle & ": " & RecordUpdated}, seen.ToArray())
        Assert.Equal(100D, getDecimalValue(Scalar("Select CurrencyValue from Currency_HotKeys where CurrencyID=1")))
        Assert.Equal(20D, getDecimalValue(Scalar("Select CurrencyValue from Currency_HotKeys where CurrencyID=2")))
        ParamExecute("Update Currency_HotKeys set CurrencyValue=50 where CurrencyID=1")
    End Sub

    <Fact>
    Public Sub ZeroOutStockZeroesTheProductsStock()
        AddOrDeductStock("P1002", 7, "SHOP", "Stock In", "test")
        Answering(Sub() NewMainScreen.mnuZeroOutStock.PerformClick())
        Assert.Equal(0D, getDecimalValue(Scalar("Select Physical_Qty from Product_Master where Central_Product_Code='P1002'")))
        Assert.Equal(0D, getDecimalValue(Scalar("Select sum(Quantity) from Product_StockList where CentralProductCode='P1002'")))
    End Sub

    <Fact>
    Public Sub ProductsQuickEntryAddsAProduct()
        NewMainScreen.mnuProductsQuickEntry.PerformClick()
        Dim frm As frmProducts = Child(Of frmProducts)()
        Ctl(frm, "txtCentralProductCode").Text = "Q" & Run
        Ctl(frm, "txtProductName").Text = "Lemonade"
        Ctl(frm, "txtDescription").Text = "Lemonade 1l"
        Ctl(frm, "cmbCategoryLevel1").Text = "Groceries"
        Ctl(frm, "cmbUnitOfSale").Text = "Each"
        Ctl(frm, "cmbVatPercentage").Text = "20"
        Dim seen As List(Of String) = Answering(Sub() Click(frm, "Button2"))
        Assert.Equal(New String() {AppTitle & ": " & RecordAdded}, seen.ToArray())
        Assert.Equal(1, CInt(Scalar("Select count(*) from Product_Master where Central_Product_Code=@p0 and Product_Name='Lemonade' and Category_ID1=1", "Q" & Run)))
    End Sub

    <Fact>
    Public Sub GoodsReturnShowsNoDeadButton()
        NewMainScreen.mnuGoodsReturn.PerformClick()
        Dim shown As New List(Of String)
        Answering(Sub() Click(NewgrnreturnList, "btnAdd"),
                  Sub(dlg)
                      shown.AddRange(From name In {"cmdGetReorderProducts", "cmdDeletefromqueue", "cmdGetAllProducts"} Where Ctl(dlg, name).Visible)
                      dlg.Close()
                  End Sub)
        Assert.Equal(New String() {"cmdGetAllProducts"}, shown.ToArray())
    End Sub

    <Fact>
    Public Sub SaleOfATwentyPercentProductRecordsItsVatAndCost()
        NewMainScreen.mnuSales.PerformClick()
        Dim frm As Form = NewSalesScreen
        Dim box As Control = Ctl(frm, "txtProductCode")
        box.Text = "5000112548167"
        box.GetType().GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, New Object() {New KeyPressEventArgs(Chr(13))})
        CType(Ctl(frm, "cmbTherapistLinkedToSales"), ComboBox).SelectedIndex = 0
        Dim ref As Integer = CInt(Scalar("Select UniqueColumnMaxValue from PrimaryKeyMax_IDS where UniqueTableName='Sales_Mst'"))
        Answering(Sub() Click(frm, "cmdTakePayment"), Sub(dlg)
                                                          If dlg.Name = "frmPaymentForm" Then
                                                              Click(dlg, "cmdCash")
                                                              Click(dlg, "cmdDone")
                                                          Else
                                                              Ctl(dlg, "txtDiscount").Text = "1"
                                                              Click(dlg, "cmdOK")
                                                          End If
                                                      End Sub)
        Dim line As DataRow = ParamTable("Select VatAmount,Vat_Percentage,CostPrice,CostPriceFromMaster from Sales_Dtl where Sales_OrderID=@p0", ref).Rows(0)
        Assert.Equal({0.13D, 20D, 0.5D, 0.5D}, line.ItemArray.Select(Function(v) getDecimalValue(v)).ToArray())
        Assert.Equal(0.13D, getDecimalValue(Scalar("Select VatTotal from Sales_Mst where Sales_OrderID=@p0", ref)))
    End Sub
End Class
