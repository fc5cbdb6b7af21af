namespace CODISPLib16
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The coclass interface: the device's dispatch interface together with its events.
    /// </summary>
    [ComImport, Guid("49EDDE13-DE45-11D5-858D-006008C9A3C7"), CoClass(typeof(OPOSLineDisplayClass))]
    public interface OPOSLineDisplay : _DCoDisp, _DCoDispEvents_Event
    {
    }

    [ComVisible(false)]
    public interface _DCoDispEvents_Event
    {
        event _DCoDispEvents_DirectIOEventEventHandler DirectIOEvent;
        event _DCoDispEvents_StatusUpdateEventEventHandler StatusUpdateEvent;
    }

    /// <summary>
    /// The device's properties, as the control wrapper (AxCODISPLib16) reads and writes them.
    /// </summary>
    public partial interface _DCoDisp
    {
        [DispId(1)] int BinaryConversion { get; set; }
        [DispId(2)] string CheckHealthText { get; set; }
        [DispId(3)] bool Claimed { get; set; }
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
        [DispId(15)] int CapPowerReporting { get; set; }
        [DispId(16)] int PowerNotify { get; set; }
        [DispId(17)] int PowerState { get; set; }
        [DispId(18)] int CapBlink { get; set; }
        [DispId(19)] bool CapBrightness { get; set; }
        [DispId(20)] int CapCharacterSet { get; set; }
        [DispId(21)] bool CapHMarquee { get; set; }
        [DispId(22)] bool CapDescriptors { get; set; }
        [DispId(23)] bool CapICharWait { get; set; }
        [DispId(24)] bool CapVMarquee { get; set; }
        [DispId(25)] int DeviceWindows { get; set; }
        [DispId(26)] int DeviceRows { get; set; }
        [DispId(27)] int DeviceColumns { get; set; }
        [DispId(28)] int DeviceDescriptors { get; set; }
        [DispId(29)] int DeviceBrightness { get; set; }
        [DispId(30)] int CharacterSet { get; set; }
        [DispId(31)] string CharacterSetList { get; set; }
        [DispId(32)] int CurrentWindow { get; set; }
        [DispId(33)] int Rows { get; set; }
        [DispId(34)] int Columns { get; set; }
        [DispId(35)] int CursorColumn { get; set; }
        [DispId(36)] bool CursorUpdate { get; set; }
        [DispId(37)] int MarqueeType { get; set; }
        [DispId(38)] int MarqueeFormat { get; set; }
        [DispId(39)] int MarqueeUnitWait { get; set; }
        [DispId(40)] int MarqueeRepeatWait { get; set; }
        [DispId(41)] int InterCharacterWait { get; set; }
        [DispId(42)] int CursorRow { get; set; }
        [DispId(43)] int OpenResult { get; set; }
        [DispId(64)] bool CapBlinkRate { get; set; }
        [DispId(65)] int CapCursorType { get; set; }
        [DispId(66)] bool CapCustomGlyph { get; set; }
        [DispId(67)] int CapReadBack { get; set; }
        [DispId(68)] int CapReverse { get; set; }
        [DispId(69)] string CustomGlyphList { get; set; }
        [DispId(70)] int GlyphHeight { get; set; }
        [DispId(71)] int GlyphWidth { get; set; }
        [DispId(72)] int BlinkRate { get; set; }
        [DispId(73)] int CursorType { get; set; }
    }

    public partial class OPOSLineDisplayClass
    {
        [DispId(1)] public virtual extern int BinaryConversion { get; set; }
        [DispId(2)] public virtual extern string CheckHealthText { get; set; }
        [DispId(3)] public virtual extern bool Claimed { get; set; }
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
        [DispId(15)] public virtual extern int CapPowerReporting { get; set; }
        [DispId(16)] public virtual extern int PowerNotify { get; set; }
        [DispId(17)] public virtual extern int PowerState { get; set; }
        [DispId(18)] public virtual extern int CapBlink { get; set; }
        [DispId(19)] public virtual extern bool CapBrightness { get; set; }
        [DispId(20)] public virtual extern int CapCharacterSet { get; set; }
        [DispId(21)] public virtual extern bool CapHMarquee { get; set; }
        [DispId(22)] public virtual extern bool CapDescriptors { get; set; }
        [DispId(23)] public virtual extern bool CapICharWait { get; set; }
        [DispId(24)] public virtual extern bool CapVMarquee { get; set; }
        [DispId(25)] public virtual extern int DeviceWindows { get; set; }
        [DispId(26)] public virtual extern int DeviceRows { get; set; }
        [DispId(27)] public virtual extern int DeviceColumns { get; set; }
        [DispId(28)] public virtual extern int DeviceDescriptors { get; set; }
        [DispId(29)] public virtual extern int DeviceBrightness { get; set; }
        [DispId(30)] public virtual extern int CharacterSet { get; set; }
        [DispId(31)] public virtual extern string CharacterSetList { get; set; }
        [DispId(32)] public virtual extern int CurrentWindow { get; set; }
        [DispId(33)] public virtual extern int Rows { get; set; }
        [DispId(34)] public virtual extern int Columns { get; set; }
        [DispId(35)] public virtual extern int CursorColumn { get; set; }
        [DispId(36)] public virtual extern bool CursorUpdate { get; set; }
        [DispId(37)] public virtual extern int MarqueeType { get; set; }
        [DispId(38)] public virtual extern int MarqueeFormat { get; set; }
        [DispId(39)] public virtual extern int MarqueeUnitWait { get; set; }
        [DispId(40)] public virtual extern int MarqueeRepeatWait { get; set; }
        [DispId(41)] public virtual extern int InterCharacterWait { get; set; }
        [DispId(42)] public virtual extern int CursorRow { get; set; }
        [DispId(43)] public virtual extern int OpenResult { get; set; }
        [DispId(64)] public virtual extern bool CapBlinkRate { get; set; }
        [DispId(65)] public virtual extern int CapCursorType { get; set; }
        [DispId(66)] public virtual extern bool CapCustomGlyph { get; set; }
        [DispId(67)] public virtual extern int CapReadBack { get; set; }
        [DispId(68)] public virtual extern int CapReverse { get; set; }
        [DispId(69)] public virtual extern string CustomGlyphList { get; set; }
        [DispId(70)] public virtual extern int GlyphHeight { get; set; }
        [DispId(71)] public virtual extern int GlyphWidth { get; set; }
        [DispId(72)] public virtual extern int BlinkRate { get; set; }
        [DispId(73)] public virtual extern int CursorType { get; set; }
    }

    public partial class OPOSLineDisplayClass
    {
        public virtual extern event _DCoDispEvents_DirectIOEventEventHandler DirectIOEvent;
        public virtual extern event _DCoDispEvents_StatusUpdateEventEventHandler StatusUpdateEvent;
    }
}
