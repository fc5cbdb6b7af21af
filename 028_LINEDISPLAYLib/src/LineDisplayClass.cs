/*
 * Exposes a creatable COM control to managed code. The extern methods have no bodies: the runtime
 * forwards each call to the underlying COM object. Every method is marked PreserveSig, so the int
 * it returns reaches the caller unchanged instead of being raised as an exception, and callers
 * must check it themselves. The ComSourceInterfaces attribute names _DLineDisplayEvents as the
 * interface through which the object raises events.
 */
namespace LINEDISPLAYLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl), Guid("4559CC03-36BF-11CF-88F3-02608CA3BE43"), ComSourceInterfaces("LINEDISPLAYLib._DLineDisplayEvents\0\0"), ClassInterface(ClassInterfaceType.None)]
    public partial class LineDisplayClass : _DLineDisplay, LineDisplay, _DLineDisplayEvents_Event
    {
        /// <summary>
        /// Open, Close, Claim and Release take DispIds 38 to 41, the same ids _DLineDisplay gives
        /// these members, where they are written as 0x26 to 0x29.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(38)]
        public virtual extern int Open([In, MarshalAs(UnmanagedType.BStr)] string DeviceName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(39)]
        public virtual extern int Close();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(40)]
        public virtual extern int Claim(int Timeout);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(41)]
        public virtual extern int Release();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(42)]
        public virtual extern int CheckHealth(int Level);
        /// <summary>
        /// pData and pString are passed by reference and marshalled both ways. The COM object may
        /// overwrite either one, and the caller sees the new values after the call. pString crosses
        /// as a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(43)]
        public virtual extern int DirectIO(int Command, ref int pData, [MarshalAs(UnmanagedType.BStr), In, Out] ref string pString);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(44)]
        public virtual extern int DisplayText([In, MarshalAs(UnmanagedType.BStr)] string Data, int Attribute);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(45)]
        public virtual extern int DisplayTextAt(int Row, int Column, [In, MarshalAs(UnmanagedType.BStr)] string Data, int Attribute);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(46)]
        public virtual extern int ClearText();
        /// <summary>
        /// From here the ids are written in hex. 0x2f is 47, so the run 38 to 53 continues without
        /// a gap.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x2f)]
        public virtual extern int ScrollText(int Direction, int Units);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x30)]
        public virtual extern int SetDescriptor(int Descriptor, int Attribute);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x31)]
        public virtual extern int ClearDescriptors();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(50)]
        public virtual extern int CreateWindow(int Row, int Column, int Height, int Width, int LogicalHeight, int LogicalWidth);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x33)]
        public virtual extern int DestroyWindow();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x34)]
        public virtual extern int RefreshWindow(int Window);
        /// <summary>
        /// SODirectIO is the only member that returns nothing, so no status code reaches the
        /// caller. Its ref arguments still flow back as they do in DirectIO.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x35)]
        public virtual extern void SODirectIO(int EventNumber, ref int pData, [MarshalAs(UnmanagedType.BStr), In, Out] ref string pString);
    }
}
