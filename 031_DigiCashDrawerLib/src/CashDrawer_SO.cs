namespace DigiCashDrawerLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The service object's coclass interface. There is no COM here: New creates the managed
    /// coclass that stands for the service object (stubs/Devices).
    /// </summary>
    [ComImport, Guid("CED75165-D0CE-4579-9F95-2FF76CB451F0"), CoClass(typeof(Devices.CoClasses.DigiCashDrawerSO))]
    public interface CashDrawer_SO : ICashDrawer_SO, _ICashDrawer_SOEvents_Event
    {
    }

    /// <summary>
    /// The service object's outgoing interface: it declares no events.
    /// </summary>
    [ComImport, Guid("2042F8AF-B87F-42B1-A488-C05A312440D8"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _ICashDrawer_SOEvents
    {
    }

    [ComVisible(false), ComEventInterface(typeof(_ICashDrawer_SOEvents), typeof(_ICashDrawer_SOEvents_EventProvider))]
    public interface _ICashDrawer_SOEvents_Event
    {
    }
}
