namespace SCALELib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The scale control's dispatch interface, as the wrapper AxSCALELib.AxScale calls it (its
    /// interop library is not in the repository).
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DScale
    {
        int DirectIO(int command, ref int pData, ref string pString);
        int ReadWeight(ref int pWeightData, int timeout);
        void SODirectIO(int eventNumber, ref int pData, ref string pString);
        void SODataEvent(int status);
        void SOErrorEvent(int errorCode, int errorCodeExtended, int errorLocus, ref int errorResponse);
        void SOStatusUpdateEvent(int status);
        int CompareFirmwareVersion(string firmwareFileName, ref int result);
        int ResetStatistics(string statisticsBuffer);
        int UpdateFirmware(string firmwareFileName);
        int UpdateStatistics(string statisticsBuffer);
        void DisplayText(string data);
        void ZeroScale();
        int RetrieveStatistics(ref string statisticsBuffer);
        int ReleaseDevice();
        int Open(string deviceName);
        int Close();
        int Claim(int timeout);
        int CheckHealth(int level);
        int ClearInput();
        [DispId(1)] string CheckHealthText { get; set; }
        [DispId(2)] bool Claimed { get; set; }
        [DispId(3)] bool DeviceEnabled { get; set; }
        [DispId(4)] bool FreezeEvents { get; set; }
        [DispId(5)] int ResultCode { get; set; }
        [DispId(6)] int ResultCodeExtended { get; set; }
        [DispId(7)] int State { get; set; }
        [DispId(8)] string ControlObjectDescription { get; set; }
        [DispId(9)] int ControlObjectVersion { get; set; }
        [DispId(10)] string ServiceObjectDescription { get; set; }
        [DispId(11)] int ServiceObjectVersion { get; set; }
        [DispId(12)] string DeviceDescription { get; set; }
        [DispId(13)] string DeviceName { get; set; }
        [DispId(14)] int WeightUnits { get; set; }
        [DispId(15)] int MaximumWeight { get; set; }
        [DispId(16)] bool CapDisplay { get; set; }
        [DispId(17)] int BinaryConversion { get; set; }
        [DispId(18)] int WeightUnit { get; set; }
        [DispId(19)] int PowerState { get; set; }
        [DispId(20)] int ScaleLiveWeight { get; set; }
        [DispId(21)] int StatusNotify { get; set; }
        [DispId(22)] bool AutoDisable { get; set; }
        [DispId(23)] bool CapCompareFirmwareVersion { get; set; }
        [DispId(24)] int CapPowerReporting { get; set; }
        [DispId(25)] bool CapStatisticsReporting { get; set; }
        [DispId(26)] bool CapUpdateFirmware { get; set; }
        [DispId(27)] bool CapUpdateStatistics { get; set; }
        [DispId(28)] int DataCount { get; set; }
        [DispId(29)] bool DataEventEnabled { get; set; }
        [DispId(30)] int PowerNotify { get; set; }
        [DispId(31)] bool CapDisplayText { get; set; }
        [DispId(32)] bool CapPriceCalculating { get; set; }
        [DispId(33)] bool CapStatusUpdate { get; set; }
        [DispId(34)] bool CapTareWeight { get; set; }
        [DispId(35)] bool CapZeroScale { get; set; }
        [DispId(36)] bool AsyncMode { get; set; }
        [DispId(37)] int MaxDisplayTextChars { get; set; }
        [DispId(38)] int TareWeight { get; set; }
        [DispId(39)] decimal UnitPrice { get; set; }
        [DispId(40)] decimal SalesPrice { get; set; }
    }

    /// <summary>
    /// The control's events, as the wrapper's event multicaster receives them.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DScaleEvents
    {
        void DirectIOEvent(int eventNumber, ref int pData, ref string pString);
        void DataEvent(int status);
        void ErrorEvent(int errorCode, int errorCodeExtended, int errorLocus, ref int errorResponse);
        void StatusUpdateEvent(int status);
    }
}
