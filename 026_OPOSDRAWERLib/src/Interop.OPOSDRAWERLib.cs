/*
 * Declares the managed side of a COM control whose calls open a drawer, wait for it to close, and
 * exchange raw data with the device. Outgoing calls on OPOSDRAWERClass are dispatched through
 * IDispatch by the DispId on each method, which matches the ids in _DOPOSDRAWER. Events raised by
 * the control come in through _DOPOSDRAWEREvents, and _DOPOSDRAWEREvents_SinkHelper passes each
 * one to a delegate held in a public field. Events with no delegate assigned are dropped.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OPOSDRAWERLib
{
	/// <summary>
	/// Receives event calls from the control and forwards each one to the matching delegate field.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class _DOPOSDRAWEREvents_SinkHelper : _DOPOSDRAWEREvents
	{
		/// <summary>
		/// Called by StatusUpdateEvent. While this is null, status updates are ignored.
		/// </summary>
		public _DOPOSDRAWEREvents_StatusUpdateEventEventHandler m_StatusUpdateEventDelegate;

		public _DOPOSDRAWEREvents_DirectIOEventEventHandler m_DirectIOEventDelegate;

		/// <summary>
		/// The constructor sets this to zero, and no method of the sink helper reads or changes it.
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// Passes Data unchanged to the status delegate if one is set, and otherwise does nothing.
		/// </summary>
		public void StatusUpdateEvent(int Data)
		{
			if (m_StatusUpdateEventDelegate != null)
			{
				m_StatusUpdateEventDelegate(Data);
				return;
			}
		}

		/// <summary>
		/// Both ref arguments go to the handler by reference, so any change it makes to pData or
		/// pString reaches the driver that raised the event.
		/// </summary>
		public void DirectIOEvent(int EventNumber, ref int pData, ref string pString)
		{
			// With no handler set, pData and pString go back to the driver unchanged.
			if (m_DirectIOEventDelegate != null)
			{
				m_DirectIOEventDelegate(EventNumber, ref pData, ref pString);
				return;
			}
		}

		/// <summary>
		/// Internal, so only code in this assembly can create a sink. A new sink starts with both
		/// delegates null and the cookie at zero.
		/// </summary>
		internal _DOPOSDRAWEREvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_StatusUpdateEventDelegate = null;
			m_DirectIOEventDelegate = null;
		}
	}

	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
	[ComSourceInterfaces("OPOSDRAWERLib._DOPOSDRAWEREvents\0\0")]
	[Guid("81C797A6-D4CA-11D3-A61E-00C0F6B05A9C")]
	[ClassInterface(ClassInterfaceType.None)]
	public partial class OPOSDRAWERClass : _DOPOSDRAWER, OPOSDRAWER, _DOPOSDRAWEREvents_Event
	{
		/// <summary>
		/// DispIds 20 to 32 here must match those in _DOPOSDRAWER, because calls are resolved by id
		/// rather than by slot order. Open through WaitForDrawerClose return an int result from the
		/// control, and the SO methods return nothing.
		/// </summary>
		[DispId(20)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern int Open([MarshalAs(UnmanagedType.BStr)] string DeviceName);

		[DispId(21)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern int Close();

		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(22)]
		public virtual extern int Claim(int Timeout);

		[DispId(23)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern int Release();

		[DispId(24)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern int CheckHealth(int Level);

		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(25)]
		public virtual extern int DirectIO(int Command, [In][Out] ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pString);

		[DispId(26)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern int OpenDrawer();

		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(27)]
		public virtual extern int WaitForDrawerClose(int BeepTimeout, int BeepFrequency, int BeepDuration, int BeepDelay);

		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(28)]
		public virtual extern void SOData(int Status);

		[DispId(29)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		public virtual extern void SODirectIO(int EventNumber, [In][Out] ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pString);

		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(30)]
		public virtual extern void SOError(int ResultCode, int ResultCodeExtended, int ErrorLocus, [In][Out] ref int pErrorResponse);

		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(31)]
		public virtual extern void SOOutputComplete(int OutputID);

		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(32)]
		public virtual extern void SOStatusUpdate(int Data);
	}

	[ComImport]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
	[Guid("81C797A4-D4CA-11D3-A61E-00C0F6B05A9C")]
	public partial interface _DOPOSDRAWER
	{
		/// <summary>
		/// The interface is dispatch-only and hidden in the type library, so its members are
		/// reached by DispId through IDispatch and not by position.
		/// </summary>
		[DispId(20)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		int Open([MarshalAs(UnmanagedType.BStr)] [In] string DeviceName);

		[DispId(21)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		int Close();

		[DispId(22)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		int Claim([In] int Timeout);

		[DispId(23)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		int Release();

		[DispId(24)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		int CheckHealth([In] int Level);

		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(25)]
		int DirectIO([In] int Command, [In][Out] ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pString);

		[DispId(26)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		int OpenDrawer();

		[DispId(27)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		int WaitForDrawerClose([In] int BeepTimeout, [In] int BeepFrequency, [In] int BeepDuration, [In] int BeepDelay);

		[DispId(28)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void SOData([In] int Status);

		[DispId(29)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void SODirectIO([In] int EventNumber, [In][Out] ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pString);

		[DispId(30)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void SOError([In] int ResultCode, [In] int ResultCodeExtended, [In] int ErrorLocus, [In][Out] ref int pErrorResponse);

		[DispId(31)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void SOOutputComplete([In] int OutputID);

		[DispId(32)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void SOStatusUpdate([In] int Data);
	}

	/// <summary>
	/// The sink helper implements this interface. DispId 1 is DirectIOEvent and DispId 2 is
	/// StatusUpdateEvent, and these ids identify the incoming events.
	/// </summary>
	[ComImport]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[Guid("81C797A5-D4CA-11D3-A61E-00C0F6B05A9C")]
	public interface _DOPOSDRAWEREvents
	{
		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void DirectIOEvent([In] int EventNumber, [In][Out] ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pString);

		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void StatusUpdateEvent([In] int Data);
	}

	/// <summary>
	/// The ref parameters mirror DirectIOEvent, so a handler can change pData and pString before
	/// the event returns.
	/// </summary>
	[ComVisible(false)]
	public delegate void _DOPOSDRAWEREvents_DirectIOEventEventHandler([In] int EventNumber, [In][Out] ref int pData, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pString);

	/// <summary>
	/// Hidden from COM and assigned to the sink's status field. It receives the Data value as the
	/// control sent it.
	/// </summary>
	[ComVisible(false)]
	public delegate void _DOPOSDRAWEREvents_StatusUpdateEventEventHandler([In] int Data);
}
