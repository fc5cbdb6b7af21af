Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports PelleTro
Imports Xunit

''' <summary>
''' Selling on the till's three sales screens (frmSales, frmSales_V1, frmSales_V1_EV), each job on each screen,
''' against the SQL Server stand-in (database PelleTroTest) with the rows of database/schema/21_sales.sql: barcode
''' 5000112548167 = P1001 at 0.80, hot-key product P1002 at 1.50, weighed W2001 at 2.40/kg, customer C0001.
''' </summary>
<Collection("Till")>
Public Class SellingTests
    Implements IClassFixture(Of SqlStandInFixture)

    Public Sub New()
        StartBehindTheLicenceCheck()
        gSalesModule_AddMiscellaneous = True
        gSalesModule_Discount = True
        ' Prices are keyed in pence (the cash register is on).
        DisableCashRegister = False
    End Sub

    ''' <summary>Clicks the sale grid's cell (row, col).</summary>
    Private Shared Sub ClickCell(ByVal frm As Form, ByVal row As Integer, ByVal col As Integer)
        Grid(frm).Row = row
        Grid(frm).Col = col
        Raise(Grid(frm), "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Enters value on a number pad dialog (frmNumPad / frmNumPadWithDiscount) and presses OK.</summary>
    Private Shared Sub Pad(ByVal dlg As Form, ByVal value As String)
        Ctl(dlg, "txtDiscount").Text = value
        Dim reasons As Control() = dlg.Controls.Find("lstDiscountReason", True)
        If reasons.Length > 0 Then CType(reasons(0), ListBox).SelectedIndex = 0
        CType(Ctl(dlg, "cmdOK"), Button).PerformClick()
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub ScannedBarcodeBecomesALine(ByVal screen As String)
        Dim lines As Integer, code As String = "", total As String = ""
        OnScreen(screen, Sub(frm)
                             Scan(frm, "5000112548167")
                             Scan(frm, "5000112548167")
                             lines = Grid(frm).Rows.Count - 1
                             code = CStr(Grid(frm)(1, 0))
                             total = Nett(frm)
                         End Sub)
        Assert.Equal(1, lines)
        Assert.Equal("P1001", code)
        Assert.Equal("1.60", total)
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub ProductButtonAddsItsLine(ByVal screen As String)
        Dim code As String = "", total As String = ""
        OnScreen(screen, Sub(frm)
                             Dim btn As Button = Ctl(frm, "pnl_Products2").Controls.OfType(Of Button)().First(Function(b) CStr(b.Tag) = "P1002")
                             btn.PerformClick()
                             code = CStr(Grid(frm)(1, 0))
                             total = Nett(frm)
                         End Sub)
        Assert.Equal("P1002", code)
        Assert.Equal("1.50", total)
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub CategoryClickDisposesTheButtonsItReplaces(ByVal screen As String)
        Dim disposed As Boolean() = Nothing, reloaded As Integer
        OnScreen(screen, Sub(frm)
                             Dim old As Button() = {Ctl(frm, "pnl_SubCategory2").Controls.OfType(Of Button)().First(), Ctl(frm, "pnl_Products2").Controls.OfType(Of Button)().First()}
                             Ctl(frm, "pnlCategory_2").Controls.OfType(Of Button)().First().PerformClick()
                             disposed = old.Select(Function(b) b.IsDisposed).ToArray()
                             reloaded = Ctl(frm, "pnl_Products2").Controls.Count
                         End Sub)
        ' The sub-category and product panels are built again; the buttons taken off them give back their handles.
        Assert.Equal({True, True}, disposed)
        Assert.True(reloaded > 0)
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub HotKeysPanelReloadDisposesTheButtonsItReplaces(ByVal screen As String)
        Dim disposed As Boolean, reloaded As Integer
        OnScreen(screen, Sub(frm)
                             Dim pnl As Panel = Ctl(frm, "pnl_Products2")
                             Dim old As Button = pnl.Controls.OfType(Of Button)().First()
                             CallByName(frm, "LoadPanel_datatable", CallType.Method, pnl.Height, pnl.Width, LoadDataTable("Select Central_Product_Code, Product_Description from Product_Master where HotProduct=1"), pnl, "Products")
                             disposed = old.IsDisposed
                             reloaded = pnl.Controls.Count
                         End Sub)
        ' LoadPanel_datatable builds the panel again from a table; the buttons taken off it give back their handles.
        Assert.True(disposed)
        Assert.True(reloaded > 0)
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub QuantityOfALineIsChanged(ByVal screen As String)
        Dim lines As Integer, qty As Decimal, total As String = ""
        OnScreen(screen, Sub(frm)
                             Scan(frm, "5000112548167")
                             Ctl(frm, "txtQty").Text = "5"
                             Scan(frm, "5000112548167")
                             lines = Grid(frm).Rows.Count - 1
                             qty = CDec(Grid(frm)(1, 5))
                             total = Nett(frm)
                         End Sub)
        ' Five more on the line make six, which take the quantity price of 0.70.
        Assert.Equal(1, lines)
        Assert.Equal(6D, qty)
        Assert.Equal("4.20", total)
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub PriceKeyedAgainUnchangedIsNoOverride(ByVal screen As String)
        Dim overridden As Boolean = True
        ParamExecute("Insert into General_ReasonList(Reason,TableLinkedTo) values ('Y','PriceOverride')")
        Try
            OnScreen(screen, Sub(frm)
                                 Scan(frm, "5000112548167")
                                 ClickCell(frm, 1, 6)
                                 overridden = GetBooleanValue(Grid(frm)(1, 18))
                             End Sub, Sub(pad) Me.Pad(pad, "80"))
        Finally
            ParamExecute("Delete from General_ReasonList where TableLinkedTo='PriceOverride'")
        End Try
        ' 80 pence is the price the line already has, so the line is not marked as a price override.
        Assert.False(overridden)
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub DeletedLineIsLogged(ByVal screen As String)
        Dim logged As Integer = Scalar("Select count(*) from DeletedLines where ProductCode='P1002'")
        Dim lines As Integer = -1
        OnScreen(screen, Sub(frm)
                             Scan(frm, "5000112548167")
                             Scan(frm, "5010029000078")
                             Grid(frm).Row = 2
                             Click(frm, "cmdDeleteItem")
                             lines = Grid(frm).Rows.Count - 1
                         End Sub)
        Assert.Equal(1, lines)
        Assert.Equal(logged + 1, CInt(Scalar("Select count(*) from DeletedLines where ProductCode='P1002'")))
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub LineAndOverallDiscountsLowerTheTotal(ByVal screen As String)
        Dim afterLine As String = "", afterOverall As String = ""
        OnScreen(screen, Sub(frm)
                             Scan(frm, "5010029000078")
                             ClickCell(frm, 1, 8)
                             afterLine = Nett(frm)
                             Raise(Ctl(frm, "lblProducts_OverallDiscount"), "OnClick", EventArgs.Empty)
                             afterOverall = Nett(frm)
                         End Sub, Sub(pad) Me.Pad(pad, "10"))
        ' 1.50 less 10% on the line is 1.35; 10% off the products overall takes 0.14 more.
        Assert.Equal("1.35", afterLine)
        Assert.Equal("1.21", afterOverall)
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub HeldSaleIsRecalled(ByVal screen As String)
        Dim afterHold As Integer = -1, codes As String = "", total As String = ""
        Dim popups As List(Of String) = OnScreen(screen, Sub(frm)
                                                             Scan(frm, "5000112548167")
                                                             Scan(frm, "5010029000078")
                                                             Click(frm, "cmdHoldSales")
                                                             afterHold = Grid(frm).Rows.Count - 1
                                                             Click(frm, "cmdUnHoldSales")
                                                             codes = CStr(Grid(frm)(1, 0)) & "," & CStr(Grid(frm)(2, 0))
                                                             total = Nett(frm)
                                                         End Sub,
                                                         Sub(dlg)
                                                             ' The held orders list: pick the one just held (the newest reference).
                                                             Dim held As C1.Win.C1FlexGrid.C1FlexGrid = CType(Ctl(dlg, "grdSales"), C1.Win.C1FlexGrid.C1FlexGrid)
                                                             held.RowSel = Enumerable.Range(1, held.Rows.Count - 1).OrderByDescending(Function(r) CInt(held(r, 0))).First()
                                                             CType(Ctl(dlg, "cmdSelect"), Button).PerformClick()
                                                         End Sub)
        Assert.Contains(popups, Function(p) p.StartsWith("Your Holding Sales Order Reference is "))
        Assert.Equal(0, afterHold)
        Assert.Equal("P1001,P1002", codes)
        Assert.Equal("2.30", total)
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub RefundLineTakesANegativeQuantity(ByVal screen As String)
        Dim qty As Decimal, total As String = "", refundStillTicked As Boolean = True
        OnScreen(screen, Sub(frm)
                             CType(Ctl(frm, "chkSalesRefund"), CheckBox).Checked = True
                             Scan(frm, "5000112548167")
                             qty = CDec(Grid(frm)(1, 5))
                             total = Nett(frm)
                             refundStillTicked = CType(Ctl(frm, "chkSalesRefund"), CheckBox).Checked
                         End Sub)
        Assert.Equal(-1D, qty)
        Assert.Equal("-0.80", total)
        Assert.False(refundStillTicked)
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub CustomerIsFoundAndAttached(ByVal screen As String)
        Dim name As String = "", account As String = ""
        OnScreen(screen, Sub(frm)
                             Click(frm, "cmdCustomer")
                             name = Ctl(frm, "lblCustomerName").Text
                             account = CStr(Ctl(frm, "lblAddress").Tag)
                         End Sub,
                         Sub(search)
                             Ctl(search, "txtAccNo").Text = "C0001"
                             CType(Ctl(search, "cmdSearch"), Button).PerformClick()
                             CType(Ctl(search, "grdCustomerSearch"), C1.Win.C1FlexGrid.C1FlexGrid).RowSel = 1
                             CType(Ctl(search, "cmdSelect"), Button).PerformClick()
                         End Sub)
        Assert.Equal("Jane Walker", name)
        Assert.Equal("C0001", account)
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub MiscItemAndPayOutAreAdded(ByVal screen As String)
        Dim codes As String = "", total As String = ""
        ShowPayOutButton = True
        Try
            OnScreen(screen, Sub(frm)
                                 Dim misc As MiscCtrl = CType(Ctl(frm, "MiscCtrl1"), MiscCtrl)
                                 Click(frm, "cmdMisc")
                                 misc.txtDescription.Text = "Gift wrap"
                                 misc.txtPrice.Text = "250"
                                 misc.cmdEnter.PerformClick()
                                 Click(frm, "cmdPayOut")
                                 misc.txtDescription.Text = "Window cleaner"
                                 misc.txtPrice.Text = "1000"
                                 misc.cmdEnter.PerformClick()
                                 codes = CStr(Grid(frm)(1, 0)) & "," & CStr(Grid(frm)(2, 0))
                                 total = Nett(frm)
                             End Sub)
        Finally
            ShowPayOutButton = False
        End Try
        ' Prices are keyed in pence: 2.50 for the misc item, 10.00 paid out.
        Assert.Equal("9999,1111", codes)
        Assert.Equal("-7.50", total)
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub WeighedItemTakesTheScalesWeight(ByVal screen As String)
        ' The test stands in for the scale program, which writes its reading to this file; the screen polls it
        ' while weighing.
        Directory.CreateDirectory(Path.Combine(Environment.CurrentDirectory, "C:", "obsatiaWeighScale"))
        File.WriteAllText("C:\obsatiaWeighScale\ObsatiaWeighScale.txt", "0.500")
        File.WriteAllText("C:\obsatiaWeighScale\ObsatiaError.txt", "OPOS_SUCCESS" & vbCrLf)
        gHasScaleWeight = "HasScaleWeight"
        Dim code As String = "", description As String = "", total As String = ""
        Try
            OnScreen(screen, Sub(frm)
                                 Click(frm, "btnWeightProducts")
                                 Ctl(frm, "pnl_Products2").Controls.OfType(Of Button)().First(Function(b) CStr(b.Tag) = "W2001").PerformClick()
                                 Dim waited As Date = Now
                                 While Ctl(frm, "lblWeightItemWeight").Text <> "0.500" And Now < waited.AddSeconds(5)
                                     Application.DoEvents()
                                     Threading.Thread.Sleep(50)
                                 End While
                                 Click(frm, "cmdConfirmWeighingScale")
                                 code = CStr(Grid(frm)(1, 0))
                                 description = CStr(Grid(frm)(1, 3))
                                 total = Nett(frm)
                             End Sub)
        Finally
            gHasScaleWeight = ""
        End Try
        Assert.Equal("W2001", code)
        Assert.Equal("Apples (0.500kg @ " & ChrW(163) & "2.40/kg)", description)
        Assert.Equal("1.20", total)
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub BuyFourForTwoGivesTwoFree(ByVal screen As String)
        Dim total As String = ""
        OnScreen(screen, Sub(frm)
                             ' Branch_Information.BuyXForY on (the stand-in gives isNull of a bit column as an int, which the
                             ' form's "= True" does not take), and a line with a held sale's promotion id, buying and free quantities.
                             frm.GetType().GetField("BuyXForY", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frm, True)
                             Scan(frm, "5000112548167")
                             Grid(frm)(1, 15) = 7 : Grid(frm)(1, 16) = 2 : Grid(frm)(1, 17) = 2
                             ClickCell(frm, 1, 5)
                             total = Nett(frm)
                         End Sub, Sub(pad) Me.Pad(pad, "4"))
        ' Four colas at 0.80, two of them free.
        Assert.Equal("1.60", total)
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub MiscItemWithAnEmptyQuantityBoxIsOne(ByVal screen As String)
        Dim qty As Decimal, total As String = ""
        OnScreen(screen, Sub(frm)
                             Dim misc As MiscCtrl = CType(Ctl(frm, "MiscCtrl1"), MiscCtrl)
                             Click(frm, "cmdMisc")
                             Ctl(frm, "txtQty").Text = ""
                             misc.txtDescription.Text = "Gift wrap"
                             misc.txtPrice.Text = "250"
                             misc.cmdEnter.PerformClick()
                             qty = CDec(Grid(frm)(1, 5))
                             total = Nett(frm)
                         End Sub)
        Assert.Equal(1D, qty)
        Assert.Equal("2.50", total)
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub WeightKeyedOnThePadPricesTheLine(ByVal screen As String)
        Dim total As String = ""
        gHasScaleWeight = "HasScaleWeight"
        Try
            OnScreen(screen, Sub(frm)
                                 Click(frm, "btnWeightProducts")
                                 Ctl(frm, "pnl_Products2").Controls.OfType(Of Button)().First(Function(b) CStr(b.Tag) = "W2001").PerformClick()
                                 Raise(Ctl(frm, "Label17"), "OnClick", EventArgs.Empty)
                                 Click(frm, "cmdConfirmWeighingScale")
                                 total = Nett(frm)
                             End Sub, Sub(pad) Me.Pad(pad, "500"))
        Finally
            gHasScaleWeight = ""
        End Try
        ' 500 kg at 2.40/kg, a total past 1,000.
        Assert.Equal("1200.00", total)
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub CustomerDisplayShowsTheLastLine(ByVal screen As String)
        Dim log As String = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("DEVICES_LOG", log)
        Try
            OnScreen(screen, Sub(frm)
                                 Scan(frm, "5000112548167")
                                 Scan(frm, "5010029000078")
                             End Sub)
        Finally
            Environment.SetEnvironmentVariable("DEVICES_LOG", Nothing)
        End Try
        Dim shown As String = File.ReadAllLines(log).Last(Function(l) l.Contains("DisplayText"))
        ' The pole shows the last line (quantity*description, cut to fit its price) and the sale total.
        Assert.Contains("LineDisplay LineDisplay1 DisplayText 1*Orange Juice", shown)
        Assert.EndsWith("Total           2.30", shown)
    End Sub

    ''' <summary>
    ''' Picks the customer type or finds the customer by account (when one is given), scans the codes, pays 10.00 cash and
    ''' returns the messages shown; the payment summary is closed.
    ''' </summary>
    Private Shared Function SellForCash(ByVal screen As String, ByVal codes As String(), Optional ByVal customerType As String = Nothing, Optional ByVal account As String = Nothing) As List(Of String)
        Return OnScreen(screen, Sub(frm)
                                    If customerType IsNot Nothing Then CType(Ctl(frm, "cmbTypeOfCustomer"), ComboBox).SelectedItem = customerType
                                    If account IsNot Nothing Then Click(frm, "cmdCustomer")
                                    For Each code As String In codes
                                        Scan(frm, code)
                                    Next
                                    Click(frm, "cmdTakePayment")
                                End Sub,
                        Sub(dlg)
                            If TypeOf dlg Is frmPaymentForm_1 Then
                                Pay(CType(dlg, frmPaymentForm_1), "1000", "cmdCash")
                            ElseIf TypeOf dlg Is frmdialogForm Then
                                Click(dlg, "cmdYes")
                            ElseIf TypeOf dlg Is frmSalesCustomerSearch Then
                                Ctl(dlg, "txtAccNo").Text = account
                                Click(dlg, "cmdSearch")
                                CType(Ctl(dlg, "grdCustomerSearch"), C1.Win.C1FlexGrid.C1FlexGrid).RowSel = 1
                                Click(dlg, "cmdSelect")
                            Else
                                dlg.Close()
                            End If
                        End Sub)
    End Function

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub SaleWhoseHeaderIsRefusedIsReportedAndWritesNoLines(ByVal screen As String)
        Dim popups As List(Of String)
        ' The sales table lacks a column the sale's header writes, so the server refuses the header.
        ParamExecute("ALTER TABLE Sales_Mst RENAME COLUMN isgiftcard TO isgiftcard_refused")
        Try
            popups = SellForCash(screen, {"5000112548167"})
        Finally
            ParamExecute("ALTER TABLE Sales_Mst RENAME COLUMN isgiftcard_refused TO isgiftcard")
        End Try
        Dim id As Decimal = gLastTransactionId
        Assert.Contains(popups, Function(p) p.EndsWith("The sale could not be saved"))
        Assert.Equal(0, CInt(Scalar("Select count(*) from Sales_Dtl where Sales_OrderID=" & id)))
        Assert.Equal(0, CInt(Scalar("Select count(*) from Payment_Details where Sales_OrderID=" & id)))
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub SaleToACustomerTypeWithAnApostropheIsSaved(ByVal screen As String)
        ParamExecute("Insert into Customer_Types(Customer_Type,RegistrationRequired,CustomerFlatDisc,Is_Deleted,Credit_Available,Flat_Discount) values (@p0,'N',0,'N','N',0)", "Members' Club")
        Try
            SellForCash(screen, {"5000112548167"}, "Members' Club")
        Finally
            ParamExecute("Delete from Customer_Types where Customer_Type=@p0", "Members' Club")
        End Try
        Assert.Equal("Members' Club", CStr(Scalar("Select isNull(max(Sales_Type),'') from Sales_Mst where Sales_OrderID=" & gLastTransactionId)))
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub SaleToAnAccountWithAnApostropheIsSavedWithItsPayment(ByVal screen As String)
        ParamExecute("Insert into Customers(CUSTOMER_ACNO,CompanyName,CUSTOMER_ADDRESS,Customer_Town,CUSTOMER_POSTCODE,CUSTOMER_Type,CREDIT_LIMIT,PopUpNotes) values (@p0,'Sean O''Neill','1 Mill Lane','Leeds','LS2 7AA','1',0,'')", "O'NEILL1")
        Try
            SellForCash(screen, {"5000112548167"}, account:="O'NEILL1")
        Finally
            ParamExecute("Delete from Customers where CUSTOMER_ACNO=@p0", "O'NEILL1")
        End Try
        Dim id As Decimal = gLastTransactionId
        Assert.Equal("O'NEILL1", CStr(Scalar("Select isNull(max(Cust_Id),'') from Sales_Mst where Sales_OrderID=" & id)))
        Assert.Equal("O'NEILL1", CStr(Scalar("Select isNull(max(Customer_AccNo),'') from Payment_Details where Sales_OrderID=" & id)))
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub UnknownBarcodeShowsTheScreensMessage(ByVal screen As String)
        Dim lines As Integer = -1
        Dim popups As List(Of String) = OnScreen(screen, Sub(frm)
                                                             Scan(frm, "123")
                                                             lines = Grid(frm).Rows.Count - 1
                                                         End Sub)
        Assert.Equal(0, lines)
        Assert.Contains("Product doesn't exist", popups)
    End Sub
End Class
