/*
 * Receives DirectIOEvent calls from the COM object and relays each one to a single managed
 * delegate. When no delegate is set, the call is ignored and the ref arguments come back
 * unchanged.
 */
namespace LINEDISPLAYLib
{
    using System.Runtime.InteropServices;


    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _DLineDisplayEvents_SinkHelper : _DLineDisplayEvents
    {
        /// <summary>
        /// This delegate is the target of every relayed event. It is null until some other code
        /// assigns it.
        /// </summary>
        public _DLineDisplayEvents_DirectIOEventEventHandler m_DirectIOEventDelegate;
        /// <summary>
        /// m_dwCookie starts at zero. This class never reads it.
        /// </summary>
        public int m_dwCookie;

        public void DirectIOEvent(int EventNumber, ref int pData, ref string pString)
        {
            if (this.m_DirectIOEventDelegate != null) {
                // Passing pData and pString by ref lets the handler's changes flow back out
                // through this method's own ref parameters to the COM caller.
                this.m_DirectIOEventDelegate(EventNumber, ref pData, ref pString);
                return;
            }
        }

        /// <summary>
        /// The constructor is internal, so only code in this assembly can create a sink. Both
        /// fields start empty: the cookie at zero and the delegate at null.
        /// </summary>
        internal _DLineDisplayEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_DirectIOEventDelegate = null;
        }
    }
}
