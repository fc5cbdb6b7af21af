/*
 * Forwards the display's DirectIO COM callback to its parent control. The multicaster wraps the
 * arguments in an event object and has the parent raise its managed event, then copies the
 * handlers' edits back to the caller.
 */
using System.Windows.Forms;

namespace AxOPOSDISPLib
{
    public class _DOPOSDISPEvents_DirectIOEventEvent
    {
        /// <summary>
        /// Fields are public and writable so handlers can change pData and pString.
        /// </summary>
        public int eventNumber;
        public int pData;
        public string pString;
        public _DOPOSDISPEvents_DirectIOEventEvent(int eventNumber, int pData, string pString)
        {
            this.eventNumber = eventNumber;
            this.pData = pData;
            this.pString = pString;
        }
    }
    public class AxOPOSDISPEventMulticaster : OPOSDISPLib._DOPOSDISPEvents
    {
        AxOPOSDISP parent;
        public AxOPOSDISPEventMulticaster(AxOPOSDISP parent)
        {
            this.parent = parent;
        }
        public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString)
        {
            _DOPOSDISPEvents_DirectIOEventEvent e = new _DOPOSDISPEvents_DirectIOEventEvent(eventNumber, pData, pString);
            parent.RaiseOnDirectIOEvent(parent,e);
            // Copying back after raising passes handler changes to the by-ref COM arguments.
            pData = e.pData;
            pString = e.pString;
        }
    }
    public delegate void _DOPOSDISPEvents_DirectIOEventEventHandler(object sender, _DOPOSDISPEvents_DirectIOEventEvent e);
}
