/*
 * Declares the managed view of a COM cash drawer service object: an imported coclass, its dual
 * interface, and helpers for its connection-point events. Calls on CashDrawerW_SOClass have no
 * managed body and are forwarded by the runtime to the COM object, matched by the DispIds shared
 * with ICashDrawerW_SO. The event provider is built around the object's connection point container
 * and, once Init has run, holds the connection point for the events interface.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;
using System.Reflection;
namespace ZalroZo
{
    /// <summary>
    /// With ClassInterfaceType.None no class interface is generated, so COM sees this sink only
    /// through the events interface it implements.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _ICashDrawerW_SOEvents_SinkHelper : _ICashDrawerW_SOEvents
    {
        /// <summary>
        /// Connection-point cookie for this sink; the constructor sets it to zero.
        /// </summary>
        public int m_dwCookie;

        internal _ICashDrawerW_SOEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
        }

    }

    /// <summary>
    /// Keeps the COM object's connection point container and the connection point for the events
    /// interface.
    /// </summary>
    internal sealed class _ICashDrawerW_SOEvents_EventProvider : _ICashDrawerW_SOEvents_Event, IDisposable
    {
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        private UCOMIConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// The constructor stores only the container, so Init must run before m_ConnectionPoint or
        /// m_aEventSinkHelpers is read; until then both are null.
        /// </summary>
        private void Init()
        {
            UCOMIConnectionPoint pCP = null;
            // Guid(byte[]) needs exactly 16 bytes; these are the binary form of the events
            // interface IID.
            Guid eventsIid = new Guid(new byte[] { 140, 203, 225, 216, 114, 122, 201, 69, 134, 54, 237, 50, 200, 112, 255, 247 });
            // A failing HRESULT from FindConnectionPoint, for example when the object has no such
            // connection point, surfaces as an exception, and m_ConnectionPoint is then not
            // assigned.
            m_ConnectionPointContainer.FindConnectionPoint(ref eventsIid, out pCP);
            m_ConnectionPoint = pCP;
            m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// The cast throws InvalidCastException when the object passed in does not implement the
        /// connection point container interface.
        /// </summary>
        public _ICashDrawerW_SOEvents_EventProvider(object container)
        {
            m_ConnectionPointContainer = (UCOMIConnectionPointContainer)container;
        }


        /// <summary>
        /// Suppresses finalization for this instance.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }

    }

    /// <summary>
    /// Because of ComImport and the Guid, constructing this class creates the COM class with that
    /// CLSID. The ComSourceInterfaces string is a list of event interfaces ended by null
    /// characters.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [DefaultMember("COFreezeEvents")]
    [Guid("F21836D4-2792-4E51-92FF-54DC31D9F6DA")]
    [ComSourceInterfaces("ZalroZo._ICashDrawerW_SOEvents\0\0")]
    public class CashDrawerW_SOClass : ICashDrawerW_SO, CashDrawerW_SO, _ICashDrawerW_SOEvents_Event
    {
        /// <summary>
        /// DispId 0 is the default dispatch member, which agrees with the DefaultMember attribute
        /// naming COFreezeEvents.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0)]
        public virtual extern int COFreezeEvents(bool Freeze);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern int GetPropertyNumber(int PropIndex);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        public virtual extern void SetPropertyNumber(int PropIndex, int Number);

        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetPropertyString(int PropIndex);

        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetPropertyString(int PropIndex, [MarshalAs(UnmanagedType.BStr)] string String);

        /// <summary>
        /// Both names travel as BSTRs, and the third argument is marshaled as an IDispatch pointer.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int OpenService([MarshalAs(UnmanagedType.BStr)] string DeviceClass, [MarshalAs(UnmanagedType.BStr)] string DeviceName, [MarshalAs(UnmanagedType.IDispatch)] object pDispatch);

        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int CheckHealth([In] int Level);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        public virtual extern int ClaimDevice([In] int Timeout);

        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int CloseService();

        /// <summary>
        /// pData and pString are passed by reference in both directions, so the COM side can
        /// overwrite both, and the returned BSTR becomes a new managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        public virtual extern int DirectIO([In] int Command, [In] [Out] ref int pData, [In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string pString);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        public virtual extern int ReleaseDevice();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern int OpenDrawer();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(12)]
        public virtual extern int WaitForDrawerClose([In] int BeepTimeout, [In] int BeepFrequency, [In] int BeepDuration, [In] int BeepDelay);
    }

    /// <summary>
    /// FDual means callers can bind through the vtable or through IDispatch. For an imported
    /// interface the declaration order sets the vtable slots, so members must stay in this order
    /// and keep the same DispIds as the class.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [DefaultMember("COFreezeEvents")]
    [Guid("2F1FB607-B6A0-49DC-AB05-04D0F0ACDA7A")]
    public interface ICashDrawerW_SO
    {
        [DispId(0)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int COFreezeEvents(bool Freeze);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        int GetPropertyNumber(int PropIndex);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        void SetPropertyNumber(int PropIndex, int Number);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetPropertyString(int PropIndex);

        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetPropertyString(int PropIndex, [MarshalAs(UnmanagedType.BStr)] string String);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        int OpenService([MarshalAs(UnmanagedType.BStr)] string DeviceClass, [MarshalAs(UnmanagedType.BStr)] string DeviceName, [MarshalAs(UnmanagedType.IDispatch)] object pDispatch);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        int CheckHealth([In] int Level);

        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ClaimDevice([In] int Timeout);

        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CloseService();

        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int DirectIO([In] int Command, [In] [Out] ref int pData, [In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string pString);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        int ReleaseDevice();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(11)]
        int OpenDrawer();

        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int WaitForDrawerClose([In] int BeepTimeout, [In] int BeepFrequency, [In] int BeepDuration, [In] int BeepDelay);
    }

}
