/*
 * Wraps a COM scale control in a Windows Forms AxHost so .NET code can place it on a form and call
 * it like any other control. AxHost calls AttachInterfaces to put the underlying COM object into
 * the ocx field. From then on, every property and method forwards directly to that object, and
 * each one throws InvalidActiveXStateException while ocx is still null. CreateSink binds a new
 * event multicaster to this wrapper and connects it to the control's _DScaleEvents connection
 * point, and DetachSink disconnects it through the saved cookie. Four public events keep their
 * handlers in private delegate fields that are updated without locks, and the internal RaiseOn
 * methods invoke whatever handlers those fields hold.
 */
namespace AxSCALELib
{
    /// <summary>
    /// The class identifier in this attribute matches the string passed to the base constructor, so
    /// change both together if the hosted COM class changes. DefaultEvent makes DirectIOEvent the
    /// handler the designer generates on a double-click, and DesignTimeVisible lets the control
    /// appear in designer surfaces.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{83029fa3-4740-11cf-88f3-02608ca3be43}")]
    [System.ComponentModel.DefaultEvent("DirectIOEvent")]
    [System.ComponentModel.DesignTimeVisible(true)]
    public class AxScale : AxHost
    {
        /// <summary>
        /// Typed reference to the hosted COM object, assigned only in AttachInterfaces. It stays
        /// null until AxHost calls that method, and it also stays null if the cast there fails.
        /// Every member checks it before forwarding, so a null value turns each call into an
        /// InvalidActiveXStateException rather than a NullReferenceException.
        /// </summary>
        private SCALELib._DScale ocx;
        /// <summary>
        /// Sink object passed to the COM connection point in CreateSink; it receives this wrapper
        /// in its constructor. Keeping it in a field holds a reference to it for as long as the
        /// wrapper lives.
        /// </summary>
        private AxSCALELib.AxScaleEventMulticaster eventMulticaster;
        /// <summary>
        /// Handle returned by ConnectionPointCookie in CreateSink; DetachSink calls Disconnect on
        /// it. It remains null if CreateSink never ran or threw before assigning it.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// Backing delegates for the four public events. The add and remove accessors replace them
        /// atomically, and the RaiseOn methods invoke them. A null field means no handler is
        /// subscribed.
        /// </summary>
        private _DScaleEvents_DirectIOEventEventHandler DirectIOEventEvent;
        private _DScaleEvents_DataEventEventHandler DataEventEvent;
        private _DScaleEvents_ErrorEventEventHandler ErrorEventEvent;
        private _DScaleEvents_StatusUpdateEventEventHandler StatusUpdateEventEvent;
        /// <summary>
        /// Hands the class identifier string to AxHost, which creates the COM object from it later.
        /// Nothing else is set up here, because ocx is filled only when AxHost calls
        /// AttachInterfaces.
        /// </summary>
        public AxScale() : base("83029fa3-4740-11cf-88f3-02608ca3be43")
        {
        }
        /// <summary>
        /// Properties from here on carry consecutive dispatch ids 1 through 40 and are hidden from
        /// designer serialization. The form designer therefore writes none of their values into
        /// generated initialization code, and they take effect only when set through code on a live
        /// control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string CheckHealthText
        {
            // Every getter follows this shape. With ocx null, it throws
            // InvalidActiveXStateException naming the property and PropertyGet. Otherwise it
            // returns whatever the COM object reports, with no caching or conversion on this side.
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckHealthText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.CheckHealthText;
            }
            // Setters mirror the getters: the same null check with PropertySet as the invoke kind,
            // then the value goes straight to the COM object. No range or null check happens here,
            // so any rejection comes from the COM side.
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckHealthText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.CheckHealthText = value;
            }
        }
        /// <summary>
        /// The value is never stored in the wrapper. Each read crosses into the COM object, so it
        /// reflects whatever that object returns at that moment.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool Claimed
        {
            get
            {
                // Reading this before AxHost has attached the COM object throws at this line, with
                // Claimed and PropertyGet in the exception, before any COM call is attempted.
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Claimed", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.Claimed;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Claimed", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.Claimed = value;
            }
        }
        /// <summary>
        /// A bool on the .NET side. Its conversion across the COM boundary is set by the
        /// SCALELib._DScale interop type, not by anything in this wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool DeviceEnabled
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.DeviceEnabled;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.DeviceEnabled = value;
            }
        }
        /// <summary>
        /// Forwarded to the COM property of the same name only. This wrapper's event fields and
        /// RaiseOn methods never read it, so setting it does not stop RaiseOn calls from invoking
        /// handlers.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool FreezeEvents
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FreezeEvents", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.FreezeEvents;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FreezeEvents", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.FreezeEvents = value;
            }
        }
        /// <summary>
        /// Both accessors exist on every property, including ones a caller might expect to be
        /// read-only such as this one. Whether a set is accepted is decided entirely by the COM
        /// object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int ResultCode
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResultCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.ResultCode;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResultCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.ResultCode = value;
            }
        }
        /// <summary>
        /// Separate COM member from ResultCode, with its own dispatch id. The two are read
        /// independently, so reading one does not refresh or reset the other.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int ResultCodeExtended
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResultCodeExtended", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.ResultCodeExtended;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResultCodeExtended", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.ResultCodeExtended = value;
            }
        }
        /// <summary>
        /// The public name differs from the COM member it reaches: CtlState reads and writes
        /// ocx.State. The exception text also says CtlState, so search for State when tracing into
        /// the interop interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int CtlState
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                // The only place in the wrapper where the forwarded member name differs from the
                // property name.
                return ocx.State;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.State = value;
            }
        }
        /// <summary>
        /// String properties pass null or empty values through unchanged in both directions; the
        /// wrapper supplies no default text.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string ControlObjectDescription
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ControlObjectDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.ControlObjectDescription;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ControlObjectDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.ControlObjectDescription = value;
            }
        }
        /// <summary>
        /// Version properties are plain ints here. Any packing of parts into the number is defined
        /// by the COM object, not decoded by this wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int ControlObjectVersion
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ControlObjectVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.ControlObjectVersion;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ControlObjectVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.ControlObjectVersion = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string ServiceObjectDescription
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ServiceObjectDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.ServiceObjectDescription;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ServiceObjectDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.ServiceObjectDescription = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int ServiceObjectVersion
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ServiceObjectVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.ServiceObjectVersion;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ServiceObjectVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.ServiceObjectVersion = value;
            }
        }
        /// <summary>
        /// DeviceDescription and DeviceName are distinct COM members with dispatch ids 12 and 13;
        /// each forwards only to its own counterpart.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string DeviceDescription
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.DeviceDescription;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.DeviceDescription = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string DeviceName
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.DeviceName;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.DeviceName = value;
            }
        }
        /// <summary>
        /// WeightUnits (dispatch id 14) and WeightUnit (dispatch id 18) are two separate COM
        /// properties with near-identical names, each forwarding to its own member. Take care not
        /// to swap them when editing callers.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int WeightUnits
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WeightUnits", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.WeightUnits;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WeightUnits", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.WeightUnits = value;
            }
        }
        /// <summary>
        /// An int passed through untouched. The wrapper does no scaling, so whatever unit or
        /// resolution the COM object uses reaches the caller as is.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int MaximumWeight
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MaximumWeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.MaximumWeight;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MaximumWeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.MaximumWeight = value;
            }
        }
        /// <summary>
        /// CapDisplay (id 16) and CapDisplayText (id 31) are separate members; changing one here
        /// has no effect on the other.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool CapDisplay
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapDisplay", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.CapDisplay;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapDisplay", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.CapDisplay = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int BinaryConversion
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BinaryConversion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.BinaryConversion;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BinaryConversion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.BinaryConversion = value;
            }
        }
        /// <summary>
        /// See WeightUnits above: this singular form has its own dispatch id and COM member.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int WeightUnit
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WeightUnit", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.WeightUnit;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WeightUnit", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.WeightUnit = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int PowerState
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PowerState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.PowerState;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PowerState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.PowerState = value;
            }
        }
        /// <summary>
        /// Like the other int properties, the raw COM value is returned with no mapping to an enum,
        /// so callers compare against the numeric values the COM object defines.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int ScaleLiveWeight
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ScaleLiveWeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.ScaleLiveWeight;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ScaleLiveWeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.ScaleLiveWeight = value;
            }
        }
        /// <summary>
        /// StatusNotify and PowerNotify are forwarded independently. Neither one changes which
        /// handlers the wrapper's own StatusUpdateEvent field holds.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int StatusNotify
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StatusNotify", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.StatusNotify;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StatusNotify", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.StatusNotify = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool AutoDisable
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AutoDisable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.AutoDisable;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AutoDisable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.AutoDisable = value;
            }
        }
        /// <summary>
        /// The Cap properties that follow are forwarded like the rest. Nothing in this wrapper
        /// checks them before calling the matching methods, such as CompareFirmwareVersion or
        /// UpdateFirmware.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool CapCompareFirmwareVersion
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapCompareFirmwareVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.CapCompareFirmwareVersion;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapCompareFirmwareVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.CapCompareFirmwareVersion = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int CapPowerReporting
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapPowerReporting", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.CapPowerReporting;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapPowerReporting", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.CapPowerReporting = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool CapStatisticsReporting
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapStatisticsReporting", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.CapStatisticsReporting;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapStatisticsReporting", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.CapStatisticsReporting = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool CapUpdateFirmware
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapUpdateFirmware", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.CapUpdateFirmware;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapUpdateFirmware", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.CapUpdateFirmware = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool CapUpdateStatistics
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapUpdateStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.CapUpdateStatistics;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapUpdateStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.CapUpdateStatistics = value;
            }
        }
        /// <summary>
        /// Read from the COM object on every access, so a value read before a call such as
        /// ClearInput is not updated unless it is read again.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int DataCount
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.DataCount;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.DataCount = value;
            }
        }
        /// <summary>
        /// Forwarded only. The wrapper's DataEvent subscription list is independent of this flag,
        /// so adding or removing a handler never changes it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool DataEventEnabled
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataEventEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.DataEventEnabled;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataEventEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.DataEventEnabled = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int PowerNotify
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PowerNotify", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.PowerNotify;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PowerNotify", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.PowerNotify = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool CapDisplayText
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapDisplayText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.CapDisplayText;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapDisplayText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.CapDisplayText = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool CapPriceCalculating
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapPriceCalculating", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.CapPriceCalculating;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapPriceCalculating", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.CapPriceCalculating = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool CapStatusUpdate
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapStatusUpdate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.CapStatusUpdate;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapStatusUpdate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.CapStatusUpdate = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool CapTareWeight
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapTareWeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.CapTareWeight;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapTareWeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.CapTareWeight = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool CapZeroScale
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapZeroScale", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.CapZeroScale;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapZeroScale", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.CapZeroScale = value;
            }
        }
        /// <summary>
        /// Forwarded as a bool; the wrapper itself always calls the COM methods synchronously,
        /// whatever this value is.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool AsyncMode
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AsyncMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.AsyncMode;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AsyncMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.AsyncMode = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int MaxDisplayTextChars
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MaxDisplayTextChars", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.MaxDisplayTextChars;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MaxDisplayTextChars", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.MaxDisplayTextChars = value;
            }
        }
        /// <summary>
        /// Int like the other weight members. It is passed through without conversion, so it shares
        /// the units of whatever the COM object uses.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int TareWeight
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TareWeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.TareWeight;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TareWeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.TareWeight = value;
            }
        }
        /// <summary>
        /// UnitPrice and SalesPrice are the only decimal members. Values pass through with no
        /// rounding or scaling in this wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual decimal UnitPrice
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnitPrice", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.UnitPrice;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnitPrice", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.UnitPrice = value;
            }
        }
        /// <summary>
        /// Forwarded like UnitPrice. The wrapper computes nothing from UnitPrice or any weight; it
        /// only reads what the COM object returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual decimal SalesPrice
        {
            get
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SalesPrice", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet); }
                return ocx.SalesPrice;
            }
            set
            {
                if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SalesPrice", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet); }
                ocx.SalesPrice = value;
            }
        }
        /// <summary>
        /// Custom add and remove accessors make subscription lock-free. The same pattern repeats
        /// for DataEvent, ErrorEvent and StatusUpdateEvent, each on its own backing field.
        /// </summary>
        public event _DScaleEvents_DirectIOEventEventHandler DirectIOEvent
        {
            add
            {
                // Starts from one read of the field. Every later retry instead uses the value
                // CompareExchange returns, so the field is not reread in the loop.
                _DScaleEvents_DirectIOEventEventHandler directIOEventEventHandler = DirectIOEventEvent;
                _DScaleEvents_DirectIOEventEventHandler snapshot;
                do
                {
                    snapshot = directIOEventEventHandler;
                    // Delegate.Combine builds a new invocation list with value appended to the
                    // snapshot. Delegates are immutable, so the snapshot other threads may be
                    // invoking is never modified. Combining with a null value returns the snapshot
                    // unchanged.
                    _DScaleEvents_DirectIOEventEventHandler updated = (_DScaleEvents_DirectIOEventEventHandler)System.Delegate.Combine(snapshot, value);
                    // Stores the new list only if the field still holds the snapshot. Otherwise it
                    // returns the newer value, which becomes the next snapshot. Example: thread A
                    // reads null, thread B stores H1, A's exchange fails and returns H1, and A
                    // retries from H1, so both handlers survive.
                    directIOEventEventHandler = System.Threading.Interlocked.CompareExchange(ref DirectIOEventEvent, updated, snapshot);
                }
                while ((object)directIOEventEventHandler != snapshot);
            }
            remove
            {
                _DScaleEvents_DirectIOEventEventHandler directIOEventEventHandler = DirectIOEventEvent;
                _DScaleEvents_DirectIOEventEventHandler snapshot;
                do
                {
                    snapshot = directIOEventEventHandler;
                    // Delegate.Remove drops the last occurrence of value from the list. Removing a
                    // handler that was never added leaves the list unchanged, and removing the
                    // only handler yields null.
                    _DScaleEvents_DirectIOEventEventHandler updated = (_DScaleEvents_DirectIOEventEventHandler)System.Delegate.Remove(snapshot, value);
                    // Same retry rule as in add: a concurrent change makes CompareExchange return
                    // the newer list, and the removal is recomputed from it.
                    directIOEventEventHandler = System.Threading.Interlocked.CompareExchange(ref DirectIOEventEvent, updated, snapshot);
                }
                while ((object)directIOEventEventHandler != snapshot);
            }
        }
        /// <summary>
        /// DataEvent uses the identical lock-free add and remove scheme, on DataEventEventEvent's
        /// own field DataEventEvent.
        /// </summary>
        public event _DScaleEvents_DataEventEventHandler DataEvent
        {
            add
            {
                _DScaleEvents_DataEventEventHandler dataEventEventHandler = DataEventEvent;
                _DScaleEvents_DataEventEventHandler snapshot;
                do
                {
                    snapshot = dataEventEventHandler;
                    // Duplicates are allowed: adding the same handler twice makes it run twice
                    // when the event is raised, and each remove takes out one copy.
                    _DScaleEvents_DataEventEventHandler updated = (_DScaleEvents_DataEventEventHandler)System.Delegate.Combine(snapshot, value);
                    dataEventEventHandler = System.Threading.Interlocked.CompareExchange(ref DataEventEvent, updated, snapshot);
                }
                while ((object)dataEventEventHandler != snapshot);
            }
            remove
            {
                _DScaleEvents_DataEventEventHandler dataEventEventHandler = DataEventEvent;
                _DScaleEvents_DataEventEventHandler snapshot;
                do
                {
                    snapshot = dataEventEventHandler;
                    _DScaleEvents_DataEventEventHandler updated = (_DScaleEvents_DataEventEventHandler)System.Delegate.Remove(snapshot, value);
                    dataEventEventHandler = System.Threading.Interlocked.CompareExchange(ref DataEventEvent, updated, snapshot);
                }
                while ((object)dataEventEventHandler != snapshot);
            }
        }
        /// <summary>
        /// ErrorEvent follows the same pattern. Its handlers are kept apart from the other three
        /// events, so an error subscription never receives data or status notifications.
        /// </summary>
        public event _DScaleEvents_ErrorEventEventHandler ErrorEvent
        {
            add
            {
                _DScaleEvents_ErrorEventEventHandler errorEventEventHandler = ErrorEventEvent;
                _DScaleEvents_ErrorEventEventHandler snapshot;
                do
                {
                    snapshot = errorEventEventHandler;
                    _DScaleEvents_ErrorEventEventHandler updated = (_DScaleEvents_ErrorEventEventHandler)System.Delegate.Combine(snapshot, value);
                    // CompareExchange is the only write to this field outside construction, so
                    // every subscription change goes through this compare-and-retry step.
                    errorEventEventHandler = System.Threading.Interlocked.CompareExchange(ref ErrorEventEvent, updated, snapshot);
                }
                while ((object)errorEventEventHandler != snapshot);
            }
            remove
            {
                _DScaleEvents_ErrorEventEventHandler errorEventEventHandler = ErrorEventEvent;
                _DScaleEvents_ErrorEventEventHandler snapshot;
                do
                {
                    snapshot = errorEventEventHandler;
                    _DScaleEvents_ErrorEventEventHandler updated = (_DScaleEvents_ErrorEventEventHandler)System.Delegate.Remove(snapshot, value);
                    errorEventEventHandler = System.Threading.Interlocked.CompareExchange(ref ErrorEventEvent, updated, snapshot);
                }
                while ((object)errorEventEventHandler != snapshot);
            }
        }
        /// <summary>
        /// StatusUpdateEvent is the last of the four events, built with the same atomic accessors.
        /// </summary>
        public event _DScaleEvents_StatusUpdateEventEventHandler StatusUpdateEvent
        {
            add
            {
                _DScaleEvents_StatusUpdateEventEventHandler statusUpdateEventEventHandler = StatusUpdateEventEvent;
                _DScaleEvents_StatusUpdateEventEventHandler snapshot;
                do
                {
                    snapshot = statusUpdateEventEventHandler;
                    _DScaleEvents_StatusUpdateEventEventHandler updated = (_DScaleEvents_StatusUpdateEventEventHandler)System.Delegate.Combine(snapshot, value);
                    statusUpdateEventEventHandler = System.Threading.Interlocked.CompareExchange(ref StatusUpdateEventEvent, updated, snapshot);
                }
                while ((object)statusUpdateEventEventHandler != snapshot);
            }
            remove
            {
                _DScaleEvents_StatusUpdateEventEventHandler statusUpdateEventEventHandler = StatusUpdateEventEvent;
                _DScaleEvents_StatusUpdateEventEventHandler snapshot;
                do
                {
                    snapshot = statusUpdateEventEventHandler;
                    _DScaleEvents_StatusUpdateEventEventHandler updated = (_DScaleEvents_StatusUpdateEventEventHandler)System.Delegate.Remove(snapshot, value);
                    // If value is null, Remove returns the snapshot itself, the exchange succeeds
                    // on the first pass, and the list is unchanged.
                    statusUpdateEventEventHandler = System.Threading.Interlocked.CompareExchange(ref StatusUpdateEventEvent, updated, snapshot);
                }
                while ((object)statusUpdateEventEventHandler != snapshot);
            }
        }
        /// <summary>
        /// Methods follow the property shape with MethodInvoke as the kind. The ref arguments let
        /// the COM object write back into the caller's variables, so pData and pString may hold new
        /// values after the call. The int result is returned unchanged.
        /// </summary>
        public virtual int DirectIO(int command, ref int pData, ref string pString)
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DirectIO", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            return ocx.DirectIO(command, ref pData, ref pString);
        }
        /// <summary>
        /// pWeightData is passed by reference so the COM side can write into it. timeout is passed
        /// through as given, in whatever units the COM object defines.
        /// </summary>
        public virtual int ReadWeight(ref int pWeightData, int timeout)
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReadWeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            return ocx.ReadWeight(ref pWeightData, timeout);
        }
        /// <summary>
        /// The SO methods return nothing on this side. SODirectIO still passes pData and pString by
        /// reference, so the caller sees any values the COM object writes back.
        /// </summary>
        public virtual void SODirectIO(int eventNumber, ref int pData, ref string pString)
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SODirectIO", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            ocx.SODirectIO(eventNumber, ref pData, ref pString);
        }
        /// <summary>
        /// Calls the COM method directly. It does not invoke this wrapper's DataEvent handlers,
        /// which are reached only through RaiseOnDataEvent.
        /// </summary>
        public virtual void SODataEvent(int status)
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SODataEvent", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            ocx.SODataEvent(status);
        }
        /// <summary>
        /// errorResponse is by reference, so after the call it holds whatever the COM object left
        /// in it; the other three codes are passed by value.
        /// </summary>
        public virtual void SOErrorEvent(int errorCode, int errorCodeExtended, int errorLocus, ref int errorResponse)
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOErrorEvent", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            ocx.SOErrorEvent(errorCode, errorCodeExtended, errorLocus, ref errorResponse);
        }
        public virtual void SOStatusUpdateEvent(int status)
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOStatusUpdateEvent", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            ocx.SOStatusUpdateEvent(status);
        }
        /// <summary>
        /// The outcome comes back through result, separate from the int return value. Callers need
        /// to check both, since the wrapper interprets neither.
        /// </summary>
        public virtual int CompareFirmwareVersion(string firmwareFileName, ref int result)
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CompareFirmwareVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            return ocx.CompareFirmwareVersion(firmwareFileName, ref result);
        }
        /// <summary>
        /// ResetStatistics and UpdateStatistics take the buffer by value, while RetrieveStatistics
        /// takes it by reference so the COM object can fill it.
        /// </summary>
        public virtual int ResetStatistics(string statisticsBuffer)
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResetStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            return ocx.ResetStatistics(statisticsBuffer);
        }
        /// <summary>
        /// Passes the file name as given. No path check or existence test happens in this wrapper.
        /// </summary>
        public virtual int UpdateFirmware(string firmwareFileName)
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UpdateFirmware", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            return ocx.UpdateFirmware(firmwareFileName);
        }
        public virtual int UpdateStatistics(string statisticsBuffer)
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UpdateStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            return ocx.UpdateStatistics(statisticsBuffer);
        }
        /// <summary>
        /// void on this side, so any failure surfaces only as an exception from the COM call, not
        /// as a return code.
        /// </summary>
        public virtual void DisplayText(string data)
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DisplayText", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            ocx.DisplayText(data);
        }
        public virtual void ZeroScale()
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ZeroScale", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            ocx.ZeroScale();
        }
        /// <summary>
        /// statisticsBuffer is by reference: whatever string the caller passes in can be replaced
        /// by the COM object's output.
        /// </summary>
        public virtual int RetrieveStatistics(ref string statisticsBuffer)
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RetrieveStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            return ocx.RetrieveStatistics(ref statisticsBuffer);
        }
        public virtual int ReleaseDevice()
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReleaseDevice", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            return ocx.ReleaseDevice();
        }
        /// <summary>
        /// Open, Close, Claim, ReleaseDevice, CheckHealth and ClearInput each forward with one COM
        /// call and return its int result. The wrapper enforces no call order among them, so any
        /// required sequence is checked by the COM object.
        /// </summary>
        public virtual int Open(string deviceName)
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Open", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            return ocx.Open(deviceName);
        }
        public virtual int Close()
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Close", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            return ocx.Close();
        }
        /// <summary>
        /// timeout is forwarded unchanged; this wrapper adds no waiting or retry of its own.
        /// </summary>
        public virtual int Claim(int timeout)
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Claim", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            return ocx.Claim(timeout);
        }
        public virtual int CheckHealth(int level)
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckHealth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            return ocx.CheckHealth(level);
        }
        public virtual int ClearInput()
        {
            if (ocx == null) { throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearInput", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke); }
            return ocx.ClearInput();
        }
        /// <summary>
        /// AxHost calls this to hook up events once the COM object exists. The sink is registered
        /// on the _DScaleEvents connection point, and the cookie is kept for DetachSink. Any
        /// exception is caught and discarded, which leaves cookie unset with nothing reported to
        /// the caller.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // Created first because ConnectionPointCookie needs the sink object as an
                // argument.
                eventMulticaster = new AxSCALELib.AxScaleEventMulticaster(this);
                // typeof(SCALELib._DScaleEvents) selects which outgoing interface to connect. If
                // ocx is null or the connection cannot be made, the constructor throws and the
                // catch below absorbs it.
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(SCALELib._DScaleEvents));
            }
            catch (System.Exception)
            {
            }

        }
        /// <summary>
        /// AxHost calls this to unhook events. The catch also covers the case where cookie was
        /// never assigned, so DetachSink passes no exception on to AxHost.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // cookie is not cleared afterwards, so the field still refers to the disconnected
                // cookie until CreateSink replaces it.
                cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }

        }
        /// <summary>
        /// AxHost calls this after creating the COM object, and it is the only place ocx is
        /// assigned.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // GetOcx returns the raw object AxHost created, and the cast requires it to
                // support SCALELib._DScale. If the cast throws, the exception is swallowed, ocx
                // stays null, and every later member throws InvalidActiveXStateException instead.
                ocx = (SCALELib._DScale)GetOcx();
            }
            catch (System.Exception)
            {
            }
        }
        /// <summary>
        /// These four methods run the subscribed handlers synchronously on the calling thread; with
        /// no subscribers the field is null and nothing happens. They are internal, so only code in
        /// this assembly can raise the public events.
        /// </summary>
        internal void RaiseOnDirectIOEvent(object sender, _DScaleEvents_DirectIOEventEvent e)
        {
            if (DirectIOEventEvent != null) { DirectIOEventEvent(sender, e); }
        }
        /// <summary>
        /// sender is passed on as given rather than replaced with this wrapper, so handlers see
        /// whatever object the caller supplied.
        /// </summary>
        internal void RaiseOnDataEvent(object sender, _DScaleEvents_DataEventEvent e)
        {
            if (DataEventEvent != null) { DataEventEvent(sender, e); }
        }
        /// <summary>
        /// An exception thrown by one handler propagates to the caller of this method, and handlers
        /// later in the invocation list do not run.
        /// </summary>
        internal void RaiseOnErrorEvent(object sender, _DScaleEvents_ErrorEventEvent e)
        {
            if (ErrorEventEvent != null) { ErrorEventEvent(sender, e); }
        }
        /// <summary>
        /// Handlers run in subscription order, because Delegate.Combine appends each new handler to
        /// the end of the list.
        /// </summary>
        internal void RaiseOnStatusUpdateEvent(object sender, _DScaleEvents_StatusUpdateEventEvent e)
        {
            if (StatusUpdateEventEvent != null) { StatusUpdateEventEvent(sender, e); }
        }
    }
}
