/*
 * Forwards the COM source's byte-array error events to .NET delegates through connection-point
 * sinks. The constructor stores the source as an IConnectionPointContainer. Nothing is advised
 * until the first add_evtByteArrayError, which finds the connection point and starts the helper
 * list. Every add advises its own helper and records the cookie. Each remove unadvises one
 * matching helper and releases the connection point when it was the last one.
 */
using System;
using System.Runtime.InteropServices.ComTypes;

namespace DorbeRel.quavoRix
{
	sealed partial class __clsObjByteArray_EventProvider : __clsObjByteArray_Event, IDisposable
	{
		//** Advisors
		System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Live subscriptions, one helper each; null whenever no handler is attached.
		/// </summary>
		System.Collections.ArrayList m_aEventSinkHelpers;
		System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp = null;
			// Fixed 16-byte interface id passed to FindConnectionPoint to select the event
			// interface.
			Guid iid = new Guid(new Byte[]{10,240,46,166,66,202,87,70,149,110,150,66,12,151,219,194});
			m_ConnectionPointContainer.FindConnectionPoint(ref iid,out tmp);
			m_ConnectionPoint = tmp;
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		public void add_evtByteArrayError(__clsObjByteArray_evtByteArrayErrorEventHandler Event)
		{
			lock (this)
			{
				// A null connection point means no subscription exists yet or the last one was
				// removed, so Init is run again to look it up afresh.
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__clsObjByteArray_SinkHelper EventSinkHelper = new __clsObjByteArray_SinkHelper();
				int cookie = 0;
				// The cookie returned by Advise is what Unadvise takes, so losing it would leave
				// the helper advised.
				m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
				EventSinkHelper.m_dwCookie = cookie;
				EventSinkHelper.m_evtByteArrayErrorDelegate = Event;
				m_aEventSinkHelpers.Add(EventSinkHelper);
			}
		}
		public void remove_evtByteArrayError(__clsObjByteArray_evtByteArrayErrorEventHandler Event)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					// Captured before removal. For example, with two helpers count is 2 and the
					// connection point stays; with one helper count is 1 and it is released below.
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						__clsObjByteArray_SinkHelper EventSinkHelper = (__clsObjByteArray_SinkHelper )m_aEventSinkHelpers[i];
						if ((EventSinkHelper.m_evtByteArrayErrorDelegate != null) && EventSinkHelper.m_evtByteArrayErrorDelegate.Equals(Event))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);
							if (count == 1)
							{
								// After release both fields are null, so the next add starts over
								// through Init.
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint); m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		public __clsObjByteArray_EventProvider(object connectionPointContainer)
		{
			this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer )connectionPointContainer;
		}
		public void Dispose()
		{
			// Runs Finalize, then tells the garbage collector not to finalize this instance again.
			Finalize();
			GC.SuppressFinalize(this);
		}
	}
}
