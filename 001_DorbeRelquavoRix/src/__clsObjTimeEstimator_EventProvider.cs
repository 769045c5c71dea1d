/*
 * Connects the COM time estimator's four events to .NET delegates: time to go, time last, progress
 * and description. All four share one connection point and one helper list. The first add of any
 * event finds the connection point. Each add advises a helper that carries only that event's
 * delegate, along with its cookie. Each remove scans for a helper whose field for that event
 * equals the delegate and unadvises it. The connection point is released when the last helper of
 * any kind is removed.
 */
using System;
using System.Runtime.InteropServices.ComTypes;

namespace DorbeRel.quavoRix
{
	sealed partial class __clsObjTimeEstimator_EventProvider : __clsObjTimeEstimator_Event, IDisposable
	{
		//** Advisors
		System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Shared by all four events; a helper's delegate fields for the other events stay null.
		/// </summary>
		System.Collections.ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Single connection point for every event here; null until the first add and again after
		/// the last helper of any event is removed.
		/// </summary>
		System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp = null;
			// Fixed 16-byte interface id for FindConnectionPoint; the same point serves all four
			// event kinds.
			Guid iid = new Guid(new Byte[]{44,20,39,103,72,39,227,67,176,211,200,33,164,102,232,255});
			m_ConnectionPointContainer.FindConnectionPoint(ref iid,out tmp);
			m_ConnectionPoint = tmp;
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		public void add_evtOperationTimeToGo(__clsObjTimeEstimator_evtOperationTimeToGoEventHandler Event)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					// Runs for whichever of the four events is subscribed first, and again only
					// after all helpers are gone.
					Init();
				}
				__clsObjTimeEstimator_SinkHelper EventSinkHelper = new __clsObjTimeEstimator_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
				EventSinkHelper.m_dwCookie = cookie;
				// Only this delegate field is set, so the remove methods of the other events skip
				// this helper through their null checks.
				EventSinkHelper.m_evtOperationTimeToGoDelegate = Event;
				m_aEventSinkHelpers.Add(EventSinkHelper);
			}
		}
		public void remove_evtOperationTimeToGo(__clsObjTimeEstimator_evtOperationTimeToGoEventHandler Event)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					// Counts helpers of all four events, not only time-to-go ones.
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						__clsObjTimeEstimator_SinkHelper EventSinkHelper = (__clsObjTimeEstimator_SinkHelper )m_aEventSinkHelpers[i];
						// The null check skips helpers created by the other add methods, whose
						// delegate field for this event is null.
						if ((EventSinkHelper.m_evtOperationTimeToGoDelegate != null) && EventSinkHelper.m_evtOperationTimeToGoDelegate.Equals(Event))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);
							if (count == 1)
							{
								// Reached when this was the only helper of any event. For example,
								// with one progress helper and one time-to-go helper, count is 2
								// and the connection point stays. Removing the progress helper
								// afterwards sees count 1 and releases it.
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint); m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		/// <summary>
		/// Same scheme as time to go, with the helper's time-last delegate field set instead.
		/// </summary>
		public void add_evtOperationTimeLast(__clsObjTimeEstimator_evtOperationTimeLastEventHandler Event)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__clsObjTimeEstimator_SinkHelper EventSinkHelper = new __clsObjTimeEstimator_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
				EventSinkHelper.m_dwCookie = cookie;
				EventSinkHelper.m_evtOperationTimeLastDelegate = Event;
				// The cookie is stored before the helper joins the list, so every listed helper
				// can later be unadvised.
				m_aEventSinkHelpers.Add(EventSinkHelper);
			}
		}
		public void remove_evtOperationTimeLast(__clsObjTimeEstimator_evtOperationTimeLastEventHandler Event)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						__clsObjTimeEstimator_SinkHelper EventSinkHelper = (__clsObjTimeEstimator_SinkHelper )m_aEventSinkHelpers[i];
						// Matches time-last helpers only; the first equal delegate wins, and later
						// duplicates stay advised.
						if ((EventSinkHelper.m_evtOperationTimeLastDelegate != null) && EventSinkHelper.m_evtOperationTimeLastDelegate.Equals(Event))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);
							if (count == 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint); m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		/// <summary>
		/// Same scheme, storing the delegate in the helper's progress field.
		/// </summary>
		public void add_evtOperationProgress(__clsObjTimeEstimator_evtOperationProgressEventHandler Event)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__clsObjTimeEstimator_SinkHelper EventSinkHelper = new __clsObjTimeEstimator_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
				EventSinkHelper.m_dwCookie = cookie;
				EventSinkHelper.m_evtOperationProgressDelegate = Event;
				m_aEventSinkHelpers.Add(EventSinkHelper);
			}
		}
		public void remove_evtOperationProgress(__clsObjTimeEstimator_evtOperationProgressEventHandler Event)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						__clsObjTimeEstimator_SinkHelper EventSinkHelper = (__clsObjTimeEstimator_SinkHelper )m_aEventSinkHelpers[i];
						// Only helpers added through add_evtOperationProgress have this field set,
						// so other events' subscriptions are left alone.
						if ((EventSinkHelper.m_evtOperationProgressDelegate != null) && EventSinkHelper.m_evtOperationProgressDelegate.Equals(Event))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);
							if (count == 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint); m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		/// <summary>
		/// Same scheme, with the helper's description delegate field.
		/// </summary>
		public void add_evtOperationDescription(__clsObjTimeEstimator_evtOperationDescriptionEventHandler Event)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__clsObjTimeEstimator_SinkHelper EventSinkHelper = new __clsObjTimeEstimator_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
				EventSinkHelper.m_dwCookie = cookie;
				EventSinkHelper.m_evtOperationDescriptionDelegate = Event;
				m_aEventSinkHelpers.Add(EventSinkHelper);
			}
		}
		public void remove_evtOperationDescription(__clsObjTimeEstimator_evtOperationDescriptionEventHandler Event)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						__clsObjTimeEstimator_SinkHelper EventSinkHelper = (__clsObjTimeEstimator_SinkHelper )m_aEventSinkHelpers[i];
						// One call removes at most one helper, even when several hold this
						// delegate.
						if ((EventSinkHelper.m_evtOperationDescriptionDelegate != null) && EventSinkHelper.m_evtOperationDescriptionDelegate.Equals(Event))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);
							if (count == 1)
							{
								// Releasing here drops the shared point, so all four events
								// resubscribe through Init on their next add.
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint); m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		public __clsObjTimeEstimator_EventProvider(object connectionPointContainer)
		{
			this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer )connectionPointContainer;
		}
		public void Dispose()
		{
			// Invokes Finalize directly and then suppresses finalization, so it does not run a
			// second time.
			Finalize();
			GC.SuppressFinalize(this);
		}
	}
}
