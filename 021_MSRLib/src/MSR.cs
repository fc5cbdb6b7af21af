namespace MSRLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The coclass interface: the device's dispatch interface together with its events.
    /// </summary>
    [ComImport, Guid("D6810AA1-45D7-11CF-88F3-02608CA3BE43"), CoClass(typeof(MSRClass))]
    public interface MSR : _DMSR, _DMSREvents_Event
    {
    }

    [ComVisible(false)]
    public interface _DMSREvents_Event
    {
        event _DMSREvents_StatusUpdateEventEventHandler StatusUpdateEvent;
        event _DMSREvents_ErrorEventEventHandler ErrorEvent;
        event _DMSREvents_DirectIOEventEventHandler DirectIOEvent;
        event _DMSREvents_DataEventEventHandler DataEvent;
    }

    /// <summary>
    /// The device's properties, as the control wrapper (AxMSRLib) reads and writes them.
    /// </summary>
    public partial interface _DMSR
    {
        [DispId(1)] string CheckHealthText { get; set; }
        [DispId(2)] bool Claimed { get; set; }
        [DispId(3)] bool DataEventEnabled { get; set; }
        [DispId(4)] bool DeviceEnabled { get; set; }
        [DispId(5)] bool FreezeEvents { get; set; }
        [DispId(6)] int ResultCode { get; set; }
        [DispId(7)] int ResultCodeExtended { get; set; }
        [DispId(8)] int State { get; set; }
        [DispId(9)] string ControlObjectDescription { get; set; }
        [DispId(10)] int ControlObjectVersion { get; set; }
        [DispId(11)] string ServiceObjectDescription { get; set; }
        [DispId(12)] int ServiceObjectVersion { get; set; }
        [DispId(13)] string DeviceDescription { get; set; }
        [DispId(14)] string DeviceName { get; set; }
        [DispId(15)] bool CapISO { get; set; }
        [DispId(16)] bool CapJISOne { get; set; }
        [DispId(17)] bool CapJISTwo { get; set; }
        [DispId(18)] int TracksToRead { get; set; }
        [DispId(19)] bool DecodeData { get; set; }
        [DispId(20)] bool ParseDecodeData { get; set; }
        [DispId(21)] string Track1Data { get; set; }
        [DispId(22)] string Track2Data { get; set; }
        [DispId(23)] string Track3Data { get; set; }
        [DispId(24)] string AccountNumber { get; set; }
        [DispId(25)] string ExpirationDate { get; set; }
        [DispId(26)] string Title { get; set; }
        [DispId(27)] string FirstName { get; set; }
        [DispId(28)] string MiddleInitial { get; set; }
        [DispId(29)] string Surname { get; set; }
        [DispId(30)] string Suffix { get; set; }
        [DispId(31)] string ServiceCode { get; set; }
        [DispId(32)] string Track1DiscretionaryData { get; set; }
        [DispId(33)] string Track2DiscretionaryData { get; set; }
        [DispId(44)] bool AutoDisable { get; set; }
        [DispId(45)] int BinaryConversion { get; set; }
        [DispId(46)] int ErrorReportingType { get; set; }
        [DispId(47)] bool ParseDecodedData { get; set; }
        [DispId(48)] int DataCount { get; set; }
        [DispId(49)] int CapPowerReporting { get; set; }
        [DispId(50)] int PowerNotify { get; set; }
        [DispId(51)] int PowerState { get; set; }
        [DispId(52)] int OpenResult { get; set; }
        [DispId(53)] bool CapTransmitSentinels { get; set; }
        [DispId(54)] string Track4Data { get; set; }
        [DispId(55)] bool TransmitSentinels { get; set; }
        [DispId(59)] bool CapStatisticsReporting { get; set; }
        [DispId(60)] bool CapUpdateStatistics { get; set; }
    }

    public partial class MSRClass
    {
        [DispId(1)] public virtual extern string CheckHealthText { get; set; }
        [DispId(2)] public virtual extern bool Claimed { get; set; }
        [DispId(3)] public virtual extern bool DataEventEnabled { get; set; }
        [DispId(4)] public virtual extern bool DeviceEnabled { get; set; }
        [DispId(5)] public virtual extern bool FreezeEvents { get; set; }
        [DispId(6)] public virtual extern int ResultCode { get; set; }
        [DispId(7)] public virtual extern int ResultCodeExtended { get; set; }
        [DispId(8)] public virtual extern int State { get; set; }
        [DispId(9)] public virtual extern string ControlObjectDescription { get; set; }
        [DispId(10)] public virtual extern int ControlObjectVersion { get; set; }
        [DispId(11)] public virtual extern string ServiceObjectDescription { get; set; }
        [DispId(12)] public virtual extern int ServiceObjectVersion { get; set; }
        [DispId(13)] public virtual extern string DeviceDescription { get; set; }
        [DispId(14)] public virtual extern string DeviceName { get; set; }
        [DispId(15)] public virtual extern bool CapISO { get; set; }
        [DispId(16)] public virtual extern bool CapJISOne { get; set; }
        [DispId(17)] public virtual extern bool CapJISTwo { get; set; }
        [DispId(18)] public virtual extern int TracksToRead { get; set; }
        [DispId(19)] public virtual extern bool DecodeData { get; set; }
        [DispId(20)] public virtual extern bool ParseDecodeData { get; set; }
        [DispId(21)] public virtual extern string Track1Data { get; set; }
        [DispId(22)] public virtual extern string Track2Data { get; set; }
        [DispId(23)] public virtual extern string Track3Data { get; set; }
        [DispId(24)] public virtual extern string AccountNumber { get; set; }
        [DispId(25)] public virtual extern string ExpirationDate { get; set; }
        [DispId(26)] public virtual extern string Title { get; set; }
        [DispId(27)] public virtual extern string FirstName { get; set; }
        [DispId(28)] public virtual extern string MiddleInitial { get; set; }
        [DispId(29)] public virtual extern string Surname { get; set; }
        [DispId(30)] public virtual extern string Suffix { get; set; }
        [DispId(31)] public virtual extern string ServiceCode { get; set; }
        [DispId(32)] public virtual extern string Track1DiscretionaryData { get; set; }
        [DispId(33)] public virtual extern string Track2DiscretionaryData { get; set; }
        [DispId(44)] public virtual extern bool AutoDisable { get; set; }
        [DispId(45)] public virtual extern int BinaryConversion { get; set; }
        [DispId(46)] public virtual extern int ErrorReportingType { get; set; }
        [DispId(47)] public virtual extern bool ParseDecodedData { get; set; }
        [DispId(48)] public virtual extern int DataCount { get; set; }
        [DispId(49)] public virtual extern int CapPowerReporting { get; set; }
        [DispId(50)] public virtual extern int PowerNotify { get; set; }
        [DispId(51)] public virtual extern int PowerState { get; set; }
        [DispId(52)] public virtual extern int OpenResult { get; set; }
        [DispId(53)] public virtual extern bool CapTransmitSentinels { get; set; }
        [DispId(54)] public virtual extern string Track4Data { get; set; }
        [DispId(55)] public virtual extern bool TransmitSentinels { get; set; }
        [DispId(59)] public virtual extern bool CapStatisticsReporting { get; set; }
        [DispId(60)] public virtual extern bool CapUpdateStatistics { get; set; }
    }

    public partial class MSRClass
    {
        public virtual extern event _DMSREvents_StatusUpdateEventEventHandler StatusUpdateEvent;
        public virtual extern event _DMSREvents_ErrorEventEventHandler ErrorEvent;
        public virtual extern event _DMSREvents_DirectIOEventEventHandler DirectIOEvent;
        public virtual extern event _DMSREvents_DataEventEventHandler DataEvent;
    }
}
