namespace AxOposCashDrawer_1_7_Lib
{
    /// <summary>
    /// Receives the cash drawer events and forwards them to the parent control,
    /// which raises them as strongly-typed events.
    /// </summary>
    public class AxOPOSCashDrawerEventMulticaster : OposCashDrawer_1_7_Lib._IOPOSCashDrawerEvents
    {
        private AxOPOSCashDrawer parent;

        /// <summary>
        /// The class constructor.
        /// </summary>
        /// <param name="parent">A reference to the parent control that raises the forwarded events.</param>
        public AxOPOSCashDrawerEventMulticaster(AxOPOSCashDrawer parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Fires the StatusUpdateEvent event.
        /// </summary>
        /// <param name="data">See _IOPOSCashDrawerEvents interface.</param>
        public virtual void StatusUpdateEvent(int data)
        {
            _IOPOSCashDrawerEvents_StatusUpdateEventEvent e = new _IOPOSCashDrawerEvents_StatusUpdateEventEvent(data);
            // The parent is passed as sender, so subscribers see the control rather than this
            // multicaster.
            parent.RaiseOnStatusUpdateEvent(parent, e);
        }

        /// <summary>
        /// Fires the DirectIOEvent event.
        /// </summary>
        /// <param name="eventNumber">See _IOPOSCashDrawerEvents interface.</param>
        /// <param name="pData">See _IOPOSCashDrawerEvents interface.</param>
        /// <param name="pString">See _IOPOSCashDrawerEvents interface.</param>
        public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString)
        {
            _IOPOSCashDrawerEvents_DirectIOEventEvent e = new _IOPOSCashDrawerEvents_DirectIOEventEvent(eventNumber, pData, pString);
            parent.RaiseOnDirectIOEvent(parent, e);
            // Copy whatever the handlers set on e back into the ref parameters, so the device
            // receives the changed values. Without these two lines any reply written by a handler
            // would be lost.
            pData = e.pData;
            pString = e.pString;
        }
    }
}
