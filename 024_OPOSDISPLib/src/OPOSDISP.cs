namespace OPOSDISPLib
{
    using System.Runtime.InteropServices;

    [ComVisible(false), ComEventInterface(typeof(_DOPOSDISPEvents), typeof(_DOPOSDISPEvents_EventProvider))]
    public interface _DOPOSDISPEvents_Event
    {
        event _DOPOSDISPEvents_DirectIOEventEventHandler DirectIOEvent;
    }

    /// <summary>
    /// The device's properties, as the control wrapper (AxOPOSDISPLib) reads and writes them.
    /// </summary>
    public partial interface _DOPOSDISP
    {
        [DispId(1)] bool Claimed { get; set; }
        [DispId(2)] bool DeviceEnabled { get; set; }
        [DispId(3)] int State { get; set; }
        [DispId(4)] int ResultCode { get; set; }
        [DispId(5)] int ResultCodeExtended { get; set; }
        [DispId(6)] string ControlObjectDescription { get; set; }
        [DispId(7)] int ControlObjectVersion { get; set; }
        [DispId(8)] string ServiceObjectDescription { get; set; }
        [DispId(9)] int ServiceObjectVersion { get; set; }
        [DispId(10)] string DeviceDescription { get; set; }
        [DispId(11)] string DeviceName { get; set; }
        [DispId(12)] string CheckHealthText { get; set; }
        [DispId(13)] bool FreezeEvents { get; set; }
        [DispId(14)] int CapBlink { get; set; }
        [DispId(15)] bool CapBrightness { get; set; }
        [DispId(16)] bool CapDescriptors { get; set; }
        [DispId(17)] bool CapHMarquee { get; set; }
        [DispId(18)] bool CapVMarquee { get; set; }
        [DispId(19)] bool CapICharWait { get; set; }
        [DispId(20)] int CapCharacterSet { get; set; }
        [DispId(21)] int CharacterSet { get; set; }
        [DispId(22)] string CharacterSetList { get; set; }
        [DispId(23)] int DeviceBrightness { get; set; }
        [DispId(24)] int DeviceColumns { get; set; }
        [DispId(25)] int DeviceDescriptors { get; set; }
        [DispId(26)] int DeviceRows { get; set; }
        [DispId(27)] int CurrentWindow { get; set; }
        [DispId(28)] int Rows { get; set; }
        [DispId(29)] int Columns { get; set; }
        [DispId(30)] int CursorRow { get; set; }
        [DispId(31)] int CursorColumn { get; set; }
        [DispId(32)] bool CursorUpdate { get; set; }
        [DispId(33)] int MarqueeType { get; set; }
        [DispId(34)] int MarqueeUnitWait { get; set; }
        [DispId(35)] int MarqueeRepeatWait { get; set; }
        [DispId(36)] int InterCharacterWait { get; set; }
        [DispId(37)] int MarqueeFormat { get; set; }
        [DispId(38)] int DeviceWindows { get; set; }
        [DispId(55)] int BinaryConversion { get; set; }
        [DispId(56)] int DataCount { get; set; }
    }

    public partial class OPOSDISPClass
    {
        [DispId(1)] public virtual extern bool Claimed { get; set; }
        [DispId(2)] public virtual extern bool DeviceEnabled { get; set; }
        [DispId(3)] public virtual extern int State { get; set; }
        [DispId(4)] public virtual extern int ResultCode { get; set; }
        [DispId(5)] public virtual extern int ResultCodeExtended { get; set; }
        [DispId(6)] public virtual extern string ControlObjectDescription { get; set; }
        [DispId(7)] public virtual extern int ControlObjectVersion { get; set; }
        [DispId(8)] public virtual extern string ServiceObjectDescription { get; set; }
        [DispId(9)] public virtual extern int ServiceObjectVersion { get; set; }
        [DispId(10)] public virtual extern string DeviceDescription { get; set; }
        [DispId(11)] public virtual extern string DeviceName { get; set; }
        [DispId(12)] public virtual extern string CheckHealthText { get; set; }
        [DispId(13)] public virtual extern bool FreezeEvents { get; set; }
        [DispId(14)] public virtual extern int CapBlink { get; set; }
        [DispId(15)] public virtual extern bool CapBrightness { get; set; }
        [DispId(16)] public virtual extern bool CapDescriptors { get; set; }
        [DispId(17)] public virtual extern bool CapHMarquee { get; set; }
        [DispId(18)] public virtual extern bool CapVMarquee { get; set; }
        [DispId(19)] public virtual extern bool CapICharWait { get; set; }
        [DispId(20)] public virtual extern int CapCharacterSet { get; set; }
        [DispId(21)] public virtual extern int CharacterSet { get; set; }
        [DispId(22)] public virtual extern string CharacterSetList { get; set; }
        [DispId(23)] public virtual extern int DeviceBrightness { get; set; }
        [DispId(24)] public virtual extern int DeviceColumns { get; set; }
        [DispId(25)] public virtual extern int DeviceDescriptors { get; set; }
        [DispId(26)] public virtual extern int DeviceRows { get; set; }
        [DispId(27)] public virtual extern int CurrentWindow { get; set; }
        [DispId(28)] public virtual extern int Rows { get; set; }
        [DispId(29)] public virtual extern int Columns { get; set; }
        [DispId(30)] public virtual extern int CursorRow { get; set; }
        [DispId(31)] public virtual extern int CursorColumn { get; set; }
        [DispId(32)] public virtual extern bool CursorUpdate { get; set; }
        [DispId(33)] public virtual extern int MarqueeType { get; set; }
        [DispId(34)] public virtual extern int MarqueeUnitWait { get; set; }
        [DispId(35)] public virtual extern int MarqueeRepeatWait { get; set; }
        [DispId(36)] public virtual extern int InterCharacterWait { get; set; }
        [DispId(37)] public virtual extern int MarqueeFormat { get; set; }
        [DispId(38)] public virtual extern int DeviceWindows { get; set; }
        [DispId(55)] public virtual extern int BinaryConversion { get; set; }
        [DispId(56)] public virtual extern int DataCount { get; set; }
    }

    /// <summary>
    /// The provider's add_/remove_ methods are its event accessors.
    /// </summary>
    internal sealed partial class _DOPOSDISPEvents_EventProvider
    {
        event _DOPOSDISPEvents_DirectIOEventEventHandler _DOPOSDISPEvents_Event.DirectIOEvent { add { add_DirectIOEvent(value); } remove { remove_DirectIOEvent(value); } }
    }

    public partial class OPOSDISPClass
    {
        public virtual extern event _DOPOSDISPEvents_DirectIOEventEventHandler DirectIOEvent;
    }
}
