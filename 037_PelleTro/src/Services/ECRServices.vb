Imports ECRUTILATLLib
Imports PrivaVia
Imports PelleTro.Util
Imports PelleTro.Defines
Imports System.Threading
Imports System.Text
Imports System.Net
Imports System.Net.Sockets

Namespace Services
''' <summary>
''' Wraps the ECRUtilATLLib terminal objects. Each public method builds a fresh library object,
''' copies its inputs from this class's public fields, calls it, parses DiagRequestOut into
''' RequestOutput (-1 when it does not parse) and raises events whose handlers read results from the
''' library object kept in the matching field. The class also runs a TCP print server (DoPrintJob)
''' that turns incoming print records into text lines, one event per line.
''' </summary>
Public Class ECRServices
    Implements IPublisher
    ''' <summary>
    ''' Replaced on every CancelTransaction call, so OnCancelTransactionOutput handlers must read
    ''' its output properties before the next call.
    ''' </summary>
    Public _CancelTransaction As ECRUtilATLLib.CancelTransaction
    Public Event OnCancelTransactionOutput As EventHandler

    Public Sub CancelTransaction()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _CancelTransaction = New ECRUTILATLLib.CancelTransaction()
        _CancelTransaction.Launch()
        Try
            ' Integer.Parse throws on text that is not a whole number, and on Nothing. The bare
            ' Catch turns either case into -1, so RequestOutput always gets a value.
            ResultInt = Integer.Parse(_CancelTransaction.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        ' RequestOutput is set before any event is raised, so handlers of both events see this
        ' call's code.
        RequestOutput = ResultInt
        RaiseEvent OnRequestOutput(Me, EventArguments)
        ' A result of 8 stops after the status event, so OnCancelTransactionOutput is skipped. Any
        ' other value, -1 included, reaches the output event.
        If ResultInt = 8 Then
            Exit Sub
        End If
        ' Output
        RaiseEvent OnCancelTransactionOutput(Me, EventArguments)
    End Sub

    Public Event OnCashbackAdditionReq As EventHandler Implements IPublisher.OnCashbackAdditionReq
    Public Event OnCheckCashbackAddReqState As EventHandler Implements IPublisher.OnCheckCashbackAddReqState
    Public Event OnSetCashbackAddSucceed As EventHandler Implements IPublisher.OnSetCashbackAddSucceed
    Public _CashbackAddition As ECRUtilATLLib.CashbackAddition
    ''' <summary>
    ''' Cast to Short by SendCashbackAdditionResp and sent as the cashback status, so the caller
    ''' sets it before that call.
    ''' </summary>
    Public _CashbackAdditionStatus As CashbackAdditionStatus
    ''' <summary>
    ''' Created and started by DoTransaction, then aborted once _Transaction.Launch returns.
    ''' </summary>
    Public CashbackAdditionThread As Thread

    ''' <summary>
    ''' _CashbackAmount and _CashbackAmountLabel are copied unchanged into the library object by
    ''' SendCashbackAdditionResp. A handler fills them in before it calls that method.
    ''' </summary>
    Public _CashbackAmount As String
    Public _CashbackAmountLabel As String

    ''' <summary>
    ''' Runs on CashbackAdditionThread during a transaction. It asks the terminal whether a cashback
    ''' addition is requested and always raises the state event. The request event follows only when
    ''' the result is 0. A request handler answers through SendCashbackAdditionResp, which reuses
    ''' the _CashbackAddition object created here.
    ''' </summary>
    Sub CheckForCashbackAdditionReq()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _CashbackAddition = New ECRUTILATLLib.CashbackAddition()
        _CashbackAddition.CheckCashbackAdditionReq()
        Try
            ResultInt = Integer.Parse(_CashbackAddition.DiagRequestOut)
        Catch Ex As FormatException
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnCheckCashbackAddReqState(Me, EventArguments)
        ' Any non-zero code (1, 8, -1, ...) means there is no request to answer, so only the state
        ' event fires.
        If ResultInt <> 0 Then
            Exit Sub
        End If
        ' Request
        RaiseEvent OnCashbackAdditionReq(Me, EventArguments)
    End Sub

    ''' <summary>
    ''' Has the EventHandler signature, so it can be attached to an event directly. It requires that
    ''' CheckForCashbackAdditionReq has already set _CashbackAddition. Otherwise the first property
    ''' assignment fails on Nothing.
    ''' </summary>
    Public Sub SendCashbackAdditionResp(ByVal sender As Object, ByVal e As EventArgs)
        ' The property name ChashbackAdditionStatusIn is spelled as the library declares it. The
        ' enum value is narrowed to Short.
        _CashbackAddition.ChashbackAdditionStatusIn = CShort(_CashbackAdditionStatus)
        _CashbackAddition.CashbackAmountIn = _CashbackAmount
        _CashbackAddition.CashbackAmountLabelIn = _CashbackAmountLabel

        ' Sends the status, amount and label set just above. DiagRequestOut then holds this call's
        ' result.
        _CashbackAddition.SetCashbackAddition()
        Dim ResultInt As Integer
        Try
            ResultInt = Integer.Parse(_CashbackAddition.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        If ((ResultInt = 0) And (OnSetCashbackAddSucceedEvent IsNot Nothing)) Then
            RaiseEvent OnSetCashbackAddSucceed(Me, e)
        End If

        ' Raised for every result, after the success event when there is one. It passes on the
        ' caller's EventArgs instead of a new one.
        RaiseEvent OnRequestOutput(Me, e)
    End Sub
    ''' <summary>
    ''' Replaced by each CheckEligibility call. OnCheckEligibilityOutput handlers read its results.
    ''' </summary>
    Public _CheckEligibility As ECRUTILATLLib.CheckEligibilityClass
    Public Event OnCheckEligibilityOutput As EventHandler Implements IPublisher.OnCheckEligibilityOutput
    ''' <summary>
    ''' Transaction type text copied into TransactionTypeIn. The caller sets it before
    ''' CheckEligibility.
    ''' </summary>
    Public _CheckEligTxnType As String

    Public Sub CheckEligibility()

        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _CheckEligibility = Nothing
        _CheckEligibility = New CheckEligibilityClass()
        _CheckEligibility.TransactionTypeIn = _CheckEligTxnType

        _CheckEligibility.Launch()

        Try
            ResultInt = Integer.Parse(_CheckEligibility.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        RaiseEvent OnRequestOutput(Me, EventArguments)

        ' Result 8 ends the method after OnRequestOutput, so handlers of the eligibility event
        ' never run for it.
        If ResultInt = 8 Then
            Exit Sub
        End If
        RaiseEvent OnCheckEligibilityOutput(Me, EventArguments)
    End Sub

    Public Event OnCheckSignReqState As EventHandler Implements IPublisher.OnCheckSignReqState
    Public Event OnCheckSignRequest As EventHandler Implements IPublisher.OnCheckSignRequest
    Public _CheckSignature As SignatureClass
    ''' <summary>
    ''' Value sent back as SignatureStatusIn. An OnCheckSignRequest handler sets it before it sets
    ''' IsSignatureSet.
    ''' </summary>
    Public SignatureStatus As Short
    ''' <summary>
    ''' Handshake flag between SignatureVerification and the OnCheckSignRequest handler.
    ''' DoTransaction clears it before the thread starts. SignatureVerification waits until a
    ''' handler sets it to True.
    ''' </summary>
    Public IsSignatureSet As Boolean = False
    ''' <summary>
    ''' Text form of the first result code in SignatureVerification.
    ''' </summary>
    Public CheckSignatureStatus As String

    Public SignatureVerificationThread As Thread

    ''' <summary>
    ''' Runs on SignatureVerificationThread during a transaction. It asks the terminal for a
    ''' signature check and, on result 0, raises OnCheckSignRequest. It then waits for a handler to
    ''' supply SignatureStatus and set IsSignatureSet, and sends that status to the terminal. Only
    ''' the final result raises OnRequestOutput.
    ''' </summary>
    Public Sub SignatureVerification()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer

        _CheckSignature = New SignatureClass()
        _CheckSignature.CheckSignReq()
        Try
            ResultInt = Integer.Parse(_CheckSignature.DiagRequestOut)
        Catch Ex As FormatException
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnCheckSignReqState(Me, EventArguments)
        ' Maps the check result to text. For example, 2 gives "Timeout", while 5 or -1 gives
        ' "Unknown Status". This runs after OnCheckSignReqState is raised, so handlers of that
        ' event see the text from the previous call (Nothing on the first).
        Select Case ResultInt
            Case 0
                CheckSignatureStatus = "Signature In Progress"
            Case 1
                CheckSignatureStatus = "Server Down"
            Case 2
                CheckSignatureStatus = "Timeout"
            Case 3
                CheckSignatureStatus = "Bad Request Size"
            Case 4
                CheckSignatureStatus = "Bad Request Format"
            Case 8
                CheckSignatureStatus = "Ped Not Auth"
            Case Else
                CheckSignatureStatus = "Unknown Status"
        End Select
        ' Only 0 continues to the request event and the wait. Every other code ends the thread
        ' here.
        If ResultInt <> 0 Then
            Exit Sub
        End If
        ' Request
        RaiseEvent OnCheckSignRequest(Me, EventArguments)


        ' Polls the flag every 100 ms with no time limit. The loop ends when a handler sets
        ' IsSignatureSet or when DoTransaction aborts the thread.
        While IsSignatureSet = False
            Thread.Sleep(100)
        End While

        ' SignatureStatusIn must be set before SetSignStatus sends it. DiagRequestOut afterwards
        ' reports the set call, not the earlier check.
        _CheckSignature.SignatureStatusIn = SignatureStatus
        _CheckSignature.SetSignStatus()

        Try
            ResultInt = Integer.Parse(_CheckSignature.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        RaiseEvent OnRequestOutput(Me, EventArguments)
    End Sub
    Public Event OnDCCCurrencySelectionReqState As EventHandler
    Public Event OnDCCCurrencySelectionRequest As EventHandler
    ''' <summary>
    ''' Replaced on each CheckDCCCurrencySelection run. Request handlers read the terminal's
    ''' selection data from it.
    ''' </summary>
    Public _DCCCurrencySelection As DCCCurrencySelection
    Public DCCCurrencySelectionThread As Thread


    ''' <summary>
    ''' Runs on DCCCurrencySelectionThread during a transaction. It has the same check, state-event
    ''' and request-event steps as the cashback check. No answer is sent from this method.
    ''' </summary>
    Public Sub CheckDCCCurrencySelection()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Int32

        _DCCCurrencySelection = New DCCCurrencySelection()
        _DCCCurrencySelection.CheckDCCCurrencySelection()
        Try
            ResultInt = Integer.Parse(_DCCCurrencySelection.DiagRequestOut)
        Catch Ex As FormatException
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnDCCCurrencySelectionReqState(Me, EventArguments)
        If ResultInt <> 0 Then
            Exit Sub
        End If
        ' Request
        RaiseEvent OnDCCCurrencySelectionRequest(Me, EventArguments)
    End Sub


    Public Event OnDCCQuotationReqState As EventHandler
    Public Event OnDCCQuotationRequest As EventHandler
    Public _DCCQuotation As DCCQuotation
    Public DCCQuotationThread As Thread


    ''' <summary>
    ''' Runs on DCCQuotationThread. It shows each DCC quotation the terminal offers in a modal form
    ''' and sends back accept or decline. It repeats while the terminal reports attempts left and
    ''' the user has not accepted.
    ''' </summary>
    Public Sub CheckDCCQuotation()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer

        ' One object serves every attempt, so CurrentAttemptOut and MaximumAttemptsOut reflect the
        ' terminal's progress across loop passes.
        _DCCQuotation = New DCCQuotation()

        ' Keeps the last dialog result for the loop condition. The loop repeats only while it is
        ' not OK.
        Dim Answer As DialogResult

        ' Loop condition example: the user declines on attempt 2 of 3, and 2 <= 3 with a non-OK
        ' answer runs another check. An accept always ends the loop. So does any non-zero check
        ' result, through Exit Do.
        Do
            _DCCQuotation.CheckDCCQuotation()
            Try
                ResultInt = Integer.Parse(_DCCQuotation.DiagRequestOut)
            Catch Ex As FormatException
                ResultInt = -1
            End Try
            RequestOutput = ResultInt
            ' Status
            RaiseEvent OnDCCQuotationReqState(Me, EventArguments)
            ' A failed check still answers the terminal with PrintStatusIn 0 before leaving.
            ' OnRequestOutput is not raised on this path.
            If ResultInt <> 0 Then
                ' Decline
                _DCCQuotation.PrintStatusIn = 0
                _DCCQuotation.SetDCCQuotationPrintStatus()
                Exit Do
            End If
            ' Request
            RaiseEvent OnDCCQuotationRequest(Me, EventArguments)
            ' A new form is created for each attempt and disposed right after the dialog closes.
            Dim Form As DCCQuotationReceiptForm = New DCCQuotationReceiptForm()
            ' Shows progress such as "Attempt: 2/3" from the terminal's counters.
            Form.Lab_DCC_QuotationAttempt.Text = "Attempt: " + _DCCQuotation.CurrentAttemptOut.ToString + "/" + _DCCQuotation.MaximumAttemptsOut.ToString
            Form.TB_DCCQuotationReceipt.Text = FormatDCCQuotation(_DCCQuotation)
            ' ShowDialog blocks this worker thread until the user closes the form.
            Answer = Form.ShowDialog
            Form.Dispose()


            ' Only OK counts as acceptance (1). Cancel, the close box or any other result sends 0.
            If Answer = Windows.Forms.DialogResult.OK Then
                ' Accept
                _DCCQuotation.PrintStatusIn = 1
            Else
                ' Decline
                _DCCQuotation.PrintStatusIn = 0
            End If
            ' Sends the choice. This call's DiagRequestOut becomes RequestOutput and is reported
            ' through OnRequestOutput on every pass.
            _DCCQuotation.SetDCCQuotationPrintStatus()
            Try
                ResultInt = Integer.Parse(_DCCQuotation.DiagRequestOut)
            Catch
                ResultInt = -1
            End Try
            RequestOutput = ResultInt
            RaiseEvent OnRequestOutput(Me, EventArguments)

        Loop While (_DCCQuotation.CurrentAttemptOut <= _DCCQuotation.MaximumAttemptsOut) AndAlso Not Answer = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Builds the quotation text shown in the form. The text has five labelled sections, each value
    ''' passed to ECRUtil.FormatText with "LEFT_PADDED" and width 27, then the receipt record, then
    ''' a date and time line. Values come straight from the terminal's output properties.
    ''' </summary>
    Private Shared Function FormatDCCQuotation(ByVal QuotationData As DCCQuotation) As String
        Dim TotalSize As Integer
        ' The width for every value and for the combined date and time line.
        TotalSize = 27

        Dim buf As New System.Text.StringBuilder
        Dim StrSaleAmount As String
        Dim StrExchangeRate As String
        Dim StrMarkUp As String
        Dim StrCommission As String
        Dim StrTxnAmount As String

        Dim StrDate As String
        Dim StrTime As String

        buf.Append("Sale Amount:" + vbLf)
        ' The amount, its currency exponent and currency code go to ECRUtil.FormatAmount, which
        ' produces the display string.
        StrSaleAmount = ECRUtil.FormatAmount(QuotationData.TerminalTxnAmountOut, QuotationData.TerminalCurrencyExponentOut, QuotationData.TerminalCurrencyCodeOut)
        buf.Append(ECRUtil.FormatText(StrSaleAmount, "LEFT_PADDED", TotalSize))
        buf.Append(vbLf)

        buf.Append("Exchange Rate:" + vbLf)
        ' Builds "1", the terminal currency's symbol, " = " and the FX rate formatted in the DCC
        ' currency. Integer.Parse is not guarded here, so a non-numeric currency code throws out
        ' to CheckDCCQuotation.
        StrExchangeRate = "1" + ECRUtil.GetCurrencySymbol(Integer.Parse(QuotationData.TerminalCurrencyCodeOut)) + " = " + ECRUtil.FormatAmount(QuotationData.FXRateOut, QuotationData.FXExponentOut, QuotationData.DCCTxnCurrencyCodeOut)
        buf.Append(ECRUtil.FormatText(StrExchangeRate, "LEFT_PADDED", TotalSize))
        buf.Append(vbLf)

        buf.Append("Mark-Up Applied:" + vbLf)
        ' The mark-up and commission percentages are copied as they arrive, with no number
        ' formatting.
        StrMarkUp = QuotationData.MarkUpPercentageOut
        buf.Append(ECRUtil.FormatText(StrMarkUp, "LEFT_PADDED", TotalSize))
        buf.Append(vbLf)

        buf.Append("Commission Applied:" + vbLf)
        StrCommission = QuotationData.CommissionPercentageOut
        buf.Append(ECRUtil.FormatText(StrCommission, "LEFT_PADDED", TotalSize))
        buf.Append(vbLf)

        buf.Append("Transaction Amount:" + vbLf)
        StrTxnAmount = ECRUtil.FormatAmount(QuotationData.DCCTxnAmountOut, QuotationData.DCCTxnCurrencyExponentOut, QuotationData.DCCTxnCurrencyCodeOut)
        buf.Append(ECRUtil.FormatText(StrTxnAmount, "LEFT_PADDED", TotalSize))

        buf.Append(vbLf + vbLf)
        ' The terminal's receipt record goes in unchanged, with blank lines before and after.
        buf.Append(QuotationData.ReceiptRecordOut)
        buf.Append(vbLf + vbLf)

        ' DateTimeOut is cut by fixed positions and must be at least 12 characters long, or
        ' Substring throws. For "abcdefghijkl" the date part is "gh/ef/cd" and the time part is
        ' "ij:kl".
        StrDate = QuotationData.DateTimeOut.Substring(6, 2) + "/" + QuotationData.DateTimeOut.Substring(4, 2) + "/" + QuotationData.DateTimeOut.Substring(2, 2)
        ' The time is padded to 27 minus the date length. For an 8-character date that is 19, so
        ' the whole line spans the same width as the values.
        StrTime = ECRUtil.FormatText(QuotationData.DateTimeOut.Substring(8, 2) + ":" + QuotationData.DateTimeOut.Substring(10, 2), "LEFT_PADDED", TotalSize - StrDate.Length)

        buf.Append(StrDate)
        buf.Append(StrTime)
        buf.Append(vbLf + vbLf)

        Return buf.ToString()
    End Function

    Public Event OnDoPrintJobOutput As EventHandler Implements IPublisher.OnDoPrintJobOutput
    Public Event OnPrintMarkerOutput As EventHandler Implements IPublisher.OnPrintMarkerOutput
    ''' <summary>
    ''' Font code 0 to 7 that DoPrintJob derives from control bytes in the current line. Handlers
    ''' read it through GetFont while OnDoPrintJobOutput runs, and it is reset to 0 after each line.
    ''' </summary>
    Public _Font As Integer
    ''' <summary>
    ''' Decoded text of the current print line. Handlers read it through GetLine.
    ''' </summary>
    Public _LineToPrint As String = ""
    ''' <summary>
    ''' Set True by DoPrintJob before it raises OnDoPrintJobOutput. The server then waits until
    ''' UpdatePrintJobSection(False) clears it.
    ''' </summary>
    Private _CriticalPrintJobSection As Boolean = False
    Public Function GetFont() As Integer
        Return (_Font)
    End Function
    Public Function GetLine() As String
        Return (_LineToPrint)
    End Function
    ''' <summary>
    ''' Releases the print server's wait when called with False, from the line handler or later from
    ''' another thread. Until then, no further print data is read.
    ''' </summary>
    Public Sub UpdatePrintJobSection(ByVal NewVal As Boolean)
        _CriticalPrintJobSection = NewVal
    End Sub
    ''' <summary>
    ''' Routes log text and the caller's name to modTeldeNia.Write_ChipandPin_Log.
    ''' </summary>
    Public Sub WriteLog(ByVal val1 As String, ByVal proc As String)
        modTeldeNia.Write_ChipandPin_Log(val1, proc)
    End Sub
    ''' <summary>
    ''' Decodes a print marker from the first two bytes of NewVal, read as Int16 in the machine's
    ''' byte order. The high byte selects the receipt status and the low byte the receipt type. For
    ''' example, bytes 02 01 give &amp;H0102: "Start receipt + Customer receipt".
    ''' </summary>
    Private Sub DisplayPrintMarker(ByVal NewVal As Byte())
        Try
            ' A fresh builder on each call means OnPrintMarkerOutput handlers see only the current
            ' marker.
            PrintMarker = New System.Text.StringBuilder()
            Dim EventArguments As EventArgs = New EventArgs()
            ' Receipt Reverse
            Dim ReceiptTag As Int16
            ReceiptTag = BitConverter.ToInt16(NewVal, 0)
            ' High byte = Receipt Status
            Select Case ReceiptTag And &HFF00
                Case &H0
                    Dim tagTerminalReset As Boolean = True
                    PrintMarker.Append("Terminal reset")
                Case &H100
                    Dim tagStartReceipt As Boolean = True
                    PrintMarker.Append("Start receipt")
                Case &H200
                    Dim tagEndReceipt As Boolean = True
                    PrintMarker.Append("End receipt")
                Case &H300
                    Dim tagPartReceipt As Boolean = True
            End Select
            ' Low byte = Receipt Type
            Select Case ReceiptTag And &HFF
                Case &H0
                    Dim tagNotReceipt As Boolean = True
                    PrintMarker.Append(" + Not a receipt")
                Case &H1
                    Dim tagMerchantReceipt As Boolean = True
                    PrintMarker.Append(" + Merchant receipt")
                Case &H2
                    Dim tagCustomerReceipt As Boolean = True
                    PrintMarker.Append(" + Customer receipt")
                Case &H3
                    Dim tagMerchantNote As Boolean = True
                    PrintMarker.Append(" + Merchant note")
                Case &H4
                    Dim tagCustomerNote As Boolean = True
                    PrintMarker.Append(" + Customer note")
                Case &H5
                    Dim tagUnknownPrintMessage As Boolean = True
            End Select
            ' Raised whatever was appended, including an empty PrintMarker.
            RaiseEvent OnPrintMarkerOutput(Me, EventArguments)
        Catch Ex As Exception
            WriteLog(Err.Description, "DisplayPrintMaker")
        End Try
    End Sub

    ''' <summary>
    ''' Stays Nothing until the first marker is decoded.
    ''' </summary>
    Public PrintMarker As StringBuilder = Nothing

    ''' <summary>
    ''' Blocking TCP print server. It accepts clients and reads one message per read readiness: a
    ''' 7-byte header whose first four bytes give the body length, then the body. It unpacks one TLV
    ''' field, which is either a print marker or a line. A line raises OnDoPrintJobOutput and waits
    ''' for the handler. Each client that delivered a full message is sent one 16-byte confirmation
    ''' when writable, then closed. Clients with incomplete or invalid data are closed without
    ''' reply.
    ''' </summary>
    Public Sub DoPrintJob()
        Try
            ' Clients that delivered a complete message and still await their confirmation. They
            ' are offered to Select for writing on the next pass.
            Dim ActiveSocketList As New List(Of Socket)
            Dim PortNum As Int32 = 5187
            ' Lines start in font 0 unless a control byte changes it.
            _Font = 0
            Dim EventArguments As EventArgs = New EventArgs()
            Dim PortMsg As Byte()
            Dim PortMsgLength As Int32
            Dim PortData() As Byte
            Dim TagFieldValue As Int16
            ' A client's socket error is returned here instead of thrown: its read or write gives 0
            ' and only that client is closed, while the server goes on with the others.
            Dim ClientError As SocketError

            ' Start the port to listen for incoming connection
            ServerSocket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            Try
                ServerSocket.Bind(New IPEndPoint(IPAddress.Any, PortNum))
                ' Up to 10 pending connections are queued.
                ServerSocket.Listen(10)

                ' There is no exit condition. The loop ends only when an exception escapes to the
                ' Catch below, for example once StopPrintServer has closed the sockets.
                While True

                    ' Rebuilt each pass because Socket.Select removes sockets that are not ready
                    ' from the lists it is given.
                    Dim checkRead As New List(Of Socket)
                    Dim checkWrite As New List(Of Socket)
                    Dim checkError As New List(Of Socket)
                    checkRead.Add(ServerSocket)
                    checkRead.AddRange(ClientSocketList)
                    checkWrite.AddRange(ActiveSocketList)
                    ' Timeout.Infinite blocks until a socket is readable or writable. The local
                    ' checkError is not given to Select. It collects the sockets to close at the
                    ' end of the pass.
                    Socket.Select(checkRead, checkWrite, Nothing, Timeout.Infinite)
                    For Each Socket As Socket In checkRead
                        ' A readable listening socket means a connection is pending, so Accept
                        ' returns without waiting. The new client joins the read set next pass.
                        If Socket.Equals(ServerSocket) Then
                            ClientSocketList.Add(ServerSocket.Accept)
                            Continue For                      'New Client Found
                        End If
                        ' Header buffer. Bytes 0 to 3 are the body length. All seven bytes are
                        ' later copied to the front of PortData.
                        PortMsg = New Byte(6) {}
                        Dim ActiveCnxt As Boolean = False
                        Dim DataRead As Integer
                        ' Receive Port Message header
                        DataRead = Socket.Receive(PortMsg, 0, PortMsg.Length, SocketFlags.None, ClientError)
                        If DataRead = 7 Then
                            ' Get the length of the Port Message
                            PortMsgLength = BitConverter.ToInt32(PortMsg, 0)
                        Else
                            PortMsgLength = -1
                        End If
                        ' A message body cannot exceed the socket receive buffer
                        If PortMsgLength >= 0 AndAlso PortMsgLength <= Socket.ReceiveBufferSize Then
                            ' PortData holds the header and the body. A length of 20 gives 27
                            ' bytes, with the body starting at index 7.
                            PortData = New Byte(7 + PortMsgLength - 1) {}
                            Array.Copy(PortMsg, 0, PortData, 0, 7)
                            ' Receive Port Message data
                            DataRead = 0
                            ' A single Receive may return only part of the body, so reads continue
                            ' at the next offset. A 0 or error return stops early.
                            Do
                                Dim Chunk As Integer = Socket.Receive(PortData, 7 + DataRead, PortMsgLength - DataRead, SocketFlags.None, ClientError)
                                If Chunk <= 0 Then Exit Do
                                DataRead += Chunk
                            Loop While DataRead < PortMsgLength
                            ' Only a complete body is handled, and only here does the client
                            ' become active. A short read leaves ActiveCnxt False, so the socket
                            ' is closed.
                            If DataRead = PortMsgLength Then
                                Dim PortDataBufferLen As Integer
                                Dim TagField(1) As Byte
                                Dim LenField(1) As Byte
                                PortDataBufferLen = PortData.Length
                                ' Sized to the whole received buffer so the copied characters can
                                ' never need more room than the input.
                                Dim LineToPrint(PortDataBufferLen - 1) As Byte
                                Dim TagFieldIdx As Integer = 0
                                Dim LineToPrintIdx As Integer = 0
                                ActiveCnxt = True
                                ' Unpack PortData TLV fields - one field at a time
                                PortData = ECRUtil.TLVFieldUnpack(PortData, PortDataBufferLen, TagField, LenField)
                                TagFieldValue = BitConverter.ToInt16(TagField, 0) ' Validate Tag field
                                ' Tag 1026 marks a print marker, decoded only when its length
                                ' field is 4. Other lengths are ignored, but the client still
                                ' receives a confirmation. Every other tag is treated as a print
                                ' line.
                                If (TagFieldValue = 1026) Then
                                    ' Printing Marker (Reverse Printing) 
                                    If BitConverter.ToInt16(LenField, 0) = 4 Then
                                        DisplayPrintMarker(PortData)
                                    End If
                                Else
                                    'Loop through and extract the actual Line text
                                    While TagFieldIdx < PortDataBufferLen
                                        ' Byte 10 ends the line. Bytes after it are not scanned.
                                        If PortData(TagFieldIdx) = 10 Then
                                            If LineToPrintIdx = 0 Then
                                                LineToPrint(LineToPrintIdx) = 32
                                            End If
                                            Exit While
                                        End If
                                        ' Bytes 14 to 31 are control codes. They are consumed,
                                        ' never copied. Byte 27 followed by 84, 31, 97 or 15 gives
                                        ' fonts 1, 2, 3/4 or 5. Byte 18 gives 6 and 14 gives 7.
                                        ' Other codes in the range are dropped without changing
                                        ' the font. The last code in a line wins.
                                        If ((PortData(TagFieldIdx) >= 14) AndAlso (PortData(TagFieldIdx) <= 31)) Then
                                            Dim FontSet As Boolean
                                            Dim FontDouble As Boolean
                                            Dim FontHalfSize As Boolean
                                            Dim FontWideSize As Boolean
                                            Dim FontHalfHeight As Boolean
                                            Dim FontWideHeight As Boolean
                                            Dim FontShiftOut As Boolean
                                            Select Case PortData(TagFieldIdx)
                                                Case 27
                                                    FontSet = True
                                                    TagFieldIdx += 1
                                                    Select Case PortData(TagFieldIdx)
                                                        Case 84
                                                            FontDouble = True
                                                            _Font = 1
                                                        Case 31
                                                            FontWideHeight = True
                                                            _Font = 2
                                                            ' After 27 and 31, the following byte is skipped as
                                                            ' well.
                                                            TagFieldIdx += 1
                                                        Case 97
                                                            FontHalfHeight = True
                                                            ' Interlocked.Increment advances TagFieldIdx by one
                                                            ' and returns the new value. Max with that value
                                                            ' minus one keeps the new value, so the byte right
                                                            ' after 97 is tested. For 27 97 1, font 3 is set and
                                                            ' the three bytes are consumed. For 27 97 x with x
                                                            ' not 1, font 4 is set and one more byte after x is
                                                            ' skipped too.
                                                            If PortData(System.Math.Max(System.Threading.Interlocked.Increment(TagFieldIdx), TagFieldIdx - 1)) = 1 Then
                                                                _Font = 3
                                                            Else
                                                                TagFieldIdx += 1
                                                                _Font = 4
                                                            End If
                                                        Case 15
                                                            FontHalfSize = True
                                                            _Font = 5
                                                    End Select
                                                Case 18
                                                    FontWideSize = True
                                                    _Font = 6
                                                Case 14
                                                    FontShiftOut = True
                                                    _Font = 7
                                            End Select
                                            ' Moves past the last control byte consumed. For the
                                            ' single-byte codes 18 and 14 this is their only step.
                                            TagFieldIdx += 1
                                        Else
                                            ' Bytes below 14 (other than 10), and 32 and above,
                                            ' are copied. Low bytes kept here become spaces after
                                            ' decoding.
                                            LineToPrint(LineToPrintIdx) = PortData(TagFieldIdx)
                                            LineToPrintIdx += 1
                                            TagFieldIdx += 1
                                        End If
                                    End While
                                    'Convert the line to Readable text
                                    _LineToPrint = System.Text.Encoding.GetEncoding("iso-8859-1").GetString(LineToPrint, 0, LineToPrintIdx)
                                    ' ISO-8859-1 maps each byte to the character with the same
                                    ' code. Every byte copied below 32 is therefore replaced with
                                    ' a space.
                                    _LineToPrint = Me.ReplaceNonPrintableCharacters(_LineToPrint, " "c)
                                    ' The flag is set before the event so a handler can clear it.
                                    ' The 5 ms poll then holds this thread, and reading from all
                                    ' clients, until UpdatePrintJobSection(False) is called.
                                    _CriticalPrintJobSection = True
                                    RaiseEvent OnDoPrintJobOutput(Me, EventArguments)
                                    While _CriticalPrintJobSection = True
                                        System.Threading.Thread.Sleep(5)
                                    End While
                                    ' Counts printed lines across all clients since the object was
                                    ' created. The total is sent in every confirmation.
                                    _DoPrintJobNbLine += 1
                                    ' Reset only after the handler has read the font, so the next
                                    ' line starts at 0.
                                    _Font = 0
                                End If
                            End If
                        End If
                        ' If active client found - add Socket to the list of Active sockets
                        If ActiveCnxt = True Then
                            ' Contains keeps a client from being listed twice when it sends more
                            ' than one message before its confirmation goes out.
                            If Not ActiveSocketList.Contains(Socket) Then
                                ActiveSocketList.Add(Socket)
                            End If
                        Else
                            ' Every read-ready client that did not deliver a full message,
                            ' including a just-closed one, is closed at the end of this pass.
                            checkError.Add(Socket)
                            ' Removed so a failed client is not sent a confirmation during this
                            ' pass.
                            If checkWrite.Contains(Socket) Then
                                checkWrite.Remove(Socket)
                            End If
                        End If
                    Next     '  For Each Socket
                    ' Write events
                    For Each Socket As Socket In checkWrite
                        ' The confirmation is 16 bytes: start 9, sequence 0 0, length 0 0, type 1,
                        ' confirmed id &H40 0, sequence &H40, tag 5 0, four bytes of line count
                        ' and status 1. MsgIdx ends at 16.
                        Dim msg(15) As Byte
                        Dim MsgIdx As Int32 = 0
                        ' Start fields
                        msg(MsgIdx) = 9
                        MsgIdx += 1
                        ' Sequence Number Field
                        msg(MsgIdx) = 0
                        MsgIdx += 1
                        msg(MsgIdx) = 0
                        MsgIdx += 1
                        ' Length field
                        msg(MsgIdx) = 0
                        MsgIdx += 1
                        msg(MsgIdx) = 0
                        MsgIdx += 1
                        ' MsgType field
                        msg(MsgIdx) = 1
                        MsgIdx += 1
                        ' Confirmation Msg Id
                        msg(MsgIdx) = &H40
                        MsgIdx += 1
                        msg(MsgIdx) = 0
                        MsgIdx += 1
                        ' Confirmation Msg Seq Num
                        msg(MsgIdx) = &H40
                        MsgIdx += 1
                        ' Confirmation tag and length
                        msg(MsgIdx) = 5
                        MsgIdx += 1
                        msg(MsgIdx) = 0
                        MsgIdx += 1
                        ' Number of lines printed
                        Array.Copy(BitConverter.GetBytes(_DoPrintJobNbLine), 0, msg, MsgIdx, 4)
                        MsgIdx += 4
                        ' Confirmation status
                        msg(MsgIdx) = 1
                        MsgIdx += 1
                        ' Send errors only set ClientError. Either way, the socket is queued for
                        ' closing, so each connection gets one confirmation.
                        Socket.Send(msg, 0, MsgIdx, SocketFlags.None, ClientError)
                        checkError.Add(Socket)
                    Next '  Write events
                    ' Closed sockets leave both lists so they are not offered to Select again.
                    For Each Socket As Socket In checkError
                        ClientSocketList.Remove(Socket)
                        If ActiveSocketList.Contains(Socket) Then
                            ActiveSocketList.Remove(Socket)
                        End If
                        Socket.Close()
                    Next

                End While
            Catch Ex As Exception
                ' Any exception inside the loop ends the server and is logged. Clients still open
                ' stay in ClientSocketList.
                Console.WriteLine(Ex.StackTrace)
                WriteLog(Err.Description, "DoPrintJob - 0")
            End Try
        Catch Ex As Exception
            WriteLog(Err.Description, "DoPrintJob - 1")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces characters with codes below 32 by replaceWith. AscW returns an Integer stored into
    ''' a Byte, so a character above 255 throws OverflowException. The method then logs and returns
    ''' Nothing. ISO-8859-1 text never contains such characters.
    ''' </summary>
    Private Function ReplaceNonPrintableCharacters(ByVal msg As String, ByVal replaceWith As Char) As String
        Dim retVal As String = Nothing
        Try
            Dim output As New Text.StringBuilder
            For Each c As Char In msg
                Dim cValue As Byte = AscW(c)
                If cValue < 32 Then
                    output.Append(replaceWith)
                Else
                    output.Append(c)
                End If
            Next
            retVal = output.ToString
        Catch ex As Exception
            WriteLog(Err.Description, "ReplaceNonPrintableCharacters")
        End Try
        Return retVal
    End Function
    ''' <summary>
    ''' Closes every tracked client and the listening socket, which makes DoPrintJob's blocking
    ''' calls fail and end its loop. ClientSocketList itself is not emptied.
    ''' </summary>
    Public Sub StopPrintServer()
        Try
            For Each Socket As Socket In ClientSocketList
                Socket.Close()
            Next
            If Not (ServerSocket Is Nothing) Then
                ServerSocket.Close()
            End If
        Catch Ex As Exception
            WriteLog(Err.Description, "StopPrintServer")
        End Try
    End Sub
    Public Event OnDoSettlementOutput As EventHandler
    Public _Settlement As ECRUtilATLLib.Settlement

    ''' <summary>
    ''' Acquirer index and settlement parameter source. The caller fills it before
    ''' LaunchSettlementReq.
    ''' </summary>
    Public _SettlementRequest As Defines.SettlementRequest
    ''' <summary>
    ''' Copies the acquirer index and settlement parameter, runs the settlement and reports the
    ''' result. OnDoSettlementOutput is skipped when the code is 8.
    ''' </summary>
    Public Sub LaunchSettlementReq()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _Settlement = New ECRUtilATLLib.SettlementClass()
        _Settlement.AcquirerIndexIn = _SettlementRequest.AcquirerIndex
        _Settlement.SettlementParamIn = _SettlementRequest.SettlementParameter
        _Settlement.DoSettlement()


        Try
            ResultInt = Integer.Parse(_Settlement.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnRequestOutput(Me, EventArguments)
        If ResultInt = 8 Then
            Exit Sub
        End If
        ' Output
        RaiseEvent OnDoSettlementOutput(Me, EventArguments)

    End Sub

    Public Event OnTransactionOutput As EventHandler Implements IPublisher.OnTransactionOutput
    Public _Transaction As ECRUtilATLLib.TransactionClass

    Public _TransactionRequest As Defines.TransactionRequest
    Public _TransactionResponse As Defines.TransactionResponse

    ''' <summary>
    ''' Converts a transaction type name to its number. For example, "PWCB" gives 5 and "REVERSAL"
    ''' gives 10. Matching is exact, and any unlisted name gives 0, the same as "SALE".
    ''' </summary>
    Public Function GetSelectedTransaction(ByVal TxnType As String) As Integer
        Dim SelectedTransaction As Integer
        Select Case TxnType
            Case "SALE"
                SelectedTransaction = 0
            Case "REFUND"
                SelectedTransaction = 1
            Case "CASH ADVANCE"
                SelectedTransaction = 4
            Case "PWCB"
                SelectedTransaction = 5
            Case "PRE-AUTH"
                SelectedTransaction = 6
            Case "COMPLETION"
                SelectedTransaction = 7
            Case "VERIFY ACCOUNT"
                SelectedTransaction = 9
            Case "REVERSAL"
                SelectedTransaction = 10
        End Select
        Return SelectedTransaction
    End Function

    ''' <summary>
    ''' Runs a full transaction on the calling thread. It copies the request fields, starts five
    ''' helper threads that handle terminal callbacks (signature, voice referral, DCC quotation, DCC
    ''' currency and cashback), then calls _Transaction.Launch. Once Launch returns, it aborts the
    ''' helpers and reports the result.
    ''' </summary>
    Public Sub DoTransaction()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _Transaction = New ECRUTILATLLib.TransactionClass()
        ' Cleared before the signature thread starts, so a True left by an earlier transaction
        ' cannot let SignatureVerification skip its wait.
        IsSignatureSet = False
        _Transaction.MessageNumberIn = _TransactionRequest.MessageNumber
        _Transaction.TransactionTypeIn = _TransactionRequest.TxnType
        _Transaction.Amount1In = _TransactionRequest.Amount1
        _Transaction.Amount1LabelIn = _TransactionRequest.Amount1Label
        _Transaction.Amount2In = _TransactionRequest.Amount2
        _Transaction.Amount2LabelIn = _TransactionRequest.Amount2Label
        _Transaction.Amount3In = _TransactionRequest.Amount3
        _Transaction.Amount3LabelIn = _TransactionRequest.Amount3Label
        _Transaction.Amount4In = _TransactionRequest.Amount4
        _Transaction.Amount4LabelIn = _TransactionRequest.Amount4Label
        _Transaction.ReferenceIn = _TransactionRequest.ReferenceReq
        _Transaction.TransactionIDIn = _TransactionRequest.TransactionId
        _Transaction.AuthorizationCodeIn = _TransactionRequest.AuthorisationCode
        _Transaction.OfferPWCBIn = _TransactionRequest.OfferPWCB

        ' Launch new thread
        SignatureVerificationThread = New Thread(AddressOf SignatureVerification)
        ' The helpers start before Launch so each one is already checking with the terminal when
        ' the transaction begins.
        SignatureVerificationThread.Start()

        ' Launch new thread
        VoiceReferralThread = New Thread(AddressOf VoiceReferralAuthorisation)
        VoiceReferralThread.Start()

        ' Launch new thread
        DCCQuotationThread = New Thread(AddressOf CheckDCCQuotation)
        DCCQuotationThread.Start()

        ' Launch new thread
        DCCCurrencySelectionThread = New Thread(AddressOf CheckDCCCurrencySelection)
        DCCCurrencySelectionThread.Start()

        CashbackAdditionThread = New Thread(AddressOf CheckForCashbackAdditionReq)
        CashbackAdditionThread.Start()

        ' Helper threads raise their events and show dialogs while this call is in progress.
        _Transaction.Launch()

        Try
            ' Each Abort has its own Try so a failure on one thread does not stop the others being
            ' aborted and cleared.
            SignatureVerificationThread.Abort()
        Catch ex As Exception
            Console.WriteLine(ex.StackTrace)
        End Try
        SignatureVerificationThread = Nothing

        Try
            VoiceReferralThread.Abort()
        Catch ex As Exception
            Console.WriteLine(ex.StackTrace)
        End Try
        VoiceReferralThread = Nothing

        Try
            DCCQuotationThread.Abort()
        Catch ex As Exception
            Console.WriteLine(ex.StackTrace)
        End Try
        DCCQuotationThread = Nothing

        Try
            DCCCurrencySelectionThread.Abort()
        Catch ex As Exception
            Console.WriteLine(ex.StackTrace)
        End Try
        DCCCurrencySelectionThread = Nothing

        Try
            CashbackAdditionThread.Abort()
        Catch ex As Exception
            Console.WriteLine(ex.StackTrace)
        End Try
        CashbackAdditionThread = Nothing

        Try
            ResultInt = Integer.Parse(_Transaction.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnRequestOutput(Me, EventArguments)
        ' Result 8 skips both the no-data and output events.
        If ResultInt = 8 Then
            Exit Sub
        End If
        ' Result 9 raises OnNoReceivedData first. OnTransactionOutput still follows.
        If ResultInt = 9 Then
            RaiseEvent OnNoReceivedData(Me, EventArguments)
        End If
        ' Output
        RaiseEvent OnTransactionOutput(Me, EventArguments)
    End Sub

    Public Event OnRequestOutput As EventHandler Implements IPublisher.OnRequestOutput
    ''' <summary>
    ''' The last result code, written by every method on whichever thread runs it, helper threads
    ''' included. Handlers read it while the event is being raised.
    ''' </summary>
    Public RequestOutput As Integer

    Public Event OnNoReceivedData As EventHandler Implements IPublisher.OnNoReceivedData

    Public _GetAcquirerList As ECRUtilATLLib.GetAcquirerList

    Public Event OnGetAcquirerListOutput As EventHandler
    ''' <summary>
    ''' Fetches the terminal's acquirer list. OnGetAcquirerListOutput handlers read
    ''' _GetAcquirerList, and the event is skipped on result 8.
    ''' </summary>
    Public Sub LaunchGetAcquirerListReq()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _GetAcquirerList = New GetAcquirerListClass()
        _GetAcquirerList.Launch()
        Try
            ResultInt = Integer.Parse(_GetAcquirerList.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnRequestOutput(Me, EventArguments)
        If ResultInt = 8 Then
            Exit Sub
        End If
        ' Output
        RaiseEvent OnGetAcquirerListOutput(Me, EventArguments)
    End Sub

    Public _GetLastTransactionData As ECRUtilATLLib.GetLastTxnDataClass

    Public Event OnGetLastTransactionOutput As EventHandler Implements IPublisher.OnGetLastTransactionOutput
    ''' <summary>
    ''' Fetches the terminal's last transaction data into _GetLastTransactionData. The output event
    ''' is skipped on result 8.
    ''' </summary>
    Public Sub TransactionRecovery()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _GetLastTransactionData = New GetLastTxnDataClass()
        _GetLastTransactionData.Launch()
        Try
            ResultInt = Integer.Parse(_GetLastTransactionData.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnRequestOutput(Me, EventArguments)
        If ResultInt = 8 Then
            Exit Sub
        End If
        ' Output
        RaiseEvent OnGetLastTransactionOutput(Me, EventArguments)
    End Sub

    Public _PEDApplicationVersion As ECRUtilATLLib.PEDApplicationVersion

    Public Event OnGetPEDAppVersionOutput As EventHandler
    ''' <summary>
    ''' Loads the terminal application version string into _PEDApplicationVersion. The output event
    ''' is skipped on result 8.
    ''' </summary>
    Public Sub GetPedAppVersion()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _PEDApplicationVersion = New ECRUtilATLLib.PEDApplicationVersion()
        _PEDApplicationVersion.LoadVersionString()
        Try
            ResultInt = Integer.Parse(_PEDApplicationVersion.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnRequestOutput(Me, EventArguments)
        If ResultInt = 8 Then
            Exit Sub
        End If
        ' Output
        RaiseEvent OnGetPEDAppVersionOutput(Me, EventArguments)
    End Sub

    Public _TerminalStatus As ECRUtilATLLib.StatusClass

    Public Event OnGetTerminalStatusOutput As EventHandler Implements IPublisher.OnGetTerminalStatusOutput
    ''' <summary>
    ''' Queries terminal state into _TerminalStatus. The output event is skipped on result 8.
    ''' </summary>
    Public Sub GetTerminalStatus()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _TerminalStatus = New ECRUtilATLLib.StatusClass()
        _TerminalStatus.GetTerminalState()
        Try
            ResultInt = Integer.Parse(_TerminalStatus.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnRequestOutput(Me, EventArguments)
        If ResultInt = 8 Then
            Exit Sub
        End If
        ' Output
        RaiseEvent OnGetTerminalStatusOutput(Me, EventArguments)
    End Sub

    Public _InitPCDCall As ECRUTILATLLib.InitPCDCall
    ''' <summary>
    ''' Raises only OnRequestOutput. There is no output event and no check for result 8.
    ''' </summary>
    Public Sub InitialisePCDCall()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _InitPCDCall = New InitPCDCallClass()
        _InitPCDCall.Launch()
        Try
            ResultInt = Integer.Parse(_InitPCDCall.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnRequestOutput(Me, EventArguments)
    End Sub
    Public _UpdateTxnReceiptConfig As ECRUTILATLLib.InitTxnReceiptPrint
    ''' <summary>
    ''' Status value sent by UpdateTxnReceiptPrintConfig. The caller sets it first.
    ''' </summary>
    Public _TxnReceiptPrintState As Short

    ''' <summary>
    ''' Sends _TxnReceiptPrintState to the terminal. Only the status event reports the outcome.
    ''' </summary>
    Public Sub UpdateTxnReceiptPrintConfig()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _UpdateTxnReceiptConfig = New InitTxnReceiptPrintClass()
        _UpdateTxnReceiptConfig.StatusIn = _TxnReceiptPrintState
        _UpdateTxnReceiptConfig.SetTxnReceiptPrintStatus()
        Try
            ResultInt = Integer.Parse(_UpdateTxnReceiptConfig.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnRequestOutput(Me, EventArguments)
        ' No Output

    End Sub

    Public _PEDAuthentication As ECRUtilATLLib.PEDAuthentication

    Public Event OnPEDAuthenticationOutput As EventHandler Implements IPublisher.OnPEDAuthenticationOutput
    ''' <summary>
    ''' Serial number sent for the authenticity check. The caller sets it before PEDAthentication.
    ''' </summary>
    Public _PEDSerialNumber As String

    ''' <summary>
    ''' Unlike most methods here, it raises OnPEDAuthenticationOutput for every result code, 8 and
    ''' -1 included.
    ''' </summary>
    Public Sub PEDAthentication()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _PEDAuthentication = New PEDAuthenticationClass()

        _PEDAuthentication.PEDSerialNumIn = _PEDSerialNumber

        _PEDAuthentication.CheckPEDAuthenticity()
        Try
            ResultInt = Integer.Parse(_PEDAuthentication.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnRequestOutput(Me, EventArguments)
        ' Output
        RaiseEvent OnPEDAuthenticationOutput(Me, EventArguments)
    End Sub

    Public Event OnPrintClessReceiptOutput As EventHandler
    Public _PrintClessReceipt As ECRUtilATLLib.PrintClessReceipt

    ''' <summary>
    ''' Prints the contactless receipt through the library. The output event is skipped on result 8.
    ''' </summary>
    Public Sub PrintClessReceipt()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _PrintClessReceipt = New PrintClessReceiptClass()
        _PrintClessReceipt.Launch()
        Try
            ResultInt = Integer.Parse(_PrintClessReceipt.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnRequestOutput(Me, EventArguments)
        If ResultInt = 8 Then
            Exit Sub
        End If
        ' Output
        RaiseEvent OnPrintClessReceiptOutput(Me, EventArguments)
    End Sub

    Public Event OnPrintInformationOutput As EventHandler Implements IPublisher.OnPrintInformationOutput
    Public _PrintInformation As ECRUtilATLLib.PrintInformationsClass

    ''' <summary>
    ''' Text sent as PrintBufferIn. The caller sets it before PrintInformation.
    ''' </summary>
    Public _PrintInformationBuffer As String

    ''' <summary>
    ''' Sends _PrintInformationBuffer for printing. The output event is skipped on result 8.
    ''' </summary>
    Public Sub PrintInformation()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _PrintInformation = New PrintInformationsClass()
        _PrintInformation.PrintBufferIn = _PrintInformationBuffer
        _PrintInformation.Launch()
        Try
            ResultInt = Integer.Parse(_PrintInformation.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnRequestOutput(Me, EventArguments)
        If ResultInt = 8 Then
            Exit Sub
        End If
        ' Output
        RaiseEvent OnPrintInformationOutput(Me, EventArguments)
    End Sub

    Public Event OnReadMagCardTracksOutput As EventHandler Implements IPublisher.OnReadMagCardTracksOutput
    Public _ReadMagCardTracks As ECRUTILATLLib.ReadTracksClass

    ''' <summary>
    ''' Reads swipe card tracks into _ReadMagCardTracks. Handlers read the tracks from it, and the
    ''' output event is skipped on result 8.
    ''' </summary>
    Public Sub ReadMagCardTracks()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _ReadMagCardTracks = New ReadTracksClass()
        _ReadMagCardTracks.ReadSwipeCardTracks()
        Try
            ResultInt = Integer.Parse(_ReadMagCardTracks.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnRequestOutput(Me, EventArguments)
        If ResultInt = 8 Then
            Exit Sub
        End If

        ' Output
        RaiseEvent OnReadMagCardTracksOutput(Me, EventArguments)

    End Sub

    Public _TerminalIPAddress As ECRUTILATLLib.TerminalIPAddress
    Public _TerminalIPAddressBuffer As String

    ''' <summary>
    ''' Passes _TerminalIPAddressBuffer unchanged to the terminal. Only the status event follows.
    ''' </summary>
    Public Sub SetTerminalIPAddress()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _TerminalIPAddress = New TerminalIPAddressClass()
        _TerminalIPAddress.IPAddressIn = _TerminalIPAddressBuffer
        _TerminalIPAddress.SetIPAddress()
        Try
            ResultInt = Integer.Parse(_TerminalIPAddress.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnRequestOutput(Me, EventArguments)
        ' No output
    End Sub
    Public _TimeDate As ECRUtilATLLib.TimeDateClass
    Public Event OnTerminalTimeDateOutput As EventHandler Implements IPublisher.OnTerminalTimeDateOutput

    Public _CurrentTimeDate As Defines.TimeAndDate

    ''' <summary>
    ''' Copies the six parts of _CurrentTimeDate, then sets the terminal clock. The output event is
    ''' skipped on result 8.
    ''' </summary>
    Public Sub SetTerminalTimeDate()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _TimeDate = New TimeDateClass()

        _TimeDate.YearIn = _CurrentTimeDate.Year
        _TimeDate.MonthIn = _CurrentTimeDate.Month
        _TimeDate.DayIn = _CurrentTimeDate.Day
        _TimeDate.HourIn = _CurrentTimeDate.Hour
        _TimeDate.MinuteIn = _CurrentTimeDate.Minute
        _TimeDate.SecondIn = _CurrentTimeDate.Second

        _TimeDate.SetTimeDate()

        Try
            ResultInt = Integer.Parse(_TimeDate.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        RaiseEvent OnRequestOutput(Me, EventArguments)
        If ResultInt = 8 Then
            Exit Sub
        End If
        ' Output

        RaiseEvent OnTerminalTimeDateOutput(Me, EventArguments)

    End Sub


    Public _VoiceReferral As ECRUtilATLLib.VoiceReferral
    ''' <summary>
    ''' A new prompt form is created for each referral check and shown modally on the helper thread.
    ''' </summary>
    Public _VoiceRefPrompt As VoiceRefPrompt
    ''' <summary>
    ''' VoiceRefAuthStatus and VoiceRefAuthCode are set by an OnVoiceRefRequest handler before it
    ''' sets IsVoiceRefAuthSet. They are sent unchanged as the authorisation.
    ''' </summary>
    Public VoiceRefAuthStatus As Short
    Public VoiceRefAuthCode As String

    Public Event OnVoiceRefReqState As EventHandler Implements IPublisher.OnVoiceRefReqState
    Public Event OnVoiceRefRequest As EventHandler


    ''' <summary>
    ''' Handshake flag cleared by VoiceReferralAuthorisation itself before its state event. The
    ''' method waits for a handler to set it after the user accepts the prompt.
    ''' </summary>
    Public IsVoiceRefAuthSet As Boolean
    Public VoiceReferralThread As Thread

    ''' <summary>
    ''' Runs on VoiceReferralThread during a transaction. If the terminal asks for a voice referral,
    ''' it shows the merchant id, phone number and host message. A declined prompt sends status 0.
    ''' An accepted one waits for a handler to supply the status and code. Every path answers the
    ''' terminal with SetAuthorisation.
    ''' </summary>
    Public Sub VoiceReferralAuthorisation()
        Dim EventArguments As EventArgs = New EventArgs()
        Dim ResultInt As Integer
        _VoiceRefPrompt = New VoiceRefPrompt
        _VoiceReferral = New VoiceReferralClass()
        _VoiceReferral.CheckVoiceReferralReq()
        Try
            ResultInt = Integer.Parse(_VoiceReferral.DiagRequestOut)
        Catch Ex As FormatException
            ResultInt = -1
        End Try
        RequestOutput = ResultInt
        ' Status
        IsVoiceRefAuthSet = False
        RaiseEvent OnVoiceRefReqState(Me, EventArguments)
        ' Any non-zero check result answers with status 1 and an empty code, disposes the unused
        ' prompt and returns without OnRequestOutput.
        If ResultInt <> 0 Then
            ' Cancel
            _VoiceReferral.AuthorisationStatusIn = 1
            _VoiceReferral.AuthorisationCodeIn = ""
            _VoiceReferral.SetAuthorisation()
            _VoiceRefPrompt.Dispose()
            _VoiceRefPrompt = Nothing
            Exit Sub
        End If

        _VoiceRefPrompt.LBMerchantId.Text = "MID " & _VoiceReferral.AcquirerMerchantIDOut
        _VoiceRefPrompt.LBPhoneNumber.Text = "Call " & _VoiceReferral.PhoneNumberOut
        _VoiceRefPrompt.LBReferralMsg.Text = _VoiceReferral.HostMessageOut

        ' Blocks this thread until the user closes the prompt.
        _VoiceRefPrompt.ShowDialog()

        ' Anything but OK sends status 0 with an empty code and does not raise OnVoiceRefRequest.
        If (Not (_VoiceRefPrompt.DialogResult = Windows.Forms.DialogResult.OK)) Then
            ' Decline
            _VoiceReferral.AuthorisationStatusIn = 0
            _VoiceReferral.AuthorisationCodeIn = ""
        Else

            RaiseEvent OnVoiceRefRequest(Me, EventArguments)

            ' Polls every 100 ms with no limit. It ends when a handler sets the flag or
            ' DoTransaction aborts the thread.
            While IsVoiceRefAuthSet = False
                Thread.Sleep(100)
            End While

            _VoiceReferral.AuthorisationStatusIn = VoiceRefAuthStatus
            _VoiceReferral.AuthorisationCodeIn = VoiceRefAuthCode
        End If
        ' One send serves both branches above.
        _VoiceReferral.SetAuthorisation()
        Try
            ResultInt = Integer.Parse(_VoiceReferral.DiagRequestOut)
        Catch
            ResultInt = -1
        End Try
        ' A result of 3 is answered again with status 1 and an empty code. RequestOutput still
        ' gets the 3, because the second send's result is not parsed.
        If ResultInt = 3 Then
            ' Cancel
            _VoiceReferral.AuthorisationStatusIn = 1
            _VoiceReferral.AuthorisationCodeIn = ""
            _VoiceReferral.SetAuthorisation()

        End If


        RequestOutput = ResultInt

        RaiseEvent OnRequestOutput(Me, EventArguments)


    End Sub

    ''' <summary>
    ''' Created by DoPrintJob and closed by StopPrintServer.
    ''' </summary>
    Private ServerSocket As Socket
    ''' <summary>
    ''' Accepted print clients still open. DoPrintJob adds and removes entries, and StopPrintServer
    ''' closes them.
    ''' </summary>
    Private ClientSocketList As New List(Of Socket)
    ''' <summary>
    ''' Running line total kept across print connections and sent in each confirmation.
    ''' </summary>
    Public _DoPrintJobNbLine As Int32 = 0
End Class

End Namespace
