/*
 * Receives calls through the MSRLib._DMSREvents interface and forwards each one to the parent
 * AxMSR as a .NET event. Every method packs its arguments into a matching event-args object and
 * passes it to the parent's Raise method, with the parent as sender. For ref parameters, the
 * method then copies the possibly changed values back.
 */
namespace AxMSRLib {
    
    
    /// <summary>
    ///_DMSREvents_Event マルチキャスト クラスです。
    ///</summary>
    public class AxMSREventMulticaster : MSRLib._DMSREvents {
        
        /// <summary>
        /// 親 AxMSR です。
        ///</summary>
        private AxMSR parent;
        
        public AxMSREventMulticaster(AxMSR parent) {
            this.parent = parent;
        }
        
        /// <summary>
        ///StatusUpdateEvent イベントです。
        ///</summary>
        public virtual void StatusUpdateEvent(int status) {
            _DMSREvents_StatusUpdateEventEvent e = new _DMSREvents_StatusUpdateEventEvent(status);
            this.parent.RaiseOnStatusUpdateEvent(parent, e);
        }
        
        /// <summary>
        ///ErrorEvent イベントです。
        ///</summary>
        public virtual void ErrorEvent(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse) {
            _DMSREvents_ErrorEventEvent e = new _DMSREvents_ErrorEventEvent(resultCode, resultCodeExtended, errorLocus, pErrorResponse);
            this.parent.RaiseOnErrorEvent(parent, e);
            // Copied back after the handlers run, so a response a handler sets on the args object
            // reaches the caller through the ref parameter; without this the caller would get its
            // original value.
            pErrorResponse = e.pErrorResponse;
        }
        
        /// <summary>
        ///DirectIOEvent イベントです。
        ///</summary>
        public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString) {
            _DMSREvents_DirectIOEventEvent e = new _DMSREvents_DirectIOEventEvent(eventNumber, pData, pString);
            this.parent.RaiseOnDirectIOEvent(parent, e);
            // Both ref values are written back after the handlers run, so changes made to the args
            // reach the caller.
            pData = e.pData;
            pString = e.pString;
        }
        
        /// <summary>
        ///DataEvent イベントです。
        ///</summary>
        public virtual void DataEvent(int status) {
            _DMSREvents_DataEventEvent e = new _DMSREvents_DataEventEvent(status);
            this.parent.RaiseOnDataEvent(parent, e);
        }
    }
}
