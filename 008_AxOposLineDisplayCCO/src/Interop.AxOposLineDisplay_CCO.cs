namespace AxOposLineDisplay_CCO
{

	using System;
	using System.Runtime.InteropServices;
	using System.ComponentModel;
    using Microsoft.Win32;
    using System.Windows.Forms;
	
	/// <summary>
	/// Support for binding to COM object that implements the 'OPOSLineDisplay_CCO' COM object.
	///</summary>
	[AxHost.ClsidAttribute("{ccb90102-b81e-11d2-ab74-0040054c3719}")]
	[DesignTimeVisible(true)]
	public  class AxOPOSLineDisplay : AxHost
	{
        /// <summary>
        /// Null until AttachInterfaces succeeds. Every property and method checks it first and
        /// throws InvalidActiveXStateException while it is null, so no member can reach the device
        /// before the control's handle and ActiveX object exist.
        /// </summary>
        private OposLineDisplay_CCO.IOPOSLineDisplay ocx;  
		
		
		/// <summary>
		/// Kept in a field so the sink object stays reachable for as long as the connection point
		/// refers to it.
		/// </summary>
		private AxOPOSLineDisplayEventMulticaster eventMulticaster;  
		
		
		/// <summary>
		/// Needed by DetachSink to disconnect; it stays null when advising fails.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie;  
		
		/// <summary>
		/// Occurs when events contained in OposLineDisplay_CCO._IOPOSLineDisplayEvents are sent.
		///</summary>
		public event _IOPOSLineDisplayEvents_StatusUpdateEventEventHandler StatusUpdateEvent;
		
		/// <summary>
		/// Occurs when events contained in OposLineDisplay_CCO._IOPOSLineDisplayEvents are sent.
		///</summary>
		public event _IOPOSLineDisplayEvents_DirectIOEventEventHandler DirectIOEvent;
		
		/// <summary>
		/// Creates a new instance of <see cref='AxOposLineDisplay_CCO.AxOPOSLineDisplay'/>.
		///</summary>
		public AxOPOSLineDisplay() : 
				base("ccb90102-b81e-11d2-ab74-0040054c3719")
		{
		}



		/// <summary>
		///Corresponds to the Standard UPOS OpenResult Property.
		///</summary>
		[DispId(49)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int OpenResult
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("OpenResult", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.OpenResult;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS CheckHealthText Property.
		///</summary>
		[DispId(13)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string CheckHealthText
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CheckHealthText", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CheckHealthText;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS Claimed Property.
		///</summary>
		[DispId(14)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Claimed
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("Claimed", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.Claimed;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS DeviceEnabled Property.
		///</summary>
		[DispId(17)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool DeviceEnabled
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("DeviceEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DeviceEnabled;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("DeviceEnabled", AxHost.ActiveXInvokeKind.PropertySet);
				}
				// Enabling requires the device to be opened and claimed first; failure is reported
				// through ResultCode rather than by an exception from this wrapper.
				this.ocx.DeviceEnabled = value;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS FreezeEvents Property.
		///</summary>
		[DispId(18)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool FreezeEvents
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("FreezeEvents", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.FreezeEvents;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("FreezeEvents", AxHost.ActiveXInvokeKind.PropertySet);
				}
				// While true, device events are held back by the control object and delivered once
				// it is set to false.
				this.ocx.FreezeEvents = value;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS ResultCode Property.
		///</summary>
		[DispId(22)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ResultCode
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("ResultCode", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ResultCode;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS ResultCodeExtended Property.
		///</summary>
		[DispId(23)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ResultCodeExtended
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("ResultCodeExtended", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ResultCodeExtended;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS State Property.
		///</summary>
		[DispId(24)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CtlState
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CtlState", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				// Exposed as CtlState rather than State, so the COM State property keeps its
				// meaning; the wrapper name avoids Control members with similar names.
				return this.ocx.State;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS ControlObjectDescription Property.
		///</summary>
		[DispId(25)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string ControlObjectDescription
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("ControlObjectDescription", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ControlObjectDescription;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS ControlObjectVersion Property.
		///</summary>
		[DispId(26)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ControlObjectVersion
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("ControlObjectVersion", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ControlObjectVersion;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS ServiceObjectDescription Property.
		///</summary>
		[DispId(27)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string ServiceObjectDescription
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("ServiceObjectDescription", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ServiceObjectDescription;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS ServiceObjectVersion Property.
		///</summary>
		[DispId(28)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ServiceObjectVersion
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("ServiceObjectVersion", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ServiceObjectVersion;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS DeviceDescription Property.
		///</summary>
		[DispId(29)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string DeviceDescription
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("DeviceDescription", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DeviceDescription;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS DeviceName Property.
		///</summary>
		[DispId(30)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string DeviceName
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("DeviceName", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DeviceName;
			}
		}

		/// <summary>
		///Corresponds to the CCO CapBlink Property.
		///</summary>
		[DispId(50)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CapBlink
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapBlink", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapBlink;
			}
		}

		/// <summary>
		///Corresponds to the CCO CapBrightness Property.
		///</summary>
		[DispId(51)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapBrightness
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapBrightness", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapBrightness;
			}
		}

		/// <summary>
		///Corresponds to the CCO CapCharacterSet Property.
		///</summary>
		[DispId(52)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CapCharacterSet
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapCharacterSet", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapCharacterSet;
			}
		}

		/// <summary>
		///Corresponds to the CCO CapDescriptors Property.
		///</summary>
		[DispId(53)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapDescriptors
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapDescriptors", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapDescriptors;
			}
		}

		/// <summary>
		///Corresponds to the CCO CapHMarquee Property.
		///</summary>
		[DispId(54)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapHMarquee
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapHMarquee", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapHMarquee;
			}
		}

		/// <summary>
		///Corresponds to the CCO CapICharWait Property.
		///</summary>
		[DispId(55)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapICharWait
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapICharWait", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapICharWait;
			}
		}

		/// <summary>
		///Corresponds to the CCO CapVMarquee Property.
		///</summary>
		[DispId(56)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapVMarquee
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapVMarquee", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapVMarquee;
			}
		}

		/// <summary>
		///Corresponds to the CCO CharacterSet Property.
		///</summary>
		[DispId(57)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CharacterSet
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CharacterSet", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CharacterSet;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CharacterSet", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.CharacterSet = value;
			}
		}

		/// <summary>
		///Corresponds to the CCO CharacterSetList Property.
		///</summary>
		[DispId(58)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string CharacterSetList
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CharacterSetList", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CharacterSetList;
			}
		}

		/// <summary>
		///Corresponds to the CCO Columns Property.
		///</summary>
		[DispId(59)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Columns
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("Columns", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.Columns;
			}
		}

		/// <summary>
		///Corresponds to the CCO CurrentWindow Property.
		///</summary>
		[DispId(60)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CurrentWindow
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CurrentWindow", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CurrentWindow;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CurrentWindow", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.CurrentWindow = value;
			}
		}

		/// <summary>
		///Corresponds to the CCO CursorColumn Property.
		///</summary>
		[DispId(61)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CursorColumn
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CursorColumn", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CursorColumn;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CursorColumn", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.CursorColumn = value;
			}
		}

		/// <summary>
		///Corresponds to the CCO CursorRow Property.
		///</summary>
		[DispId(62)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CursorRow
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CursorRow", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CursorRow;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CursorRow", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.CursorRow = value;
			}
		}

		/// <summary>
		///Corresponds to the CCO CursorUpdate Property.
		///</summary>
		[DispId(63)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CursorUpdate
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CursorUpdate", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CursorUpdate;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CursorUpdate", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.CursorUpdate = value;
			}
		}

		/// <summary>
		///Corresponds to the CCO DeviceBrightness Property.
		///</summary>
		[DispId(64)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int DeviceBrightness
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("DeviceBrightness", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DeviceBrightness;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("DeviceBrightness", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.DeviceBrightness = value;
			}
		}

		/// <summary>
		///Corresponds to the CCO DeviceColumns Property.
		///</summary>
		[DispId(65)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int DeviceColumns
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("DeviceColumns", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DeviceColumns;
			}
		}

		/// <summary>
		///Corresponds to the CCO DeviceDescriptors Property.
		///</summary>
		[DispId(66)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int DeviceDescriptors
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("DeviceDescriptors", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DeviceDescriptors;
			}
		}

		/// <summary>
		///Corresponds to the CCO DeviceRows Property.
		///</summary>
		[DispId(67)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int DeviceRows
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("DeviceRows", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DeviceRows;
			}
		}

		/// <summary>
		///Corresponds to the CCO DeviceWindows Property.
		///</summary>
		[DispId(68)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int DeviceWindows
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("DeviceWindows", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DeviceWindows;
			}
		}

		/// <summary>
		///Corresponds to the CCO InterCharacterWait Property.
		///</summary>
		[DispId(69)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int InterCharacterWait
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("InterCharacterWait", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.InterCharacterWait;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("InterCharacterWait", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.InterCharacterWait = value;
			}
		}

		/// <summary>
		///Corresponds to the CCO MarqueeFormat Property.
		///</summary>
		[DispId(70)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int MarqueeFormat
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("MarqueeFormat", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.MarqueeFormat;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("MarqueeFormat", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.MarqueeFormat = value;
			}
		}

		/// <summary>
		///Corresponds to the CCO MarqueeRepeatWait Property.
		///</summary>
		[DispId(71)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int MarqueeRepeatWait
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("MarqueeRepeatWait", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.MarqueeRepeatWait;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("MarqueeRepeatWait", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.MarqueeRepeatWait = value;
			}
		}

		/// <summary>
		///Corresponds to the CCO MarqueeType Property.
		///</summary>
		[DispId(72)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int MarqueeType
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("MarqueeType", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.MarqueeType;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("MarqueeType", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.MarqueeType = value;
			}
		}

		/// <summary>
		///Corresponds to the CCO MarqueeUnitWait Property.
		///</summary>
		[DispId(73)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int MarqueeUnitWait
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("MarqueeUnitWait", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.MarqueeUnitWait;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("MarqueeUnitWait", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.MarqueeUnitWait = value;
			}
		}

		/// <summary>
		///Corresponds to the CCO Rows Property.
		///</summary>
		[DispId(74)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Rows
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("Rows", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.Rows;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS BinaryConversion Property.
		///</summary>
		[DispId(11)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int BinaryConversion
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("BinaryConversion", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.BinaryConversion;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("BinaryConversion", AxHost.ActiveXInvokeKind.PropertySet);
				}
				// This changes how string parameters such as those of DirectIO and DefineGlyph
				// encode binary data, so both sides must agree on it.
				this.ocx.BinaryConversion = value;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS CapPowerReporting Property.
		///</summary>
		[DispId(12)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CapPowerReporting
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapPowerReporting", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapPowerReporting;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS PowerNotify Property.
		///</summary>
		[DispId(20)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int PowerNotify
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("PowerNotify", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PowerNotify;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("PowerNotify", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PowerNotify = value;
			}
		}

		/// <summary>
		///Corresponds to the Standard UPOS PowerState Property.
		///</summary>
		[DispId(21)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int PowerState
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("PowerState", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PowerState;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.6 BlinkRate Property.
		///</summary>
		[DispId(100)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int BlinkRate
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("BlinkRate", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.BlinkRate;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("BlinkRate", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.BlinkRate = value;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.6 CapBlinkRate Property.
		///</summary>
		[DispId(101)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapBlinkRate
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapBlinkRate", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapBlinkRate;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.6 CapCursorType Property.
		///</summary>
		[DispId(102)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CapCursorType
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapCursorType", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapCursorType;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.6 CapCustomGlyph Property.
		///</summary>
		[DispId(103)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapCustomGlyph
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapCustomGlyph", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapCustomGlyph;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.6 CapReadBack Property.
		///</summary>
		[DispId(104)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CapReadBack
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapReadBack", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapReadBack;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.6 CapReverse Property.
		///</summary>
		[DispId(105)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CapReverse
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapReverse", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapReverse;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.6 CursorType Property.
		///</summary>
		[DispId(106)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int CursorType
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CursorType", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CursorType;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CursorType", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.CursorType = value;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.6 CustomGlyphList Property.
		///</summary>
		[DispId(107)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string CustomGlyphList
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CustomGlyphList", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CustomGlyphList;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.6 GlyphHeight Property.
		///</summary>
		[DispId(108)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int GlyphHeight
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("GlyphHeight", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.GlyphHeight;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.6 GlyphWidth Property.
		///</summary>
		[DispId(109)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int GlyphWidth
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("GlyphWidth", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.GlyphWidth;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.7 CapBitmap Property.
		///</summary>
		[DispId(110)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapBitmap
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapBitmap", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapBitmap;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.7 CapMapCharacterSet Property.
		///</summary>
		[DispId(111)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapMapCharacterSet
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapMapCharacterSet", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapMapCharacterSet;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.7 CapScreenMode Property.
		///</summary>
		[DispId(112)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapScreenMode
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapScreenMode", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapScreenMode;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.7 MapCharacterSet Property.
		///</summary>
		[DispId(113)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool MapCharacterSet
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("MapCharacterSet", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.MapCharacterSet;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("MapCharacterSet", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.MapCharacterSet = value;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.7 MaximumX Property.
		///</summary>
		[DispId(114)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int MaximumX
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("MaximumX", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.MaximumX;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.7 MaximumY Property.
		///</summary>
		[DispId(115)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int MaximumY
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("MaximumY", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.MaximumY;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.7 ScreenMode Property.
		///</summary>
		[DispId(116)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ScreenMode
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("ScreenMode", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ScreenMode;
			}
			set
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("ScreenMode", AxHost.ActiveXInvokeKind.PropertySet);
				}
				// Changing the screen mode changes Rows and Columns, so they should be read again
				// afterward.
				this.ocx.ScreenMode = value;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.7 ScreenModeList Property.
		///</summary>
		[DispId(117)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string ScreenModeList
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("ScreenModeList", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ScreenModeList;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.8 CapStatisticsReporting Property.
		///</summary>
		[DispId(39)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapStatisticsReporting
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapStatisticsReporting", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapStatisticsReporting;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.8 CapUpdateStatistics Property.
		///</summary>
		[DispId(40)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapUpdateStatistics
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapUpdateStatistics", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapUpdateStatistics;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.8 CapCompareFirmwareVersion Property.
		///</summary>
		[DispId(44)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapCompareFirmwareVersion
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapCompareFirmwareVersion", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapCompareFirmwareVersion;
			}
		}

		/// <summary>
		///Corresponds to the UPOS v1.8 CapUpdateFirmware Property.
		///</summary>
		[DispId(45)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool CapUpdateFirmware
		{
			get
			{
				if ((this.ocx == null))
				{
					throw new AxHost.InvalidActiveXStateException("CapUpdateFirmware", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.CapUpdateFirmware;
			}
		}



		/// <summary>
		///Corresponds to the UPOS v1.8 UpdateFirmware Method.
		///</summary>
		public virtual int UpdateFirmware(string firmwareFileName)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("UpdateFirmware", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// This can block for a long time while firmware is written; the return value reports
			// only whether the update started or was accepted, and the outcome comes through
			// status events.
			return this.ocx.UpdateFirmware(firmwareFileName);
		}

		/// <summary>
		///Corresponds to the UPOS v1.8 CompareFirmwareVersion Method.
		///</summary>
		public virtual int CompareFirmwareVersion(string firmwareFileName, out int pResult)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("CompareFirmwareVersion", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// pResult is meaningful only when the returned code reports success; the return value
			// is the UPOS result code, not the comparison result.
			return this.ocx.CompareFirmwareVersion(firmwareFileName, out pResult);
		}

		/// <summary>
		///Corresponds to the UPOS v1.8 UpdateStatistics Method.
		///</summary>
		public virtual int UpdateStatistics(string statisticsBuffer)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("UpdateStatistics", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.UpdateStatistics(statisticsBuffer);
		}

		/// <summary>
		///Corresponds to the UPOS v1.8 RetrieveStatistics Method.
		///</summary>
		public virtual int RetrieveStatistics(ref string pStatisticsBuffer)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("RetrieveStatistics", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// The buffer goes in as the list of statistics to read and comes back filled with
			// their values, so the same string serves as input and output.
			return this.ocx.RetrieveStatistics(ref pStatisticsBuffer);
		}

		/// <summary>
		///Corresponds to the UPOS v1.8 ResetStatistics Method.
		///</summary>
		public virtual int ResetStatistics(string statisticsBuffer)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("ResetStatistics", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.ResetStatistics(statisticsBuffer);
		}

		/// <summary>
		///Corresponds to the UPOS v1.7 SetBitmap Method.
		///</summary>
		public virtual int SetBitmap(int bitmapNumber, string fileName, int width, int alignmentX, int alignmentY)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("SetBitmap", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.SetBitmap(bitmapNumber, fileName, width, alignmentX, alignmentY);
		}

		/// <summary>
		///Corresponds to the UPOS v1.7 DisplayBitmap Method.
		///</summary>
		public virtual int DisplayBitmap(string fileName, int width, int alignmentX, int alignmentY)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("DisplayBitmap", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.DisplayBitmap(fileName, width, alignmentX, alignmentY);
		}

		/// <summary>
		///Corresponds to the UPOS v1.6 ReadCharacterAtCursor Method.
		///</summary>
		public virtual int ReadCharacterAtCursor(out int pChar)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("ReadCharacterAtCursor", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// pChar is valid only when the returned result code reports success.
			return this.ocx.ReadCharacterAtCursor(out pChar);
		}

		/// <summary>
		///Corresponds to the UPOS v1.6 DefineGlyph Method.
		///</summary>
		public virtual int DefineGlyph(int glyphCode, string glyph)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("DefineGlyph", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// The glyph string holds the bit pattern and its size follows GlyphHeight and
			// GlyphWidth; how binary is packed depends on BinaryConversion.
			return this.ocx.DefineGlyph(glyphCode, glyph);
		}

		/// <summary>
		///Corresponds to the UPOS v1.6 SetDescriptor Method.
		///</summary>
		public virtual int SetDescriptor(int descriptor, int attribute)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("SetDescriptor", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.SetDescriptor(descriptor, attribute);
		}

		/// <summary>
		///Corresponds to the CCO ScrollText Method.
		///</summary>
		public virtual int ScrollText(int direction, int units)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("ScrollText", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.ScrollText(direction, units);
		}

		/// <summary>
		///Corresponds to the CCO RefreshWindow Method.
		///</summary>
		public virtual int RefreshWindow(int window)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("RefreshWindow", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.RefreshWindow(window);
		}

		/// <summary>
		///Corresponds to the CCO DisplayTextAt Method.
		///</summary>
		public virtual int DisplayTextAt(int row, int column, string data, int attribute)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("DisplayTextAt", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// row and column are zero-based positions within the current window, and the cursor
			// moves past the written text.
			return this.ocx.DisplayTextAt(row, column, data, attribute);
		}

		/// <summary>
		///Corresponds to the Standard UPOS DisplayText Method.
		///</summary>
		public virtual int DisplayText(string data, int attribute)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("DisplayText", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.DisplayText(data, attribute);
		}

		/// <summary>
		///Corresponds to the CCO DestroyWindow Method.
		///</summary>
		public virtual int DestroyWindow()
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("DestroyWindow", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// This destroys the current window, so CurrentWindow changes afterward.
			return this.ocx.DestroyWindow();
		}

		/// <summary>
		///Corresponds to the CCO CreateWindow Method.
		///</summary>
		public virtual int CreateWindow(int viewportRow, int viewportColumn, int viewportHeight, int viewportWidth, int windowHeight, int windowWidth)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("CreateWindow", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// The viewport sets where the window appears on the device and the window size sets
			// the scrollable text area; the window dimensions are expected to be at least those of
			// the viewport.
			return this.ocx.CreateWindow(viewportRow, viewportColumn, viewportHeight, viewportWidth, windowHeight, windowWidth);
		}

		/// <summary>
		///Corresponds to the Standard UPOS ClearText Method.
		///</summary>
		public virtual int ClearText()
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("ClearText", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.ClearText();
		}

		/// <summary>
		///Corresponds to the CCO ClearDescriptors Method.
		///</summary>
		public virtual int ClearDescriptors()
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("ClearDescriptors", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.ClearDescriptors();
		}

		/// <summary>
		///Corresponds to the Standard UPOS ReleaseDevice Method.
		///</summary>
		public virtual int ReleaseDevice()
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("ReleaseDevice", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.ReleaseDevice();
		}

		/// <summary>
		///Corresponds to the Standard UPOS Open Method.
		///</summary>
		public virtual int Open(string deviceName)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("Open", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// All later device calls depend on this succeeding; OpenResult and ResultCode tell why
			// it did not.
			return this.ocx.Open(deviceName);
		}

		/// <summary>
		///Corresponds to the Standard UPOS DirectIO Method.
		///</summary>
		public virtual int DirectIO(int command, ref int pData, ref string pString)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("DirectIO", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// pData and pString are both passed by reference, and the service may read and
			// overwrite them; their meaning depends entirely on command.
			return this.ocx.DirectIO(command, ref pData, ref pString);
		}

		/// <summary>
		///Corresponds to the Standard UPOS Close Method.
		///</summary>
		public virtual int Close()
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("Close", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.Close();
		}

		/// <summary>
		///Corresponds to the Standard UPOS ClaimDevice Method.
		///</summary>
		public virtual int ClaimDevice(int timeout)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("ClaimDevice", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// timeout is in milliseconds, and the call blocks up to that long while another
			// application holds the device.
			return this.ocx.ClaimDevice(timeout);
		}

		/// <summary>
		///Corresponds to the Standard UPOS CheckHealth Method.
		///</summary>
		public virtual int CheckHealth(int level)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("CheckHealth", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.CheckHealth(level);
		}


		/// <summary>
		/// The SO-prefixed members are callbacks that the service object uses to reach the control
		/// object; they are exposed only because they sit on the same COM interface and are not
		/// meant for application code.
		/// </summary>
		public virtual int SOProcessID()
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("SOProcessID", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.SOProcessID();
		}

		/// <summary>
		/// Invoked by the service object to deliver status; it reaches the application as
		/// StatusUpdateEvent through the sink.
		/// </summary>
		public virtual void SOStatusUpdate(int data)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("SOStatusUpdate", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.SOStatusUpdate(data);
		}

		/// <summary>
		/// Placeholder entry on the shared interface; a line display raises no OutputComplete event
		/// through this wrapper.
		/// </summary>
		public virtual void SOOutputCompleteDummy(int outputID)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("SOOutputCompleteDummy", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.SOOutputCompleteDummy(outputID);
		}

		/// <summary>
		/// Placeholder entry like the other Dummy members; no error event is exposed on this
		/// control.
		/// </summary>
		public virtual void SOErrorDummy(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("SOErrorDummy", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.SOErrorDummy(resultCode, resultCodeExtended, errorLocus, ref pErrorResponse);
		}

		/// <summary>
		/// Invoked by the service object; the values reach handlers as DirectIOEvent through the
		/// sink.
		/// </summary>
		public virtual void SODirectIO(int eventNumber, ref int pData, ref string pString)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("SODirectIO", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.SODirectIO(eventNumber, ref pData, ref pString);
		}

		/// <summary>
		/// Placeholder entry; a line display produces no data events.
		/// </summary>
		public virtual void SODataDummy(int status)
		{
			if ((this.ocx == null))
			{
				throw new AxHost.InvalidActiveXStateException("SODataDummy", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.SODataDummy(status);
		}
		
		/// <summary>
		///Called by the control when it creates its event sink.
		///</summary>
		protected override void CreateSink()
		{
			try
			{
				// The multicaster holds a reference back to this control so that incoming COM
				// events can be routed to the Raise methods below.
				this.eventMulticaster = new AxOPOSLineDisplayEventMulticaster(this);
				// The multicaster is created before the cookie because the connection point needs
				// a live sink to advise; any failure is swallowed, leaving the control usable but
				// silent, with no StatusUpdateEvent or DirectIOEvent ever raised.
				this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(OposLineDisplay_CCO._IOPOSLineDisplayEvents));
			}
			catch (Exception)
			{
			}
		}

		
		/// <summary>
		///Called by the control when it frees its event sink.
		///</summary>
		protected override void DetachSink()
		{
			try
			{
				// If CreateSink failed, cookie is still null and this throws a
				// NullReferenceException, which the empty catch absorbs so teardown of the host
				// can continue.
				this.cookie.Disconnect();
			}
			catch (Exception)
			{
			}
		}

		
		/// <summary>
		///Called by the control to expose interfaces of its ActiveX control.
		///</summary>
		protected override void AttachInterfaces()
		{
			try
			{
				// The cast fails unless the hosted object implements IOPOSLineDisplay; the
				// exception is swallowed, so ocx stays null and every member then throws
				// InvalidActiveXStateException instead of failing here.
				this.ocx = ((OposLineDisplay_CCO.IOPOSLineDisplay)(this.GetOcx()));
			}
			catch (Exception)
			{
			}
		}

		
		/// <summary>
		///Called by the control to raise the event.
		///</summary>
		internal void RaiseOnStatusUpdateEvent(object sender, _IOPOSLineDisplayEvents_StatusUpdateEventEvent e)
		{
			// The handler list is read twice, so a handler removed on another thread between the
			// test and the call could leave a null delegate; in practice events arrive on the
			// control's UI thread.
			if ((StatusUpdateEvent != null))
			{
				StatusUpdateEvent(sender, e);
			}
		}

		
		/// <summary>
		///Called by the control to raise the event.
		///</summary>
		internal void RaiseOnDirectIOEvent(object sender, _IOPOSLineDisplayEvents_DirectIOEventEvent e)
		{
			// Same null test as for StatusUpdateEvent; the DirectIO payload travels in e, so any
			// change a handler makes there reaches the caller only if the multicaster copies it
			// back.
			if ((DirectIOEvent != null))
			{
				DirectIOEvent(sender, e);
			}
		}
	}
}
