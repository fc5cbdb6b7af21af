/*
 * Receives cash drawer event callbacks and forwards each one to the parent control's raise
 * methods, wrapped in an argument object, with the parent as sender.
 */
namespace AxOposCashDrawer_1_5_Lib
{
    using System.Windows.Forms;

    public class AxOPOSCashDrawerEventMulticaster : OposCashDrawer_1_5_Lib._IOPOSCashDrawerEvents
    {
        private AxOPOSCashDrawer parent;

        public AxOPOSCashDrawerEventMulticaster(AxOPOSCashDrawer parent)
        {
            this.parent = parent;
        }

        public virtual void StatusUpdateEvent(int data)
        {
            _IOPOSCashDrawerEvents_StatusUpdateEventEvent e = new _IOPOSCashDrawerEvents_StatusUpdateEventEvent(data);
            this.parent.RaiseOnStatusUpdateEvent(this.parent, e);
        }

        public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString)
        {
            _IOPOSCashDrawerEvents_DirectIOEventEvent e = new _IOPOSCashDrawerEvents_DirectIOEventEvent(eventNumber, pData, pString);
            this.parent.RaiseOnDirectIOEvent(this.parent, e);
            // Runs after the handlers, so any values they write into e are passed back to the
            // caller through the ref parameters.
            pData = e.pData;
            pString = e.pString;
        }
    }
}
