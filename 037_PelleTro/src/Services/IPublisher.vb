Namespace Services
    ''' <summary>
    ''' The card terminal service's events, as ECRServices implements them.
    ''' </summary>
    Public Interface IPublisher
        Event OnCashbackAdditionReq As EventHandler
        Event OnCheckCashbackAddReqState As EventHandler
        Event OnCheckEligibilityOutput As EventHandler
        Event OnCheckSignReqState As EventHandler
        Event OnCheckSignRequest As EventHandler
        Event OnDoPrintJobOutput As EventHandler
        Event OnGetLastTransactionOutput As EventHandler
        Event OnGetTerminalStatusOutput As EventHandler
        Event OnNoReceivedData As EventHandler
        Event OnPEDAuthenticationOutput As EventHandler
        Event OnPrintInformationOutput As EventHandler
        Event OnPrintMarkerOutput As EventHandler
        Event OnReadMagCardTracksOutput As EventHandler
        Event OnRequestOutput As EventHandler
        Event OnSetCashbackAddSucceed As EventHandler
        Event OnTerminalTimeDateOutput As EventHandler
        Event OnTransactionOutput As EventHandler
        Event OnVoiceRefReqState As EventHandler
    End Interface

    ''' <summary>
    ''' The answer to the terminal's cashback request, sent as a Short.
    ''' </summary>
    Public Enum CashbackAdditionStatus As Short
        Declined = 0
        Accepted = 1
    End Enum
End Namespace

Namespace Defines
    ''' <summary>
    ''' A transaction as sent to the terminal; amounts are in minor units (pence) as text.
    ''' </summary>
    Public Structure TransactionRequest
        Public MessageNumber As String
        Public TxnType As String
        Public Amount1 As String
        Public Amount1Label As String
        Public Amount2 As String
        Public Amount2Label As String
        Public Amount3 As String
        Public Amount3Label As String
        Public Amount4 As String
        Public Amount4Label As String
        Public ReferenceReq As String
        Public TransactionId As String
        Public AuthorisationCode As String
        Public OfferPWCB As String
    End Structure

    ''' <summary>
    ''' The terminal's answer, as the receipt formatting reads it.
    ''' </summary>
    Public Structure TransactionResponse
        Public MerchantName As String
        Public MerchantAddress1 As String
        Public MerchantAddress2 As String
        Public MessageNumber As String
        Public AcquirerMerchantID As String
        Public TerminalId As String
        Public ICCAppFileName As String
        Public ICCAppPreferredName As String
        Public AID As String
        Public CardSchemeName As String
        Public PAN As String
        Public PANSeqNum As String
        Public StartDate As String
        Public ExpiryDate As String
        Public EntryMethod As String
        Public Currency As String
        Public IsDCCTxn As String
        Public TransactionStatus As String
        Public TransactionAmount As String
        Public FXRateApplied As String
        Public FXExponentApplied As String
        Public DCCCurrency As String
        Public DCCAmount As String
        Public DCCCurrencyExp As String
        Public GratuityAmount As String
        Public CashAmount As String
        Public TotalAmount As String
        Public TxnDateTime As String
        Public AuthorizationCode As String
        Public AcquirerResponseCode As String
        Public ReceiptNumber As String
        Public GemsReceiptID As String
        Public ReferenceResp As String
        Public IsLoyaltyTxn As String
        Public DonationAmount As String
        Public RedeemedAmount As String
    End Structure

    Public Structure SettlementRequest
        Public AcquirerIndex As Short
        Public SettlementParameter As Short
    End Structure

    Public Structure TimeAndDate
        Public Year As Short
        Public Month As Short
        Public Day As Short
        Public Hour As Short
        Public Minute As Short
        Public Second As Short
    End Structure
End Namespace
