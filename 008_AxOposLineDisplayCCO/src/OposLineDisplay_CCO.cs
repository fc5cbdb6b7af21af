namespace OposLineDisplay_CCO
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The line display control's interface, as the wrapper AxOposLineDisplay_CCO.AxOPOSLineDisplay
    /// calls it (its interop library is not in the repository).
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IOPOSLineDisplay
    {
        int UpdateFirmware(string firmwareFileName);
        int CompareFirmwareVersion(string firmwareFileName, out int pResult);
        int UpdateStatistics(string statisticsBuffer);
        int RetrieveStatistics(ref string pStatisticsBuffer);
        int ResetStatistics(string statisticsBuffer);
        int SetBitmap(int bitmapNumber, string fileName, int width, int alignmentX, int alignmentY);
        int DisplayBitmap(string fileName, int width, int alignmentX, int alignmentY);
        int ReadCharacterAtCursor(out int pChar);
        int DefineGlyph(int glyphCode, string glyph);
        int SetDescriptor(int descriptor, int attribute);
        int ScrollText(int direction, int units);
        int RefreshWindow(int window);
        int DisplayTextAt(int row, int column, string data, int attribute);
        int DisplayText(string data, int attribute);
        int DestroyWindow();
        int CreateWindow(int viewportRow, int viewportColumn, int viewportHeight, int viewportWidth, int windowHeight, int windowWidth);
        int ClearText();
        int ClearDescriptors();
        int ReleaseDevice();
        int Open(string deviceName);
        int DirectIO(int command, ref int pData, ref string pString);
        int Close();
        int ClaimDevice(int timeout);
        int CheckHealth(int level);
        int SOProcessID();
        void SOStatusUpdate(int data);
        void SOOutputCompleteDummy(int outputID);
        void SOErrorDummy(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse);
        void SODirectIO(int eventNumber, ref int pData, ref string pString);
        void SODataDummy(int status);
        [DispId(49)] int OpenResult { get; }
        [DispId(13)] string CheckHealthText { get; }
        [DispId(14)] bool Claimed { get; }
        [DispId(17)] bool DeviceEnabled { get; set; }
        [DispId(18)] bool FreezeEvents { get; set; }
        [DispId(22)] int ResultCode { get; }
        [DispId(23)] int ResultCodeExtended { get; }
        [DispId(24)] int State { get; }
        [DispId(25)] string ControlObjectDescription { get; }
        [DispId(26)] int ControlObjectVersion { get; }
        [DispId(27)] string ServiceObjectDescription { get; }
        [DispId(28)] int ServiceObjectVersion { get; }
        [DispId(29)] string DeviceDescription { get; }
        [DispId(30)] string DeviceName { get; }
        [DispId(50)] int CapBlink { get; }
        [DispId(51)] bool CapBrightness { get; }
        [DispId(52)] int CapCharacterSet { get; }
        [DispId(53)] bool CapDescriptors { get; }
        [DispId(54)] bool CapHMarquee { get; }
        [DispId(55)] bool CapICharWait { get; }
        [DispId(56)] bool CapVMarquee { get; }
        [DispId(57)] int CharacterSet { get; set; }
        [DispId(58)] string CharacterSetList { get; }
        [DispId(59)] int Columns { get; }
        [DispId(60)] int CurrentWindow { get; set; }
        [DispId(61)] int CursorColumn { get; set; }
        [DispId(62)] int CursorRow { get; set; }
        [DispId(63)] bool CursorUpdate { get; set; }
        [DispId(64)] int DeviceBrightness { get; set; }
        [DispId(65)] int DeviceColumns { get; }
        [DispId(66)] int DeviceDescriptors { get; }
        [DispId(67)] int DeviceRows { get; }
        [DispId(68)] int DeviceWindows { get; }
        [DispId(69)] int InterCharacterWait { get; set; }
        [DispId(70)] int MarqueeFormat { get; set; }
        [DispId(71)] int MarqueeRepeatWait { get; set; }
        [DispId(72)] int MarqueeType { get; set; }
        [DispId(73)] int MarqueeUnitWait { get; set; }
        [DispId(74)] int Rows { get; }
        [DispId(11)] int BinaryConversion { get; set; }
        [DispId(12)] int CapPowerReporting { get; }
        [DispId(20)] int PowerNotify { get; set; }
        [DispId(21)] int PowerState { get; }
        [DispId(100)] int BlinkRate { get; set; }
        [DispId(101)] bool CapBlinkRate { get; }
        [DispId(102)] int CapCursorType { get; }
        [DispId(103)] bool CapCustomGlyph { get; }
        [DispId(104)] int CapReadBack { get; }
        [DispId(105)] int CapReverse { get; }
        [DispId(106)] int CursorType { get; set; }
        [DispId(107)] string CustomGlyphList { get; }
        [DispId(108)] int GlyphHeight { get; }
        [DispId(109)] int GlyphWidth { get; }
        [DispId(110)] bool CapBitmap { get; }
        [DispId(111)] bool CapMapCharacterSet { get; }
        [DispId(112)] bool CapScreenMode { get; }
        [DispId(113)] bool MapCharacterSet { get; set; }
        [DispId(114)] int MaximumX { get; }
        [DispId(115)] int MaximumY { get; }
        [DispId(116)] int ScreenMode { get; set; }
        [DispId(117)] string ScreenModeList { get; }
        [DispId(39)] bool CapStatisticsReporting { get; }
        [DispId(40)] bool CapUpdateStatistics { get; }
        [DispId(44)] bool CapCompareFirmwareVersion { get; }
        [DispId(45)] bool CapUpdateFirmware { get; }
    }

    /// <summary>
    /// The control's events, as the wrapper's event multicaster receives them.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IOPOSLineDisplayEvents
    {
        void DirectIOEvent(int eventNumber, ref int pData, ref string pString);
        void StatusUpdateEvent(int data);
    }
}
