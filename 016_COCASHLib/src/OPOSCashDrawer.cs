namespace COCASHLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The coclass interface: the device's dispatch interface together with its events.
    /// </summary>
    [ComImport, Guid("A9CD2884-061D-11D4-B62B-00004C937F50"), CoClass(typeof(OPOSCashDrawerClass))]
    public interface OPOSCashDrawer : _DCoCash, _DCoCashEvents_Event
    {
    }

    [ComVisible(false)]
    public interface _DCoCashEvents_Event
    {
        event _DCoCashEvents_DirectIOEventEventHandler DirectIOEvent;
        event _DCoCashEvents_StatusUpdateEventEventHandler StatusUpdateEvent;
    }


    public partial class OPOSCashDrawerClass
    {
        public virtual extern event _DCoCashEvents_DirectIOEventEventHandler DirectIOEvent;
        public virtual extern event _DCoCashEvents_StatusUpdateEventEventHandler StatusUpdateEvent;
    }

    /// <summary>
    /// The property the control wrapper (AxCOCASHLib) sets before opening the drawer.
    /// </summary>
    public partial interface _DCoCash
    {
        bool DeviceEnabled { get; set; }
    }

    public partial class OPOSCashDrawerClass
    {
        public virtual extern bool DeviceEnabled { get; set; }
    }
}
