/*
 * Wraps a COM cash drawer control so that a Windows Forms program can host it and call it like a
 * .NET control. AxOPOSDRW keeps a typed reference to the hosted control. Every property and method
 * checks that reference and then forwards to the control. Events run the other way: a sink object
 * is hooked to the control's event connection point and calls back into the Raise methods, which
 * pass the data to .NET subscribers using the argument classes and delegates declared at the end.
 * The reference is only set after AxHost has created the control and called AttachInterfaces, so
 * members used before that throw instead of forwarding.
 */
namespace AxOPOSDRWLib {
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;
    using System.Runtime.InteropServices;

    /// <summary>
    /// DefaultEvent makes the Forms designer create a StatusUpdateEvent handler when the control is
    /// double-clicked. The ClsidAttribute value is the same one passed to the base constructor
    /// below.
    /// </summary>
    [DefaultEvent("StatusUpdateEvent")]
    [AxHost.ClsidAttribute("{38081423-01e0-11d0-9dd7-48543300406b}")]
    [DesignTimeVisible(true)]
    public class AxOPOSDRW : AxHost {

        /// <summary>
        /// Typed interface of the hosted control; stays null until AttachInterfaces succeeds, and
        /// every member below throws InvalidActiveXStateException while it is null.
        /// </summary>
        private OPOSDRWLib._DOPOSDRW ocx;
        /// <summary>
        /// Sink object given to the connection point in CreateSink; it is built with this instance
        /// so it can reach the internal Raise methods.
        /// </summary>
        private AxOPOSDRWEventMulticaster eventMulticaster;
        /// <summary>
        /// Handle to the event connection made in CreateSink; DetachSink uses it to disconnect.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// AxHost uses the class id string to create the COM control. Nothing is attached at this
        /// point, so members cannot be used until the control has been created.
        /// </summary>
        public AxOPOSDRW() : 
                base("38081423-01e0-11d0-9dd7-48543300406b") {
        }

        /// <summary>
        /// Hidden keeps the designer from writing this property into form setup code, so it is only
        /// read or set at run time. Each property below follows the same pattern: throw if the
        /// control is not attached, otherwise get or set the control's property of the same
        /// meaning.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1)]
        public virtual string CheckHealthText {
            // The exception names the property and whether a get or set was attempted, which tells
            // a caller which access happened before attachment.
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CheckHealthText", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CheckHealthText;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CheckHealthText", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CheckHealthText = value;
            }
        }

        /// <summary>
        /// Both accessors forward directly to the control; the wrapper keeps no copy, so each read
        /// asks the control again.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(2)]
        public virtual bool Claimed {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Claimed", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Claimed;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Claimed", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Claimed = value;
            }
        }

        [DispId(3)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ControlObjectDescription {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ControlObjectDescription", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ControlObjectDescription;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ControlObjectDescription", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ControlObjectDescription = value;
            }
        }

        /// <summary>
        /// Passed through as a raw int with no conversion here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(4)]
        public virtual int ControlObjectVersion {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ControlObjectVersion", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ControlObjectVersion;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ControlObjectVersion", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ControlObjectVersion = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(5)]
        public virtual string DeviceDescription {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DeviceDescription", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceDescription;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DeviceDescription", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeviceDescription = value;
            }
        }

        [DispId(6)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool DeviceEnabled {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DeviceEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceEnabled;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DeviceEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeviceEnabled = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(7)]
        public virtual string DeviceName {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DeviceName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceName;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DeviceName", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeviceName = value;
            }
        }

        /// <summary>
        /// Read after calling a method to get the control's own result value; the wrapper does not
        /// set it itself.
        /// </summary>
        [DispId(8)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ResultCode {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ResultCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ResultCode;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ResultCode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ResultCode = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(9)]
        public virtual int ResultCodeExtended {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ResultCodeExtended", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ResultCodeExtended;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ResultCodeExtended", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ResultCodeExtended = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(10)]
        public virtual string ServiceObjectDescription {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ServiceObjectDescription", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ServiceObjectDescription;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ServiceObjectDescription", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ServiceObjectDescription = value;
            }
        }

        /// <summary>
        /// Exposed to .NET as CtlState but read from and written to the control's State member, so
        /// callers must use CtlState.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(11)]
        public virtual int CtlState {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CtlState", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.State;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CtlState", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.State = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(12)]
        public virtual bool CapStatus {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapStatus", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapStatus;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CapStatus", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapStatus = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(13)]
        public virtual bool DrawerOpened {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DrawerOpened", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DrawerOpened;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("DrawerOpened", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DrawerOpened = value;
            }
        }

        /// <summary>
        /// The name is spelled as the control spells it and is passed through unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(14)]
        public virtual bool FreezEvents {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FreezEvents", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FreezEvents;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FreezEvents", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FreezEvents = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(15)]
        public virtual int ServiceObjectVersion {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ServiceObjectVersion", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ServiceObjectVersion;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ServiceObjectVersion", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ServiceObjectVersion = value;
            }
        }

        /// <summary>
        /// The dispatch id jumps from 15 to 26 here; the number must match the control's own id for
        /// this property.
        /// </summary>
        [DispId(26)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int BinaryConversion {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BinaryConversion", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BinaryConversion;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BinaryConversion", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BinaryConversion = value;
            }
        }

        /// <summary>
        /// Raised through RaiseOnDirectIOEvent when the hooked sink reports a DirectIO event from
        /// the control.
        /// </summary>
        public event _DOPOSDRWEvents_DirectIOEventEventHandler DirectIOEvent;

        /// <summary>
        /// Raised through RaiseOnStatusUpdateEvent; this is the designer's default event for the
        /// control.
        /// </summary>
        public event _DOPOSDRWEvents_StatusUpdateEventEventHandler StatusUpdateEvent;

        /// <summary>
        /// Forwards the value to the control. This class does not raise StatusUpdateEvent here; any
        /// event comes back through the sink.
        /// </summary>
        public virtual void SOStatusUpdate(int data) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SOStatusUpdate", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SOStatusUpdate(data);
        }

        /// <summary>
        /// The ref arguments are passed by reference to the control, so after the call pData and
        /// pString hold whatever the control left in them.
        /// </summary>
        public virtual void SODirectIO(int eventNumber, ref int pData, ref string pString) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SODirectIO", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SODirectIO(eventNumber, ref pData, ref pString);
        }

        /// <summary>
        /// All four values go to the control unchanged, and its int result is returned as is.
        /// </summary>
        public virtual int WaitForDrawerClose(int beepTimeout, int beepFrequency, int beepDuration, int beepDelay) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("WaitForDrawerClose", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.WaitForDrawerClose(beepTimeout, beepFrequency, beepDuration, beepDelay);
        }

        /// <summary>
        /// Returns the control's int result directly; callers check it or ResultCode.
        /// </summary>
        public virtual int OpenDrawer() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("OpenDrawer", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.OpenDrawer();
        }

        /// <summary>
        /// The device name is passed through without any checks; null or empty handling is left to
        /// the control.
        /// </summary>
        public virtual int Open(string deviceName) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Open", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Open(deviceName);
        }

        /// <summary>
        /// Calls the control's Release method, not a COM reference release.
        /// </summary>
        public virtual int Release() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Release", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Release();
        }

        /// <summary>
        /// As with SODirectIO, pData and pString are in and out values, and the call's own int
        /// result comes back separately.
        /// </summary>
        public virtual int DirectIO(int command, ref int pData, ref string pString) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("DirectIO", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DirectIO(command, ref pData, ref pString);
        }

        /// <summary>
        /// Closes through the control; the hosted control and the event connection stay in place.
        /// </summary>
        public virtual int Close() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Close", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Close();
        }

        /// <summary>
        /// The timeout goes to the control unchanged; how zero or negative values are treated is up
        /// to the control.
        /// </summary>
        public virtual int Claim(int timeout) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Claim", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Claim(timeout);
        }

        /// <summary>
        /// The label value is passed through; the text result is read afterwards from
        /// CheckHealthText.
        /// </summary>
        public virtual int CheckHealth(int label) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("CheckHealth", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CheckHealth(label);
        }

        /// <summary>
        /// AxHost calls this to hook the control's events. If building the sink or connecting
        /// fails, the exception is discarded and cookie stays unset, so no events arrive.
        /// </summary>
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxOPOSDRWEventMulticaster(this);
                // Connects the sink to the control's connection point for the named event
                // interface; the control and the sink must both be ready at this point.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(OPOSDRWLib._DOPOSDRWEvents));
            }
            catch (System.Exception ) {
            }
        }

        /// <summary>
        /// Undoes CreateSink. If cookie was never set, the call throws and the catch discards it,
        /// so detaching never fails.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }

        /// <summary>
        /// AxHost calls this once the control exists. If GetOcx returns an object without this
        /// interface, the cast throws, the exception is discarded, and ocx stays null, which makes
        /// every member throw.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((OPOSDRWLib._DOPOSDRW)(this.GetOcx()));
            }
            catch (System.Exception ) {
            }
        }

        /// <summary>
        /// Called from the sink. The sender and arguments are passed on as received; with no
        /// subscribers nothing happens.
        /// </summary>
        internal void RaiseOnDirectIOEvent(object sender, _DOPOSDRWEvents_DirectIOEventEvent e) {
            if ((this.DirectIOEvent != null)) {
                this.DirectIOEvent(sender, e);
            }
        }

        /// <summary>
        /// Same pattern as RaiseOnDirectIOEvent, for status updates.
        /// </summary>
        internal void RaiseOnStatusUpdateEvent(object sender, _DOPOSDRWEvents_StatusUpdateEventEvent e) {
            if ((this.StatusUpdateEvent != null)) {
                this.StatusUpdateEvent(sender, e);
            }
        }
    }


    /// <summary>
    /// Carries the values of one DirectIO event to .NET handlers as public fields.
    /// </summary>
    public class _DOPOSDRWEvents_DirectIOEventEvent {

        /// <summary>
        /// Event number as reported by the control.
        /// </summary>
        public int eventNumber;

        /// <summary>
        /// Plain int field copied at construction; changing it in a handler only changes this
        /// object.
        /// </summary>
        public int pData;

        /// <summary>
        /// May be null if the sink passes null; the constructor does not check it.
        /// </summary>
        public string pString;

        /// <summary>
        /// Stores the three values as given, with no checks.
        /// </summary>
        public _DOPOSDRWEvents_DirectIOEventEvent(int eventNumber, int pData, string pString) {
            this.eventNumber = eventNumber;
            this.pData = pData;
            this.pString = pString;
        }
    }

    /// <summary>
    /// Carries the one status value of a StatusUpdate event.
    /// </summary>
    public class _DOPOSDRWEvents_StatusUpdateEventEvent {

        public int data;

        /// <summary>
        /// Stores the value exactly as the sink passes it.
        /// </summary>
        public _DOPOSDRWEvents_StatusUpdateEventEvent(int data) {
            this.data = data;
        }
    }

    /// <summary>
    /// Handler signature for DirectIOEvent; sender is whatever the sink passes to
    /// RaiseOnDirectIOEvent.
    /// </summary>
    public delegate void _DOPOSDRWEvents_DirectIOEventEventHandler(object sender, _DOPOSDRWEvents_DirectIOEventEvent e);

    /// <summary>
    /// Handler signature for StatusUpdateEvent, matching RaiseOnStatusUpdateEvent.
    /// </summary>
    public delegate void _DOPOSDRWEvents_StatusUpdateEventEventHandler(object sender, _DOPOSDRWEvents_StatusUpdateEventEvent e);
}
