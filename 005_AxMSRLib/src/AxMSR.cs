/*
 * Hosts an MSR ActiveX control inside a Windows Forms AxHost so .NET code can place it on a form,
 * read and write its properties, call its methods and subscribe to its events. Once AxHost has
 * created the control instance, AttachInterfaces casts it to MSRLib._DMSR and stores it in ocx,
 * and CreateSink connects an AxMSREventMulticaster to the control's _DMSREvents connection point.
 * Every public property and method forwards to ocx and throws InvalidActiveXStateException while
 * ocx is null, so nothing can be used before the control exists. The internal Raise methods let
 * code in this assembly fire the four public events.
 */
namespace AxMSRLib {
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    
    
    /// <summary>
    ///Represents the ActiveX control allowing access to the MSR device.
    ///</summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{d6810aa3-45d7-11cf-88f3-02608ca3be43}")]
    [DefaultEvent("DataEvent")]
    [DesignTimeVisible(true)]
    public class AxMSR : AxHost {
        
        /// <summary>
        /// Typed reference to the live COM control, set only by AttachInterfaces. It stays null
        /// until the control instance has been created, or if the cast there fails. Every wrapper
        /// member checks it first and throws rather than making a COM call on null.
        /// </summary>
        private MSRLib._DMSR ocx;
        /// <summary>
        /// Holds the event sink created in CreateSink. Keeping it in a field keeps it reachable for
        /// as long as this AxHost lives, so the unmanaged control can still call into it.
        /// </summary>
        private AxMSREventMulticaster eventMulticaster;
        /// <summary>
        /// Connection to the control's _DMSREvents connection point, made in CreateSink and dropped
        /// in DetachSink. It stays null if CreateSink never ran or its constructor threw.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Passes the same CLSID as the ClsidAttribute above, and AxHost uses it to create the COM
        /// object. Creation does not happen in this constructor, so ocx is still null afterwards;
        /// every member throws until the handle has been created and AttachInterfaces has run.
        /// </summary>
        public AxMSR() : 
                base("d6810aa3-45d7-11cf-88f3-02608ca3be43") {
        }
        
        /// <summary>
        /// Every property below is marked Hidden, so the Windows Forms designer does not write its
        /// value into generated initialization code. That matters because each getter and setter
        /// throws while ocx is null, which is the case before the control's handle exists. The
        /// DispId values match the dispatch ids that the control exposes for each member.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1)]
        public virtual string CheckHealthText {
            get {
                // Guard used by every member of this class: if AttachInterfaces has not yet stored
                // the control, it throws InvalidActiveXStateException naming the member and
                // whether it was a get, a set or a method call. A caller that touches the control
                // too early, for example in a form constructor before the handle exists, gets this
                // exception and not a NullReferenceException.
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckHealthText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returns whatever string the control reports. The wrapper does no caching or
                // conversion, so each read is a fresh COM call.
                return this.ocx.CheckHealthText;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckHealthText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The setter is forwarded unchanged, even though the name suggests output text.
                // Whether the control accepts or ignores the value is up to the control.
                this.ocx.CheckHealthText = value;
            }
        }
        
        /// <summary>
        /// Read and written straight through to the control. Setting it here only changes the
        /// control's property; it does not call Claim or ClaimDevice below.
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
                this.ocx.Claimed = value;
            }
        }
        
        /// <summary>
        /// Boolean switch forwarded to the control. The DataEvent declared further down is only
        /// raised when the control fires its own event, so this flag controls delivery only to the
        /// extent that the control acts on it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(3)]
        public virtual bool DataEventEnabled {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataEventEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DataEventEnabled;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataEventEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DataEventEnabled = value;
            }
        }
        
        /// <summary>
        /// Forwarded to the control with no checks. Code that sets this before Open or a claim gets
        /// whatever result the control returns, possibly a COM exception, and not an error from
        /// this wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(4)]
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
                this.ocx.DeviceEnabled = value;
            }
        }
        
        /// <summary>
        /// Controls event delivery inside the COM control. It has no effect on the .NET side; the
        /// Raise methods below do not check it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(5)]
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
        /// Read-only in spirit but writable here, because every property of the control interface
        /// is exposed with both accessors. Callers usually read it after a method call to see the
        /// control's last result.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(6)]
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
        /// Companion to ResultCode. Both are plain ints passed through with no translation into
        /// enum or exception.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(7)]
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
        /// Exposed under the name CtlState but forwards to the control's State property. Code that
        /// works with the COM interface directly must use State; on this wrapper only CtlState
        /// exists.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(8)]
        public virtual int CtlState {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.State;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.State = value;
            }
        }
        
        /// <summary>
        /// Each of the following description and version properties is a straight pass-through to
        /// the control. The int versions are returned as the control encodes them, with no decoding
        /// here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(9)]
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
        /// The int is returned exactly as the control reports it; any packing of major or minor
        /// numbers is not unpacked by this wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(10)]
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
        /// String pass-through, like ControlObjectDescription, but for the service-side values the
        /// control reports.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(11)]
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
        
        /// <summary>
        /// Same handling as ControlObjectVersion: the raw int from the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(12)]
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
        
        /// <summary>
        /// Pass-through to the control. It is independent of the deviceName argument given to Open,
        /// and this wrapper does not keep the two in step.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(13)]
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
        
        /// <summary>
        /// Writable here even though the control may also set it itself after Open. Assigning it
        /// does not open a device; only Open(deviceName) calls the control's open method.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(14)]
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
        /// Capability flags forwarded as booleans. The wrapper allows writes, but whether the
        /// control stores a value written to a capability is up to the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(15)]
        public virtual bool CapISO {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapISO", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapISO;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapISO", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapISO = value;
            }
        }
        
        /// <summary>
        /// Same pass-through as CapISO.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(16)]
        public virtual bool CapJISOne {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapJISOne", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapJISOne;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapJISOne", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapJISOne = value;
            }
        }
        
        /// <summary>
        /// Same pass-through as CapISO and CapJISOne.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(17)]
        public virtual bool CapJISTwo {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapJISTwo", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapJISTwo;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapJISTwo", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapJISTwo = value;
            }
        }
        
        /// <summary>
        /// Raw int forwarded to the control. The wrapper does not check the range, so an
        /// unsupported value is reported by the control, for example through ResultCode or a COM
        /// exception.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(18)]
        public virtual int TracksToRead {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TracksToRead", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TracksToRead;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TracksToRead", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TracksToRead = value;
            }
        }
        
        /// <summary>
        /// Boolean pass-through. Together with ParseDecodeData it governs how the control fills the
        /// text properties below; this wrapper adds no processing of its own.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(19)]
        public virtual bool DecodeData {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DecodeData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DecodeData;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DecodeData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DecodeData = value;
            }
        }
        
        /// <summary>
        /// Dispatch id 20. It is a separate member from ParseDecodedData with id 47; each forwards
        /// to its own like-named member of the control, and this wrapper keeps them separate.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(20)]
        public virtual bool ParseDecodeData {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ParseDecodeData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ParseDecodeData;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ParseDecodeData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ParseDecodeData = value;
            }
        }
        
        /// <summary>
        /// The Track data properties return whatever string the control currently holds. They are
        /// not tied to a particular DataEvent, so reading them later may give values from a newer
        /// read.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(21)]
        public virtual string Track1Data {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track1Data", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track1Data;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track1Data", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Track1Data = value;
            }
        }
        
        /// <summary>
        /// Same pass-through as Track1Data.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(22)]
        public virtual string Track2Data {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track2Data", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track2Data;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track2Data", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Track2Data = value;
            }
        }
        
        /// <summary>
        /// Same pass-through as Track1Data.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(23)]
        public virtual string Track3Data {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track3Data", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track3Data;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track3Data", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Track3Data = value;
            }
        }
        
        /// <summary>
        /// The parsed fields from here to Track2DiscretionaryData are plain string pass-throughs.
        /// This wrapper does no parsing, validation or formatting; each value comes straight from
        /// the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(24)]
        public virtual string AccountNumber {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AccountNumber", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AccountNumber;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AccountNumber", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AccountNumber = value;
            }
        }
        
        /// <summary>
        /// Returned as the control's string. It is not converted to a DateTime, so the format is
        /// whatever the control produces.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(25)]
        public virtual string ExpirationDate {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExpirationDate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExpirationDate;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExpirationDate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ExpirationDate = value;
            }
        }
        
        /// <summary>
        /// One of the name fields the control exposes. It is forwarded with no trimming or joining
        /// with the other name parts.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(26)]
        public virtual string Title {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Title", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Title;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Title", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Title = value;
            }
        }
        
        /// <summary>
        /// Same pass-through as Title.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(27)]
        public virtual string FirstName {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FirstName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FirstName;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FirstName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FirstName = value;
            }
        }
        
        /// <summary>
        /// Same pass-through as Title.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(28)]
        public virtual string MiddleInitial {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MiddleInitial", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MiddleInitial;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MiddleInitial", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MiddleInitial = value;
            }
        }
        
        /// <summary>
        /// Same pass-through as Title.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(29)]
        public virtual string Surname {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Surname", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Surname;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Surname", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Surname = value;
            }
        }
        
        /// <summary>
        /// Same pass-through as Title.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(30)]
        public virtual string Suffix {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Suffix", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Suffix;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Suffix", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Suffix = value;
            }
        }
        
        /// <summary>
        /// String pass-through; leading zeros or padding are kept as the control returns them,
        /// since nothing here converts the value to a number.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(31)]
        public virtual string ServiceCode {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ServiceCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ServiceCode;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ServiceCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ServiceCode = value;
            }
        }
        
        /// <summary>
        /// Same pass-through as the other parsed fields.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(32)]
        public virtual string Track1DiscretionaryData {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track1DiscretionaryData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track1DiscretionaryData;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track1DiscretionaryData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Track1DiscretionaryData = value;
            }
        }
        
        /// <summary>
        /// Same pass-through as Track1DiscretionaryData.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(33)]
        public virtual string Track2DiscretionaryData {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track2DiscretionaryData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track2DiscretionaryData;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track2DiscretionaryData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Track2DiscretionaryData = value;
            }
        }
        
        /// <summary>
        /// Boolean forwarded to the control. Any change the control makes to DeviceEnabled as a
        /// result is visible only by reading DeviceEnabled again.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(44)]
        public virtual bool AutoDisable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AutoDisable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AutoDisable;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AutoDisable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AutoDisable = value;
            }
        }
        
        /// <summary>
        /// Raw int mode value passed through without checks; valid values are defined by the
        /// control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(45)]
        public virtual int BinaryConversion {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BinaryConversion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BinaryConversion;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BinaryConversion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BinaryConversion = value;
            }
        }
        
        /// <summary>
        /// Raw int mode value, forwarded unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(46)]
        public virtual int ErrorReportingType {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ErrorReportingType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ErrorReportingType;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ErrorReportingType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ErrorReportingType = value;
            }
        }
        
        /// <summary>
        /// Dispatch id 47, separate from ParseDecodeData with id 20. Setting one does not change
        /// the other through this wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(47)]
        public virtual bool ParseDecodedData {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ParseDecodedData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ParseDecodedData;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ParseDecodedData", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ParseDecodedData = value;
            }
        }
        
        /// <summary>
        /// Returns the control's count as an int. It can change between reads while events are
        /// queued, so read it in the same handler that uses it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(48)]
        public virtual int DataCount {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DataCount;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DataCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DataCount = value;
            }
        }
        
        /// <summary>
        /// The three power properties are raw ints forwarded to the control. No values are
        /// interpreted here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(49)]
        public virtual int CapPowerReporting {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapPowerReporting", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapPowerReporting;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapPowerReporting", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapPowerReporting = value;
            }
        }
        
        /// <summary>
        /// Same pass-through as CapPowerReporting.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(50)]
        public virtual int PowerNotify {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PowerNotify", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PowerNotify;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PowerNotify", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PowerNotify = value;
            }
        }
        
        /// <summary>
        /// Same pass-through as CapPowerReporting.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(51)]
        public virtual int PowerState {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PowerState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PowerState;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PowerState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PowerState = value;
            }
        }
        
        /// <summary>
        /// Raw int the control reports about its last open. It is separate from the int that Open
        /// returns, though both come from the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(52)]
        public virtual int OpenResult {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OpenResult", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.OpenResult;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OpenResult", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.OpenResult = value;
            }
        }
        
        /// <summary>
        /// Capability flag passed through like the other Cap properties.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(53)]
        public virtual bool CapTransmitSentinels {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapTransmitSentinels", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapTransmitSentinels;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapTransmitSentinels", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapTransmitSentinels = value;
            }
        }
        
        /// <summary>
        /// String pass-through in the same way as Track1Data to Track3Data, under dispatch id 54.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(54)]
        public virtual string Track4Data {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track4Data", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Track4Data;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Track4Data", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Track4Data = value;
            }
        }
        
        /// <summary>
        /// Boolean forwarded to the control. This wrapper does not check CapTransmitSentinels
        /// before a write.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(55)]
        public virtual bool TransmitSentinels {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TransmitSentinels", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TransmitSentinels;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TransmitSentinels", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TransmitSentinels = value;
            }
        }
        
        /// <summary>
        /// Capability flag forwarded unchanged. The statistics methods below do not check it first.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(59)]
        public virtual bool CapStatisticsReporting {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapStatisticsReporting", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapStatisticsReporting;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapStatisticsReporting", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapStatisticsReporting = value;
            }
        }
        
        /// <summary>
        /// Same pass-through as CapStatisticsReporting.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(60)]
        public virtual bool CapUpdateStatistics {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapUpdateStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapUpdateStatistics;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapUpdateStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CapUpdateStatistics = value;
            }
        }
        
        /// <summary>
        /// The four public events below are raised only through the internal Raise methods at the
        /// end of this class, which are called from within this assembly. The handler types and
        /// their event-argument classes come from this library.
        /// </summary>
        public event _DMSREvents_StatusUpdateEventEventHandler StatusUpdateEvent;
        
        public event _DMSREvents_ErrorEventEventHandler ErrorEvent;
        
        public event _DMSREvents_DirectIOEventEventHandler DirectIOEvent;
        
        /// <summary>
        /// Named as the DefaultEvent in the class attributes, so double-clicking the control in the
        /// designer wires up a DataEvent handler.
        /// </summary>
        public event _DMSREvents_DataEventEventHandler DataEvent;
        
        /// <summary>
        /// The methods from here on all follow one pattern: check ocx, then forward the arguments
        /// unchanged and return the control's int result. The wrapper never interprets that int, so
        /// callers must check it themselves, or read ResultCode, to detect failure.
        /// </summary>
        public virtual int UpdateStatistics(string statisticsBuffer) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UpdateStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.UpdateStatistics(statisticsBuffer);
        }
        
        /// <summary>
        /// The buffer is passed by reference, so after the call the caller's variable holds
        /// whatever string the control wrote back, which may differ from what was passed in.
        /// </summary>
        public virtual int RetrieveStatistics(ref string pStatisticsBuffer) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RetrieveStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RetrieveStatistics(ref pStatisticsBuffer);
        }
        
        /// <summary>
        /// Forwards the buffer string as is; an empty or null string is sent to the control without
        /// any check here.
        /// </summary>
        public virtual int ResetStatistics(string statisticsBuffer) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResetStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ResetStatistics(statisticsBuffer);
        }
        
        /// <summary>
        /// Separate from Release below; each forwards to its own like-named method of the control.
        /// </summary>
        public virtual int ReleaseDevice() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReleaseDevice", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ReleaseDevice();
        }
        
        /// <summary>
        /// The timeout is forwarded unchanged, with no range check; a negative or zero value is
        /// handled by the control. The call may block for as long as the control waits.
        /// </summary>
        public virtual int ClaimDevice(int timeout) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClaimDevice", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClaimDevice(timeout);
        }
        
        /// <summary>
        /// The SO methods forward status, error, direct-IO and data calls into the control. They
        /// return nothing, so any failure surfaces only as a COM exception.
        /// </summary>
        public virtual void SOStatusUpdate(int status) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOStatusUpdate", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SOStatusUpdate(status);
        }
        
        /// <summary>
        /// pErrorResponse is passed by reference: the caller provides a value and receives whatever
        /// the control leaves in it when the call returns.
        /// </summary>
        public virtual void SOError(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOError", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SOError(resultCode, resultCodeExtended, errorLocus, ref pErrorResponse);
        }
        
        /// <summary>
        /// Both pData and pString are by reference, so the caller's variables may be changed by the
        /// control.
        /// </summary>
        public virtual void SODirectIO(int eventNumber, ref int pData, ref string pString) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SODirectIO", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SODirectIO(eventNumber, ref pData, ref pString);
        }
        
        /// <summary>
        /// Forwards the status int unchanged to the control's SOData method.
        /// </summary>
        public virtual void SOData(int status) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SOData(status);
        }
        
        /// <summary>
        /// Forwards a command with two by-reference values; after the call the caller's pData and
        /// pString hold whatever the control wrote to them. The meaning of command and data values
        /// is defined by the control, not by this wrapper.
        /// </summary>
        public virtual int DirectIO(int command, ref int pData, ref string pString) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DirectIO", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DirectIO(command, ref pData, ref pString);
        }
        
        /// <summary>
        /// Returns the control's result code; it does not reset DataCount or the Track properties
        /// itself.
        /// </summary>
        public virtual int ClearInput() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearInput", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClearInput();
        }
        
        /// <summary>
        /// The level int is forwarded unchanged. Any text result is read afterwards through
        /// CheckHealthText.
        /// </summary>
        public virtual int CheckHealth(int level) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckHealth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CheckHealth(level);
        }
        
        /// <summary>
        /// Hides nothing on the .NET side; it only forwards to the control's Release. It does not
        /// dispose this AxHost or disconnect events.
        /// </summary>
        public virtual int Release() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Release", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Release();
        }
        
        /// <summary>
        /// Like ClaimDevice, passes the timeout straight through and may block while the control
        /// waits.
        /// </summary>
        public virtual int Claim(int timeout) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Claim", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Claim(timeout);
        }
        
        /// <summary>
        /// Closes the device in the control only. The COM object, ocx and the event connection stay
        /// in place until AxHost tears the control down and calls DetachSink.
        /// </summary>
        public virtual int Close() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Close", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Close();
        }
        
        /// <summary>
        /// Opening is separate from creating the control: ocx must already be set, that is, the
        /// control's handle must exist, before this can be called. The device name is passed as is,
        /// including null or empty.
        /// </summary>
        public virtual int Open(string deviceName) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Open", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Open(deviceName);
        }
        
        /// <summary>
        /// AxHost calls this after AttachInterfaces, so ocx is expected to be set when the
        /// connection is made. If ocx is null or the connection fails, the exception is swallowed:
        /// no events will ever arrive, and nothing else signals it.
        /// </summary>
        protected override void CreateSink() {
            // Create the Event Binder for this control. The binder is responsible for implementing
            // an IDispatch interface for receiving events, and connecting the events to the sink object
            // implemented by the user.
            try {
                // You must keep a reference to the AxHost so it isn't Garbage Collected while
                // the unmanaged ActiveX could callback on it.
                this.eventMulticaster = new AxMSREventMulticaster(this);
                // Registers the multicaster as the receiver for the _DMSREvents interface on the
                // control's connection point. The cookie keeps that registration so DetachSink can
                // undo it.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster,typeof(MSRLib._DMSREvents));
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// Counterpart of CreateSink, called by AxHost when the control is torn down. If cookie is
        /// null because CreateSink failed, the resulting exception is caught and ignored, so
        /// teardown goes on.
        /// </summary>
        protected override void DetachSink() {
            // Detach the Event Binders event handler connections.
            try {
                // Ends the connection-point subscription so the control stops calling the sink.
                this.cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// Runs once AxHost has created the COM object. It must succeed for any property or method
        /// of this class to work, because it is the only place ocx is assigned.
        /// </summary>
        protected override void AttachInterfaces() {
            // Binds to the actual Activex that has been instantiated in CreateHandle().
            // Usually stores the interface in a member variable.
            try {
                // If the object does not support _DMSR, the cast throws, the catch hides it and
                // ocx stays null; every later member access then throws
                // InvalidActiveXStateException.
                this.ocx = ((MSRLib._DMSR)(this.GetOcx()));
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// Each Raise method checks for subscribers before invoking, since a field-like event with
        /// no handlers is null and invoking it would throw. The sender and event object are passed
        /// through exactly as received.
        /// </summary>
        internal void RaiseOnStatusUpdateEvent(object sender, _DMSREvents_StatusUpdateEventEvent e) {
            if ((this.StatusUpdateEvent != null)) {
                this.StatusUpdateEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Same pattern as RaiseOnStatusUpdateEvent, for ErrorEvent.
        /// </summary>
        internal void RaiseOnErrorEvent(object sender, _DMSREvents_ErrorEventEvent e) {
            if ((this.ErrorEvent != null)) {
                this.ErrorEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Same pattern, for DirectIOEvent.
        /// </summary>
        internal void RaiseOnDirectIOEvent(object sender, _DMSREvents_DirectIOEventEvent e) {
            if ((this.DirectIOEvent != null)) {
                this.DirectIOEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Same pattern, for DataEvent, the designer's default event.
        /// </summary>
        internal void RaiseOnDataEvent(object sender, _DMSREvents_DataEventEvent e) {
            if ((this.DataEvent != null)) {
                this.DataEvent(sender, e);
            }
        }
    }
}
