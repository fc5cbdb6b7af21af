/*
 * Forwards the line display's DirectIO event to its parent control. The multicaster wraps the
 * call's arguments in an event object and passes it to the parent's RaiseOnDirectIOEvent. It then
 * copies pData and pString back into the ref parameters, so values that handlers set reach the
 * caller.
 */
namespace AxLINEDISPLAYLib
{
    public class _DLineDisplayEvents_DirectIOEventEvent
    {
        public int eventNumber;
        public int pData;
        public string pString;

        public _DLineDisplayEvents_DirectIOEventEvent(int eventNumber, int pData, string pString)
        {
            this.eventNumber = eventNumber;
            this.pData = pData;
            this.pString = pString;
        }
    }

    public class AxLineDisplayEventMulticaster : LINEDISPLAYLib._DLineDisplayEvents
    {
        private AxLINEDISPLAYLib.AxLineDisplay parent;

        public AxLineDisplayEventMulticaster(AxLINEDISPLAYLib.AxLineDisplay parent)
        {
            this.parent = parent;
        }

        public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString)
        {
            _DLineDisplayEvents_DirectIOEventEvent e = new _DLineDisplayEvents_DirectIOEventEvent(eventNumber, pData, pString);
            this.parent.RaiseOnDirectIOEvent(this.parent, e);
            // This must run after the raise. Without these copies, handler edits to the event
            // object would never reach the ref arguments.
            pData = e.pData;
            pString = e.pString;
        }
    }

    public delegate void _DLineDisplayEvents_DirectIOEventEventHandler(object sender, AxLINEDISPLAYLib._DLineDisplayEvents_DirectIOEventEvent e);
}
