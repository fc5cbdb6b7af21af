Imports System.Math
Imports System.Threading

Partial Public Class frmPaymentForm_1
    Inherits System.Windows.Forms.Form

    Private ECRReceipt As System.Text.StringBuilder
    Private ECR As Services.ECRServices

    ''' <summary>
    ''' BARCLAYS: the sale goes to the terminal at TillSettings' TerminalIP through the ECR service;
    ''' the receipt lines the terminal prints arrive at the service's print server and are logged
    ''' with the transaction. Authorised (status 0) with an auth code records the card row.
    ''' </summary>
    Private Sub INVOKEBARCLAYSPAYMENTSCREEN()
        Dim CCToPayAmt As Decimal
        Dim CCTransNo As String
        Dim TxnStatus, TxnAuthCode As String

        PrintReceiptTo = SalesPrinter
        If getDecimalValue(txtNumPad.Text) = 0 Then Exit Sub
        CCToPayAmt = EnteredAmount()
        If CCToPayAmt > CDec(lblBalanceToPay.Text) Then
            MsgBox("Amount to pay cannot be greater than Balance to pay", MsgBoxStyle.Information, AppTitle)
            txtNumPad.Text = ""
            Exit Sub
        End If

        CCTransNo = CStr(TillId1) & GetMaxID("CreditCard_Details")
        ECR = New Services.ECRServices
        ECR._TerminalIPAddressBuffer = TerminalIP
        ECR.SetTerminalIPAddress()

        ECRReceipt = New System.Text.StringBuilder
        AddHandler ECR.OnDoPrintJobOutput, AddressOf ECRPrintLine
        Dim PrintThread As New Thread(AddressOf ECR.DoPrintJob)
        PrintThread.IsBackground = True
        PrintThread.Start()

        Dim Req As New Defines.TransactionRequest
        Req.MessageNumber = CCTransNo
        Req.TxnType = ECR.GetSelectedTransaction(IIf(gPaymentCalledFrom = "Refund" Or CCToPayAmt < 0, "REFUND", "SALE")).ToString
        Req.Amount1 = CStr(CLng(Abs(CCToPayAmt) * 100))
        Req.Amount1Label = "AMOUNT"
        Req.Amount2 = ""
        Req.Amount2Label = ""
        Req.Amount3 = ""
        Req.Amount3Label = ""
        Req.Amount4 = ""
        Req.Amount4Label = ""
        Req.ReferenceReq = gSalesRef
        Req.TransactionId = CCTransNo
        Req.AuthorisationCode = ""
        Req.OfferPWCB = "0"
        ECR._TransactionRequest = Req

        Me.Cursor = Cursors.WaitCursor
        ECR.DoTransaction()
        Me.Cursor = Cursors.Default
        ECR.StopPrintServer()

        TxnStatus = ECR._Transaction.TransactionStatusOut
        TxnAuthCode = ECR._Transaction.AuthorizationCodeOut
        If ECRReceipt.Length > 0 Then
            Try
                Conn.Execute("InsertCreditcardReceiptsLog '" & FixQuotes(ECRReceipt.ToString) & "','" & FixQuotes(CCTransNo) & "','Customer'")
            Catch
            End Try
        End If

        If ECR.RequestOutput = 0 And TxnStatus = "0" And Len(TxnAuthCode) > 0 Then
            VoucherReason = TxnAuthCode
            cmdOK_Click(Me, Nothing)
        Else
            PlaySound_Error()
            Write_ChipandPin_Log(Date.Now.ToString & "/" & ECR.RequestOutput & " - " & Util.ECRUtil.DiagTxnStatus(TxnStatus), "INVOKEBARCLAYSPAYMENTSCREEN")
            DialogScreen("Payment Unsuccessful")
        End If
    End Sub

    Private Sub ECRPrintLine(ByVal sender As Object, ByVal e As EventArgs)
        ECRReceipt.AppendLine(ECR.GetLine())
        ECR.UpdatePrintJobSection(False)
    End Sub

End Class
