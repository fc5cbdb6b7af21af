/*
 * Wraps a COM text-display control in a Windows Forms AxHost so .NET code can place it on a form
 * and call it like a managed control. The constructor names the control's class id; AxHost then
 * calls AttachInterfaces, which stores the control's _DOPOSDISP interface in ocx, and CreateSink,
 * which connects an event sink. Every property and method checks that ocx is non-null, throws
 * InvalidActiveXStateException if it is not, and otherwise forwards the call unchanged, so nothing
 * works until AttachInterfaces has succeeded. Events run the other way: the connection kept in
 * cookie delivers them to eventMulticaster, which receives this wrapper when it is built, and
 * RaiseOnDirectIOEvent hands a DirectIOEvent to subscribers. DetachSink disconnects the cookie
 * when AxHost tears the sink down.
 */
using System;
using System.Runtime.InteropServices;
using System.ComponentModel;
using System.Windows.Forms;

namespace AxOPOSDISPLib
{
    /// <summary>
    /// AxHost uses this class id to find the COM control it hosts. The constructor passes the same
    /// id to the base class, so if either one changes, the two must still match. DefaultEvent makes
    /// DirectIOEvent the event the form designer offers first.
    /// </summary>
    [AxHost.Clsid("{ce3694e3-0fc2-11d0-8370-444553540000}")]
	[DesignTimeVisible(true), DefaultEvent("DirectIOEvent")]
	public class AxOPOSDISP : AxHost
	{
        /// <summary>
        /// This is the typed link to the hosted control. It stays null until AttachInterfaces
        /// succeeds. Every member tests it first, so a call made before attachment fails with
        /// InvalidActiveXStateException that names the member, not with a NullReferenceException.
        /// </summary>
        private OPOSDISPLib._DOPOSDISP ocx = null;
        /// <summary>
        /// This object is registered with the control as the event sink. It is created in
        /// CreateSink and receives this wrapper at construction.
        /// </summary>
        private AxOPOSDISPEventMulticaster eventMulticaster = null;
		/// <summary>
		/// This holds the connection between ocx and eventMulticaster for the _DOPOSDISPEvents
		/// interface. DetachSink needs it to disconnect. It stays null if CreateSink fails.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie = null;

	    /// <summary>
	    /// The id is given here without braces. It must name the same control as the Clsid
	    /// attribute on the class.
	    /// </summary>
	    public AxOPOSDISP() : base("ce3694e3-0fc2-11d0-8370-444553540000")
        {
            // This registers AboutBox as the handler AxHost calls for its about-box command.
            // Because AboutBox checks ocx, using that command before the control is attached
            // throws instead of showing anything.
            SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }
		#region Properties
		/// <summary>
		/// Every property here carries a dispatch id and is hidden from designer serialization. The
		/// form designer therefore writes none of these values into generated code, and they are
		/// only read or written at run time, once the control exists.
		/// </summary>
		[DispId(1), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Claimed
		{
			get
			{
				// The guard comes before any use of ocx. A read before attachment fails with an
				// exception that names this property and the PropertyGet kind.
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("Claimed", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.Claimed;
			}
			set
			{
				// The setter repeats the getter's guard but reports PropertySet, so a failed write
				// can be told apart from a failed read.
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("Claimed", AxHost.ActiveXInvokeKind.PropertySet);
                // The value goes to the control as given. This wrapper checks no range or state,
                // so any rule on when a write is accepted belongs to the control itself.
                ocx.Claimed = value;
			}
		}
		[DispId(2), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool DeviceEnabled
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DeviceEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.DeviceEnabled;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DeviceEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.DeviceEnabled = value;
			}
		}
		/// <summary>
		/// This is exposed as CtlState but reads and writes the control's State member in both
		/// directions. Renaming either side breaks the link between them.
		/// </summary>
		[DispId(3), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CtlState
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CtlState", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.State;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CtlState", AxHost.ActiveXInvokeKind.PropertySet);
                // Writes are forwarded like reads. The wrapper does not decide which of these
                // values the control treats as read-only.
                ocx.State = value;
			}
		}
		[DispId(4), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ResultCode
		{
			get
			{
				// Like every getter, this returns the control's current value. Nothing is cached
				// here, so each read is a fresh call into the control.
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("ResultCode", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.ResultCode;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("ResultCode", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.ResultCode = value;
			}
		}
		[DispId(5), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ResultCodeExtended
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("ResultCodeExtended", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.ResultCodeExtended;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("ResultCodeExtended", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.ResultCodeExtended = value;
			}
		}
		/// <summary>
		/// String values pass through as they are. The only null check in this wrapper is on ocx,
		/// never on the value being assigned.
		/// </summary>
		[DispId(6), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string ControlObjectDescription
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("ControlObjectDescription", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.ControlObjectDescription;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("ControlObjectDescription", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.ControlObjectDescription = value;
			}
		}
		[DispId(7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ControlObjectVersion
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("ControlObjectVersion", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.ControlObjectVersion;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("ControlObjectVersion", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.ControlObjectVersion = value;
			}
		}
		[DispId(8), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string ServiceObjectDescription
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("ServiceObjectDescription", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.ServiceObjectDescription;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("ServiceObjectDescription", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.ServiceObjectDescription = value;
			}
		}
		[DispId(9), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ServiceObjectVersion
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("ServiceObjectVersion", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.ServiceObjectVersion;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("ServiceObjectVersion", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.ServiceObjectVersion = value;
			}
		}
		[DispId(10), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string DeviceDescription
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DeviceDescription", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.DeviceDescription;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DeviceDescription", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.DeviceDescription = value;
			}
		}
		[DispId(11), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string DeviceName
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DeviceName", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.DeviceName;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DeviceName", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.DeviceName = value;
			}
		}
		[DispId(12), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string CheckHealthText
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CheckHealthText", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.CheckHealthText;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CheckHealthText", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.CheckHealthText = value;
			}
		}
		/// <summary>
		/// This forwards only to the control's own FreezeEvents member. It changes nothing on
		/// cookie or eventMulticaster, which stay connected whatever value is set.
		/// </summary>
		[DispId(13), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool FreezeEvents
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("FreezeEvents", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.FreezeEvents;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("FreezeEvents", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.FreezeEvents = value;
			}
		}
		/// <summary>
		/// The capability properties keep the types the interface declares. CapBlink and
		/// CapCharacterSet are int, while CapBrightness, CapDescriptors, CapHMarquee, CapVMarquee
		/// and CapICharWait are bool, so they cannot be handled as one uniform set.
		/// </summary>
		[DispId(14), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CapBlink
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CapBlink", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.CapBlink;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CapBlink", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.CapBlink = value;
			}
		}
		[DispId(15), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapBrightness
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CapBrightness", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.CapBrightness;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CapBrightness", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.CapBrightness = value;
			}
		}
		[DispId(16), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapDescriptors
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CapDescriptors", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.CapDescriptors;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CapDescriptors", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.CapDescriptors = value;
			}
		}
		[DispId(17), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapHMarquee
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CapHMarquee", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.CapHMarquee;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CapHMarquee", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.CapHMarquee = value;
			}
		}
		[DispId(18), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapVMarquee
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CapVMarquee", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.CapVMarquee;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CapVMarquee", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.CapVMarquee = value;
			}
		}
		[DispId(19), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapICharWait
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CapICharWait", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.CapICharWait;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CapICharWait", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.CapICharWait = value;
			}
		}
		[DispId(20), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CapCharacterSet
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CapCharacterSet", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.CapCharacterSet;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CapCharacterSet", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.CapCharacterSet = value;
			}
		}
		/// <summary>
		/// CharacterSet is an int, but CharacterSetList is a string. The wrapper does not parse the
		/// list or check a new CharacterSet against it.
		/// </summary>
		[DispId(21), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CharacterSet
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CharacterSet", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.CharacterSet;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CharacterSet", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.CharacterSet = value;
			}
		}
		[DispId(22), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string CharacterSetList
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CharacterSetList", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.CharacterSetList;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CharacterSetList", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.CharacterSetList = value;
			}
		}
		[DispId(23), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int DeviceBrightness
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DeviceBrightness", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.DeviceBrightness;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DeviceBrightness", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.DeviceBrightness = value;
			}
		}
		/// <summary>
		/// DeviceColumns and DeviceRows are separate dispatch members from Columns and Rows. This
		/// wrapper keeps no relation between the two pairs, and each forwards on its own.
		/// </summary>
		[DispId(24), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int DeviceColumns
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DeviceColumns", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.DeviceColumns;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DeviceColumns", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.DeviceColumns = value;
			}
		}
		[DispId(25), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int DeviceDescriptors
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DeviceDescriptors", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.DeviceDescriptors;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DeviceDescriptors", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.DeviceDescriptors = value;
			}
		}
		[DispId(26), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int DeviceRows
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DeviceRows", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.DeviceRows;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DeviceRows", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.DeviceRows = value;
			}
		}
		/// <summary>
		/// CurrentWindow is forwarded as a plain int. Nothing here compares it with DeviceWindows
		/// or with windows made through CreateWindow.
		/// </summary>
		[DispId(27), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CurrentWindow
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CurrentWindow", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.CurrentWindow;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CurrentWindow", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.CurrentWindow = value;
			}
		}
		[DispId(28), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Rows
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("Rows", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.Rows;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("Rows", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.Rows = value;
			}
		}
		[DispId(29), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Columns
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("Columns", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.Columns;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("Columns", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.Columns = value;
			}
		}
		[DispId(30), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CursorRow
		{
			get
			{
				// The cursor position is read from the control every time. Setting CursorRow and
				// CursorColumn makes two separate calls, with no step that applies them together.
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CursorRow", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.CursorRow;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CursorRow", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.CursorRow = value;
			}
		}
		[DispId(31), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CursorColumn
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CursorColumn", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.CursorColumn;
            }
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CursorColumn", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.CursorColumn = value;
			}
		}
		/// <summary>
		/// This bool is forwarded unchanged. The wrapper does not itself tie it to the CursorRow or
		/// CursorColumn setters.
		/// </summary>
		[DispId(32), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CursorUpdate
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CursorUpdate", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.CursorUpdate;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("CursorUpdate", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.CursorUpdate = value;
			}
		}
		/// <summary>
		/// The marquee settings are all plain int pass-throughs. No combination is checked here, so
		/// any order they need to be set in is the control's concern.
		/// </summary>
		[DispId(33), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int MarqueeType
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("MarqueeType", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.MarqueeType;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("MarqueeType", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.MarqueeType = value;
			}
		}
		[DispId(34), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int MarqueeUnitWait
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("MarqueeUnitWait", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.MarqueeUnitWait;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("MarqueeUnitWait", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.MarqueeUnitWait = value;
			}
		}
		[DispId(35), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int MarqueeRepeatWait
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("MarqueeRepeatWait", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.MarqueeRepeatWait;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("MarqueeRepeatWait", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.MarqueeRepeatWait = value;
			}
		}
		/// <summary>
		/// This is forwarded like the marquee waits. The wrapper does not compare it with
		/// CapICharWait before writing.
		/// </summary>
		[DispId(36), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int InterCharacterWait
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("InterCharacterWait", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.InterCharacterWait;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("InterCharacterWait", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.InterCharacterWait = value;
			}
		}
		[DispId(37), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int MarqueeFormat
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("MarqueeFormat", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.MarqueeFormat;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("MarqueeFormat", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.MarqueeFormat = value;
			}
		}
		[DispId(38), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int DeviceWindows
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DeviceWindows", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.DeviceWindows;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DeviceWindows", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.DeviceWindows = value;
			}
		}
		/// <summary>
		/// Dispatch ids need not be contiguous. This class never looks any of them up itself; it
		/// only attaches them to the matching members.
		/// </summary>
		[DispId(55), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int BinaryConversion
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("BinaryConversion", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.BinaryConversion;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("BinaryConversion", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.BinaryConversion = value;
			}
		}
		/// <summary>
		/// This is an int pass-through like the rest, read and written through the same ocx guard.
		/// </summary>
		[DispId(56), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int DataCount
		{
			get
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DataCount", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.DataCount;
			}
			set
			{
				if( ocx == null )
					throw new AxHost.InvalidActiveXStateException("DataCount", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.DataCount = value;
			}
		}

		#endregion

		#region Methods
        /// <summary>
        /// AxHost also reaches this method through the delegate set in the constructor. It checks
        /// ocx like every other member and reports MethodInvoke.
        /// </summary>
        public virtual void AboutBox()
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            ocx.AboutBox();
        }
		/// <summary>
		/// The methods have the same guard-then-forward shape as the properties and report
		/// MethodInvoke. Whatever int the control returns is handed back unchanged; no value is
		/// checked or turned into an exception here, so callers must inspect the result themselves.
		/// </summary>
		public virtual int SetDescriptor(int descriptor, int attribute)
		{
			if( ocx == null )
				throw new AxHost.InvalidActiveXStateException("SetDescriptor", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.SetDescriptor(descriptor,attribute);
		}
		public virtual int ClearDescriptors()
		{
			if( ocx == null )
				throw new AxHost.InvalidActiveXStateException("ClearDescriptors", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.ClearDescriptors();
		}
		/// <summary>
		/// Both ints are forwarded in order. Passing them the other way round still compiles, so
		/// argument order is the only thing that tells direction from units.
		/// </summary>
		public virtual int ScrollText(int direction, int units)
		{
			if( ocx == null )
				throw new AxHost.InvalidActiveXStateException("ScrollText", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.ScrollText(direction,units);
		}
		/// <summary>
		/// The window number goes to the control as given. Nothing here checks it against
		/// DeviceWindows or CurrentWindow.
		/// </summary>
		public virtual int RefreshWindow(int window)
		{
			if( ocx == null )
				throw new AxHost.InvalidActiveXStateException("RefreshWindow", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.RefreshWindow(window);
		}
		public virtual int ClearText()
		{
			if( ocx == null )
				throw new AxHost.InvalidActiveXStateException("ClearText", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.ClearText();
		}
		/// <summary>
		/// The arguments keep their positions: row, column, text, attribute. Row and column are not
		/// checked against Rows, Columns, DeviceRows or DeviceColumns here.
		/// </summary>
		public virtual int DisplayTextAt(int row, int column, string data, int attribute)
		{
			if( ocx == null )
				throw new AxHost.InvalidActiveXStateException("DisplayTextAt", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.DisplayTextAt(row,column,data,attribute);
		}
		/// <summary>
		/// Unlike DisplayTextAt, this takes no position. Where the text lands is decided by the
		/// control, not by anything tracked in this wrapper.
		/// </summary>
		public virtual int DisplayText(string data, int attribute)
		{
			if( ocx == null )
				throw new AxHost.InvalidActiveXStateException("DisplayText", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.DisplayText(data,attribute);
		}
		public virtual int DestroyWindow()
		{
			if( ocx == null )
				throw new AxHost.InvalidActiveXStateException("DestroyWindow", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.DestroyWindow();
		}
		/// <summary>
		/// Six ints are forwarded by position. Swapping height and width, or windowHeight and
		/// windowWidth, still compiles but changes the meaning, and no check here compares them
		/// with the device size properties.
		/// </summary>
		public virtual int CreateWindow(int row, int column, int height, int width, int windowHeight, int windowWidth)
		{
			if( ocx == null )
				throw new AxHost.InvalidActiveXStateException("CreateWindow", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.CreateWindow(row,column,height,width,windowHeight,windowWidth);
		}
		/// <summary>
		/// This returns nothing, unlike DirectIO. Because pData and pString are ref, any values the
		/// control writes back are visible to the caller once the call returns.
		/// </summary>
		public virtual void SODirectIO(int eventNumber, ref int pData, ref string pString)
		{
			if( ocx == null )
				throw new AxHost.InvalidActiveXStateException("SODirectIO", AxHost.ActiveXInvokeKind.MethodInvoke);
            ocx.SODirectIO(eventNumber,ref pData,ref pString);
		}
		/// <summary>
		/// The ref arguments work as in SODirectIO, and the int result is also returned unchanged.
		/// A caller therefore gets three outputs from one call.
		/// </summary>
		public virtual int DirectIO(int command, ref int pData, ref string pString)
		{
			if( ocx == null )
				throw new AxHost.InvalidActiveXStateException("DirectIO", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.DirectIO(command,ref pData,ref pString);
		}
		public virtual int CheckHealth(int level)
		{
			if( ocx == null )
				throw new AxHost.InvalidActiveXStateException("CheckHealth", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.CheckHealth(level);
		}
		/// <summary>
		/// Close, Release, Claim and Open are forwarded one to one. This wrapper records no open or
		/// claimed state and enforces no order among these calls.
		/// </summary>
		public virtual int Close()
		{
			if( ocx == null )
				throw new AxHost.InvalidActiveXStateException("Close", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.Close();
		}
		public virtual int Release()
		{
			if( ocx == null )
				throw new AxHost.InvalidActiveXStateException("Release", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.Release();
		}
		/// <summary>
		/// The timeout is passed through as a plain int, with no conversion or range check.
		/// </summary>
		public virtual int Claim(int timeout)
		{
			if( ocx == null )
				throw new AxHost.InvalidActiveXStateException("Claim", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.Claim(timeout);
		}
		/// <summary>
		/// The name is forwarded as given. The ocx guard still applies, so Open fails before the
		/// control is attached like every other call.
		/// </summary>
		public virtual int Open(string deviceName)
		{
			if( ocx == null )
				throw new AxHost.InvalidActiveXStateException("Open", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.Open(deviceName);
		}

		#endregion
		/// <summary>
		/// AxHost calls this to hook up events. It passes ocx as the event source, so it relies on
		/// AttachInterfaces having set ocx already. Any exception is swallowed, which can leave
		/// cookie null; then no events reach this wrapper, and no error is shown.
		/// </summary>
		protected override void CreateSink()
		{
            // Create an instance of the EventMulticaster and hook it up.
  			try
			{
                // The multicaster must exist before the cookie is made, because the cookie
                // registers it as the sink object.
                eventMulticaster = new AxOPOSDISPEventMulticaster(this);
                // The cookie finds the control's connection point for _DOPOSDISPEvents and
                // registers eventMulticaster with it. It is kept so DetachSink can undo the
                // registration.
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(OPOSDISPLib._DOPOSDISPEvents));
            }
			catch(Exception)
			{
			}
		}

		/// <summary>
		/// AxHost calls this to undo CreateSink. If CreateSink failed and cookie is still null, the
		/// Disconnect call throws and the catch absorbs it, so teardown goes on.
		/// </summary>
		protected override void DetachSink()
		{
			try
			{
				cookie.Disconnect();
			}
			catch(Exception)
			{
			}
		}
		/// <summary>
		/// AxHost calls this once the COM object exists. Casting to _DOPOSDISP asks the object for
		/// that interface; if the cast throws, the catch leaves ocx null. From then on, every
		/// property and method throws InvalidActiveXStateException rather than this method failing.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
                ocx = (OPOSDISPLib._DOPOSDISP)this.GetOcx();
            }
			catch(Exception)
			{
			}
		}
		#region Events
        /// <summary>
        /// This is the only event the wrapper exposes. The class attribute also makes it the
        /// designer's default event.
        /// </summary>
        public event _DOPOSDISPEvents_DirectIOEventEventHandler DirectIOEvent;

        /// <summary>
        /// Being internal, this can only be called from code in this assembly. When no handler is
        /// attached, the null check skips the call. Otherwise sender and e go to the handlers
        /// unchanged, with this wrapper adding nothing.
        /// </summary>
        internal void RaiseOnDirectIOEvent(object sender, _DOPOSDISPEvents_DirectIOEventEvent e)
        {
            if (DirectIOEvent != null)
                DirectIOEvent(sender, e);
        }
		#endregion
	}
}
