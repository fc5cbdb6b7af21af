// Stand-in for the card terminal's COM library ECRUtilATLLib: the classes and members the till calls
// (037 Services/ECRServices.vb, frmPaymentForm_1.Barclays.vb). Interfaces with an *Class pair follow
// the library's coclass naming; see EcrLink.cs for the transport.
namespace ECRUtilATLLib
{
    // Imported by the till (Imports ECRUtilATLLib.ECRUtilWL etc.); no members are called.
    public sealed class ECRUtilWL { }
    public sealed class ECRUtilPWR { }
    public sealed class _DECRUtil { }

    public class TransactionClass : EcrRequest
    {
        public string MessageNumberIn, TransactionTypeIn, Amount1In, Amount1LabelIn, Amount2In, Amount2LabelIn,
            Amount3In, Amount3LabelIn, Amount4In, Amount4LabelIn, ReferenceIn, TransactionIDIn, AuthorizationCodeIn, OfferPWCBIn;
        public void Launch()
        {
            Call("TRANSACTION", "MessageNumber", MessageNumberIn, "TransactionType", TransactionTypeIn, "Amount1", Amount1In,
                "Amount1Label", Amount1LabelIn, "Amount2", Amount2In, "Amount3", Amount3In, "Amount4", Amount4In,
                "Reference", ReferenceIn, "TransactionID", TransactionIDIn, "AuthorizationCode", AuthorizationCodeIn, "OfferPWCB", OfferPWCBIn);
        }
        public string TransactionStatusOut { get { return Get("TransactionStatus"); } }
        public string AuthorizationCodeOut { get { return Get("AuthorizationCode"); } }
        public string TotalAmountOut { get { return Get("TotalAmount"); } }
        public string CashAmountOut { get { return Get("CashAmount"); } }
        public string PANOut { get { return Get("PAN"); } }
        public string CardSchemeNameOut { get { return Get("CardSchemeName"); } }
        public string MessageNumberOut { get { return Get("MessageNumber"); } }
        public string TxnDateTimeOut { get { return Get("TxnDateTime"); } }
    }

    public class CancelTransaction : EcrRequest { public void Launch() { Call("CANCEL"); } }

    public class CashbackAddition : EcrRequest
    {
        public short ChashbackAdditionStatusIn;
        public string CashbackAmountIn, CashbackAmountLabelIn;
        public void CheckCashbackAdditionReq() { Call("CHECK_CASHBACK"); }
        public void SetCashbackAddition() { Call("SET_CASHBACK", "Status", ChashbackAdditionStatusIn, "Amount", CashbackAmountIn, "Label", CashbackAmountLabelIn); }
    }

    public class CheckEligibilityClass : EcrRequest
    {
        public string TransactionTypeIn;
        public void Launch() { Call("CHECK_ELIGIBILITY", "TransactionType", TransactionTypeIn); }
    }

    public class SignatureClass : EcrRequest
    {
        public short SignatureStatusIn;
        public void CheckSignReq() { Call("CHECK_SIGNATURE"); }
        public void SetSignStatus() { Call("SET_SIGNATURE", "Status", SignatureStatusIn); }
    }

    public class DCCCurrencySelection : EcrRequest
    {
        public void CheckDCCCurrencySelection() { Call("CHECK_DCC_CURRENCY"); }
    }

    public class DCCQuotation : EcrRequest
    {
        public short PrintStatusIn;
        public void CheckDCCQuotation() { Call("CHECK_DCC_QUOTATION"); }
        public void SetDCCQuotationPrintStatus() { Call("SET_DCC_QUOTATION", "PrintStatus", PrintStatusIn); }
        public short CurrentAttemptOut { get { return GetShort("CurrentAttempt"); } }
        public short MaximumAttemptsOut { get { return GetShort("MaximumAttempts"); } }
        public string TerminalTxnAmountOut { get { return Get("TerminalTxnAmount"); } }
        public short TerminalCurrencyExponentOut { get { return GetShort("TerminalCurrencyExponent"); } }
        public string TerminalCurrencyCodeOut { get { return Get("TerminalCurrencyCode"); } }
        public string FXRateOut { get { return Get("FXRate"); } }
        public short FXExponentOut { get { return GetShort("FXExponent"); } }
        public string DCCTxnCurrencyCodeOut { get { return Get("DCCTxnCurrencyCode"); } }
        public string DCCTxnAmountOut { get { return Get("DCCTxnAmount"); } }
        public short DCCTxnCurrencyExponentOut { get { return GetShort("DCCTxnCurrencyExponent"); } }
        public string MarkUpPercentageOut { get { return Get("MarkUpPercentage"); } }
        public string CommissionPercentageOut { get { return Get("CommissionPercentage"); } }
        public string ReceiptRecordOut { get { return Get("ReceiptRecord"); } }
        public string DateTimeOut { get { return Get("DateTime"); } }
    }

    public interface GetAcquirerList { string DiagRequestOut { get; } void Launch(); }
    public class GetAcquirerListClass : EcrRequest, GetAcquirerList { public void Launch() { Call("GET_ACQUIRER_LIST"); } }

    public class GetLastTxnDataClass : EcrRequest { public void Launch() { Call("GET_LAST_TRANSACTION"); } }

    public class PEDApplicationVersion : EcrRequest { public void LoadVersionString() { Call("PED_VERSION"); } }

    public class StatusClass : EcrRequest { public void GetTerminalState() { Call("STATUS"); } }

    public interface InitPCDCall { string DiagRequestOut { get; } void Launch(); }
    public class InitPCDCallClass : EcrRequest, InitPCDCall { public void Launch() { Call("INIT_PCD_CALL"); } }

    public interface InitTxnReceiptPrint { string DiagRequestOut { get; } short StatusIn { get; set; } void SetTxnReceiptPrintStatus(); }
    public class InitTxnReceiptPrintClass : EcrRequest, InitTxnReceiptPrint
    {
        public short StatusIn { get; set; }
        public void SetTxnReceiptPrintStatus() { Call("SET_RECEIPT_PRINT", "Status", StatusIn); }
    }

    public interface PEDAuthentication { string DiagRequestOut { get; } string PEDSerialNumIn { get; set; } void CheckPEDAuthenticity(); }
    public class PEDAuthenticationClass : EcrRequest, PEDAuthentication
    {
        public string PEDSerialNumIn { get; set; }
        public void CheckPEDAuthenticity() { Call("PED_AUTHENTICATION", "PEDSerialNum", PEDSerialNumIn); }
    }

    public interface PrintClessReceipt { string DiagRequestOut { get; } void Launch(); }
    public class PrintClessReceiptClass : EcrRequest, PrintClessReceipt { public void Launch() { Call("PRINT_CLESS_RECEIPT"); } }

    public class PrintInformationsClass : EcrRequest
    {
        public string PrintBufferIn;
        public void Launch() { Call("PRINT_INFORMATION", "PrintBuffer", PrintBufferIn); }
    }

    public class ReadTracksClass : EcrRequest { public void ReadSwipeCardTracks() { Call("READ_TRACKS"); } }

    /// <summary>Sets the address the other classes reach the terminal at; checked locally.</summary>
    public interface TerminalIPAddress { string DiagRequestOut { get; } string IPAddressIn { get; set; } void SetIPAddress(); }
    public class TerminalIPAddressClass : EcrRequest, TerminalIPAddress
    {
        public string IPAddressIn { get; set; }
        public void SetIPAddress()
        {
            System.Net.IPAddress ip;
            if (System.Net.IPAddress.TryParse(IPAddressIn ?? "", out ip)) { EcrLink.Address = ip.ToString(); Reply["DiagRequestOut"] = "0"; }
            else Reply["DiagRequestOut"] = "4";
        }
    }

    public interface Settlement { string DiagRequestOut { get; } short AcquirerIndexIn { get; set; } short SettlementParamIn { get; set; } void DoSettlement(); }
    public class SettlementClass : EcrRequest, Settlement
    {
        public short AcquirerIndexIn { get; set; }
        public short SettlementParamIn { get; set; }
        public void DoSettlement() { Call("SETTLEMENT", "AcquirerIndex", AcquirerIndexIn, "SettlementParam", SettlementParamIn); }
    }

    public class TimeDateClass : EcrRequest
    {
        public short YearIn, MonthIn, DayIn, HourIn, MinuteIn, SecondIn;
        public void SetTimeDate() { Call("SET_TIME_DATE", "Year", YearIn, "Month", MonthIn, "Day", DayIn, "Hour", HourIn, "Minute", MinuteIn, "Second", SecondIn); }
    }

    public interface VoiceReferral
    {
        string DiagRequestOut { get; }
        short AuthorisationStatusIn { get; set; }
        string AuthorisationCodeIn { get; set; }
        string AcquirerMerchantIDOut { get; }
        string PhoneNumberOut { get; }
        string HostMessageOut { get; }
        void CheckVoiceReferralReq();
        void SetAuthorisation();
    }
    public class VoiceReferralClass : EcrRequest, VoiceReferral
    {
        public short AuthorisationStatusIn { get; set; }
        public string AuthorisationCodeIn { get; set; }
        public string AcquirerMerchantIDOut { get { return Get("AcquirerMerchantID"); } }
        public string PhoneNumberOut { get { return Get("PhoneNumber"); } }
        public string HostMessageOut { get { return Get("HostMessage"); } }
        public void CheckVoiceReferralReq() { Call("CHECK_VOICE_REFERRAL"); }
        public void SetAuthorisation() { Call("SET_VOICE_REFERRAL", "Status", AuthorisationStatusIn, "AuthorisationCode", AuthorisationCodeIn); }
    }
}
