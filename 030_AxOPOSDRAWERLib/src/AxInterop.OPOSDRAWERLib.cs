namespace AxOPOSDRAWERLib {
    
    
    /// <summary>Provides methods that raise events using multicasting.</summary>
    public class AxOPOSDRAWEREventMulticaster : OPOSDRAWERLib._DOPOSDRAWEREvents {
        
        private AxOPOSDRAWER parent;
        
        /// <summary>Initializes a new instance of the <see cref="AxOPOSDRAWEREventMulticaster" />.</summary>
        public AxOPOSDRAWEREventMulticaster(AxOPOSDRAWER parent) {
            this.parent = parent;
        }

        /// <summary>Raises the status update event.</summary>
        public virtual void StatusUpdateEvent(int data) {
            _DOPOSDRAWEREvents_StatusUpdateEventEvent e = new _DOPOSDRAWEREvents_StatusUpdateEventEvent(data);
            // The control itself, not this multicaster, is passed as the sender.
            parent.RaiseOnStatusUpdateEvent(parent, e);
        }
        
        /// <summary>Raises the direct I/O event.</summary>
        public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString) {
            _DOPOSDRAWEREvents_DirectIOEventEvent e = new _DOPOSDRAWEREvents_DirectIOEventEvent(eventNumber, pData, pString);
            parent.RaiseOnDirectIOEvent(parent, e);
            // Copy handler edits back into the ref parameters so the device receives them; without
            // this, changes made in handlers are lost.
            pData = e.pData;
            pString = e.pString;
        }
    }
}
