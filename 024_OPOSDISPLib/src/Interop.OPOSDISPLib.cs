/*
 * Declares the .NET view of a COM control whose methods open, claim, release and close a device,
 * show and scroll text, manage windows and descriptors, and pass raw commands through DirectIO.
 * Calls on the class go by DispId through IDispatch, so each DispId here must match the control's
 * own numbering and the matching member of _DOPOSDISP. The one event, DirectIOEvent, comes back
 * through _DOPOSDISPEvents. _DOPOSDISPEvents_SinkHelper implements that interface and forwards
 * each call to the delegate stored in it. Nearly every method returns its int result directly
 * rather than turning a failure into an exception.
 */
namespace OPOSDISPLib {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// _DOPOSDISPEvents_SinkHelper
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _DOPOSDISPEvents_SinkHelper : _DOPOSDISPEvents {
        
        /// <summary>
        /// Public and set to 0 by the constructor; nothing in this class reads or changes it
        /// afterwards.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Target of every DirectIOEvent call; while it is null, events arrive and are dropped with
        /// pData and pString unchanged.
        /// </summary>
        public _DOPOSDISPEvents_DirectIOEventEventHandler m_DirectIOEventDelegate;
        
        /// <summary>
        /// Implements DispId 1 of _DOPOSDISPEvents, so the control's DirectIOEvent lands here with
        /// the same three arguments.
        /// </summary>
        public void DirectIOEvent(int EventNumber, ref int pData, ref string pString) {
            // Without this check, an event arriving before any handler is assigned would throw
            // NullReferenceException inside the COM callback.
            if ((this.m_DirectIOEventDelegate != null)) {
                // The handler may change pData and pString; because they are passed by ref, its new
                // values are what the control sees after the event returns.
                this.m_DirectIOEventDelegate(EventNumber, ref pData, ref pString);
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly can create a sink; it starts with no handler, so
        /// events are ignored until one is assigned.
        /// </summary>
        internal _DOPOSDISPEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_DirectIOEventDelegate = null;
        }
    }
    
    /// <summary>
    /// OPOSDISP
    /// </summary>
    [ComImport()]
    [CoClass(typeof(OPOSDISPClass))]
    [Guid("CE3694E3-0FC2-11D0-8370-444553540000")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public interface OPOSDISP : _DOPOSDISP, _DOPOSDISPEvents_Event {
    }
    
    /// <summary>
    /// OPOSDISPClass
    /// </summary>
    [ComImport()]
    [Guid("CE3694E3-0FC2-11D0-8370-444553540000")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [ComSourceInterfaces((typeof(_DOPOSDISPEvents)))]
    public partial class OPOSDISPClass : _DOPOSDISP, OPOSDISP, _DOPOSDISPEvents_Event {

        /// <summary>
        /// PreserveSig keeps the int as the method's own return value instead of mapping it to an
        /// HRESULT and exception, so callers must check it themselves. InternalCall with extern
        /// means the runtime's COM interop supplies the body.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(39)]
        public virtual extern int Open([MarshalAs(UnmanagedType.BStr)] string DeviceName);

        /// <summary>
        /// DispIds 39 through 54 run in step with _DOPOSDISP; changing one here without the
        /// interface breaks the late-bound call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(40)]
        public virtual extern int Claim(int Timeout);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(41)]
        public virtual extern int Release();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(42)]
        public virtual extern int Close();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(43)]
        public virtual extern int CheckHealth(int Level);

        /// <summary>
        /// pData and pString are passed both ways, so the control can replace them; pString crosses
        /// as a BSTR and comes back as a new string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(44)]
        public virtual extern int DirectIO(int Command, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);

        /// <summary>
        /// Returns nothing, unlike the other device calls, and takes the same three arguments as
        /// DirectIOEvent.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(45)]
        public virtual extern void SODirectIO(int EventNumber, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);

        /// <summary>
        /// Takes six int arguments in a fixed order; since the call goes by DispId and position,
        /// reordering them here changes what the control receives.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(46)]
        public virtual extern int CreateWindow(int Row, int Column, int Height, int Width, int WindowHeight, int WindowWidth);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(47)]
        public virtual extern int DestroyWindow();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(48)]
        public virtual extern int DisplayText([MarshalAs(UnmanagedType.BStr)] string Data, int Attribute);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(49)]
        public virtual extern int DisplayTextAt(int Row, int Column, [MarshalAs(UnmanagedType.BStr)] string Data, int Attribute);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(50)]
        public virtual extern int ClearText();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(51)]
        public virtual extern int RefreshWindow(int Window);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(52)]
        public virtual extern int ScrollText(int Direction, int Units);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(53)]
        public virtual extern int ClearDescriptors();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(54)]
        public virtual extern int SetDescriptor(int Descriptor, int Attribute);

        /// <summary>
        /// Returns nothing, so no result code is available from this call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispIdAttribute(-552)]
        public virtual extern void AboutBox();
    }
    
    /// <summary>
    /// DispInterface _DOPOSDISP
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FHidden)]
    [Guid("CE3694E1-0FC2-11D0-8370-444553540000")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public partial interface _DOPOSDISP {
        
        /// <summary>
        /// InterfaceIsIDispatch makes every call late-bound through IDispatch::Invoke by DispId.
        /// Member order here therefore does not matter, but each DispId must match the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(39)]
        int Open([MarshalAs(UnmanagedType.BStr)] string DeviceName);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(40)]
        int Claim(int Timeout);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(41)]
        int Release();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(42)]
        int Close();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(43)]
        int CheckHealth(int Level);

        /// <summary>
        /// Same ref and BSTR marshaling as the class member with DispId 44; the two declarations
        /// must agree or calls through the interface and the class would marshal differently.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(44)]
        int DirectIO(int Command, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(45)]
        void SODirectIO(int EventNumber, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(46)]
        int CreateWindow(int Row, int Column, int Height, int Width, int WindowHeight, int WindowWidth);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(47)]
        int DestroyWindow();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(48)]
        int DisplayText([MarshalAs(UnmanagedType.BStr)] string Data, int Attribute);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(49)]
        int DisplayTextAt(int Row, int Column, [MarshalAs(UnmanagedType.BStr)] string Data, int Attribute);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(50)]
        int ClearText();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(51)]
        int RefreshWindow(int Window);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(52)]
        int ScrollText(int Direction, int Units);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(53)]
        int ClearDescriptors();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(54)]
        int SetDescriptor(int Descriptor, int Attribute);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-552)]
        void AboutBox();
    }
    
    /// <summary>
    /// DispInterface _DOPOSDISPEvents
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [Guid("CE3694E2-0FC2-11D0-8370-444553540000")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DOPOSDISPEvents {
        
        /// <summary>
        /// DispId 1 is the id the control uses to raise this event, and _DOPOSDISPEvents_SinkHelper
        /// answers to it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(1)]
        void DirectIOEvent(int EventNumber, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);
    }

    /// <summary>
    /// ComVisible(false) keeps this delegate out of COM; its parameter list mirrors DirectIOEvent,
    /// so the sink can pass every argument, including both refs, straight through.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DOPOSDISPEvents_DirectIOEventEventHandler(int EventNumber, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);
}
