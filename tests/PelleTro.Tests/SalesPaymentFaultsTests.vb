Imports System.Diagnostics
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports PelleTro
Imports Xunit

''' <summary>
''' The till's sales and payment jobs (scale set, cash back on a card, refunds, the payment screen's
''' layout, sales enquiry lines, the gift-card setting, Open Drawer, wholesale VAT), through the till's own screens
''' against the SQL Server stand-in (database PelleTroTest): Cola (barcode 5000112548167) 0.80 at 20% VAT, Orange
''' Juice (5010029000078) 1.50 at 0%.
''' </summary>
<Collection("Till")>
Public Class SalesPaymentFaultsTests
    Implements IClassFixture(Of SqlStandInFixture)

    Private Const Cola As String = "5000112548167", Juice As String = "5010029000078"

    Public Sub New()
        StartBehindTheLicenceCheck()
        If NewMainScreen Is Nothing Then NewMainScreen = New frmMain
        DisableCashRegister = False
        ChipandPinActivated = False
        PaymentGateway = ""
    End Sub

    Private Shared Function NewScreen(ByVal name As String) As Form
        Return CType(Activator.CreateInstance(GetType(frmPopUpMsg).Assembly.GetType("PelleTro." & name)), Form)
    End Function

    ''' <summary>
    ''' Opens the sales screen, scans codes (each a refund line when refund), runs atScreen, presses Payment and
    ''' pays with payWith; the till's own dialogs are answered (customer present, cash back 10.00) and the card screen
    ''' left to the terminal; a payment screen left unpaid is closed. Returns the message boxes, pop-ups and the
    ''' summary's change seen.
    ''' </summary>
    Private Function Sell(ByVal screen As String, ByVal codes As String(), ByVal payWith As Action(Of frmPaymentForm_1), Optional ByVal refund As Boolean = False, Optional ByVal atScreen As Action(Of Form) = Nothing) As List(Of String)
        Dim frm As Form = NewScreen(screen)
        Dim seen As New List(Of String)
        Try
            seen.AddRange(Answering(Sub()
                                 frm.Show()
                                 For Each code As String In codes
                                     CType(Ctl(frm, "chkSalesRefund"), CheckBox).Checked = refund
                                     Scan(frm, code)
                                 Next
                                 If atScreen IsNot Nothing Then atScreen(frm)
                                 Click(frm, "cmdTakePayment")
                             End Sub,
                             Sub(dlg)
                                 If TypeOf dlg Is frmPaymentForm_1 Then
                                     payWith(CType(dlg, frmPaymentForm_1))
                                     If Not CType(dlg, frmPaymentForm_1).gDone Then dlg.Close()
                                 ElseIf TypeOf dlg Is frmdialogForm Then
                                     Click(dlg, "cmdYes")
                                 ElseIf TypeOf dlg Is frmNumPad Then
                                     Ctl(dlg, "txtDiscount").Text = "10"
                                     Click(dlg, "cmdOK")
                                 ElseIf TypeOf dlg Is frmPopUpMsg Or TypeOf dlg Is frmPaymentSummary Then
                                     seen.Add(dlg.GetType().Name & ": " & Ctl(dlg, If(TypeOf dlg Is frmPopUpMsg, "lblMsg", "lblChange")).Text)
                                     dlg.Close()
                                 End If
                             End Sub))
        Finally
            frm.Dispose()
        End Try
        Return seen
    End Function

    Private Shared Function Payments(ByVal id As Decimal) As String
        Return String.Join(",", LoadDataTable("Select PaymentType, PaymentDetails, Payment_Amount from Payment_Details where Sales_OrderID=" & id & " order by Payment_Amount desc").Rows.Cast(Of DataRow)().Select(Function(r) r(0) & " " & getStringValue(r(1), True) & " " & Format(CDec(r(2)), "0.00")))
    End Function

    <Theory, InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub ScannedCodeSellsWithAScaleSet(ByVal screen As String)
        gHasScaleWeight = "HasScaleWeight"
        Dim code As String = ""
        Try
            Dim frm As Form = NewScreen(screen)
            Answering(Sub()
                          frm.Show()
                          Scan(frm, Cola)
                          If Grid(frm).Rows.Count > 1 Then code = CStr(Grid(frm)(1, 0))
                      End Sub, Sub(dlg) dlg.Close())
            frm.Dispose()
        Finally
            gHasScaleWeight = ""
        End Try
        Assert.Equal("P1001", code)
    End Sub

    <Fact>
    Public Sub CardPaymentWithCashBackWritesTheCashBackRow()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "yespay-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim terminal As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(RepoRoot(), "stubs/YesPayTerminal/bin/Debug/YesPayTerminal.exe") & """ --root """ & folder & """") With {.UseShellExecute = False})
        Dim before As String = Directory.GetCurrentDirectory()
        HASMANUALCASHBACK = "Y"
        ChipandPinActivated = True
        PaymentGateway = "YESPAY"
        DONOTASKFORCUSTOMERPRESENTORNOT_YESPAY = ""
        Try
            ' C:\YESEFT lands in the working folder the terminal answers in.
            Directory.SetCurrentDirectory(folder)
            Threading.Thread.Sleep(1500)
            ' A 1.50 bill with 10.00 cash back: 11.50 goes on the card.
            Sell("frmSales_V1", {Juice}, Sub(f)
                                             Raise(Ctl(f, "lblcashBackValue1"), "OnClick", EventArgs.Empty)
                                             Pay(f, "1150", "cmdCard")
                                         End Sub)
        Finally
            Directory.SetCurrentDirectory(before)
            If Not terminal.HasExited Then terminal.Kill()
            HASMANUALCASHBACK = ""
        End Try
        Dim id As Decimal = gLastTransactionId
        Assert.Matches("^Card \d{6} 11\.50,Cash Cashback -10\.00$", Payments(id))
        Assert.Equal(1.5D, CDec(Scalar("Select TotalBillAmount from Sales_Mst where Sales_OrderID=" & id)))
    End Sub

    <Theory, InlineData("cmdCash"), InlineData("cmdExactAmount")>
    Public Sub RefundIsPaidBack(ByVal button As String)
        FireExactValue_OnCash = "Yes"
        Dim balance As String = ""
        Try
            Sell("frmSales_V1", {Cola, Juice}, Sub(f)
                                                   balance = Ctl(f, "lblBalance").Text
                                                   Click(f, button)
                                               End Sub, refund:=True)
        Finally
            FireExactValue_OnCash = ""
        End Try
        Dim id As Decimal = gLastTransactionId
        Assert.Equal("-2.30", balance)
        Assert.Equal(-2.3D, CDec(Scalar("Select TotalBillAmount from Sales_Mst where Sales_OrderID=" & id)))
        Assert.Equal("Cash  -2.30", Payments(id))
    End Sub

    <Fact>
    Public Sub RefundPartlyPaidBackStaysOpen()
        Dim f As New frmPaymentForm_1 With {.gPaymentCalledFrom = "Sales Payment", .gTotalBillAmt = -2.3D}
        f.Show()
        Pay(f, "-100", "cmdCash")
        Dim seen As New List(Of String)
        Answering(Sub() Click(f, "cmdDone"), Sub(dlg)
                                                 seen.Add(Ctl(dlg, "lblMsg").Text)
                                                 dlg.Close()
                                             End Sub)
        Assert.False(f.gDone)
        Assert.Equal("-1.30", Ctl(f, "lblBalance").Text)
        Assert.Equal(New String() {"Please take the Balance Amount"}, seen.ToArray())
        f.Close()
    End Sub

    <Fact>
    Public Sub EveryPaymentButtonLiesInsideTheForm()
        ' The main screen takes the whole screen (frmMain's Load); the payment screen half its width.
        NewMainScreen.Width = Screen.PrimaryScreen.WorkingArea.Width
        NewMainScreen.Height = Screen.PrimaryScreen.WorkingArea.Height
        Dim f As New frmPaymentForm_1 With {.gPaymentCalledFrom = "Sales Payment", .gTotalBillAmt = 2.3D}
        f.Show()
        Dim outside As New List(Of String)
        Dim check As Action(Of Control) = Nothing
        check = Sub(parent)
                    For Each c As Control In parent.Controls
                        Dim r As Drawing.Rectangle = f.RectangleToClient(c.RectangleToScreen(c.ClientRectangle))
                        If TypeOf c Is Button AndAlso c.Visible AndAlso Not f.ClientRectangle.Contains(r) Then outside.Add(c.Name & " " & r.ToString())
                        check(c)
                    Next
                End Sub
        check(f)
        Dim width As Integer = f.Width, client As String = f.ClientSize.ToString()
        f.Close()
        Assert.Equal(Screen.PrimaryScreen.WorkingArea.Width \ 2, width)
        Assert.True(outside.Count = 0, client & ": " & String.Join(", ", outside))
    End Sub

    <Fact>
    Public Sub SalesEnquiryRowShowsItsLines()
        Sell("frmSales_V1", {Cola, Juice}, Sub(f) Pay(f, "500", "cmdCash"))
        Dim enquiry As New frmSalesEnquiry
        enquiry.Show()
        Ctl(enquiry, "ComboBox1").Text = Appinfo(4)
        Ctl(enquiry, "cmbPaymentType").Text = "Cash"
        Ctl(enquiry, "txtOrderRef").Text = CStr(gLastTransactionId)
        Dim seen As List(Of String) = Answering(Sub()
                                                    Click(enquiry, "cmdSearch")
                                                    Grid(enquiry).Row = 1
                                                    Raise(Grid(enquiry), "OnClick", EventArgs.Empty)
                                                End Sub)
        Dim lines As C1.Win.C1FlexGrid.C1FlexGrid = Grid(enquiry, "grdSalesDtl")
        enquiry.Dispose()
        Assert.Empty(seen)
        Assert.Equal(3, lines.Rows.Count)
        Assert.Equal("Cola 330ml,Orange Juice 1L", String.Join(",", {CStr(lines(1, 3)), CStr(lines(2, 3))}.OrderBy(Function(s) s)))
    End Sub

    <Fact>
    Public Sub GiftCardBoxShowsWithTheGiftCardModule()
        ParamExecute("Insert into General_ReasonList(Reason,TableLinkedTo) values ('Yes','HasGiftCardModule')")
        Dim shown As Boolean
        Try
            ' The settings are read once, when the branch is first read (as at the till's start).
            gBranchCode = ""
            GetBranchCodeDefined()
            Dim sales As New frmSales_V1
            Answering(Sub()
                          sales.Show()
                          shown = sales.chkIsGiftCard.Visible
                      End Sub, Sub(dlg) dlg.Close())
            sales.Dispose()
        Finally
            ParamExecute("Delete from General_ReasonList where TableLinkedTo='HasGiftCardModule'")
            HasGiftCardModule = ""
        End Try
        Assert.True(shown)
    End Sub

    <Fact>
    Public Sub OpenDrawerOpensTheDrawer()
        Dim log As String = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("DEVICES_LOG", log)
        Dim seen As List(Of String)
        Try
            Dim drawer As New frmCashDrawer
            drawer.Show()
            seen = Answering(Sub() Click(drawer, "cmdOpenDrawer"))
            drawer.Dispose()
        Finally
            Environment.SetEnvironmentVariable("DEVICES_LOG", Nothing)
        End Try
        Assert.Equal(New String() {AppTitle & ": Cash Drawer opened"}, seen.ToArray())
        Assert.Single(File.ReadAllLines(log).Where(Function(l) l.EndsWith(" OpenDrawer")))
        Assert.Equal("No Sale", Scalar("Select OpenedScreen from CashDrawer_Log where CashDrawerLogID=(Select max(CashDrawerLogID) from CashDrawer_Log)"))
    End Sub

    <Fact>
    Public Sub WholesaleSaleRecordsAndShowsItsVAT()
        Dim shown As String = ""
        Sell("frmSales_V1_EV", {Cola, Cola, Juice}, Sub(f) Pay(f, "500", "cmdCash"), atScreen:=Sub(frm) shown = Ctl(frm, "lblVATTotal").Text)
        ' 20% on the two Colas (1.60), none on the juice.
        Assert.Equal("0.32", shown)
        Assert.Equal(0.32D, CDec(Scalar("Select VatTotal from Sales_Mst where Sales_OrderID=" & gLastTransactionId)))
    End Sub
End Class
