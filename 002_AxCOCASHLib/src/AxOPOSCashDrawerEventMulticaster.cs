/*
 * Receives cash drawer COM events and forwards each one to the owning AxOPOSCashDrawer by wrapping
 * its arguments in an event object and calling the parent's matching Raise method, with the parent
 * passed as sender.
 */
using System.Windows.Forms;
namespace AxCOCASHLib
{
    public class AxOPOSCashDrawerEventMulticaster : COCASHLib._DCoCashEvents
    {
        private AxOPOSCashDrawer parent;

        public AxOPOSCashDrawerEventMulticaster(AxOPOSCashDrawer parent)
        {
            this.parent = parent;
        }

        public virtual void StatusUpdateEvent(int data)
        {
            _DCoCashEvents_StatusUpdateEventEvent statusUpdateEvent = new _DCoCashEvents_StatusUpdateEventEvent(data);
            parent.RaiseOnStatusUpdateEvent(parent, statusUpdateEvent);
        }

        public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString)
        {
            _DCoCashEvents_DirectIOEventEvent directIOEvent = new _DCoCashEvents_DirectIOEventEvent(eventNumber, pData, pString);
            parent.RaiseOnDirectIOEvent(parent, directIOEvent);
            // Copying back after the handlers run lets them change pData and pString and have the
            // caller of DirectIOEvent receive the new values through its ref parameters.
            pData = directIOEvent.pData;
            pString = directIOEvent.pString;
        }
    }
}
