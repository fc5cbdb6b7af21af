/*
 * Hosts an ActiveX control, identified by its class ID, as a Windows Forms control.
 * AttachInterfaces obtains the control's interface. CreateSink then registers an event sink
 * through a connection point, and DetachSink disconnects that sink. InitBrowser passes its
 * reference arguments straight to the control once the interface is available.
 */
namespace AxAxBrowse {
    
    
    [System.Windows.Forms.AxHost.ClsidAttribute("{a8f8e829-06da-11d2-8d70-00a0c98b28e2}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxAxBrowser : System.Windows.Forms.AxHost {
        
        private AxBrowse._AxBrowser ocx;
        
        private AxAxBrowserEventMulticaster eventMulticaster;
        
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        
        public AxAxBrowser() : 
                base("a8f8e829-06da-11d2-8d70-00a0c98b28e2") {
        }
        
        public virtual void InitBrowser(ref RepositoryTypeLib.IRepositoryObject theReposObject, ref object vCMHandle) {
            // ocx stays null until AttachInterfaces casts the control successfully, so early calls
            // raise InvalidActiveXStateException.
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InitBrowser", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.InitBrowser(ref theReposObject, ref vCMHandle);
        }
        
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxAxBrowserEventMulticaster(this);
                // The cookie records the connection for the __AxBrowser event interface, and
                // DetachSink later uses it to disconnect.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(AxBrowse.__AxBrowser));
            }
            catch (System.Exception ) {
            }
        }
        
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }
        
        protected override void AttachInterfaces() {
            try {
                // If this cast throws, ocx remains null and InitBrowser will refuse to run.
                this.ocx = ((AxBrowse._AxBrowser)(this.GetOcx()));
            }
            catch (System.Exception ) {
            }
        }
    }
    
    /// <summary>
    /// Implements the control's event interface, and CreateSink registers an instance of it as the
    /// sink.
    /// </summary>
    public class AxAxBrowserEventMulticaster : AxBrowse.__AxBrowser {
        
        private AxAxBrowser parent;
        
        public AxAxBrowserEventMulticaster(AxAxBrowser parent) {
            this.parent = parent;
        }
    }
}
