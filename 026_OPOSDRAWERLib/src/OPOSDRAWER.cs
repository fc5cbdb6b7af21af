namespace OPOSDRAWERLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The coclass interface: the device's dispatch interface together with its events.
    /// </summary>
    [ComImport, Guid("81C797A4-D4CA-11D3-A61E-00C0F6B05A9C"), CoClass(typeof(OPOSDRAWERClass))]
    public interface OPOSDRAWER : _DOPOSDRAWER, _DOPOSDRAWEREvents_Event
    {
    }

    [ComVisible(false), ComEventInterface(typeof(_DOPOSDRAWEREvents), typeof(_DOPOSDRAWEREvents_EventProvider))]
    public interface _DOPOSDRAWEREvents_Event
    {
        event _DOPOSDRAWEREvents_DirectIOEventEventHandler DirectIOEvent;
        event _DOPOSDRAWEREvents_StatusUpdateEventEventHandler StatusUpdateEvent;
    }


    /// <summary>
    /// The provider's add_/remove_ methods are its event accessors.
    /// </summary>
    internal sealed partial class _DOPOSDRAWEREvents_EventProvider
    {
        event _DOPOSDRAWEREvents_DirectIOEventEventHandler _DOPOSDRAWEREvents_Event.DirectIOEvent { add { add_DirectIOEvent(value); } remove { remove_DirectIOEvent(value); } }
        event _DOPOSDRAWEREvents_StatusUpdateEventEventHandler _DOPOSDRAWEREvents_Event.StatusUpdateEvent { add { add_StatusUpdateEvent(value); } remove { remove_StatusUpdateEvent(value); } }
    }

    public partial class OPOSDRAWERClass
    {
        public virtual extern event _DOPOSDRAWEREvents_DirectIOEventEventHandler DirectIOEvent;
        public virtual extern event _DOPOSDRAWEREvents_StatusUpdateEventEventHandler StatusUpdateEvent;
    }

    /// <summary>
    /// The property the control wrapper (AxOPOSDRAWERLib) sets before opening the drawer.
    /// </summary>
    public partial interface _DOPOSDRAWER
    {
        bool DeviceEnabled { get; set; }
    }

    public partial class OPOSDRAWERClass
    {
        public virtual extern bool DeviceEnabled { get; set; }
    }
}
