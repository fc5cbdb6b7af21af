namespace AxOposCashDrawer_1_6_Lib
{
    using System.ComponentModel;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Hosts the OPOS cash drawer control: the members the till calls (clsPOS) forward to the
    /// control and throw InvalidActiveXStateException while its interface is not attached.
    /// </summary>
    [AxHost.ClsidAttribute("{ccb90042-b81e-11d2-ab74-0040054c3719}")]
    [DesignTimeVisible(true)]
    [DefaultEvent("StatusUpdateEvent")]
    public class AxOPOSCashDrawer : AxHost
    {
        private OposCashDrawer_1_6_Lib.IOPOSCashDrawer ocx;
        private AxOPOSCashDrawerEventMulticaster eventMulticaster;
        private AxHost.ConnectionPointCookie cookie;

        public AxOPOSCashDrawer() :
                base("ccb90042-b81e-11d2-ab74-0040054c3719")
        {
        }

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
                this.ocx.DeviceEnabled = value;
            }
        }

        public event _IOPOSCashDrawerEvents_StatusUpdateEventEventHandler StatusUpdateEvent;

        public event _IOPOSCashDrawerEvents_DirectIOEventEventHandler DirectIOEvent;

        public virtual int Open(string deviceName)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Open", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Open(deviceName);
        }

        public virtual int ClaimDevice(int timeout)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("ClaimDevice", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClaimDevice(timeout);
        }

        public virtual int OpenDrawer()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("OpenDrawer", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.OpenDrawer();
        }

        public virtual int ReleaseDevice()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("ReleaseDevice", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ReleaseDevice();
        }

        public virtual int Close()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Close", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Close();
        }

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxOPOSCashDrawerEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(OposCashDrawer_1_6_Lib._IOPOSCashDrawerEvents));
            }
            catch (System.Exception)
            {
            }
        }

        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }

        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = ((OposCashDrawer_1_6_Lib.IOPOSCashDrawer)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }

        internal void RaiseOnStatusUpdateEvent(object sender, _IOPOSCashDrawerEvents_StatusUpdateEventEvent e)
        {
            if ((this.StatusUpdateEvent != null))
            {
                this.StatusUpdateEvent(sender, e);
            }
        }

        internal void RaiseOnDirectIOEvent(object sender, _IOPOSCashDrawerEvents_DirectIOEventEvent e)
        {
            if ((this.DirectIOEvent != null))
            {
                this.DirectIOEvent(sender, e);
            }
        }
    }

    public class _IOPOSCashDrawerEvents_StatusUpdateEventEvent
    {
        public int data;

        public _IOPOSCashDrawerEvents_StatusUpdateEventEvent(int data)
        {
            this.data = data;
        }
    }

    public class _IOPOSCashDrawerEvents_DirectIOEventEvent
    {
        public int eventNumber;

        public int pData;

        public string pString;

        public _IOPOSCashDrawerEvents_DirectIOEventEvent(int eventNumber, int pData, string pString)
        {
            this.eventNumber = eventNumber;
            this.pData = pData;
            this.pString = pString;
        }
    }

    public delegate void _IOPOSCashDrawerEvents_StatusUpdateEventEventHandler(object sender, _IOPOSCashDrawerEvents_StatusUpdateEventEvent e);

    public delegate void _IOPOSCashDrawerEvents_DirectIOEventEventHandler(object sender, _IOPOSCashDrawerEvents_DirectIOEventEvent e);
}
