/*
 * Turns line display event callbacks into .NET events. The multicaster implements the
 * _DCoDispEvents interface, packs each callback's arguments into an argument object and passes it
 * to the parent control's raise methods. For DirectIOEvent, values a handler writes into the
 * argument object are copied back into the by-reference parameters.
 */
namespace AxCODISPLib16
{
    using System.Security.Permissions;
    using System.Windows.Forms;
    using CODISPLib16;
    /// <summary>
    ///Support class for the _DCoDispEvents_StatusUpdateEventEvent event
    ///</summary>
    public class _DCoDispEvents_StatusUpdateEventEvent
    {
        
        /// <summary>
        /// Holds the status value passed to StatusUpdateEvent, unchanged.
        /// </summary>
        public int data;
        public _DCoDispEvents_StatusUpdateEventEvent(int data)
        {
            this.data = data;
        }
    }
    /// <summary>
    ///Support class for the _DCoDispEvents_DirectIOEventEvent event
    ///</summary>
    public class _DCoDispEvents_DirectIOEventEvent
    {
        
        public int eventNumber;
        
        /// <summary>
        /// Public and writable so handlers can replace pData and pString; DirectIOEvent copies both
        /// back to its caller.
        /// </summary>
        public int pData;
        
        public string pString;
        public _DCoDispEvents_DirectIOEventEvent(
            int eventNumber, 
            int pData, 
            string pString)
        {
            this.eventNumber = eventNumber;
            this.pData = pData;
            this.pString = pString;
        }
    }
    public delegate void _DCoDispEvents_StatusUpdateEventEventHandler(object sender, _DCoDispEvents_StatusUpdateEventEvent e);
    public delegate void _DCoDispEvents_DirectIOEventEventHandler(object sender, _DCoDispEvents_DirectIOEventEvent e);
    public class AxOPOSLineDisplayEventMulticaster : CODISPLib16._DCoDispEvents
    {
        
        /// <summary>
        /// Every event is raised through this control, and the control itself is passed as sender.
        /// </summary>
        private AxOPOSLineDisplay parent;
        
        public AxOPOSLineDisplayEventMulticaster(AxOPOSLineDisplay parent)
        {
            this.parent = parent;
        }
        public virtual void StatusUpdateEvent(int data)
        {
            _DCoDispEvents_StatusUpdateEventEvent e = new _DCoDispEvents_StatusUpdateEventEvent(data);
            parent.RaiseOnStatusUpdateEvent(parent, e);
        }
        public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString)
        {
            _DCoDispEvents_DirectIOEventEvent e = new _DCoDispEvents_DirectIOEventEvent(eventNumber, pData, pString);
            parent.RaiseOnDirectIOEvent(parent, e);
            // Runs only after the raise returns, so handler edits reach the caller: if a handler
            // sets e.pData to 5, the caller's pData becomes 5.
            pData = e.pData;
            pString = e.pString;
        }
    }
}
