/*
 * Relays the COM source's evtFormNextUnload event to .NET delegates. The constructor only casts
 * and stores the source as an IConnectionPointContainer. The first add_evtFormNextUnload resolves
 * the connection point and creates the helper list. Each subscription is advised as its own sink
 * helper, and its cookie is kept for Unadvise. Removing the last helper releases the connection
 * point and clears the list, so a later add begins from scratch.
 */
using System;
using System.Runtime.InteropServices.ComTypes;

namespace DorbeRel.quavoRix
{
	sealed partial class __clsObjFormControl_EventProvider : __clsObjFormControl_Event, IDisposable
	{
		//** Advisors
		System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Holds the advised sink helpers; null before any add and after the final remove.
		/// </summary>
		System.Collections.ArrayList m_aEventSinkHelpers;
		System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp = null;
			// The event interface's id, given as a fixed 16-byte array, chosen through
			// FindConnectionPoint.
			Guid iid = new Guid(new Byte[]{123,5,179,167,239,20,72,78,150,228,81,202,12,165,51,125});
			m_ConnectionPointContainer.FindConnectionPoint(ref iid,out tmp);
			m_ConnectionPoint = tmp;
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		public void add_evtFormNextUnload(__clsObjFormControl_evtFormNextUnloadEventHandler Event)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__clsObjFormControl_SinkHelper EventSinkHelper = new __clsObjFormControl_SinkHelper();
				int cookie = 0;
				// Advise happens before the helper is added to the list, so if Advise throws the
				// list is left unchanged.
				m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
				EventSinkHelper.m_dwCookie = cookie;
				EventSinkHelper.m_evtFormNextUnloadDelegate = Event;
				m_aEventSinkHelpers.Add(EventSinkHelper);
			}
		}
		public void remove_evtFormNextUnload(__clsObjFormControl_evtFormNextUnloadEventHandler Event)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					// The count from before RemoveAt decides below whether this was the only
					// subscriber.
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						__clsObjFormControl_SinkHelper EventSinkHelper = (__clsObjFormControl_SinkHelper )m_aEventSinkHelpers[i];
						// Delegate Equals matches by target and method, so a different delegate
						// wrapping the same method on the same object also matches.
						if ((EventSinkHelper.m_evtFormNextUnloadDelegate != null) && EventSinkHelper.m_evtFormNextUnloadDelegate.Equals(Event))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);
							if (count == 1)
							{
								// The connection point is released and the list dropped only when
								// the removed helper was the sole entry.
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint); m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		public __clsObjFormControl_EventProvider(object connectionPointContainer)
		{
			this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer )connectionPointContainer;
		}
		public void Dispose()
		{
			// Calls Finalize itself and then suppresses the finalizer, so that work is not
			// repeated by the garbage collector.
			Finalize();
			GC.SuppressFinalize(this);
		}
	}
}
