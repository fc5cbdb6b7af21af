namespace OPOSDRWLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The coclass interface: the device's dispatch interface together with its events.
    /// </summary>
    [ComImport, Guid("2A8B9E61-0240-11D0-9DD7-48543300406B"), CoClass(typeof(OPOSDRWClass))]
    public interface OPOSDRW : _DOPOSDRW, _DOPOSDRWEvents_Event
    {
    }

    [ComVisible(false), ComEventInterface(typeof(_DOPOSDRWEvents), typeof(_DOPOSDRWEvents_EventProvider))]
    public interface _DOPOSDRWEvents_Event
    {
        event _DOPOSDRWEvents_DirectIOEventEventHandler DirectIOEvent;
        event _DOPOSDRWEvents_StatusUpdateEventEventHandler StatusUpdateEvent;
    }

    /// <summary>
    /// The device's properties, as the control wrapper (AxOPOSDRWLib) reads and writes them.
    /// </summary>
    public partial interface _DOPOSDRW
    {
        [DispId(1)] string CheckHealthText { get; set; }
        [DispId(2)] bool Claimed { get; set; }
        [DispId(3)] string ControlObjectDescription { get; set; }
        [DispId(4)] int ControlObjectVersion { get; set; }
        [DispId(5)] string DeviceDescription { get; set; }
        [DispId(6)] bool DeviceEnabled { get; set; }
        [DispId(7)] string DeviceName { get; set; }
        [DispId(8)] int ResultCode { get; set; }
        [DispId(9)] int ResultCodeExtended { get; set; }
        [DispId(10)] string ServiceObjectDescription { get; set; }
        [DispId(11)] int State { get; set; }
        [DispId(12)] bool CapStatus { get; set; }
        [DispId(13)] bool DrawerOpened { get; set; }
        [DispId(14)] bool FreezEvents { get; set; }
        [DispId(15)] int ServiceObjectVersion { get; set; }
        [DispId(26)] int BinaryConversion { get; set; }
    }

    public partial class OPOSDRWClass
    {
        [DispId(1)] public virtual extern string CheckHealthText { get; set; }
        [DispId(2)] public virtual extern bool Claimed { get; set; }
        [DispId(3)] public virtual extern string ControlObjectDescription { get; set; }
        [DispId(4)] public virtual extern int ControlObjectVersion { get; set; }
        [DispId(5)] public virtual extern string DeviceDescription { get; set; }
        [DispId(6)] public virtual extern bool DeviceEnabled { get; set; }
        [DispId(7)] public virtual extern string DeviceName { get; set; }
        [DispId(8)] public virtual extern int ResultCode { get; set; }
        [DispId(9)] public virtual extern int ResultCodeExtended { get; set; }
        [DispId(10)] public virtual extern string ServiceObjectDescription { get; set; }
        [DispId(11)] public virtual extern int State { get; set; }
        [DispId(12)] public virtual extern bool CapStatus { get; set; }
        [DispId(13)] public virtual extern bool DrawerOpened { get; set; }
        [DispId(14)] public virtual extern bool FreezEvents { get; set; }
        [DispId(15)] public virtual extern int ServiceObjectVersion { get; set; }
        [DispId(26)] public virtual extern int BinaryConversion { get; set; }
    }
}
