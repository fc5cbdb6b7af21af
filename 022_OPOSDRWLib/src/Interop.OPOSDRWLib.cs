/*
 * Wraps a COM object named OPOSDRW for .NET: callers invoke its methods by dispatch id and
 * subscribe to its two events. Subscribing goes through _DOPOSDRWEvents_EventProvider, which on
 * the first add looks up the object's connection point for the events interface. For each handler
 * added, it advises a new _DOPOSDRWEvents_SinkHelper and keeps it in a list with its cookie. When
 * the COM object fires an event, the sink forwards it to the one delegate it holds. Removing a
 * handler unadvises its sink, and removing the last one releases the connection point, so a later
 * add starts over.
 */
#pragma warning disable 1591

namespace OPOSDRWLib
{
    /// <summary>
    /// Each instance is advised as its own sink and carries exactly one handler, in either the
    /// DirectIO or the StatusUpdate field; the other field stays null.
    /// </summary>
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _DOPOSDRWEvents_SinkHelper : global::OPOSDRWLib._DOPOSDRWEvents
    {
        /// <summary>
        /// The COM object calls this by dispatch id 2. Values the handler writes into pData and
        /// pString go back to the caller through the ref parameters.
        /// </summary>
        public void DirectIOEvent(int EventNumber, ref int pData, ref string pString)
        {
            global::OPOSDRWLib._DOPOSDRWEvents_DirectIOEventEventHandler handler;
            // The handler is copied into a local before the null check, so a concurrent change to
            // the public field cannot turn a passed check into a null call.
            handler = this.m_DirectIOEventDelegate;
            // A sink created for the StatusUpdate event has no DirectIO handler, so DirectIO calls
            // that reach it do nothing.
            if ((handler != null))
            {
                handler(EventNumber, ref pData, ref pString);
            }
            else
            {
                return;
            }
        }

        /// <summary>
        /// The COM object calls this by dispatch id 1. A sink created for DirectIO returns here
        /// without doing anything.
        /// </summary>
        public void StatusUpdateEvent(int Data)
        {
            global::OPOSDRWLib._DOPOSDRWEvents_StatusUpdateEventEventHandler handler;
            handler = this.m_StatusUpdateEventDelegate;
            if ((handler != null))
            {
                handler(Data);
            }
            else
            {
                return;
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly, such as the event provider, creates sinks. The
        /// cookie and delegates are filled in after Advise succeeds.
        /// </summary>
        internal _DOPOSDRWEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_DirectIOEventDelegate = null;
            this.m_StatusUpdateEventDelegate = null;
        }

        public global::OPOSDRWLib._DOPOSDRWEvents_DirectIOEventEventHandler m_DirectIOEventDelegate;

        public global::OPOSDRWLib._DOPOSDRWEvents_StatusUpdateEventEventHandler m_StatusUpdateEventDelegate;

        /// <summary>
        /// Cookie returned by Advise for this sink; Unadvise needs it to detach this sink and no
        /// other.
        /// </summary>
        public int m_dwCookie;
    }

    internal sealed partial class _DOPOSDRWEvents_EventProvider : global::OPOSDRWLib._DOPOSDRWEvents_Event, global::System.IDisposable
    {
        /// <summary>
        /// Runs only while m_ConnectionPoint is null: on the first add, and again on the next add
        /// after the last handler was removed. It also creates a new, empty sink list, so the list
        /// exists whenever the connection point does.
        /// </summary>
        private void Init()
        {
            global::System.Runtime.InteropServices.UCOMIConnectionPoint tempConnectionPoint = null;
            // Interface id of the events interface, given as 16 raw bytes.
            global::System.Guid tempGuid = new System.Guid(new byte[] {
                    98,
                    158,
                    139,
                    42,
                    64,
                    2,
                    208,
                    17,
                    157,
                    215,
                    72,
                    84,
                    51,
                    0,
                    64,
                    107});
            // Asks the container passed to the constructor for the connection point matching that
            // id. Every sink is advised on this point.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            this.m_ConnectionPoint = tempConnectionPoint;
            this.m_aEventSinkHelpers = new global::System.Collections.ArrayList();
        }

        /// <summary>
        /// Both events take the same lock on this provider, so adds and removes for either event
        /// never overlap with each other.
        /// </summary>
        public event global::OPOSDRWLib._DOPOSDRWEvents_DirectIOEventEventHandler DirectIOEvent
        {
            add
            {
                int cookie;
                global::OPOSDRWLib._DOPOSDRWEvents_SinkHelper eventSinkHelper;
                System.Threading.Monitor.Enter(this);
                try
                {
                    if ((this.m_ConnectionPoint == null))
                    {
                        this.Init();
                    }
                    // Each add gets a separate sink and cookie, even if the same delegate is added
                    // twice. Two equal adds therefore need two removes.
                    eventSinkHelper = new global::OPOSDRWLib._DOPOSDRWEvents_SinkHelper();
                    // Advise comes before the sink is listed. If Advise throws, nothing is added,
                    // and the finally block still releases the lock.
                    this.m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                    eventSinkHelper.m_dwCookie = cookie;
                    eventSinkHelper.m_DirectIOEventDelegate = value;

#pragma warning disable 0420
                    this.m_aEventSinkHelpers.Add(eventSinkHelper);
#pragma warning restore 0420
                }
                finally
                {
                    // Exit sits in finally so an exception from Init or Advise cannot leave the
                    // provider locked.
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                global::OPOSDRWLib._DOPOSDRWEvents_SinkHelper eventSinkHelper;
                int eventSinkCount;
                int i;
                System.Threading.Monitor.Enter(this);
                try
                {
                    // A null list means no connection is active. The count is then 0, the loop
                    // does not run, and the remove does nothing.
                    eventSinkCount = (this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count;
                    for (i = 0; (i < eventSinkCount); i = (i + 1))
                    {
#pragma warning disable 0420
                        eventSinkHelper = ((global::OPOSDRWLib._DOPOSDRWEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Delegate Equals compares the target and the method. A sink for the other
                        // event has a null field here and is skipped. A value that matches no sink
                        // leaves everything unchanged.
                        if (((eventSinkHelper.m_DirectIOEventDelegate != null) 
                                    && eventSinkHelper.m_DirectIOEventDelegate.Equals(value)))
                        {
                            // Only the first matching sink is removed. The loop breaks right away,
                            // so the index shift caused by RemoveAt never affects it.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                            // eventSinkCount was read before RemoveAt. A value of 1 means the list
                            // is now empty. For example, with two sinks the first remove sees 2
                            // and keeps the connection point, and the second remove sees 1 and
                            // releases it.
                            if ((eventSinkCount <= 1))
                            {
                                // Releasing the wrapper and nulling both fields makes the next add
                                // run Init again, with a fresh lookup and a new list.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
#pragma warning restore 0420
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Mirrors DirectIOEvent step for step, storing and matching m_StatusUpdateEventDelegate
        /// instead. Any change to one accessor pair likely belongs in the other as well.
        /// </summary>
        public event global::OPOSDRWLib._DOPOSDRWEvents_StatusUpdateEventEventHandler StatusUpdateEvent
        {
            add
            {
                int cookie;
                global::OPOSDRWLib._DOPOSDRWEvents_SinkHelper eventSinkHelper;
                System.Threading.Monitor.Enter(this);
                try
                {
                    if ((this.m_ConnectionPoint == null))
                    {
                        this.Init();
                    }
                    eventSinkHelper = new global::OPOSDRWLib._DOPOSDRWEvents_SinkHelper();
                    this.m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                    eventSinkHelper.m_dwCookie = cookie;
                    // Only the StatusUpdate field is set, so this sink ignores DirectIO calls.
                    eventSinkHelper.m_StatusUpdateEventDelegate = value;

#pragma warning disable 0420
                    this.m_aEventSinkHelpers.Add(eventSinkHelper);
#pragma warning restore 0420
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                global::OPOSDRWLib._DOPOSDRWEvents_SinkHelper eventSinkHelper;
                int eventSinkCount;
                int i;
                System.Threading.Monitor.Enter(this);
                try
                {
                    eventSinkCount = (this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count;
                    for (i = 0; (i < eventSinkCount); i = (i + 1))
                    {
#pragma warning disable 0420
                        eventSinkHelper = ((global::OPOSDRWLib._DOPOSDRWEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Matches only sinks created for StatusUpdate. A DirectIO sink has null
                        // here even if it holds the same delegate object.
                        if (((eventSinkHelper.m_StatusUpdateEventDelegate != null) 
                                    && eventSinkHelper.m_StatusUpdateEventDelegate.Equals(value)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                            // The same pre-removal count rule applies: 1 means this was the last
                            // sink across both events, since both events share one list.
                            if ((eventSinkCount <= 1))
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
#pragma warning restore 0420
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// The cast throws InvalidCastException if the object does not implement
        /// UCOMIConnectionPointContainer. No connection point is looked up until the first handler
        /// is added.
        /// </summary>
        public _DOPOSDRWEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = ((global::System.Runtime.InteropServices.UCOMIConnectionPointContainer)(container));
        }

        private global::System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Holds the sinks of both events in the order they were added. It is null whenever
        /// m_ConnectionPoint is null.
        /// </summary>
        private global::System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Null means no handler is subscribed. Add checks this field to decide whether to call
        /// Init.
        /// </summary>
        private global::System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Calls only GC.SuppressFinalize. Sinks that are still advised stay connected until their
        /// handlers are removed.
        /// </summary>
        public void Dispose()
        {
            System.GC.SuppressFinalize(this);
        }
    }

    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("38081423-01E0-11D0-9DD7-48543300406B")]
    [global::System.Runtime.InteropServices.ComSourceInterfacesAttribute("OPOSDRWLib._DOPOSDRWEvents\0\0")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | global::System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public partial class OPOSDRWClass : global::OPOSDRWLib._DOPOSDRW, global::OPOSDRWLib.OPOSDRW, global::OPOSDRWLib._DOPOSDRWEvents_Event
    {
        /// <summary>
        /// extern with InternalCall: the interop runtime supplies the body and sends the call to
        /// the COM object by this DispId. PreserveSig hands back the method's int return as is. The
        /// DispIds 16–25 here must match those of _DOPOSDRW.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern int CheckHealth(int Label);

        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern int Claim(int Timeout);

        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(18)]
        public virtual extern int Close();

        /// <summary>
        /// pData and pString are passed by reference, so the COM object can write values back into
        /// them. The string travels as a BSTR.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(19)]
        public virtual extern int DirectIO(int Command, ref int pData, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pString);

        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(20)]
        public virtual extern int Release();

        /// <summary>
        /// DeviceName is marshaled as a BSTR.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(21)]
        public virtual extern int Open([global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string DeviceName);

        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(22)]
        public virtual extern int OpenDrawer();

        /// <summary>
        /// Takes four integer arguments and returns the COM method's int result unchanged.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(23)]
        public virtual extern int WaitForDrawerClose(int BeepTimeout, int BeepFrequency, int BeepDuration, int BeepDelay);

        /// <summary>
        /// Unlike the methods above, this one and SOStatusUpdate return nothing.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(24)]
        public virtual extern void SODirectIO(int EventNumber, ref int pData, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pString);

        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(25)]
        public virtual extern void SOStatusUpdate(int Data);

        /// <summary>
        /// The interop runtime backs these events through the event interface named in
        /// ComSourceInterfaces. In that attribute the names are separated by null characters, and a
        /// double null ends the list.
        /// </summary>
        public virtual extern event global::OPOSDRWLib._DOPOSDRWEvents_DirectIOEventEventHandler DirectIOEvent;

        public virtual extern event global::OPOSDRWLib._DOPOSDRWEvents_StatusUpdateEventEventHandler StatusUpdateEvent;
    }

    [global::System.Runtime.InteropServices.GuidAttribute("2A8B9E61-0240-11D0-9DD7-48543300406B")]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(global::System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public partial interface _DOPOSDRW
    {
        /// <summary>
        /// Dispatch interface: every call goes through IDispatch by DispId, so these numbers, not
        /// the member names or their order, decide which COM method runs.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(16)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int CheckHealth(int Label);

        [global::System.Runtime.InteropServices.DispIdAttribute(17)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int Claim(int Timeout);

        [global::System.Runtime.InteropServices.DispIdAttribute(18)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int Close();

        [global::System.Runtime.InteropServices.DispIdAttribute(19)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int DirectIO(int Command, ref int pData, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pString);

        [global::System.Runtime.InteropServices.DispIdAttribute(20)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int Release();

        [global::System.Runtime.InteropServices.DispIdAttribute(21)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int Open([global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string DeviceName);

        [global::System.Runtime.InteropServices.DispIdAttribute(22)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int OpenDrawer();

        [global::System.Runtime.InteropServices.DispIdAttribute(23)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int WaitForDrawerClose(int BeepTimeout, int BeepFrequency, int BeepDuration, int BeepDelay);

        [global::System.Runtime.InteropServices.DispIdAttribute(24)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SODirectIO(int EventNumber, ref int pData, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pString);

        [global::System.Runtime.InteropServices.DispIdAttribute(25)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SOStatusUpdate(int Data);
    }

    /// <summary>
    /// Events interface that each sink implements. The COM object calls StatusUpdateEvent as id 1
    /// and DirectIOEvent as id 2.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("2A8B9E62-0240-11D0-9DD7-48543300406B")]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(global::System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DOPOSDRWEvents
    {
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StatusUpdateEvent(int Data);

        /// <summary>
        /// The string is a BSTR passed by reference, matching the sink method and the DirectIO
        /// delegate so that written-back values flow through.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void DirectIOEvent(int EventNumber, ref int pData, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pString);
    }

    /// <summary>
    /// Not visible to COM; used only on the .NET side. Its parameters match the sink method
    /// exactly, so the sink can pass the refs straight through.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DOPOSDRWEvents_DirectIOEventEventHandler(int EventNumber, ref int pData, [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pString);

    /// <summary>
    /// Handler type for StatusUpdateEvent, taking the single int that the COM object sends.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DOPOSDRWEvents_StatusUpdateEventEventHandler(int Data);
}
#pragma warning restore 1591
