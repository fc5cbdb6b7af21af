/*
 * Receives event callbacks through the _DOPOSDRWEvents interface, wraps each call's arguments in
 * an event-argument object, and forwards it to the owning AxOPOSDRW's matching Raise method with
 * that owner as sender.
 */
namespace AxOPOSDRWLib
{
    using System.Runtime.InteropServices;

    [ClassInterface(ClassInterfaceType.None)]
    public class AxOPOSDRWEventMulticaster : OPOSDRWLib._DOPOSDRWEvents
    {
        private AxOPOSDRW parent;

        public AxOPOSDRWEventMulticaster(AxOPOSDRW parent)
        {
            this.parent = parent;
        }

        public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString)
        {
            _DOPOSDRWEvents_DirectIOEventEvent e = new _DOPOSDRWEvents_DirectIOEventEvent(eventNumber, pData, pString);
            this.parent.RaiseOnDirectIOEvent(this.parent, e);
            // Handlers may change the argument object, so its values are copied back into the
            // by-ref parameters for the caller.
            pData = e.pData;
            pString = e.pString;
        }

        public virtual void StatusUpdateEvent(int data)
        {
            _DOPOSDRWEvents_StatusUpdateEventEvent e = new _DOPOSDRWEvents_StatusUpdateEventEvent(data);
            this.parent.RaiseOnStatusUpdateEvent(this.parent, e);
        }
    }
}
