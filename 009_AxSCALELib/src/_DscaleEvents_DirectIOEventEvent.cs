/*
 * Turns scale COM callbacks into .NET events. AxScaleEventMulticaster implements the
 * SCALELib._DScaleEvents sink. For each callback, it wraps the arguments in one of the event
 * classes above and passes that object to the matching Raise method on its AxScale parent. For ref
 * parameters, it copies the object's fields back afterwards, so handlers can change what the COM
 * caller receives.
 */
using System.Runtime.InteropServices;

namespace AxSCALELib
{
	#region Event Types

	/// <summary>
	/// The fields are public and writable, so handlers can replace pData and pString, and
	/// DirectIOEvent returns those values to the COM caller.
	/// </summary>
	public class _DScaleEvents_DirectIOEventEvent
	{
		public int eventNumber;
		public int pData;
		public string pString;

		public _DScaleEvents_DirectIOEventEvent(int eventNumber, int pData, string pString)
		{
			this.eventNumber = eventNumber;
			this.pData = pData;
			this.pString = pString;
		}
	}

	public delegate void _DScaleEvents_DirectIOEventEventHandler(object sender, _DScaleEvents_DirectIOEventEvent e);

	public class _DScaleEvents_DataEventEvent
	{
		public int status;

		public _DScaleEvents_DataEventEvent(int status)
		{
			this.status = status;
		}
	}

	public delegate void _DScaleEvents_DataEventEventHandler(object sender, _DScaleEvents_DataEventEvent e);

	/// <summary>
	/// Of these fields, only errorResponse is read back after handlers run; changes to the other
	/// three are discarded.
	/// </summary>
	public class _DScaleEvents_ErrorEventEvent
	{
		public int errorCode;
		public int errorCodeExtended;
		public int errorLocus;
		public int errorResponse;

		public _DScaleEvents_ErrorEventEvent(int errorCode, int errorCodeExtended, int errorLocus, int errorResponse)
		{
			this.errorCode = errorCode;
			this.errorCodeExtended = errorCodeExtended;
			this.errorLocus = errorLocus;
			this.errorResponse = errorResponse;
		}
	}

	public delegate void _DScaleEvents_ErrorEventEventHandler(object sender, _DScaleEvents_ErrorEventEvent e);

	public class _DScaleEvents_StatusUpdateEventEvent
	{
		public int status;

		public _DScaleEvents_StatusUpdateEventEvent(int status)
		{
			this.status = status;
		}
	}

	public delegate void _DScaleEvents_StatusUpdateEventEventHandler(object sender, _DScaleEvents_StatusUpdateEventEvent e);

	#endregion

	#region Event Multicaster

	/// <summary>
	/// With ClassInterfaceType.None, COM sees only the implemented interfaces, not a generated
	/// class interface.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public class AxScaleEventMulticaster : SCALELib._DScaleEvents
	{
		/// <summary>
		/// Every callback forwards to this object and also passes it as the event sender.
		/// </summary>
		private AxScale parent;

		public AxScaleEventMulticaster(AxScale parent)
		{
			this.parent = parent;
		}

		public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString)
		{
			_DScaleEvents_DirectIOEventEvent e = new _DScaleEvents_DirectIOEventEvent(eventNumber, pData, pString);
			parent.RaiseOnDirectIOEvent(parent, e);
			// This copy-back runs only after RaiseOnDirectIOEvent returns; without it, values set
			// by handlers would never reach the ref parameters.
			pData = e.pData;
			pString = e.pString;
		}

		public virtual void DataEvent(int status)
		{
			_DScaleEvents_DataEventEvent e = new _DScaleEvents_DataEventEvent(status);
			parent.RaiseOnDataEvent(parent, e);
		}

		public virtual void ErrorEvent(int errorCode, int errorCodeExtended, int errorLocus, ref int errorResponse)
		{
			_DScaleEvents_ErrorEventEvent e = new _DScaleEvents_ErrorEventEvent(errorCode, errorCodeExtended, errorLocus, errorResponse);
			parent.RaiseOnErrorEvent(parent, e);
			errorResponse = e.errorResponse;
		}

		/// <summary>
		/// Like DataEvent, this callback has no ref parameters, so nothing is copied back.
		/// </summary>
		public virtual void StatusUpdateEvent(int status)
		{
			_DScaleEvents_StatusUpdateEventEvent e = new _DScaleEvents_StatusUpdateEventEvent(status);
			parent.RaiseOnStatusUpdateEvent(parent, e);
		}
	}
	#endregion
}
