namespace AxCOCASHLib
{
    using System.ComponentModel;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Hosts the OPOS cash drawer control. The members of the open-drawer sequence (Open, ClaimDevice, DeviceEnabled, OpenDrawer, ReleaseDevice, Close)
    /// forward to the control and throw InvalidActiveXStateException while its interface is not attached.
    /// </summary>
    [AxHost.ClsidAttribute("{a9cd2886-061d-11d4-b62b-00004c937f50}")]
    [DesignTimeVisible(true)]
    [DefaultEvent("StatusUpdateEvent")]
    public class AxOPOSCashDrawer : AxHost
    {
        private COCASHLib._DCoCash ocx;
        private AxOPOSCashDrawerEventMulticaster eventMulticaster;
        private AxHost.ConnectionPointCookie cookie;

        public AxOPOSCashDrawer() :
                base("a9cd2886-061d-11d4-b62b-00004c937f50")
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

        public event _DCoCashEvents_StatusUpdateEventEventHandler StatusUpdateEvent;

        public event _DCoCashEvents_DirectIOEventEventHandler DirectIOEvent;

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
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(COCASHLib._DCoCashEvents));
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
                this.ocx = ((COCASHLib._DCoCash)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }

        internal void RaiseOnStatusUpdateEvent(object sender, _DCoCashEvents_StatusUpdateEventEvent e)
        {
            if ((this.StatusUpdateEvent != null))
            {
                this.StatusUpdateEvent(sender, e);
            }
        }

        internal void RaiseOnDirectIOEvent(object sender, _DCoCashEvents_DirectIOEventEvent e)
        {
            if ((this.DirectIOEvent != null))
            {
                this.DirectIOEvent(sender, e);
            }
        }
    }

    public class _DCoCashEvents_StatusUpdateEventEvent
    {
        public int data;

        public _DCoCashEvents_StatusUpdateEventEvent(int data)
        {
            this.data = data;
        }
    }

    public class _DCoCashEvents_DirectIOEventEvent
    {
        public int eventNumber;

        public int pData;

        public string pString;

        public _DCoCashEvents_DirectIOEventEvent(int eventNumber, int pData, string pString)
        {
            this.eventNumber = eventNumber;
            this.pData = pData;
            this.pString = pString;
        }
    }

    public delegate void _DCoCashEvents_StatusUpdateEventEventHandler(object sender, _DCoCashEvents_StatusUpdateEventEvent e);

    public delegate void _DCoCashEvents_DirectIOEventEventHandler(object sender, _DCoCashEvents_DirectIOEventEvent e);
}
