namespace AxOPOSDRAWERLib
{
    using System.ComponentModel;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Hosts the OPOS cash drawer control. The members of the open-drawer sequence (Open, Claim, DeviceEnabled, OpenDrawer, Release, Close)
    /// forward to the control and throw InvalidActiveXStateException while its interface is not attached.
    /// </summary>
    [AxHost.ClsidAttribute("{81c797a6-d4ca-11d3-a61e-00c0f6b05a9c}")]
    [DesignTimeVisible(true)]
    [DefaultEvent("StatusUpdateEvent")]
    public class AxOPOSDRAWER : AxHost
    {
        private OPOSDRAWERLib._DOPOSDRAWER ocx;
        private AxOPOSDRAWEREventMulticaster eventMulticaster;
        private AxHost.ConnectionPointCookie cookie;

        public AxOPOSDRAWER() :
                base("81c797a6-d4ca-11d3-a61e-00c0f6b05a9c")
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

        public event _DOPOSDRAWEREvents_StatusUpdateEventEventHandler StatusUpdateEvent;

        public event _DOPOSDRAWEREvents_DirectIOEventEventHandler DirectIOEvent;

        public virtual int Open(string deviceName)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Open", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Open(deviceName);
        }

        public virtual int Claim(int timeout)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Claim", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Claim(timeout);
        }

        public virtual int OpenDrawer()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("OpenDrawer", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.OpenDrawer();
        }

        public virtual int Release()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Release", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Release();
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
                this.eventMulticaster = new AxOPOSDRAWEREventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(OPOSDRAWERLib._DOPOSDRAWEREvents));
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
                this.ocx = ((OPOSDRAWERLib._DOPOSDRAWER)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }

        internal void RaiseOnStatusUpdateEvent(object sender, _DOPOSDRAWEREvents_StatusUpdateEventEvent e)
        {
            if ((this.StatusUpdateEvent != null))
            {
                this.StatusUpdateEvent(sender, e);
            }
        }

        internal void RaiseOnDirectIOEvent(object sender, _DOPOSDRAWEREvents_DirectIOEventEvent e)
        {
            if ((this.DirectIOEvent != null))
            {
                this.DirectIOEvent(sender, e);
            }
        }
    }

    public class _DOPOSDRAWEREvents_StatusUpdateEventEvent
    {
        public int data;

        public _DOPOSDRAWEREvents_StatusUpdateEventEvent(int data)
        {
            this.data = data;
        }
    }

    public class _DOPOSDRAWEREvents_DirectIOEventEvent
    {
        public int eventNumber;

        public int pData;

        public string pString;

        public _DOPOSDRAWEREvents_DirectIOEventEvent(int eventNumber, int pData, string pString)
        {
            this.eventNumber = eventNumber;
            this.pData = pData;
            this.pString = pString;
        }
    }

    public delegate void _DOPOSDRAWEREvents_StatusUpdateEventEventHandler(object sender, _DOPOSDRAWEREvents_StatusUpdateEventEvent e);

    public delegate void _DOPOSDRAWEREvents_DirectIOEventEventHandler(object sender, _DOPOSDRAWEREvents_DirectIOEventEvent e);
}
