/*
 * Declares the dispatch interface that LineDisplayClass implements. Calls made through it go via
 * IDispatch and are resolved by DispId rather than by vtable slot. The ids run from 0x26 (38) to
 * 0x35 (53) and match the ones the class declares for the same members. Decimal and hex are mixed,
 * so 40 and 50 sit inside the same run as 0x29 and 0x33. PreserveSig hands each int status
 * straight back to the caller.
 */
namespace LINEDISPLAYLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("4559CC01-36BF-11CF-88F3-02608CA3BE43"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public partial interface _DLineDisplay
    {
        /// <summary>
        /// 0x26 is 38, the same id that LineDisplayClass.Open carries.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x26)]
        int Open([In, MarshalAs(UnmanagedType.BStr)] string DeviceName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x27)]
        int Close();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(40)]
        int Claim(int Timeout);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x29)]
        int Release();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x2a)]
        int CheckHealth(int Level);
        /// <summary>
        /// Both ref arguments are in/out, so the callee can change pData and the BSTR in pString,
        /// and the caller receives the changed values.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x2b)]
        int DirectIO(int Command, ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pString);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x2c)]
        int DisplayText([In, MarshalAs(UnmanagedType.BStr)] string Data, int Attribute);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x2d)]
        int DisplayTextAt(int Row, int Column, [In, MarshalAs(UnmanagedType.BStr)] string Data, int Attribute);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x2e)]
        int ClearText();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x2f)]
        int ScrollText(int Direction, int Units);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x30)]
        int SetDescriptor(int Descriptor, int Attribute);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x31)]
        int ClearDescriptors();
        /// <summary>
        /// IDispatch passes these six ints by position. Their order here must match what the COM
        /// object expects, or the values reach the wrong parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(50)]
        int CreateWindow(int Row, int Column, int Height, int Width, int LogicalHeight, int LogicalWidth);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x33)]
        int DestroyWindow();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x34)]
        int RefreshWindow(int Window);
        /// <summary>
        /// SODirectIO is the only member without an int result. 0x35 is 53, the top of the id
        /// range.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0x35)]
        void SODirectIO(int EventNumber, ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pString);
    }
}
