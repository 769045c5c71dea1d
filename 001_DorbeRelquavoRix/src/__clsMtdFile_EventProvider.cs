/*
 * Connects the COM object's outgoing events to .NET delegates. The constructor keeps the source
 * object as an IConnectionPointContainer. The first add_evtFilesFind looks up the connection point
 * and creates the helper list. Each add then advises a new sink helper and stores its cookie.
 * remove_evtFilesFind unadvises the matching helper and drops the connection point once no helpers
 * remain.
 */
using System;
using System.Runtime.InteropServices.ComTypes;

namespace DorbeRel.quavoRix
{
	sealed partial class __clsMtdFile_EventProvider : __clsMtdFile_Event, IDisposable
	{
		//** Advisors
		System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// One sink helper per subscription, in the order added; null before the first add and
		/// again after the last remove.
		/// </summary>
		System.Collections.ArrayList m_aEventSinkHelpers;
		System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp = null;
			// Interface id of the event interface, built from a fixed 16-byte array;
			// FindConnectionPoint returns the point for exactly this id.
			Guid iid = new Guid(new Byte[]{167,160,229,221,165,60,246,75,162,57,18,145,191,24,202,132});
			m_ConnectionPointContainer.FindConnectionPoint(ref iid,out tmp);
			m_ConnectionPoint = tmp;
			// A new list replaces any old one, which matters only because Init runs solely while
			// the connection point is null, i.e. before the first add or after the last remove.
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		public void add_evtFilesFind(__clsMtdFile_evtFilesFindEventHandler Event)
		{
			// Locking the instance keeps add and remove from changing the list and connection
			// point at the same time.
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__clsMtdFile_SinkHelper EventSinkHelper = new __clsMtdFile_SinkHelper();
				int cookie = 0;
				// Each call advises a separate helper, so adding the same delegate twice gives two
				// helpers and two cookies, and the event reaches it twice.
				m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
				// Unadvise needs this cookie later, so it is kept with the helper.
				EventSinkHelper.m_dwCookie = cookie;
				EventSinkHelper.m_evtFilesFindDelegate = Event;
				m_aEventSinkHelpers.Add(EventSinkHelper);
			}
		}
		public void remove_evtFilesFind(__clsMtdFile_evtFilesFindEventHandler Event)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					// count is read before RemoveAt, so it equals 1 only when this helper was the
					// sole subscriber.
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						__clsMtdFile_SinkHelper EventSinkHelper = (__clsMtdFile_SinkHelper )m_aEventSinkHelpers[i];
						if ((EventSinkHelper.m_evtFilesFindDelegate != null) && EventSinkHelper.m_evtFilesFindDelegate.Equals(Event))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);
							if (count == 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint); m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							// Only the first match is removed; a delegate added twice needs two
							// remove calls, and a delegate never added is ignored.
							break;
						}
					}
				}
			}
		}

		public __clsMtdFile_EventProvider(object connectionPointContainer)
		{
			this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer )connectionPointContainer;
		}
		public void Dispose()
		{
			// Calls Finalize directly, then SuppressFinalize keeps the garbage collector from
			// running the finalizer again.
			Finalize();
			GC.SuppressFinalize(this);
		}
	}
}
