/*
 * Turns line display events received through the _IOPOSLineDisplayEvents interface into calls on
 * an AxOPOSLineDisplay parent. The multicaster wraps each event's arguments in an argument object.
 * It then hands that object to the parent's matching RaiseOn method, with the parent as sender.
 * The two delegates give the handler signatures for those argument types.
 */
namespace AxOposLineDisplay_CCO
{
    public class _IOPOSLineDisplayEvents_StatusUpdateEventEvent
    {
        public int data;

        public _IOPOSLineDisplayEvents_StatusUpdateEventEvent(int data)
        {
            this.data = data;
        }
    }

    public class _IOPOSLineDisplayEvents_DirectIOEventEvent
    {
        public int eventNumber;
        /// <summary>
        /// These fields are public and writable so handlers can change them, and DirectIOEvent
        /// reads them back afterwards.
        /// </summary>
        public int pData;
        public string pString;

        public _IOPOSLineDisplayEvents_DirectIOEventEvent(int eventNumber, int pData, string pString)
        {
            this.eventNumber = eventNumber;
            this.pData = pData;
            this.pString = pString;
        }
    }

    public class AxOPOSLineDisplayEventMulticaster : OposLineDisplay_CCO._IOPOSLineDisplayEvents
    {
        private AxOPOSLineDisplay parent;

        public AxOPOSLineDisplayEventMulticaster(AxOPOSLineDisplay parent)
        {
            this.parent = parent;
        }

        public virtual void StatusUpdateEvent(int data)
        {
            _IOPOSLineDisplayEvents_StatusUpdateEventEvent e = new _IOPOSLineDisplayEvents_StatusUpdateEventEvent(data);
            this.parent.RaiseOnStatusUpdateEvent(this.parent, e);
        }

        public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString)
        {
            _IOPOSLineDisplayEvents_DirectIOEventEvent e = new _IOPOSLineDisplayEvents_DirectIOEventEvent(eventNumber, pData, pString);
            this.parent.RaiseOnDirectIOEvent(this.parent, e);
            // Copying back after the raise call returns lets a handler's changes to e.pData and
            // e.pString reach the caller through the ref parameters. Without it, those changes
            // would be dropped.
            pData = e.pData;
            pString = e.pString;
        }
    }

    public delegate void _IOPOSLineDisplayEvents_DirectIOEventEventHandler(object sender, _IOPOSLineDisplayEvents_DirectIOEventEvent e);

    public delegate void _IOPOSLineDisplayEvents_StatusUpdateEventEventHandler(object sender, _IOPOSLineDisplayEvents_StatusUpdateEventEvent e);
}
