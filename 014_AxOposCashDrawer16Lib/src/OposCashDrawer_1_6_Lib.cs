namespace OposCashDrawer_1_6_Lib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The OPOS cash drawer control's interface, as the wrapper AxOposCashDrawer_1_6_Lib.AxOPOSCashDrawer calls it
    /// (the interop library is not in the repository).
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IOPOSCashDrawer
    {
        bool DeviceEnabled { get; set; }
        int Open(string DeviceName);
        int ClaimDevice(int Timeout);
        int OpenDrawer();
        int ReleaseDevice();
        int Close();
    }

    /// <summary>
    /// The control's events, as the wrapper's event multicaster receives them.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IOPOSCashDrawerEvents
    {
        void StatusUpdateEvent(int Data);
        void DirectIOEvent(int EventNumber, ref int pData, ref string pString);
    }
}
