/*
 * Receives the control's two events through the _DCoDispEvents interface and forwards each to the
 * matching public delegate field. An event whose delegate is null is silently dropped.
 */
namespace CODISPLib16
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None means COM sees only the event interface on this object.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _DCoDispEvents_SinkHelper : _DCoDispEvents
    {
        public _DCoDispEvents_StatusUpdateEventEventHandler m_StatusUpdateEventDelegate;
        public _DCoDispEvents_DirectIOEventEventHandler m_DirectIOEventDelegate;
        public int m_dwCookie;

        public void StatusUpdateEvent(int Data)
        {
            if (this.m_StatusUpdateEventDelegate != null)
            {
                this.m_StatusUpdateEventDelegate(Data);
                return;
            }
        }

        /// <summary>
        /// With no DirectIO handler set, pData and pString return unchanged.
        /// </summary>
        public void DirectIOEvent(int EventNumber, ref int pData, ref string pString)
        {
            if (this.m_DirectIOEventDelegate != null)
            {
                // Both arguments are passed by ref, so a value the handler writes into pData or
                // pString reaches the device.
                this.m_DirectIOEventDelegate(EventNumber, ref pData, ref pString);
                return;
            }
        }

        /// <summary>
        /// Starts with m_dwCookie at 0 and no delegates, so events are dropped until a delegate is
        /// assigned.
        /// </summary>
        internal _DCoDispEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_StatusUpdateEventDelegate = null;
            this.m_DirectIOEventDelegate = null;
        }
    }
}
