/*
 * Bridges .NET delegates to a COM connection point for DirectIO events. The constructor keeps the
 * COM object as a connection point container. The first add looks up the connection point through
 * Init. Each add advises a new sink helper and stores its cookie. Remove unadvises the first
 * helper whose delegate equals the handler, and the state resets when the last one goes. Every add
 * and remove locks on the instance.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;

namespace LINEDISPLAYLib
{
	internal sealed partial class _DLineDisplayEvents_EventProvider : _DLineDisplayEvents_Event, IDisposable
	{
		private UCOMIConnectionPointContainer m_ConnectionPointContainer;
		private ArrayList m_aEventSinkHelpers;
		private UCOMIConnectionPoint m_ConnectionPoint;

		private void Init()
		{
			UCOMIConnectionPoint pCP = null;
			Guid theGuid = new Guid("4559CC02-36BF-11cf-88F3-02608CA3BE43");
			m_ConnectionPointContainer.FindConnectionPoint(ref theGuid, out pCP);
			m_ConnectionPoint = pCP;
			m_aEventSinkHelpers = new ArrayList();
		}

		public void add_DirectIOEvent(_DLineDisplayEvents_DirectIOEventEventHandler eventSink)
		{
			lock(this)
			{
				// The connection point is null both before the first add and after the last
				// removal, so Init runs again in either case.
				if (m_ConnectionPoint == null)
				{
					Init();
				}

				_DLineDisplayEvents_SinkHelper eventSinkHelper = new _DLineDisplayEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);

				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_DirectIOEventDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}

		public void remove_DirectIOEvent(_DLineDisplayEvents_DirectIOEventEventHandler eventSink)
		{
			lock(this)
			{
				// The list is null before any add and after the last sink is removed.
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int count = m_aEventSinkHelpers.Count;
				for (int index = 0; index < count; index++)
				{
					_DLineDisplayEvents_SinkHelper eventSinkHelper = (_DLineDisplayEvents_SinkHelper)m_aEventSinkHelpers[index];
					if (eventSinkHelper.m_DirectIOEventDelegate != null)
					{
						if (eventSinkHelper.m_DirectIOEventDelegate.Equals(eventSink) == true)
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
							// The count was read before RemoveAt, so a value of 1 means the list
							// is now empty.
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		public _DLineDisplayEvents_EventProvider(Object rcw)
		{
			m_ConnectionPointContainer = (UCOMIConnectionPointContainer)rcw;
		}

		#region "IDisposable Members"

		public void Dispose()
		{
			GC.SuppressFinalize(this);
		}

		#endregion
	}
}
