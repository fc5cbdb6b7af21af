' Shared helpers for a payment terminal client: they turn numeric codes from transaction data into
' display text, parse amounts typed by the user, format amounts and timestamps, and unpack one
' framed message received as bytes. FormatTransactionReceipt builds a 27-column text receipt from
' a request and response pair. It leans on FormatText for alignment and on DiagTxnStatus and
' GetEntryMethod for wording. The byte path runs through TLVFieldUnpack, which calls ParseHeader
' and then reads one tag and length pair placed after the header. No member keeps state between
' calls, and the Private Shared fields are fixed sizes read only by that unpacking code.
Namespace Util
Public NotInheritable Class ECRUtil

    ''' <summary>
    ''' Private so the class cannot be instantiated; every member is Shared and is called on the
    ''' type.
    ''' </summary>
    Private Sub New()
    End Sub

    'Protocol Defines
    Private Shared PROTOCOL_MESSAGE_SIZE As Byte = 4
    ''' <summary>
    ''' Sizes in bytes of the framed message parts read by ParseHeader and TLVFieldUnpack: a 4-byte
    ''' length, a 2-byte version, then 2-byte tag and 2-byte length fields.
    ''' </summary>
    Private Shared PROTOCOL_VERSION_SIZE As Byte = 2
    Private Shared PROTOCOL_TLV_TAG_SIZE As Byte = 2
    Private Shared PROTOCOL_TLV_LENGTH_SIZE As Byte = 2
    ''' <summary>
    ''' Header is the 4-byte message length plus the 2-byte version, so byte offset 6 is the first
    ''' byte after it; TLVFieldUnpack reads the message tag there.
    ''' </summary>
    Private Shared PROTOCOL_HEADER_SIZE As Byte = 6
    ''' <summary>
    ''' The TLV tag field starts at offset 7, one byte after the header, because offset 6 holds the
    ''' single-byte message tag.
    ''' </summary>
    Private Shared PROTOCOL_BEGIN_DATA_TLV As Byte = 7
    ''' <summary>
    ''' Only a message whose byte at offset 6 equals this value is unpacked by TLVFieldUnpack.
    ''' </summary>
    Private Shared DO_PRINTREQUEST_TAG As Integer = 4
    ''' <summary>
    ''' Highest header version accepted; ParseHeader returns -1 for anything above this.
    ''' </summary>
    Private Shared PROTOCOL_VERSION As Integer = &H100

    ''' <summary>
    ''' Aborts the given thread if it is still running and writes any exception from the abort to
    ''' the console instead of passing it on; a Nothing argument does nothing.
    ''' </summary>
    Public Shared Sub KillThread(ByVal CurrentThread As System.Threading.Thread)
        If CurrentThread IsNot Nothing Then
            'Abort the thread if its still running
            If CurrentThread.IsAlive Then
                Try
                    CurrentThread.Abort()
                Catch ex As Exception
                    Console.WriteLine(ex.StackTrace)
                End Try
            End If
        End If
        'Set the thread object to null
        CurrentThread = Nothing
    End Sub

    ''' <summary>
    ''' Aligns Text inside MAX_LEN columns. Text that is already MAX_LEN or longer comes back
    ''' unchanged and is never cut, so callers can pass a width that is zero or negative without
    ''' error. Style must match one of the three names exactly, since the comparison is
    ''' case-sensitive; any other style returns the text as it is. Example: "AB" with width 6 gives
    ''' "    AB" for LEFT_PADDED and "AB    " for RIGHT_PADDED.
    ''' </summary>
    Public Shared Function FormatText(ByVal Text As String, ByVal Style As String, ByVal MAX_LEN As Integer) As String
        Dim diffLen As Integer
        Dim TextStyle As String = ""
        'Order text to either left or right or center
        If Text.Length < MAX_LEN Then
            TextStyle = Style
            Select Case TextStyle
                Case "LEFT_PADDED"
                    Text = Text.PadLeft(MAX_LEN, " "c)
                Case "RIGHT_PADDED"
                    Text = Text.PadRight(MAX_LEN, " "c)
                Case "CENTER"
                    ' Pads on the left only, to the start column plus the text length, so the
                    ' result is shorter than MAX_LEN and callers pad the right side themselves.
                    ' Example: "AB" in 6 gives (6-2)\2+2 = 4, so "  AB".
                    diffLen = (MAX_LEN - Text.Length) \ 2 + Text.Length
                    Text = Text.PadLeft(diffLen, " "c)
            End Select
        End If
        Return Text
    End Function

    ''' <summary>
    ''' Maps a numeric transaction type to its printed name; any value outside 0 to 7, 9 and 10
    ''' gives "UNKNOWN" rather than an empty string.
    ''' </summary>
    Public Shared Function GetTransactionTypeString(ByVal TxnType As Integer) As String
        Dim strType As String

        Select Case TxnType
            Case 0
                strType = "SALE"
            Case 1
                strType = "REFUND"
            Case 5
                strType = "PWCB"
            Case 6
                strType = "PREAUTH"
            Case 7
                strType = "COMPLETION"
            Case 4
                strType = "CASHADVANCE"
            Case 10
                strType = "REVERSAL"
            Case 9
                strType = "VERIFY ACCOUNT"
            Case 3
                strType = "DUPLICATA"
            Case 2
                strType = "VOID"
            Case Else
                strType = "UNKNOWN"
        End Select
        Return strType
    End Function

    ''' <summary>
    ''' Turns a status code held as text into a diagnosis line. Text that does not parse as an
    ''' integer returns "", and so does any parsed number outside 0 to 7. FormatTransactionReceipt
    ''' centers this result inside its status box.
    ''' </summary>
    Public Shared Function DiagTxnStatus(ByVal TxnStatus As String) As String
        Dim diagText As String = ""
        Dim Status As Integer
        Try
            Status = Integer.Parse(TxnStatus)
        Catch ex As Exception
            Return ""
        End Try
        Select Case Status
            Case 0
                diagText = "Authorised"
            Case 1
                diagText = "Not authorised"
            Case 2
                diagText = "Not processed"
            Case 3
                diagText = "Unable to authorise"
            Case 4
                diagText = "Unable to process"
            Case 5
                diagText = "Unable to connect"
            Case 6
                diagText = "Void"
            Case 7
                diagText = "Cancelled"
        End Select
        Return diagText
    End Function

    ''' <summary>
    ''' Maps an ISO 4217 numeric currency code to a label. Most codes give the three-letter
    ''' alphabetic code, while 826, 840 and 978 give a symbol instead. An unlisted code returns "".
    ''' FormatAmount appends the result after the amount.
    ''' </summary>
    Public Shared Function GetCurrencySymbol(ByVal CurrencyNum As Integer) As String
        Dim strCurrency As [String] = ""

        Select Case CurrencyNum
            Case 36
                strCurrency = "AUD"
            Case 124
                strCurrency = "CAD"
            Case 156
                strCurrency = "CNY"
            Case 203
                strCurrency = "CZK"
            Case 208
                strCurrency = "DKK"
            Case 344
                strCurrency = "HKD"
            Case 348
                strCurrency = "HUF"
            Case 376
                strCurrency = "ILS"
            Case 392
                strCurrency = "JPY"
            Case 410
                strCurrency = "KRW"
            Case 554
                strCurrency = "NZD"
            Case 578
                strCurrency = "NOK"
            Case 643
                strCurrency = "RUB"
            Case 682
                strCurrency = "SAR"
            Case 702
                strCurrency = "SGD"
            Case 710
                strCurrency = "ZAR"
            Case 752
                strCurrency = "SEK"
            Case 756
                strCurrency = "CHF"
            Case 784
                strCurrency = "AED"
            Case 826 'Code for British Pound Sterling (GBP)
                strCurrency = "£"
            Case 840
                strCurrency = "$"
            Case 949
                strCurrency = "TRY"
            Case 978
                strCurrency = "€"
            Case 985
                strCurrency = "PLN"
        End Select
        Return strCurrency
    End Function

    ''' <summary>
    ''' Maps the card entry method number to a label; numbers outside 0 to 5 return "".
    ''' </summary>
    Public Shared Function GetEntryMethod(ByVal EntryMethodVal As Integer) As String
        Dim EntryMethodString As String = ""
        Select Case EntryMethodVal
            Case 0
                EntryMethodString = "None"
            Case 1
                EntryMethodString = "keyed"
            Case 2
                EntryMethodString = "Swiped"
            Case 3
                EntryMethodString = "Inserted"
            Case 4
                EntryMethodString = "Waved"
            Case 5
                EntryMethodString = "Keyed not present"
        End Select

        Return EntryMethodString
    End Function

    ''' <summary>
    ''' Converts an amount typed as text into an integer in minor units. It strips the pound sign,
    ''' commas, periods and non-breaking spaces (character 160) and reads the remaining digits.
    ''' Example: "£1,234.56" becomes "123456", which is 123456. Empty input returns 0 silently. Text
    ''' that does not parse, including a value past the Integer range, also returns 0 but shows an
    ''' error dialog first, so a return of 0 alone does not show whether the input was valid.
    ''' </summary>
    Public Shared Function GetNumericAmountValue(ByVal StringAmount As String) As Integer
        Dim AmountNum As Integer = 0
        StringAmount = StringAmount.Replace("£", "")
        StringAmount = StringAmount.Replace(",", "")
        StringAmount = StringAmount.Replace(".", "")
        StringAmount = StringAmount.Replace(Microsoft.VisualBasic.ChrW(160).ToString(), "")

        Try
            If StringAmount = "" Then
                AmountNum = 0
            Else
                AmountNum = Integer.Parse(StringAmount)
            End If
        Catch ex As Exception
            AmountNum = 0
            MessageBox.Show("Invalid amount format" & Microsoft.VisualBasic.ChrW(10) & "Please re-enter a valid amount", "Notification", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return AmountNum
    End Function

    ''' <summary>
    ''' Uses the same stripping as GetNumericAmountValue but only reports validity: 0 when the
    ''' digits parse and -1 otherwise, after showing the same error dialog. An empty string is
    ''' invalid here, because Integer.Parse("") throws, whereas GetNumericAmountValue accepts it as
    ''' 0.
    ''' </summary>
    Public Shared Function IsValidAmount(ByVal StringAmount As String) As Integer
        Dim AmountNum As Integer = 0
        StringAmount = StringAmount.Replace("£", "")
        StringAmount = StringAmount.Replace(",", "")
        StringAmount = StringAmount.Replace(".", "")
        StringAmount = StringAmount.Replace(Microsoft.VisualBasic.ChrW(160).ToString(), "")
        Try
            AmountNum = Integer.Parse(StringAmount)

            Return 0
        Catch ex As Exception
            MessageBox.Show("Invalid amount format" & Microsoft.VisualBasic.ChrW(10) & "Please re-enter a valid amount", "Notification", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Builds the receipt as CRLF-separated lines about MAX_LEN wide. A field that is Nothing or
    ''' empty is skipped with its line. Amount fields are strings of minor units, divided by 100 and
    ''' shown with two decimals. Any exception inside the outer Try is written to the console and
    ''' ends the build early, so the caller gets whatever text was assembled up to that point and
    ''' never an exception.
    ''' </summary>
    Public Shared Function FormatTransactionReceipt(ByVal TxnReq As Defines.TransactionRequest, ByVal TxnResp As Defines.TransactionResponse) As String
        Dim MAX_LEN As Integer = 27 'Hardcoded for now
        Dim ECRReceiptText As [String] = ""
        Dim diffText As String = ""
        Dim CurrencyChar As String = ""
        ' 14 dashes drawn under the amount column; later right-aligned to 27 columns, which puts
        ' 13 spaces in front.
        Dim str_Sep As String = "--------------"
        Dim strDisplay As String
        Dim amount As Single
        Dim i As Integer
        Try


            'Merchant Name
            'CompanyName
            If TxnResp.MerchantName IsNot Nothing AndAlso TxnResp.MerchantName <> "" Then
                ECRReceiptText = TxnResp.MerchantName
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If
            'Address1
            If TxnResp.MerchantAddress1 IsNot Nothing AndAlso TxnResp.MerchantAddress1 <> "" Then
                ECRReceiptText += TxnResp.MerchantAddress1
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If
            'Address2
            If TxnResp.MerchantAddress2 IsNot Nothing AndAlso TxnResp.MerchantAddress2 <> "" Then
                ECRReceiptText += TxnResp.MerchantAddress2
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If

            'Message Number
            If TxnResp.MessageNumber IsNot Nothing AndAlso TxnResp.MessageNumber <> "" Then
                diffText = TxnResp.MessageNumber
                ' The width is reduced by the 11 characters of the label so that label plus number
                ' fill exactly MAX_LEN.
                diffText = FormatText(diffText, "LEFT_PADDED", (MAX_LEN - 11)) '11 = length of "Msg Number "
                ECRReceiptText += "Msg Number " + diffText
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If

            'TID
            If TxnResp.AcquirerMerchantID IsNot Nothing AndAlso TxnResp.AcquirerMerchantID <> "" Then
                ' Right-aligns "TID" plus the terminal id in the columns left after "M" and the
                ' merchant id, hence the +1. Example: an 8-character merchant id leaves 27-9 = 18
                ' columns. The line is printed only when a merchant id exists, even if the
                ' terminal id is set.
                diffText = "TID" + TxnResp.TerminalId
                diffText = FormatText(diffText, "LEFT_PADDED", MAX_LEN - (TxnResp.AcquirerMerchantID.Length + 1))
                ECRReceiptText += "M" + TxnResp.AcquirerMerchantID + diffText
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If


            'Card scheme name
            If TxnResp.ICCAppFileName <> "" AndAlso TxnResp.ICCAppFileName IsNot Nothing Then
                ECRReceiptText += TxnResp.ICCAppFileName
            ElseIf TxnResp.ICCAppPreferredName <> "" AndAlso TxnResp.ICCAppPreferredName IsNot Nothing Then
                ECRReceiptText += TxnResp.ICCAppPreferredName
            End If

            If TxnResp.AID IsNot Nothing AndAlso TxnResp.AID <> "" Then
                ECRReceiptText += "AID : " + TxnResp.AID + "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If


            If TxnResp.CardSchemeName IsNot Nothing AndAlso TxnResp.CardSchemeName <> "" Then
                ECRReceiptText += TxnResp.CardSchemeName
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If


            If TxnResp.PAN IsNot Nothing AndAlso TxnResp.PAN <> "" Then
                ECRReceiptText += TxnResp.PAN
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If

            'Expiry date
            Dim StartDateString As String = ""
            Dim ExpiryDateString As String = ""
            'formatted as MMYY
            If TxnResp.ExpiryDate IsNot Nothing AndAlso TxnResp.ExpiryDate <> "" Then
                ' Reorders the 4 characters by putting characters 2-3 before the slash and 0-1
                ' after it, so "2512" prints as "EXP 12/25". A value shorter than 4 characters
                ' makes Substring throw, and the receipt stops at this point.
                ExpiryDateString = "EXP " + TxnResp.ExpiryDate.Substring(2, 2) + "/" + TxnResp.ExpiryDate.Substring(0, 2)

            End If

            'Start date
            'formatted as MMYY
            If TxnResp.StartDate IsNot Nothing AndAlso TxnResp.StartDate <> "" Then
                StartDateString = "START " + TxnResp.StartDate.Substring(2, 2) + "/" + TxnResp.StartDate.Substring(0, 2)
                ' Right-aligns the start date in the columns not used by the expiry text, which
                ' places expiry on the left and start on the right of one line. With no expiry,
                ' the start date fills all 27 columns.
                StartDateString = FormatText(StartDateString, "LEFT_PADDED", MAX_LEN - ExpiryDateString.Length)
            End If


            ' Both strings are joined on a single line, expiry first, and the line is emitted only
            ' when at least one of them is present.
            If StartDateString + ExpiryDateString <> "" Then
                ECRReceiptText += ExpiryDateString + StartDateString + ("" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10))
            End If

            'PAN sequence for Maestro
            If TxnResp.PANSeqNum IsNot Nothing AndAlso TxnResp.PANSeqNum <> "" Then
                ECRReceiptText += FormatText("PAN.SEQ " + TxnResp.PANSeqNum, "LEFT_PADDED", MAX_LEN) + ("" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10))
            End If

            'Card Entry Method
            Try
                ECRReceiptText += GetEntryMethod(Integer.Parse(TxnResp.EntryMethod))
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            Catch ex As Exception
                Console.WriteLine(ex.StackTrace)
            End Try

            'Transaction type
            If TxnReq.TxnType IsNot Nothing AndAlso TxnReq.TxnType <> "" Then
                ECRReceiptText += TxnReq.TxnType.ToUpper()
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
                ECRReceiptText += TxnReq.TxnType.ToUpper() + " AMOUNT"
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If

            'Receipt includes currency symbol in the price
            If TxnResp.Currency IsNot Nothing AndAlso TxnResp.Currency <> "" Then
                ' The currency text is used as given as a prefix on every amount below; without
                ' it, amounts print with no symbol.
                CurrencyChar = TxnResp.Currency
            End If
            ' The DCC layout is used only when the response is flagged as DCC and the status is
            ' "0", which DiagTxnStatus reports as Authorised; otherwise the request amounts are
            ' printed. IsDCCTxn must not be Nothing here because ToUpper is called on it.
            If TxnResp.IsDCCTxn.ToUpper() = "YES" AndAlso TxnResp.TransactionStatus = "0" Then

                ' Example: a TransactionAmount of "1234" minor units gives 12.34, printed with the
                ' currency prefix and N2 grouping for the current culture.
                Dim DCCRate As Single = Single.Parse(TxnResp.TransactionAmount) / 100
                strDisplay = CurrencyChar + DCCRate.ToString("N2")
                strDisplay = FormatText(strDisplay, "LEFT_PADDED", MAX_LEN)
                ECRReceiptText += strDisplay + ("" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10))
                ECRReceiptText += "EXCHANGE RATE " + ("" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10))
                strDisplay = TxnResp.FXRateApplied
                ' Inserts a decimal point counted from the right by the FX exponent. Example: rate
                ' "11234" with exponent "4" becomes "1.1234". An exponent larger than the rate
                ' length makes Insert throw and ends the receipt.
                strDisplay = strDisplay.Insert(TxnResp.FXRateApplied.Length - Integer.Parse(TxnResp.FXExponentApplied), ".")
                ECRReceiptText += "  1" + CurrencyChar + " = " + strDisplay + TxnResp.DCCCurrency
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)

                ECRReceiptText += "TRANSACTION AMOUNT" + ("" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10))

                strDisplay = TxnResp.DCCAmount
                ' Same placement rule for the converted amount: "1500" with exponent "2" becomes
                ' "15.00", after which the DCC currency text is put in front.
                strDisplay = strDisplay.Insert(TxnResp.DCCAmount.Length - Integer.Parse(TxnResp.DCCCurrencyExp), ".")
                strDisplay = strDisplay.Insert(0, TxnResp.DCCCurrency)

                strDisplay = FormatText(strDisplay, "LEFT_PADDED", MAX_LEN)
                ECRReceiptText += strDisplay + ("" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10))

            Else    'Amount
                ' Amount1 is always printed, even when its label is empty. Amount1Label must not
                ' be Nothing, since its Length is read on the next lines to size the padding.
                If TxnReq.Amount1Label IsNot Nothing AndAlso TxnReq.Amount1Label <> "" Then
                    ECRReceiptText += TxnReq.Amount1Label
                End If

                amount = Single.Parse(TxnReq.Amount1) / 100
                strDisplay = CurrencyChar + amount.ToString("N2")
                ' Padding width is MAX_LEN minus the label length, so label and amount together
                ' reach column 27.
                strDisplay = FormatText(strDisplay, "LEFT_PADDED", MAX_LEN - TxnReq.Amount1Label.Length)
                ECRReceiptText += strDisplay
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)

                'Amount2
                If Single.Parse(TxnReq.Amount2) <> 0 Then

                    If TxnReq.Amount2Label IsNot Nothing AndAlso TxnReq.Amount2Label <> "" Then
                        ECRReceiptText += TxnReq.Amount2Label
                    End If

                    amount = Single.Parse(TxnReq.Amount2) / 100
                    strDisplay = CurrencyChar + amount.ToString("N2")
                    strDisplay = FormatText(strDisplay, "LEFT_PADDED", MAX_LEN - TxnReq.Amount2Label.Length)
                    ECRReceiptText += strDisplay + ("" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10))
                ElseIf TxnResp.GratuityAmount <> "" AndAlso TxnResp.GratuityAmount IsNot Nothing AndAlso Integer.Parse(TxnResp.GratuityAmount) <> 0 Then

                    ECRReceiptText += "Gratuity Amount"

                    amount = Single.Parse(TxnResp.GratuityAmount) / 100
                    strDisplay = CurrencyChar + amount.ToString("N2")
                    strDisplay = FormatText(strDisplay, "LEFT_PADDED", MAX_LEN - "Gratuity Amount".Length)
                    ECRReceiptText += strDisplay + ("" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10))
                ElseIf TxnResp.CashAmount <> "" AndAlso TxnResp.CashAmount IsNot Nothing AndAlso Integer.Parse(TxnResp.CashAmount) <> 0 Then

                    ECRReceiptText += "Cash Amount"

                    amount = Single.Parse(TxnResp.CashAmount) / 100
                    strDisplay = CurrencyChar + amount.ToString("N2")
                    strDisplay = FormatText(strDisplay, "LEFT_PADDED", MAX_LEN - "Cash Amount".Length)
                    ECRReceiptText += strDisplay + ("" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10))
                End If

                'Amount3
                If TxnReq.Amount3Label IsNot Nothing AndAlso TxnReq.Amount3Label <> "" Then
                    ECRReceiptText += TxnReq.Amount3Label
                End If

                ' Amount3 and Amount4 are printed on every non-DCC receipt, zero or not, and their
                ' labels must not be Nothing for the same reason as Amount1Label.
                amount = Single.Parse(TxnReq.Amount3) / 100
                strDisplay = CurrencyChar + amount.ToString("N2")
                strDisplay = FormatText(strDisplay, "LEFT_PADDED", MAX_LEN - TxnReq.Amount3Label.Length)
                ECRReceiptText += strDisplay + ("" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10))

                'Amount4
                If TxnReq.Amount4Label IsNot Nothing AndAlso TxnReq.Amount4Label <> "" Then
                    ECRReceiptText += TxnReq.Amount4Label
                End If
                amount = Single.Parse(TxnReq.Amount4) / 100
                strDisplay = CurrencyChar + amount.ToString("N2")
                strDisplay = FormatText(strDisplay, "LEFT_PADDED", MAX_LEN - TxnReq.Amount4Label.Length)
                ECRReceiptText += strDisplay
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)



                str_Sep = FormatText(str_Sep, "LEFT_PADDED", MAX_LEN)
                ECRReceiptText += str_Sep
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)

                'Total
                ECRReceiptText += "TOTAL"
                ' Total comes from the response, not from the sum of the request amounts, and is
                ' aligned in the 22 columns left after "TOTAL".
                amount = Single.Parse(TxnResp.TotalAmount) / 100
                strDisplay = CurrencyChar + amount.ToString("N2")
                strDisplay = FormatText(strDisplay, "LEFT_PADDED", MAX_LEN - 5)
                ECRReceiptText += strDisplay
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If

            'Transaction information
            ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10) + "---------------------------"
            ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)

            'Transaction date & time
            If TxnResp.TxnDateTime IsNot Nothing AndAlso TxnResp.TxnDateTime <> "" Then
                ' Reads a timestamp laid out like FormatDateTime expects: characters 8-9 and 10-11
                ' become HH:MM, then 6-7, 4-5 and 0-3 are printed in that order with slashes. A
                ' string shorter than 12 characters throws and ends the receipt.
                ECRReceiptText += TxnResp.TxnDateTime.Substring(8, 2) + ":" + TxnResp.TxnDateTime.Substring(10, 2) + "  "
                ECRReceiptText += TxnResp.TxnDateTime.Substring(6, 2) + "/" + TxnResp.TxnDateTime.Substring(4, 2) + "/" + TxnResp.TxnDateTime.Substring(0, 4)
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If

            If TxnResp.AuthorizationCode IsNot Nothing AndAlso TxnResp.AuthorizationCode <> "" Then
                diffText = TxnResp.AuthorizationCode
                ' 10 is the length of "Auth Code ", which lets the code run to column 27; "Resp
                ' Code " below has the same length.
                diffText = FormatText(diffText, "LEFT_PADDED", MAX_LEN - 10)
                ECRReceiptText += "Auth Code " + diffText
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If

            If TxnResp.AcquirerResponseCode IsNot Nothing AndAlso TxnResp.AcquirerResponseCode <> "" Then
                diffText = TxnResp.AcquirerResponseCode
                diffText = FormatText(diffText, "LEFT_PADDED", MAX_LEN - 10)
                ECRReceiptText += "Resp Code " + diffText
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If

            If TxnResp.TransactionStatus IsNot Nothing AndAlso TxnResp.TransactionStatus <> "" Then
                str_Sep = ""
                ' Builds a row of exactly MAX_LEN asterisks used above and below the status line.
                For i = 0 To MAX_LEN - 1
                    str_Sep += "*"
                Next
                ECRReceiptText += str_Sep
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
                diffText = DiagTxnStatus(TxnResp.TransactionStatus)
                ' Centering and then right padding within 25 columns, with an asterisk on each
                ' side, makes the boxed line exactly 27 wide. Example: "Void" gives (25-4)\2+4 =
                ' 14, which is 10 spaces plus the word, then 11 trailing spaces. An unknown status
                ' gives "", which prints as 25 spaces.
                diffText = FormatText(diffText, "CENTER", MAX_LEN - 2)
                diffText = FormatText(diffText, "RIGHT_PADDED", MAX_LEN - 2)
                ECRReceiptText += "*" + diffText + "*"
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
                ECRReceiptText += str_Sep
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If


            If TxnResp.ReceiptNumber IsNot Nothing AndAlso TxnResp.ReceiptNumber <> "" Then
                diffText = TxnResp.ReceiptNumber
                ' The three reference lines share the same layout: a fixed label, with the value
                ' right-aligned in the columns left over.
                diffText = FormatText(diffText, "LEFT_PADDED", MAX_LEN - 11) '11 = length of "RECEIPT N° "
                ECRReceiptText += "RECEIPT N° " + diffText
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If
            If TxnResp.GemsReceiptID IsNot Nothing AndAlso TxnResp.GemsReceiptID <> "" Then
                diffText = TxnResp.GemsReceiptID
                diffText = FormatText(diffText, "LEFT_PADDED", MAX_LEN - 11) '11 = length of "RECEIPT ID "
                ECRReceiptText += "RECEIPT ID " + diffText
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If
            If TxnResp.ReferenceResp IsNot Nothing AndAlso TxnResp.ReferenceResp <> "" Then
                diffText = TxnResp.ReferenceResp
                diffText = FormatText(diffText, "LEFT_PADDED", MAX_LEN - 10) 'length of "Reference "
                ECRReceiptText += "Reference " + diffText
                ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
            End If


            'Loyalty information
            If TxnResp.IsLoyaltyTxn.ToUpper() = "YES" Then
                If TxnResp.DonationAmount <> "" Then
                    ECRReceiptText += "CHARITY DONATION"
                    'Format string
                    Dim Donation As Single = Single.Parse(TxnResp.DonationAmount) / 100
                    Dim strdonation = CurrencyChar + Donation.ToString("N2")
                    ECRReceiptText += FormatText(strdonation, "LEFT_PADDED", MAX_LEN - "CHARITY DONATION".Length)
                    ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
                End If

                If TxnResp.RedeemedAmount <> "" Then
                    ECRReceiptText += "REDEEMED AMOUNT"
                    'Format string
                    Dim Redeemed As Single = Single.Parse(TxnResp.RedeemedAmount) / 100
                    Dim strRedeem = CurrencyChar + Redeemed.ToString("N2")
                    ECRReceiptText += FormatText(strRedeem, "LEFT_PADDED", MAX_LEN - "REDEEMED AMOUNT".Length)
                    ECRReceiptText += "" + Microsoft.VisualBasic.ChrW(13) + Microsoft.VisualBasic.ChrW(10)
                End If
            End If
        Catch ex As Exception
            Console.WriteLine(ex.StackTrace)
        End Try


        Return ECRReceiptText
    End Function

    ''' <summary>
    ''' Reads the frame header from the start of Data. Bytes 0-3 are the message length and bytes
    ''' 4-5 are the version, both decoded by BitConverter in the machine's byte order. It returns
    ''' the length, or -1 when the version is above PROTOCOL_VERSION. Data must hold at least 6
    ''' bytes, or Array.Copy throws.
    ''' </summary>
    Private Shared Function ParseHeader(ByVal Data As Byte()) As Integer
        Dim parsed_len As Integer = 0
        Dim msg_len As Byte() = New Byte(PROTOCOL_MESSAGE_SIZE - 1) {}
        Dim version As Byte() = New Byte(PROTOCOL_VERSION_SIZE - 1) {}

        Array.Copy(Data, msg_len, PROTOCOL_MESSAGE_SIZE)
        parsed_len += PROTOCOL_MESSAGE_SIZE

        Array.Copy(Data, parsed_len, version, 0, PROTOCOL_VERSION_SIZE)
        If (BitConverter.ToInt16(version, 0) > PROTOCOL_VERSION) Then
            Return -1
        End If

        Return BitConverter.ToInt32(msg_len, 0)
    End Function

    '
    '*	TLVFieldUnpack - extract the tag and length fields in BigEndian format.
    '*		Also extract the message value/data
    '*	@sourceBuf:	buffer containing received data
    '*	@avail:		length of data in the sourceBuf
    '*	@Tag:		Address to copy the extracted tag field
    '*	@Length:		Address to copy the extraced length field
    '*
    '*	Returns - the address of the message data 
    '*
    '

    Public Shared Function TLVFieldUnpack(ByVal sourceBuf As Byte(), ByVal avail As Integer, ByRef Tag As Byte(), ByRef Length As Byte()) As Byte()
        Dim TLVTag As Integer
        Dim idx As Integer
        Dim parsed_len As Integer
        Dim currMsgLen As Integer
        Dim msgValBuf As Byte() = New Byte(avail - 1) {}
        If avail >= PROTOCOL_HEADER_SIZE Then
            parsed_len = ECRUtil.ParseHeader(sourceBuf)
            If avail = (PROTOCOL_BEGIN_DATA_TLV + parsed_len) Then
                TLVTag = sourceBuf(PROTOCOL_HEADER_SIZE)
                If TLVTag = DO_PRINTREQUEST_TAG Then
                    If parsed_len >= (PROTOCOL_TLV_TAG_SIZE + PROTOCOL_TLV_LENGTH_SIZE) Then
                        'move to the first TLV tag in the message after the header data
                        idx = PROTOCOL_BEGIN_DATA_TLV
                        currMsgLen = parsed_len
                        If (currMsgLen >= (PROTOCOL_TLV_TAG_SIZE + PROTOCOL_TLV_LENGTH_SIZE)) Then
                            'extract the TLV tag
                            Array.Copy(sourceBuf, idx, Tag, 0, PROTOCOL_TLV_TAG_SIZE)
                            idx += PROTOCOL_TLV_TAG_SIZE
                            'extract the TLV tag length
                            Array.Copy(sourceBuf, idx, Length, 0, PROTOCOL_TLV_LENGTH_SIZE)
                            idx += PROTOCOL_TLV_LENGTH_SIZE
                            'Take count of the tag length message value to be parsed
                            currMsgLen = currMsgLen - (PROTOCOL_TLV_TAG_SIZE + PROTOCOL_TLV_LENGTH_SIZE)
                            ' The value is copied only when the length field is non-zero. It then
                            ' takes every byte from offset idx to avail, not a count read from
                            ' Length, so in the example above 17-11 = 6 bytes go to the front of
                            ' the buffer and the rest stays zero.
                            If Length(0) <> 0 OrElse Length(1) <> 0 Then
                                'copy the message value/data from the buffer
                                Array.Copy(sourceBuf, idx, msgValBuf, 0, avail - idx)
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Return msgValBuf
    End Function

    ''' <summary>
    ''' Maps a CVM label back to its number. Matching is exact and case-sensitive. An unlisted label
    ''' returns 0, the same value as "Not Available". "Cardholder Device" has no entry here, so
    ''' GetCVMStringValue(6) does not survive a round trip.
    ''' </summary>
    Public Shared Function GetCVMNumValue(ByVal CVMString As String) As Short
        Dim AuthCVM As Short
        Select Case CVMString
            Case "None"
                Dim bAuthCVMSet As Boolean = True
                AuthCVM = 1
            Case "Signature"
                Dim bAuthCVMSet As Boolean = True
                AuthCVM = 2
            Case "PIN"
                Dim bAuthCVMSet As Boolean = True
                AuthCVM = 3
            Case "Signature and PIN"
                Dim bAuthCVMSet As Boolean = True
                AuthCVM = 4
            Case "PIN BYPASS"
                Dim bAuthCVMSet As Boolean = True
                AuthCVM = 5
            Case "Not Available"
                Dim bAuthCVMSet As Boolean = True
                AuthCVM = 0
        End Select

        Return AuthCVM
    End Function

    ''' <summary>
    ''' Maps a CVM number to its label for 0 to 6; any other value leaves the result as Nothing.
    ''' </summary>
    Public Shared Function GetCVMStringValue(ByVal CVMNum As Short) As String
        Dim AuthCVM As String
        Select Case CVMNum
            Case 1
                Dim bAuthCVMSet As Boolean = True
                AuthCVM = "None"
            Case 2
                Dim bAuthCVMSet As Boolean = True
                AuthCVM = "Signature"
            Case 3
                Dim bAuthCVMSet As Boolean = True
                AuthCVM = "PIN"
            Case 4
                Dim bAuthCVMSet As Boolean = True
                AuthCVM = "Signature and PIN"
            Case 5
                Dim bAuthCVMSet As Boolean = True
                AuthCVM = "PIN BYPASS"
            Case 6
                Dim bAuthCVMSet As Boolean = True
                AuthCVM = "Cardholder Device"
            Case 0
                Dim bAuthCVMSet As Boolean = True
                AuthCVM = "Not Available"
        End Select

        Return AuthCVM
    End Function

    ''' <summary>
    ''' Places a comma decimal separator using Exponent, then appends the currency label after the
    ''' number. Example: "1234" with exponent 2 becomes "12,34"; "12" becomes "0,12"; "5" is padded
    ''' to "05" and becomes "0,05". An exponent of 0 adds no separator. An empty amount comes back
    ''' unchanged with no currency.
    ''' </summary>
    Public Shared Function FormatAmount(ByVal Amount As String, ByVal Exponent As Short, ByVal CurrencyCode As String) As String
        If Amount.Length = 0 Then
            Return Amount
        End If

        If Amount.Length < Exponent Then
            Dim ExpDiff As Integer = Exponent - Amount.Length
            For i As Integer = 0 To ExpDiff - 1
                Amount = Amount.Insert(0, "0")
            Next
            Amount = Amount.Insert(0, "0,")
        ElseIf Amount.Length = Exponent Then
            Amount = Amount.Insert(Amount.Length - Exponent, "0,")
        ElseIf Exponent > 0 Then
            Amount = Amount.Insert(Amount.Length - Exponent, ",")
        End If

        Try
            ' A currency code that does not parse is ignored by the empty Catch, so the amount is
            ' returned without a label; an unknown code appends "".
            Amount += GetCurrencySymbol(Int32.Parse(CurrencyCode))

        Catch ex As Exception
        End Try

        Return Amount
    End Function

    ''' <summary>
    ''' Rearranges a 12-character YYYYMMDDHHMM string into "HH:MM  DD/MM/YYYY", the same layout the
    ''' receipt uses for its date line. Any other length returns "". The characters are not checked
    ''' to be digits.
    ''' </summary>
    Public Shared Function FormatDateTime(ByVal UnformattedDateTime As String) As String
        Dim year As Char() = New Char(3) {}
        Dim month As Char() = New Char(1) {}
        Dim day As Char() = New Char(1) {}
        Dim hour As Char() = New Char(1) {}
        Dim minutes As Char() = New Char(1) {}
        Dim FormattedDateTime As String = ""
        If UnformattedDateTime.Length = "YYYYMMDDHHMM".Length Then
            UnformattedDateTime.CopyTo(0, year, 0, 4)
            UnformattedDateTime.CopyTo(4, month, 0, 2)
            UnformattedDateTime.CopyTo(6, day, 0, 2)
            UnformattedDateTime.CopyTo(8, hour, 0, 2)
            UnformattedDateTime.CopyTo(10, minutes, 0, 2)
            FormattedDateTime = (New String(hour)) & ":" & (New String(minutes)) & "  " & (New String(day)) & "/" & (New String(month)) & "/" & (New String(year))
        End If

        Return FormattedDateTime
    End Function
End Class
End Namespace
