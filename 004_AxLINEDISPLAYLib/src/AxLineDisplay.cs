/*
 * Wraps a COM line display control as a Windows Forms control, so it can be placed on a form and
 * driven from managed code. The AxHost base creates the ActiveX object from the class id given to
 * the constructor, then calls AttachInterfaces, which stores the typed interface in ocx. After
 * that it calls CreateSink, which connects an event multicaster so DirectIOEvent can reach managed
 * subscribers, and DetachSink on teardown. Every property and method checks that ocx is set and
 * then forwards the call unchanged. Until the control is attached, or if attaching failed, every
 * member throws InvalidActiveXStateException.
 */
namespace AxLINEDISPLAYLib {
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    /// <summary>
    /// AxHost wrapper class for the LINEDISPLAYLib line display control
    /// </summary>
    [DefaultEvent("DirectIOEvent")]
    [DesignTimeVisible(true)]
    [AxHost.ClsidAttribute("{4559cc03-36bf-11cf-88f3-02608ca3be43}")]
    public class AxLineDisplay : AxHost {
        /// <summary>
        /// Typed interface to the hosted COM object, set only in AttachInterfaces. Every property
        /// and method reads it, and a null value is the single test that makes them throw instead
        /// of forwarding. Nothing else in this class assigns it, so if the cast in AttachInterfaces
        /// fails it stays null for the life of the control.
        /// </summary>
        private LINEDISPLAYLib._DLineDisplay ocx;
        
        /// <summary>
        /// Sink object built in CreateSink with a reference back to this control. It is handed to
        /// the connection point as the receiver of the control's event interface, so it must exist
        /// before the cookie is created.
        /// </summary>
        private AxLineDisplayEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Handle for the event connection made in CreateSink. DetachSink calls Disconnect on it to
        /// stop event delivery; if CreateSink failed before assigning it, the field stays null and
        /// the Disconnect call in DetachSink fails inside its own try block.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Invocation list behind the DirectIOEvent event, kept in this field instead of a
        /// field-like event so add and remove can be written by hand. It is null when no handler is
        /// subscribed, which RaiseOnDirectIOEvent checks before invoking.
        /// </summary>
        private _DLineDisplayEvents_DirectIOEventEventHandler directIOEventHandler;
        
        /// <summary>
        /// Passes the class id string to AxHost, which uses it to create the ActiveX object. It
        /// must match the ClsidAttribute on the class. No other state is set up here: ocx and the
        /// sink are filled in later by the AxHost lifecycle callbacks.
        /// </summary>
        public AxLineDisplay() : 
                base("4559cc03-36bf-11cf-88f3-02608ca3be43") {
        }
        
        /// <summary>
        /// Hidden from designer serialization, like every property here, so the forms designer
        /// writes no code that sets it while loading a form, when ocx may not yet exist. Values are
        /// only set at run time by the caller.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1)]
        public virtual string CheckHealthText {
            get {
                // Guard shared by every member of this class: a null ocx means the ActiveX object
                // is not attached yet, or attaching failed. The exception names the member and
                // records whether it was a property get, a property set or a method call, so a
                // caller can tell which access failed.
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckHealthText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Each read is a live call into the COM object; the wrapper caches nothing, so two
                // reads can return different values if the control changed in between.
                return this.ocx.CheckHealthText;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckHealthText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The value goes to the control as is, with no range or null check; any rejection
                // comes from the control itself, not from this wrapper.
                this.ocx.CheckHealthText = value;
            }
        }
        
        /// <summary>
        /// Read and write forward to the control's Claimed member. The wrapper does not track this
        /// value itself; the control alone decides whether a set takes effect and what a later get
        /// returns.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(2)]
        public virtual bool Claimed {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Claimed", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Claimed;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Claimed", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Setting this does not call Claim or Release; it only assigns the control's
                // property, and the wrapper adds no link between the two.
                this.ocx.Claimed = value;
            }
        }
        
        /// <summary>
        /// Declared virtual, like every public member here, so a subclass can override it, for
        /// example to add checks before forwarding. An override should keep the null-ocx guard, or
        /// it will fail with a null reference instead of the clearer state exception.
        /// </summary>
        [DispId(3)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool DeviceEnabled {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceEnabled;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The wrapper adds no ordering rule; whether this may be set before Open or Claim
                // is left to the control.
                this.ocx.DeviceEnabled = value;
            }
        }
        
        /// <summary>
        /// Forwards to the control's FreezeEvents member. Whatever effect it has on event delivery
        /// happens inside the control; the wrapper's own event path in RaiseOnDirectIOEvent has no
        /// check of this flag.
        /// </summary>
        [DispId(4)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool FreezeEvents {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FreezeEvents", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FreezeEvents;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FreezeEvents", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FreezeEvents = value;
            }
        }
        
        /// <summary>
        /// Exposes the control's ResultCode. The integer results returned by the methods further
        /// down are passed back unchanged, and this property reads the control's own stored value,
        /// so the two are separate calls into the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(5)]
        public virtual int ResultCode {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResultCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ResultCode;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResultCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ResultCode = value;
            }
        }
        
        /// <summary>
        /// Same forwarding pattern as ResultCode; the wrapper treats both as plain integers with no
        /// meaning attached.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(6)]
        public virtual int ResultCodeExtended {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResultCodeExtended", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ResultCodeExtended;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResultCodeExtended", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ResultCodeExtended = value;
            }
        }
        
        /// <summary>
        /// Surfaced under the name CtlState, but both accessors forward to the control's member
        /// named State. Code reading or overriding it must use CtlState on this wrapper and State
        /// on the ocx interface.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(7)]
        public virtual int CtlState {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The name used in the exception message is CtlState, not State, so errors report
                // the wrapper's member name.
                return this.ocx.State;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.State = value;
            }
        }
        
        [DispId(8)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ControlObjectDescription {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ControlObjectDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ControlObjectDescription;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ControlObjectDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ControlObjectDescription = value;
            }
        }
        
        /// <summary>
        /// Returned as a plain int; the wrapper does no decoding, so any packed parts must be split
        /// by the caller.
        /// </summary>
        [DispId(9)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ControlObjectVersion {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ControlObjectVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ControlObjectVersion;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ControlObjectVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ControlObjectVersion = value;
            }
        }
        
        /// <summary>
        /// String-valued like ControlObjectDescription; whatever string the control returns,
        /// including an empty one, is handed back unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(10)]
        public virtual string ServiceObjectDescription {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ServiceObjectDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ServiceObjectDescription;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ServiceObjectDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ServiceObjectDescription = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(11)]
        public virtual int ServiceObjectVersion {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ServiceObjectVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ServiceObjectVersion;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ServiceObjectVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ServiceObjectVersion = value;
            }
        }
        
        [DispId(12)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string DeviceDescription {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceDescription;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeviceDescription = value;
            }
        }
        
        [DispId(13)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string DeviceName {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceName;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeviceName = value;
            }
        }
        
        /// <summary>
        /// Typed int, while most other Cap members here are bool. The wrapper keeps each type
        /// exactly as the ocx interface declares it, so the caller must not assume a common type
        /// across these members.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(14)]
        public virtual int CapBlink {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapBlink", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapBlink;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapBlink", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapBlink = value;
            }
        }
        
        /// <summary>
        /// Bool capability forwarded as is. Like every property here it has a setter that passes
        /// the value to the control; whether the control accepts a write is its own concern.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(15)]
        public virtual bool CapBrightness {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapBrightness", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapBrightness;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapBrightness", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapBrightness = value;
            }
        }
        
        [DispId(16)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int CapCharacterSet {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapCharacterSet", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapCharacterSet;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapCharacterSet", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapCharacterSet = value;
            }
        }
        
        [DispId(17)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapDescriptors {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapDescriptors", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapDescriptors;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapDescriptors", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapDescriptors = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(18)]
        public virtual bool CapHMarquee {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapHMarquee", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapHMarquee;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapHMarquee", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapHMarquee = value;
            }
        }
        
        [DispId(19)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapICharWait {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapICharWait", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapICharWait;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapICharWait", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapICharWait = value;
            }
        }
        
        [DispId(20)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapVMarquee {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapVMarquee", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapVMarquee;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapVMarquee", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapVMarquee = value;
            }
        }
        
        /// <summary>
        /// Read and write pass straight through. The wrapper keeps no relation between this count
        /// and CurrentWindow, CreateWindow or DestroyWindow.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(21)]
        public virtual int DeviceWindows {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceWindows", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceWindows;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceWindows", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeviceWindows = value;
            }
        }
        
        /// <summary>
        /// DeviceRows and DeviceColumns are separate from Rows and Columns further down; each pair
        /// maps to its own member on the control, and the wrapper does not derive one from the
        /// other.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(22)]
        public virtual int DeviceRows {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceRows", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceRows;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceRows", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeviceRows = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(23)]
        public virtual int DeviceColumns {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceColumns", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceColumns;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceColumns", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeviceColumns = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(24)]
        public virtual int DeviceDescriptors {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceDescriptors", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceDescriptors;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceDescriptors", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeviceDescriptors = value;
            }
        }
        
        [DispId(25)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int DeviceBrightness {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceBrightness", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceBrightness;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceBrightness", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeviceBrightness = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(26)]
        public virtual int CharacterSet {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CharacterSet", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CharacterSet;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CharacterSet", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CharacterSet = value;
            }
        }
        
        /// <summary>
        /// Returned as a single string exactly as the control supplies it; any splitting into
        /// entries is up to the caller.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(27)]
        public virtual string CharacterSetList {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CharacterSetList", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CharacterSetList;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CharacterSetList", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CharacterSetList = value;
            }
        }
        
        /// <summary>
        /// Forwarded without checking against DeviceWindows or any count; an out-of-range value
        /// reaches the control unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(28)]
        public virtual int CurrentWindow {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CurrentWindow", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CurrentWindow;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CurrentWindow", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CurrentWindow = value;
            }
        }
        
        /// <summary>
        /// Rows and Columns forward to members separate from DeviceRows and DeviceColumns; the
        /// wrapper neither copies nor compares values between the pairs.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(29)]
        public virtual int Rows {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Rows", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Rows;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Rows", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Rows = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(30)]
        public virtual int Columns {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Columns", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Columns;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Columns", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Columns = value;
            }
        }
        
        /// <summary>
        /// No bounds check against Rows: a value such as -1 or 100 is passed to the control as is,
        /// and any error comes from the control.
        /// </summary>
        [DispId(31)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int CursorRow {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CursorRow", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CursorRow;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CursorRow", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CursorRow = value;
            }
        }
        
        [DispId(32)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int CursorColumn {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CursorColumn", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CursorColumn;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CursorColumn", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CursorColumn = value;
            }
        }
        
        /// <summary>
        /// Bool forwarded to the control; the wrapper does not act on it when CursorRow or
        /// CursorColumn is set.
        /// </summary>
        [DispId(33)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CursorUpdate {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CursorUpdate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CursorUpdate;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CursorUpdate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CursorUpdate = value;
            }
        }
        
        /// <summary>
        /// Plain int passed through; the wrapper defines no constants for the values this member
        /// accepts.
        /// </summary>
        [DispId(34)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int MarqueeType {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MarqueeType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MarqueeType;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MarqueeType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MarqueeType = value;
            }
        }
        
        /// <summary>
        /// MarqueeUnitWait, MarqueeRepeatWait and InterCharacterWait are separate ints forwarded
        /// independently; the wrapper applies no units, limits or relation between them.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(35)]
        public virtual int MarqueeUnitWait {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MarqueeUnitWait", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MarqueeUnitWait;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MarqueeUnitWait", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MarqueeUnitWait = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(36)]
        public virtual int MarqueeRepeatWait {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MarqueeRepeatWait", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MarqueeRepeatWait;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MarqueeRepeatWait", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MarqueeRepeatWait = value;
            }
        }
        
        /// <summary>
        /// Last of the forwarding properties; the same null-ocx guard and hidden serialization
        /// apply as for all the others above.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(37)]
        public virtual int InterCharacterWait {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InterCharacterWait", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.InterCharacterWait;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InterCharacterWait", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.InterCharacterWait = value;
            }
        }
        
        /// <summary>
        /// Custom add and remove keep handlers in directIOEventHandler. For example, subscribing A
        /// then B gives the list [A, B]; removing A leaves [B]; removing B sets the field back to
        /// null.
        /// </summary>
        public event _DLineDisplayEvents_DirectIOEventEventHandler DirectIOEvent {
            // Synchronized locks on this instance for the whole accessor, so concurrent add and
            // remove calls cannot lose each other's change to the shared field.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add {
                // Delegate.Combine returns a new delegate instead of changing the old one, so a
                // list already captured by a running invocation is not altered. Combining with a
                // null field gives just the new handler.
                this.directIOEventHandler = ((_DLineDisplayEvents_DirectIOEventEventHandler)(Delegate.Combine(this.directIOEventHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove {
                // Delegate.Remove drops the last matching occurrence. If the handler is not in the
                // list, the field is left as it was; removing the only handler makes it null.
                this.directIOEventHandler = ((_DLineDisplayEvents_DirectIOEventEventHandler)(Delegate.Remove(this.directIOEventHandler, value)));
            }
        }
        
        /// <summary>
        /// Forwards to the control's SODirectIO method and returns nothing. Both pData and pString
        /// are passed by reference, so any values the control writes back replace the caller's
        /// variables.
        /// </summary>
        public virtual void SODirectIO(int eventNumber, ref int pData, ref string pString) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SODirectIO", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Because of ref, a caller that passes pData = 5 and gets back 7 from the control sees
            // 7 in its own variable after this returns; the wrapper copies nothing itself.
            this.ocx.SODirectIO(eventNumber, ref pData, ref pString);
        }
        
        /// <summary>
        /// Passes the window number unchanged and returns the control's integer result without
        /// checking it.
        /// </summary>
        public virtual int RefreshWindow(int window) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RefreshWindow", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RefreshWindow(window);
        }
        
        /// <summary>
        /// Takes no argument, so which window is affected is left to the control; the result is
        /// returned unchanged.
        /// </summary>
        public virtual int DestroyWindow() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DestroyWindow", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DestroyWindow();
        }
        
        /// <summary>
        /// All six sizes and positions are forwarded in the same order the ocx method takes them;
        /// the wrapper does no validation such as checking that height fits within the device rows.
        /// </summary>
        public virtual int CreateWindow(int row, int column, int height, int width, int logicalHeight, int logicalWidth) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreateWindow", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CreateWindow(row, column, height, width, logicalHeight, logicalWidth);
        }
        
        /// <summary>
        /// Forwards with no arguments and returns the control's integer result unchanged.
        /// </summary>
        public virtual int ClearDescriptors() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearDescriptors", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClearDescriptors();
        }
        
        /// <summary>
        /// Both integers go to the control as given; the wrapper defines no constants for
        /// descriptor or attribute values.
        /// </summary>
        public virtual int SetDescriptor(int descriptor, int attribute) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetDescriptor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetDescriptor(descriptor, attribute);
        }
        
        /// <summary>
        /// Direction and units are forwarded unchanged; a zero or negative count reaches the
        /// control as is.
        /// </summary>
        public virtual int ScrollText(int direction, int units) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ScrollText", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ScrollText(direction, units);
        }
        
        public virtual int ClearText() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearText", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClearText();
        }
        
        /// <summary>
        /// Row, column, text and attribute go to the control unchanged. A null data string is
        /// passed through without a check here.
        /// </summary>
        public virtual int DisplayTextAt(int row, int column, string data, int attribute) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DisplayTextAt", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DisplayTextAt(row, column, data, attribute);
        }
        
        /// <summary>
        /// Like DisplayTextAt but with no position argument; the wrapper keeps no cursor of its
        /// own, so placement is decided by the control.
        /// </summary>
        public virtual int DisplayText(string data, int attribute) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DisplayText", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DisplayText(data, attribute);
        }
        
        /// <summary>
        /// Unlike SODirectIO this returns the control's integer result as well as writing back
        /// through both ref parameters. The caller must pass variables, not constants, and should
        /// read them after the call.
        /// </summary>
        public virtual int DirectIO(int command, ref int pData, ref string pString) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DirectIO", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DirectIO(command, ref pData, ref pString);
        }
        
        /// <summary>
        /// The level is forwarded and the result returned unchanged; the wrapper does not read
        /// CheckHealthText afterwards, so a caller wanting that text must read the property itself.
        /// </summary>
        public virtual int CheckHealth(int level) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckHealth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CheckHealth(level);
        }
        
        /// <summary>
        /// Forwards to the control's Release method. This is unrelated to COM reference counting;
        /// it does not release the ocx interface or clear the field.
        /// </summary>
        public virtual int Release() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Release", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Release();
        }
        
        /// <summary>
        /// The timeout is passed as is, including zero or negative values; any waiting happens
        /// inside the control.
        /// </summary>
        public virtual int Claim(int timeout) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Claim", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Claim(timeout);
        }
        
        /// <summary>
        /// Only forwards Close; ocx stays set and the event sink stays connected, so the control
        /// can be used again without rebuilding the host.
        /// </summary>
        public virtual int Close() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Close", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Close();
        }
        
        /// <summary>
        /// The device name goes to the control unchanged and the integer result is returned; the
        /// wrapper does not store the name or update DeviceName itself.
        /// </summary>
        public virtual int Open(string deviceName) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Open", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Open(deviceName);
        }
        
        /// <summary>
        /// AxHost calls this after AttachInterfaces has run, so ocx is already set when it is
        /// passed to the connection point here. If either step throws, the exception is swallowed,
        /// no sink is connected, and DirectIOEvent never reaches managed subscribers.
        /// </summary>
        protected override void CreateSink() {
            try {
                // The multicaster is built first because it must exist before the cookie can
                // connect it as the event receiver.
                this.eventMulticaster = new AxLineDisplayEventMulticaster(this);
                // ConnectionPointCookie connects the sink to the control's connection point for
                // the _DLineDisplayEvents interface. The returned cookie is kept so DetachSink can
                // undo the connection later.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(LINEDISPLAYLib._DLineDisplayEvents));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// AxHost calls this when tearing down the connection to the ActiveX object. Exceptions are
        /// swallowed so teardown continues even if the connection cannot be undone.
        /// </summary>
        protected override void DetachSink() {
            try {
                // Disconnect ends event delivery from the control to the multicaster. If cookie
                // was never assigned because CreateSink failed, this call fails and the catch
                // below absorbs it.
                this.cookie.Disconnect();
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// AxHost calls this once the ActiveX object exists. It is the single place ocx is
        /// assigned, and every other member depends on it having succeeded.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                // GetOcx returns the underlying COM object and the cast asks it for the
                // _DLineDisplay interface. If the cast fails the exception is swallowed, ocx stays
                // null, and every later member call throws InvalidActiveXStateException.
                this.ocx = ((LINEDISPLAYLib._DLineDisplay)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
        
        /// <summary>
        /// Invokes the DirectIOEvent subscribers with the sender and event arguments it receives.
        /// It is internal, so only code in this assembly can call it; nothing in this class calls
        /// it.
        /// </summary>
        internal void RaiseOnDirectIOEvent(object sender, _DLineDisplayEvents_DirectIOEventEvent e) {
            // The null check skips the call when no handler is subscribed. A subscribed handler
            // runs on whatever thread calls this method, and an exception from a handler
            // propagates to that caller.
            if ((this.directIOEventHandler != null)) {
                this.directIOEventHandler(sender, e);
            }
        }
    }
}
