/*
 * Declares the event interface the line display raises, which has one DirectIOEvent member at
 * DispId 1. It also declares a managed delegate whose signature matches that member, for handlers
 * to use.
 */
namespace LINEDISPLAYLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("4559CC02-36BF-11CF-88F3-02608CA3BE43"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _DLineDisplayEvents
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(1)]
        void DirectIOEvent(int EventNumber, ref int pData, [MarshalAs(UnmanagedType.BStr), In, Out] ref string pString);
    }

    /// <summary>
    /// ComVisible(false) keeps this delegate out of what COM clients see. Its ref parameters let a
    /// handler pass changed values back.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DLineDisplayEvents_DirectIOEventEventHandler(int EventNumber, ref int pData, [MarshalAs(UnmanagedType.BStr), In, Out] ref string pString);
}
