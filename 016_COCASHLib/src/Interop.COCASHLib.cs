/*
 * Declares the COM dispatch contract of a cash drawer control, its outgoing event interface, and a
 * creatable class bound to that control. Calls on the class or the interface go late-bound through
 * IDispatch and are matched by DispId, with strings marshaled as BSTRs. Events raised by the
 * control arrive in the sink helper, which passes each one to whichever delegate has been stored
 * in it. The class repeats every member of the interface with the same DispIds, so the two lists
 * must change together.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
namespace COCASHLib
{
    [ComImport]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("A9CD2884-061D-11D4-B62B-00004C937F50")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    public partial interface _DCoCash
    {
        /// <summary>
        /// Each member of an IDispatch-only interface is found by its DispId rather than by its
        /// position, so a DispId must match the control's type library or the call reaches a
        /// different member. PreserveSig returns the int as is instead of treating it as an
        /// HRESULT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(22)]
        int Open([MarshalAs(UnmanagedType.BStr)] string DeviceName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(23)]
        int Close();
        /// <summary>
        /// FHidden hides Claim and Release in the type library, while ClaimDevice and ReleaseDevice
        /// at DispIds 31 and 32 stay visible.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(24)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        int Claim(int Timeout);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(25)]
        int Release();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(26)]
        int CheckHealth(int Level);
        /// <summary>
        /// The ref parameters are sent in and read back after the call, so the control can replace
        /// both pData and pString.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(27)]
        int DirectIO(int Command, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(28)]
        void SODirectIO(int EventNumber, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(29)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void SOStatusUpdate(int Data);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(30)]
        int SOProcessID();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(31)]
        int ClaimDevice(int Timeout);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(32)]
        int ReleaseDevice();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(33)]
        int OpenDrawer();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(34)]
        int WaitForDrawerClose(int BeepTimeout, int BeepFrequency, int BeepDuration, int BeepDelay);
        /// <summary>
        /// -552 is the standard dispatch id reserved for showing an about box.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-552)]
        void AboutBox();
    }
    /// <summary>
    /// The control calls this outgoing interface on its listeners, and the sink helper below
    /// implements it.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [Guid("A9CD2885-061D-11D4-B62B-00004C937F50")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DCoCashEvents
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(1)]
        void DirectIOEvent(int EventNumber, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        void StatusUpdateEvent(int Data);
    }
    /// <summary>
    /// These delegates have the same shapes as the two event methods and are hidden from COM, so
    /// only managed code uses them.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DCoCashEvents_DirectIOEventEventHandler(int EventNumber, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);
    [ComVisible(false)]
    public delegate void _DCoCashEvents_StatusUpdateEventEventHandler(int Data);
    /// <summary>
    /// The sink receives event calls from the control and forwards each one to the delegate in the
    /// matching field. An event that arrives while its field is null is dropped without error.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _DCoCashEvents_SinkHelper : _DCoCashEvents
    {
        public _DCoCashEvents_StatusUpdateEventEventHandler m_StatusUpdateEventDelegate;
        public _DCoCashEvents_DirectIOEventEventHandler m_DirectIOEventDelegate;
        /// <summary>
        /// It starts at zero, and nothing in this class reads or changes it, so the code that
        /// registers the sink must store its value here.
        /// </summary>
        public int m_dwCookie;
        public void StatusUpdateEvent(int data)
        {
            if (this.m_StatusUpdateEventDelegate != null)
            {
                this.m_StatusUpdateEventDelegate(data);
                return;
            }
        }
        /// <summary>
        /// Because data and text are passed by ref, any change a handler makes to them flows back
        /// to the control that raised the event.
        /// </summary>
        public void DirectIOEvent(int eventNumber, ref int data, ref string text)
        {
            if (this.m_DirectIOEventDelegate != null)
            {
                this.m_DirectIOEventDelegate(eventNumber,ref data,ref text);
                return;
            }
        }
        /// <summary>
        /// The constructor is internal, so only code in this assembly can create a sink. A new sink
        /// has no delegates, so events it receives before one is set do nothing.
        /// </summary>
        internal _DCoCashEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_StatusUpdateEventDelegate = null;
            m_DirectIOEventDelegate = null;
        }
    }
    [ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("COCASHLib._DCoCashEvents\0\0"), Guid("A9CD2886-061D-11D4-B62B-00004C937F50")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [ComImport]
    public partial class OPOSCashDrawerClass : _DCoCash, OPOSCashDrawer, _DCoCashEvents_Event
    {
        /// <summary>
        /// The runtime binds each extern member to the COM object created from the class Guid.
        /// These DispIds must equal the ones on _DCoCash, because a mismatch sends the call to a
        /// different member.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(22)]
        public virtual extern int Open([MarshalAs(UnmanagedType.BStr)] string DeviceName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(23)]
        public virtual extern int Close();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(24)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int Claim(int Timeout);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(25)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int Release();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(26)]
        public virtual extern int CheckHealth(int Level);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(27)]
        public virtual extern int DirectIO(int Command, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(28)]
        public virtual extern void SODirectIO(int EventNumber, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(29)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void SOStatusUpdate(int Data);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(30)]
        public virtual extern int SOProcessID();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(31)]
        public virtual extern int ClaimDevice(int Timeout);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(32)]
        public virtual extern int ReleaseDevice();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(33)]
        public virtual extern int OpenDrawer();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(34)]
        public virtual extern int WaitForDrawerClose(int BeepTimeout, int BeepFrequency, int BeepDuration, int BeepDelay);
        /// <summary>
        /// This uses the same reserved about box dispatch id as the interface declaration.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-552)]
        public virtual extern void AboutBox();
    }
}
