// Stand-in coclasses: each carries the CLSID of a device control or service object and names the
// device model (OposDevices.cs) that answers for it. ComRegistry finds them by CLSID; VB `New` on
// an interop interface whose [CoClass] names one creates it directly.
namespace Devices.CoClasses
{
    using System;
    using System.Runtime.InteropServices;

    // Cash drawers (OPOS control objects).
    [Guid("38081423-01E0-11D0-9DD7-48543300406B"), ComCoClass(typeof(CashDrawer))] public sealed class OPOSDRW : ContextBoundObject { }
    [Guid("CCB90042-B81E-11D2-AB74-0040054C3719"), ComCoClass(typeof(CashDrawer))] public sealed class OPOSCashDrawerCCO : ContextBoundObject { }
    [Guid("A9CD2886-061D-11D4-B62B-00004C937F50"), ComCoClass(typeof(CashDrawer))] public sealed class CoCash : ContextBoundObject { }
    [Guid("81C797A6-D4CA-11D3-A61E-00C0F6B05A9C"), ComCoClass(typeof(CashDrawer))] public sealed class OPOSDRAWER : ContextBoundObject { }

    // Cash drawers reached through their service objects (DigiPos A300 and D510).
    [Guid("B8EA979A-AB0D-4085-8C4F-46620A049B98"), ComCoClass(typeof(ServiceObjectCashDrawer))] public sealed class DigiCashDrawerSO : ContextBoundObject { }
    [Guid("F21836D4-2792-4E51-92FF-54DC31D9F6DA"), ComCoClass(typeof(ServiceObjectCashDrawer))] public sealed class DigiCashDrawerWSO : ContextBoundObject { }

    // Line displays.
    [Guid("CE3694E3-0FC2-11D0-8370-444553540000"), ComCoClass(typeof(LineDisplay))] public sealed class OPOSDISP : ContextBoundObject { }
    [Guid("CCB90102-B81E-11D2-AB74-0040054C3719"), ComCoClass(typeof(LineDisplay))] public sealed class OPOSLineDisplayCCO : ContextBoundObject { }
    [Guid("49EDDE15-DE45-11D5-858D-006008C9A3C7"), ComCoClass(typeof(LineDisplay))] public sealed class CoDisp : ContextBoundObject { }
    [Guid("4559CC03-36BF-11CF-88F3-02608CA3BE43"), ComCoClass(typeof(LineDisplay))] public sealed class LINEDISPLAY : ContextBoundObject { }

    // Magnetic stripe reader and scale.
    [Guid("D6810AA3-45D7-11CF-88F3-02608CA3BE43"), ComCoClass(typeof(Msr))] public sealed class MSR : ContextBoundObject { }
    [Guid("83029FA3-4740-11CF-88F3-02608CA3BE43"), ComCoClass(typeof(Scale))] public sealed class SCALE : ContextBoundObject { }
}
