/*
 * Receives cash drawer events through the _IOPOSCashDrawerEvents interface, wraps each event's
 * arguments in an event-args object and raises it on the parent control, passing the parent as
 * sender.
 */
namespace AxOposCashDrawer_1_6_Lib
{
    public class AxOPOSCashDrawerEventMulticaster : OposCashDrawer_1_6_Lib._IOPOSCashDrawerEvents
    {
        AxOPOSCashDrawer parent;

        public AxOPOSCashDrawerEventMulticaster(AxOPOSCashDrawer parent)
        {
            this.parent = parent;
        }

        public virtual void StatusUpdateEvent(
            int data
            )
        {
            _IOPOSCashDrawerEvents_StatusUpdateEventEvent e = new _IOPOSCashDrawerEvents_StatusUpdateEventEvent(data);

            parent.RaiseOnStatusUpdateEvent(parent, e);
        }

        public virtual void DirectIOEvent(
            int eventNumber,
            ref int pData,
            ref string pString
            )
        {
            _IOPOSCashDrawerEvents_DirectIOEventEvent e = new _IOPOSCashDrawerEvents_DirectIOEventEvent(eventNumber, pData, pString);

            parent.RaiseOnDirectIOEvent(parent, e);

            // Copies the values back after the handlers have run, so changes a handler makes to
            // e.pData or e.pString reach the caller through the ref parameters.
            pData = e.pData;
            pString = e.pString;
        }

    } // AxOPOSCashDrawerEventMulticaster
}
