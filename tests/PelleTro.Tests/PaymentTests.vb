Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports PelleTro
Imports Xunit

''' <summary>
''' Taking payment through the till's own screens, against the SQL Server stand-in
''' (database PelleTroTest) and the card terminal stand-ins in stubs/ (a card is declined when its
''' pence are 05).
''' </summary>
<Collection("Till")>
Public Class PaymentTests
    Implements IClassFixture(Of SqlStandInFixture)

    Public Sub New()
        StartBehindTheLicenceCheck()
        If NewMainScreen Is Nothing Then NewMainScreen = New frmMain
        DisableCashRegister = False
        gBranchCode = "BR01"
        ChipandPinActivated = False
        PaymentGateway = ""
        TerminalIP = "127.0.0.1"
        HASGIFTCARDS = ""
        HASVOUCHERS = ""
    End Sub

    ''' <summary>The payment screen for a bill, shown; the keypad is in pence (cash register on).</summary>
    Private Function PaymentScreen(ByVal total As Decimal) As frmPaymentForm_1
        Dim f As New frmPaymentForm_1
        f.gPaymentCalledFrom = "Sales Payment"
        f.gTotalBillAmt = total
        f.Show()
        Return f
    End Function

    ''' <summary>Answers the till's own dialogs: the customer-present question and the voucher number.</summary>
    Private Sub AnswerDialogs(ByVal dlg As Form, Optional ByVal voucher As String = "")
        If TypeOf dlg Is frmdialogForm Then
            CType(Ctl(dlg, "cmdYes"), Button).PerformClick()
        ElseIf TypeOf dlg Is frmAlphaNumericPad Then
            Ctl(dlg, "txtEntered").Text = voucher
            CType(Ctl(dlg, "cmdEnter"), Button).PerformClick()
        ElseIf TypeOf dlg Is frmPopUpMsg Then
            popups.Add(Ctl(dlg, "lblMsg").Text)
            dlg.Close()
        End If
    End Sub
    Private popups As New List(Of String)

    <Fact>
    Public Sub CashBelowDueDoesNotCloseThePayment()
        Dim f As frmPaymentForm_1 = PaymentScreen(10D)
        Pay(f, "500", "cmdCash")
        Assert.False(f.gDone)
        Assert.Equal("5.00", Ctl(f, "lblBalance").Text)
        f.Close()
        Assert.Equal("", f.gPaymentDetails)
    End Sub

    <Fact>
    Public Sub SetupErrorOnThePaymentScreenIsShown()
        ' A till whose sales printer is left empty: reading it ends the screen's setup with an error.
        ParamExecute("Update TillSettings set Sales=NULL where TillNo=@p0", Appinfo(4))
        Dim seen As List(Of String)
        Try
            seen = Answering(Sub() PaymentScreen(10D).Close())
        Finally
            ParamExecute("Update TillSettings set Sales='POSPrinter' where TillNo=@p0", Appinfo(4))
        End Try
        Assert.Equal(1, seen.Count)
        Assert.StartsWith(AppTitle & ": ", seen(0))
    End Sub

    <Fact>
    Public Sub SplitCashAndCardRecordsBoth()
        Dim f As frmPaymentForm_1 = PaymentScreen(10D)
        Pay(f, "400", "cmdCash")
        Pay(f, "600", "cmdCard")
        Assert.True(f.gDone)
        Assert.Equal("~~~```Cash¬¬¬```¬¬¬```4.00¬¬¬```¬¬¬```0¬¬¬```0~~~```Card¬¬¬```¬¬¬```6.00¬¬¬```¬¬¬```0¬¬¬```0", f.gPaymentDetails)
        Assert.Equal(10D, f.gTotalPaidAmt)
    End Sub

    <Theory>
    <InlineData("COMMIDEA")>
    <InlineData("SENTINEL")>
    <InlineData("BARCLAYS")>
    <InlineData("YESPAY")>
    Public Sub CardPaidByEachGatewayRecordsItsAuthCode(ByVal gateway As String)
        Using Terminal(gateway)
            ChipandPinActivated = True
            PaymentGateway = gateway
            Dim f As frmPaymentForm_1 = PaymentScreen(12.34D)
            Answering(Sub() Pay(f, "1234", "cmdCard"), Sub(dlg) AnswerDialogs(dlg))
            Assert.True(f.gDone, gateway & ": " & String.Join(",", popups))
            Assert.Matches("^~~~```Card¬¬¬```\d{6}¬¬¬```12\.34¬¬¬", f.gPaymentDetails)
        End Using
    End Sub

    <Fact>
    Public Sub DeclinedCardLeavesTheSaleUnpaid()
        Using Terminal("COMMIDEA")
            ChipandPinActivated = True
            PaymentGateway = "COMMIDEA"
            Dim f As frmPaymentForm_1 = PaymentScreen(12.05D)
            Answering(Sub() Pay(f, "1205", "cmdCard"), Sub(dlg) AnswerDialogs(dlg))
            Assert.False(f.gDone)
            Assert.Equal(New String() {"Payment Unsuccessful"}, popups.ToArray())
            Assert.Equal("12.05", Ctl(f, "lblBalance").Text)
            f.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Rings up Cola (barcode, 0.80) and Orange Juice (1.50) on the sales screen, 2.30 to pay, presses Payment;
    ''' payWith pays on the payment screen; the summary's change is read and the summary closed.
    ''' </summary>
    Private Function SellTwoLinesAndPay(ByVal payWith As Action(Of frmPaymentForm_1)) As String
        Dim change As String = Nothing
        Dim sales As New frmSales_V1
        Dim seen As List(Of String) = Answering(Sub()
                                                    sales.Show()
                                                    For Each code As String In New String() {"5000112548167", "5010029000078"}
                                                        sales.txtProductCode.Text = code
                                                        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(sales.txtProductCode, New Object() {New KeyPressEventArgs(Chr(13))})
                                                    Next
                                                    Assert.Equal("2.30", sales.lblNettAmounttoPay.Text)
                                                    sales.cmdTakePayment.PerformClick()
                                                End Sub,
            Sub(dlg)
                If TypeOf dlg Is frmPaymentForm_1 Then
                    payWith(CType(dlg, frmPaymentForm_1))
                ElseIf TypeOf dlg Is frmPaymentSummary Then
                    change = Ctl(dlg, "lblChange").Text
                    dlg.Close()
                Else
                    AnswerDialogs(dlg, voucherNumber)
                End If
            End Sub)
        sales.Dispose()
        Assert.Equal(New String() {}, seen.ToArray())
        Return change
    End Function
    Private voucherNumber As String = ""

    ''' <summary>How often the cash drawer stand-in (stubs/Devices) has logged an opening.</summary>
    Private Function LoggedDrawerOpenings() As Integer
        Dim log As String = If(Environment.GetEnvironmentVariable("DEVICES_LOG"), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices.log"))
        If Not File.Exists(log) Then Return 0
        Return File.ReadAllLines(log).Count(Function(l) l.EndsWith(" OpenDrawer"))
    End Function

    <Fact>
    Public Sub CashSaleRecordsLinesAndPaymentPrintsReceiptAndOpensDrawer()
        Dim drawerOpenings As Integer = Scalar("Select count(*) from CashDrawer_Log")
        Dim drawerOpened As Integer = LoggedDrawerOpenings()
        Dim spool As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Spool")
        Dim printed As Integer = If(Directory.Exists(spool), Directory.GetFiles(spool).Length, 0)

        Dim change As String = SellTwoLinesAndPay(Sub(f) Pay(f, "500", "cmdCash"))

        Assert.Equal("2.70", change)
        Dim id As Decimal = gLastTransactionId
        Assert.Equal(2.3D, CDec(Scalar("Select TotalBillAmount from Sales_Mst where Sales_OrderID=" & id)))
        Assert.Equal(2, CInt(Scalar("Select count(*) from Sales_Dtl where Sales_OrderID=" & id)))
        Dim pays As DataTable = LoadDataTable("Select PaymentType, Payment_Amount, Change from Payment_Details where Sales_OrderID=" & id)
        Assert.Equal(1, pays.Rows.Count)
        Assert.Equal("Cash", pays.Rows(0)("PaymentType"))
        Assert.Equal(5D, CDec(pays.Rows(0)("Payment_Amount")))
        Assert.Equal(2.7D, CDec(pays.Rows(0)("Change")))
        Assert.Equal(drawerOpenings + 1, CInt(Scalar("Select count(*) from CashDrawer_Log")))
        Assert.Equal(drawerOpened + 1, LoggedDrawerOpenings())
        Dim receipts As String() = Directory.GetFiles(spool)
        Array.Sort(receipts)
        Assert.Equal(printed + 1, receipts.Length)
        Dim receipt As String = File.ReadAllText(receipts(receipts.Length - 1))
        Assert.Contains("Cola 330ml", receipt)
        Assert.Contains("Orange Juice 1L", receipt)
    End Sub

    <Fact>
    Public Sub VoucherPaysPartAndItsBalanceGoesDown()
        HASGIFTCARDS = "Yes"
        HASVOUCHERS = "Yes"
        voucherNumber = "GV" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Assert.Equal("", Postgiftcard(voucherNumber, 10, 0, "Buying"))

        SellTwoLinesAndPay(Sub(f)
                               Pay(f, "100", "cmdVoucher")
                               Pay(f, "130", "cmdCash")
                           End Sub)

        Assert.Equal(9D, CDec(Scalar("Select Balance from GiftCardMaster where GiftCardRef='" & voucherNumber & "'")))
        Dim id As Decimal = gLastTransactionId
        Assert.Equal(1D, CDec(Scalar("Select Payment_Amount from Payment_Details where PaymentType='Voucher' and PaymentDetails='" & voucherNumber & "' and Sales_OrderID=" & id)))
    End Sub

    ''' <summary>
    ''' The card terminal of a gateway: the terminal software on 127.0.0.1:25000 (COMMIDEA, SENTINEL),
    ''' the ECR terminal on 5188 (BARCLAYS), or the YesPay terminal answering files in a fresh working folder.
    ''' </summary>
    Private Function Terminal(ByVal gateway As String) As IDisposable
        Select Case gateway
            Case "COMMIDEA", "SENTINEL"
                GCommidealoginid = "TILL01"
                GCommideapinid = "1234"
                Return Serving(25000, "stubs/CommideaTerminal/bin/Debug/CommideaTerminal.exe", "25000")
            Case "BARCLAYS"
                Return Serving(5188, "stubs/ECRUtil/Terminal/bin/Debug/ECRTerminal.exe", "5188")
            Case Else
                ' C:\YESEFT lands in the working folder: a fresh one for this test.
                DONOTASKFORCUSTOMERPRESENTORNOT_YESPAY = ""
                Dim folder As String = Path.Combine(Path.GetTempPath(), "yespay-" & Guid.NewGuid().ToString("N"))
                Directory.CreateDirectory(folder)
                Return New Running(folder, Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(RepoRoot(), "stubs/YesPayTerminal/bin/Debug/YesPayTerminal.exe") & """ --root """ & folder & """") With {.UseShellExecute = False}))
        End Select
    End Function

    Private Class Running
        Implements IDisposable
        Private ReadOnly p As Process
        Private ReadOnly before As String = Directory.GetCurrentDirectory()
        Public Sub New(ByVal folder As String, ByVal p As Process)
            Me.p = p
            Directory.SetCurrentDirectory(folder)
            Threading.Thread.Sleep(1500)
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            Directory.SetCurrentDirectory(before)
            If Not p.HasExited Then p.Kill()
        End Sub
    End Class
End Class
