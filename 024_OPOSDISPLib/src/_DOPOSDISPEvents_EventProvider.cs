/*
 * Connects .NET DirectIOEvent handlers to a COM connection point. The constructor stores the
 * container, and the first add calls Init to find the connection point and create the sink list.
 * Each add advises a new sink helper and keeps its cookie. Remove unadvises the first matching
 * helper; if it was the only one, the connection point is released so a later add starts over. Add
 * and remove both lock on the instance.
 */
namespace OPOSDISPLib
{
	
	
	/// <summary>
	///_DOPOSDISPEvents_EventProviderプロバイダのClass実装
	///</summary>
	internal sealed partial class _DOPOSDISPEvents_EventProvider : _DOPOSDISPEvents_Event, System.IDisposable
	{
		private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
		private System.Collections.ArrayList m_aEventSinkHelpers;
		private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;

		private void  Init()
		{
			System.Runtime.InteropServices.UCOMIConnectionPoint pCP = null;
			// The byte array is the interface ID passed to FindConnectionPoint to choose which
			// connection point to use.
			System.Guid eventsIid = new System.Guid(new byte[]{226, 148, 54, 206, 194, 15, 208, 17, 131, 112, 68, 69, 83, 84, 0, 0});
			m_ConnectionPointContainer.FindConnectionPoint(ref eventsIid, out pCP);
			m_ConnectionPoint = pCP;
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}


		public void  add_DirectIOEvent(_DOPOSDISPEvents_DirectIOEventEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (null == m_ConnectionPoint)
				{
					Init();
				}

				_DOPOSDISPEvents_SinkHelper oSinkHelper = new _DOPOSDISPEvents_SinkHelper();
				int cookie = -1;
				// Advise returns the cookie that Unadvise needs later, so it is stored on the
				// helper.
				m_ConnectionPoint.Advise(oSinkHelper, out cookie);
				oSinkHelper.m_dwCookie = cookie;
				oSinkHelper.m_DirectIOEventDelegate = handler;
				m_aEventSinkHelpers.Add(oSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);

			}
		}



		// 特定のDirectIOEvent イベントからリスナを削除するメソッド
		public void  remove_DirectIOEvent(_DOPOSDISPEvents_DirectIOEventEventHandler handler)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int len = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
				for (int Index = 0; Index < len; Index++)
				{
					_DOPOSDISPEvents_SinkHelper oSinkHelper = (_DOPOSDISPEvents_SinkHelper) m_aEventSinkHelpers[Index];
					if ((null != oSinkHelper.m_DirectIOEventDelegate) && ((oSinkHelper.m_DirectIOEventDelegate.Equals(handler)) == true))
					{
						m_aEventSinkHelpers.RemoveAt(Index);
						m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
						// While other helpers remain, the connection point stays in use; it is
						// released only when the sole helper is removed.
						if (len > 1)
							break;
						System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
						break;
					}
				}

			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public _DOPOSDISPEvents_EventProvider(object container)
		{
			// The container must implement the connection point container interface, which Init
			// uses on the first add.
			m_ConnectionPointContainer = (System.Runtime.InteropServices.UCOMIConnectionPointContainer) container;
		
		}

		public void  Dispose()
		{
			// This only suppresses finalization; connections are undone only through
			// remove_DirectIOEvent.
			System.GC.SuppressFinalize(this);
		}
	}



}
