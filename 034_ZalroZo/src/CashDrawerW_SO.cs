namespace ZalroZo
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The service object's coclass interface. There is no COM here: New creates the managed
    /// coclass that stands for the service object (stubs/Devices).
    /// </summary>
    [ComImport, Guid("2F1FB607-B6A0-49DC-AB05-04D0F0ACDA7A"), CoClass(typeof(Devices.CoClasses.DigiCashDrawerWSO))]
    public interface CashDrawerW_SO : ICashDrawerW_SO, _ICashDrawerW_SOEvents_Event
    {
    }

    /// <summary>
    /// The service object's outgoing interface: it declares no events.
    /// </summary>
    [ComImport, Guid("D8E1CB8C-7A72-45C9-8636-ED32C870FFF7"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _ICashDrawerW_SOEvents
    {
    }

    [ComVisible(false), ComEventInterface(typeof(_ICashDrawerW_SOEvents), typeof(_ICashDrawerW_SOEvents_EventProvider))]
    public interface _ICashDrawerW_SOEvents_Event
    {
    }
}
