/*
 * Declares the managed view of a native line-display control: a creatable class, its dispatch
 * interface, its event interface and two delegate types for those events. A call on
 * OPOSLineDisplayClass has no managed body; the COM runtime routes it to the native object by
 * DispId, so the class and _DCoDisp must keep matching ids and signatures. Events run the other
 * way: the native object calls the _DCoDispEvents methods, and the two delegates copy those shapes
 * so a sink can pass each event to managed handlers.
 */
namespace CODISPLib16
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, ComSourceInterfaces("CODISPLib16._DCoDispEvents\0\0"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl), ClassInterface(ClassInterfaceType.None), Guid("49EDDE15-DE45-11D5-858D-006008C9A3C7")]
    public partial class OPOSLineDisplayClass : _DCoDisp, OPOSLineDisplay, _DCoDispEvents_Event
    {
        /// <summary>
        /// Every member of this class is extern with InternalCall, so the runtime forwards each
        /// call to the native control by its DispId. Changing an id here points the call at a
        /// different native member. Open takes the device name as a BSTR and returns an int status
        /// that the caller must check.
        /// </summary>
        [DispId(0x2c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int Open([MarshalAs(UnmanagedType.BStr)] string DeviceName);
        [DispId(0x2d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int Close();
        /// <summary>
        /// FHidden only hides Claim and Release from type-library browsers; C# callers can still
        /// call them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x2e), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int Claim(int Timeout);
        [DispId(0x2f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int Release();
        [DispId(0x30), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int CheckHealth(int Level);
        /// <summary>
        /// pData and pString are passed by ref, so whatever the control writes into them replaces
        /// the caller's variables after the call returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x31)]
        public virtual extern int DirectIO(int Command, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);
        /// <summary>
        /// SODirectIO and SOStatusUpdate return void, so unlike the int-returning members no status
        /// code comes back from them.
        /// </summary>
        [DispId(50), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void SODirectIO(int EventNumber, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x33)]
        public virtual extern void SOStatusUpdate(int Data);
        [DispId(0x34), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int SOProcessID();
        /// <summary>
        /// ClaimDevice takes the same Timeout parameter as Claim but is not hidden in the type
        /// library.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x35)]
        public virtual extern int ClaimDevice(int Timeout);
        [DispId(0x36), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ReleaseDevice();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x37)]
        public virtual extern int ClearDescriptors();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x38)]
        public virtual extern int ClearText();
        /// <summary>
        /// The six ints are positional: viewport row, column, height and width, then window height
        /// and width. Swapping two of them still compiles but gives a different layout.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x39)]
        public virtual extern int CreateWindow(int ViewportRow, int ViewportColumn, int ViewportHeight, int ViewportWidth, int WindowHeight, int WindowWidth);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x3a)]
        public virtual extern int DestroyWindow();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x3b)]
        public virtual extern int DisplayText([MarshalAs(UnmanagedType.BStr)] string Data, int Attribute);
        /// <summary>
        /// DispId is written in decimal here; 60 equals 0x3c, which sits between DisplayText (0x3b)
        /// and ScrollText (0x3d).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(60)]
        public virtual extern int DisplayTextAt(int Row, int Column, [MarshalAs(UnmanagedType.BStr)] string Data, int Attribute);
        [DispId(0x3d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ScrollText(int Direction, int Units);
        [DispId(0x3e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int SetDescriptor(int Descriptor, int Attribute);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x3f)]
        public virtual extern int RefreshWindow(int Window);
        /// <summary>
        /// The glyph data reaches the control as a BSTR, together with the code it is defined for.
        /// </summary>
        [DispId(0x4a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int DefineGlyph(int GlyphCode, [MarshalAs(UnmanagedType.BStr)] string Glyph);
        /// <summary>
        /// The character read comes back through pChar, while the return value carries only the
        /// status.
        /// </summary>
        [DispId(0x4b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ReadCharacterAtCursor(ref int pChar);
        /// <summary>
        /// -552 is the standard dispatch id for an ActiveX control's about box.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-552)]
        public virtual extern void AboutBox();
    }

    [ComImport, Guid("49EDDE13-DE45-11D5-858D-006008C9A3C7"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public partial interface _DCoDisp
    {
        /// <summary>
        /// Because this interface is InterfaceIsIDispatch, calls go through IDispatch by id. Each
        /// id matches the class above, for example Open is 0x2c (44) in both, so either route
        /// reaches the same native member.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x2c)]
        int Open([MarshalAs(UnmanagedType.BStr)] string DeviceName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x2d)]
        int Close();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x2e)]
        int Claim(int Timeout);
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x2f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int Release();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x30)]
        int CheckHealth(int Level);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x31)]
        int DirectIO(int Command, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);
        /// <summary>
        /// Like the class member, this is void and hidden, and its ref arguments are written back
        /// to the caller.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(50), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SODirectIO(int EventNumber, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);
        [DispId(0x33), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SOStatusUpdate(int Data);
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x34), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int SOProcessID();
        [DispId(0x35), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int ClaimDevice(int Timeout);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x36)]
        int ReleaseDevice();
        [DispId(0x37), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int ClearDescriptors();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x38)]
        int ClearText();
        [DispId(0x39), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int CreateWindow(int ViewportRow, int ViewportColumn, int ViewportHeight, int ViewportWidth, int WindowHeight, int WindowWidth);
        [DispId(0x3a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int DestroyWindow();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x3b)]
        int DisplayText([MarshalAs(UnmanagedType.BStr)] string Data, int Attribute);
        /// <summary>
        /// 60 is decimal for 0x3c, the same id the class gives DisplayTextAt.
        /// </summary>
        [DispId(60), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int DisplayTextAt(int Row, int Column, [MarshalAs(UnmanagedType.BStr)] string Data, int Attribute);
        [DispId(0x3d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int ScrollText(int Direction, int Units);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x3e)]
        int SetDescriptor(int Descriptor, int Attribute);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x3f)]
        int RefreshWindow(int Window);
        [DispId(0x4a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int DefineGlyph(int GlyphCode, [MarshalAs(UnmanagedType.BStr)] string Glyph);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x4b)]
        int ReadCharacterAtCursor(ref int pChar);
        /// <summary>
        /// The standard about-box id again, kept equal to the class member so both routes open the
        /// same dialog.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AboutBox();
    }

    /// <summary>
    /// The native control calls these methods to raise its events. DispId 1 and 2 tell the runtime
    /// which event fired, so a sink must implement them under these ids.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("49EDDE14-DE45-11D5-858D-006008C9A3C7"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DCoDispEvents
    {
        /// <summary>
        /// pData and pString are by ref, so a receiver can hand data back to the control in the
        /// same call.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DirectIOEvent(int EventNumber, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        void StatusUpdateEvent(int Data);
    }

    /// <summary>
    /// ComVisible(false) keeps the delegate out of COM type information. Its parameters, including
    /// the BSTR marshaling of pString, mirror DirectIOEvent so the event can be forwarded
    /// unchanged.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DCoDispEvents_DirectIOEventEventHandler(int EventNumber, ref int pData, [MarshalAs(UnmanagedType.BStr)] ref string pString);

    /// <summary>
    /// Mirrors StatusUpdateEvent's single int argument.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DCoDispEvents_StatusUpdateEventEventHandler(int Data);
}
