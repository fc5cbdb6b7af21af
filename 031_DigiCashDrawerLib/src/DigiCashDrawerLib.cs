/*
 * Declares managed bindings for a COM cash-drawer service object: an imported class and a dual
 * interface whose extern methods are forwarded by the runtime to the native object, plus helpers
 * for reaching its outgoing event interface. Most methods return an int result code, and device
 * settings are read and written through numeric property indexes rather than named properties. The
 * shown code does not enforce any call order between opening, claiming, using, releasing and
 * closing the device. The event provider finds a connection point on the object's connection-point
 * container. Warning 1591 (missing XML comments) is suppressed for the whole file and restored at
 * its end.
 */
#pragma warning disable 1591

namespace DigiCashDrawerLib
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
    /// <summary>
    /// With ClassInterfaceType.None, COM sees only the implemented event interface and no generated
    /// class interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _ICashDrawer_SOEvents_SinkHelper : _ICashDrawer_SOEvents
    {
        
        public int m_dwCookie;

        /// <summary>
        /// Internal, so only code in this assembly can create sink helpers; each starts with a
        /// cookie of zero.
        /// </summary>
        internal _ICashDrawer_SOEvents_SinkHelper()
        {
            m_dwCookie = 0;
        }
    }
    
    /// <summary>
    /// Init must run before m_ConnectionPoint or m_aEventSinkHelpers are used, because the
    /// constructor sets only the container and leaves both null.
    /// </summary>
    internal sealed class _ICashDrawer_SOEvents_EventProvider : _ICashDrawer_SOEvents_Event, System.IDisposable
    {
        
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        private UCOMIConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Looks up the connection point whose interface ID is built from the byte array, stores
        /// it, and creates an empty helper list. If the object reports a failing HRESULT, COM
        /// interop raises an exception, and the connection point and helper list stay unset.
        /// </summary>
        private void Init()
        {
            UCOMIConnectionPoint pCP = null;
            // The Guid byte-array constructor needs exactly 16 bytes and reads the first three
            // groups in little-endian order, so this array is not the GUID's text form read byte
            // by byte.
            System.Guid g = new System.Guid(new byte[] {
                        175,
                        248,
                        66,
                        32,
                        127,
                        184,
                        177,
                        66,
                        164,
                        136,
                        192,
                        90,
                        49,
                        36,
                        64,
                        216});
            // Passed by ref because the COM signature takes the interface ID by reference.
            m_ConnectionPointContainer.FindConnectionPoint(ref g, out pCP);
            m_ConnectionPoint = pCP;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// For a COM object, this cast performs a QueryInterface. It throws InvalidCastException if
        /// container exposes no connection-point container.
        /// </summary>
        public _ICashDrawer_SOEvents_EventProvider(object container)
        {
            m_ConnectionPointContainer = ((UCOMIConnectionPointContainer)(container));
        }

        /// <summary>
        /// Only suppresses finalization; the connection point and helper list are left as they are.
        /// </summary>
        public void Dispose()
        {
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// ComImport with extern InternalCall methods means the runtime routes every call to the native
    /// object. The ComSourceInterfaces string lists the event interface, with the list ended by
    /// null characters.
    /// </summary>
    [Guid("B8EA979A-AB0D-4085-8C4F-46620A049B98")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [DefaultMember("COFreezeEvents")]
    [ComSourceInterfaces("DigiCashDrawerLib._ICashDrawer_SOEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class CashDrawer_SOClass : ICashDrawer_SO, CashDrawer_SO, _ICashDrawer_SOEvents_Event
    {
        
        // Methods
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0)]
        public virtual extern int COFreezeEvents(bool Freeze);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern int GetPropertyNumber(int PropIndex);
        /// <summary>
        /// PropIndex selects the numeric property being written; the index values are defined by
        /// the service object.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetPropertyNumber(int PropIndex, int Number);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetPropertyString(int PropIndex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void SetPropertyString(int PropIndex, [MarshalAs(UnmanagedType.BStr)] string String);
        /// <summary>
        /// pDispatch is marshaled as an IDispatch pointer, and both names are marshaled as BSTRs.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int OpenService([MarshalAs(UnmanagedType.BStr)] string DeviceClass, [MarshalAs(UnmanagedType.BStr)] string DeviceName, [MarshalAs(UnmanagedType.IDispatch)] object pDispatch);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        public virtual extern int CheckHealth([In] int Level);
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int ClaimDevice([In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        public virtual extern int CloseService();
        /// <summary>
        /// pData and pString are passed by reference in both directions, so the service may replace
        /// either value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        public virtual extern int DirectIO([In] int Command, [In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pString);
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int ReleaseDevice();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern int OpenDrawer();
        /// <summary>
        /// The four beep values are passed to the service unchanged as ints.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(12)]
        public virtual extern int WaitForDrawerClose([In] int BeepTimeout, [In] int BeepFrequency, [In] int BeepDuration, [In] int BeepDelay);
    }
    
    /// <summary>
    /// Dual interface: callable through its vtable or through IDispatch, and each DispId matches
    /// the one on the imported class.
    /// </summary>
    [Guid("CED75165-D0CE-4579-9F95-2FF76CB451F0")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
    [DefaultMember("COFreezeEvents")]
    [ComImport()]
    public interface ICashDrawer_SO
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0)]
        int COFreezeEvents(bool Freeze);
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetPropertyNumber(int PropIndex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        void SetPropertyNumber(int PropIndex, int Number);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(3)]
        string GetPropertyString(int PropIndex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        void SetPropertyString(int PropIndex, [MarshalAs(UnmanagedType.BStr)] string String);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        int OpenService([MarshalAs(UnmanagedType.BStr)] string DeviceClass, [MarshalAs(UnmanagedType.BStr)] string DeviceName, [MarshalAs(UnmanagedType.IDispatch)] object pDispatch);
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CheckHealth([In] int Level);
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ClaimDevice([In] int Timeout);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        int CloseService();
        /// <summary>
        /// As on the class, pData and pString are passed in both directions, so callers must pass
        /// variables.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        int DirectIO([In] int Command, [In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pString);
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ReleaseDevice();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(11)]
        int OpenDrawer();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(12)]
        int WaitForDrawerClose([In] int BeepTimeout, [In] int BeepFrequency, [In] int BeepDuration, [In] int BeepDelay);
    }
}
#pragma warning restore 1591
