/*
 * Connects .NET delegates to the drawer's COM events through the connection point of the container
 * passed to the constructor. The connection point is looked up lazily on the first add, and each
 * add advises a new sink helper that holds the cookie and the handler. Each remove finds the
 * helper holding an equal handler, unadvises it by its cookie, and releases the connection point
 * once no helpers remain. Both event kinds share one helper list and one connection point, and
 * every add and remove holds the lock on this instance.
 */
namespace OPOSDRAWERLib
{
    internal sealed partial class _DOPOSDRAWEREvents_EventProvider : _DOPOSDRAWEREvents_Event, System.IDisposable
    {
        /// <summary>
        /// Set only by the constructor; the cast there throws if the object does not implement this
        /// interface.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per added handler of either event kind; null before the first add
        /// and after the last remove.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Called under the lock whenever the connection point is null, so after a full release the
        /// next add looks it up again and starts a new list.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.UCOMIConnectionPoint pCP = null;
            System.Guid g = new System.Guid("81C797A5-D4CA-11D3-A61E-00C0F6B05A9C");

            // The identifier is passed by ref because the interop signature requires it.
            m_ConnectionPointContainer.FindConnectionPoint(ref g, out pCP);
            m_ConnectionPoint = pCP;

            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        #region _DOPOSDrawerEvents_Event Members
        public void add_StatusUpdateEvent(_DOPOSDRAWEREvents_StatusUpdateEventEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();

                // Each handler gets its own helper and cookie, so adding the same handler twice
                // advises twice and needs two removes.
                _DOPOSDRAWEREvents_SinkHelper sinkHelper = new _DOPOSDRAWEREvents_SinkHelper();
                int helperCookie = 0;

                // The cookie returned here is the only way to unadvise this helper later.
                m_ConnectionPoint.Advise(sinkHelper, out helperCookie);
                sinkHelper.m_dwCookie = helperCookie;
                sinkHelper.m_StatusUpdateEventDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        public void remove_StatusUpdateEvent(_DOPOSDRAWEREvents_StatusUpdateEventEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // A null list means nothing is advised, so the loop is skipped and the call does
                // nothing.
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

                // Enumerate all helper objects, looking for the one containing this handler
                for (int index = 0; index < count; index++)
                {
                    _DOPOSDRAWEREvents_SinkHelper sinkHelper;

                    sinkHelper = (_DOPOSDRAWEREvents_SinkHelper)m_aEventSinkHelpers[index];

                    // Delegate equality compares target and method, so an equal delegate passed to
                    // remove matches even when it is a different instance.
                    if ((sinkHelper.m_StatusUpdateEventDelegate != null) && (sinkHelper.m_StatusUpdateEventDelegate.Equals(handler)))
                    {
                        // Found the matching index - Remove from the list
                        m_aEventSinkHelpers.RemoveAt(index);

                        //Remove connection point
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // count was read before RemoveAt, so a value of 1 means the list is now
                        // empty; this holds whichever event kind the last helper served.
                        if (count == 1)
                        {
                            //Release the connection point
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;

                            // Release our helper list
                            m_aEventSinkHelpers = null;
                        }

                        // Stops after the first match, which also avoids reading past the end of
                        // the list that RemoveAt just shortened.
                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        public void add_DirectIOEvent(_DOPOSDRAWEREvents_DirectIOEventEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();

                _DOPOSDRAWEREvents_SinkHelper sinkHelper = new _DOPOSDRAWEREvents_SinkHelper();
                int helperCookie = 0;

                m_ConnectionPoint.Advise(sinkHelper, out helperCookie);
                sinkHelper.m_dwCookie = helperCookie;
                sinkHelper.m_DirectIOEventDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        public void remove_DirectIOEvent(_DOPOSDRAWEREvents_DirectIOEventEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Same flow as the status update remove, but matched on the DirectIO delegate
                // field.
                int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

                // Enumerate all helper objects, looking for the one containing this handler
                for (int index = 0; index < count; index++)
                {
                    _DOPOSDRAWEREvents_SinkHelper sinkHelper;

                    sinkHelper = (_DOPOSDRAWEREvents_SinkHelper)m_aEventSinkHelpers[index];

                    if ((sinkHelper.m_DirectIOEventDelegate != null) && (sinkHelper.m_DirectIOEventDelegate.Equals(handler)))
                    {
                        // Found the matching index - Remove from the list
                        m_aEventSinkHelpers.RemoveAt(index);

                        //Remove connection point
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Removing the last DirectIO helper also releases the connection point
                        // only when no status update helpers remain either.
                        if (count == 1)
                        {
                            //Release the connection point
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;

                            // Release our helper list
                            m_aEventSinkHelpers = null;
                        }

                        break;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        #endregion

        /// <summary>
        /// Only stores the container; the connection point is not looked up until a handler is
        /// added.
        /// </summary>
        public _DOPOSDRAWEREvents_EventProvider(object pContainer)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.UCOMIConnectionPointContainer)pContainer;
        }

        #region IDisposable Members

        /// <summary>
        /// Only suppresses finalization and does not unadvise any helpers or release the connection
        /// point.
        /// </summary>
        public void Dispose()
        {
            System.GC.SuppressFinalize(this);
        }

        #endregion
    }
}
