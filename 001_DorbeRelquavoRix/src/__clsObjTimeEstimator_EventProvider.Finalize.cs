using System;

// Dispose of the provider calls this cleanup by the name Finalize, so it is a method of that name.
#pragma warning disable 0465

namespace DorbeRel.quavoRix
{
	sealed partial class __clsObjTimeEstimator_EventProvider
	{
		/// <summary>
		/// Called by Dispose: unadvises every sink still attached and releases the connection
		/// point.
		/// </summary>
		void Finalize()
		{
			lock (this)
			{
				if (m_ConnectionPoint != null)
				{
					foreach (__clsObjTimeEstimator_SinkHelper EventSinkHelper in m_aEventSinkHelpers)
					{
						m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);
					}
					System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint); m_ConnectionPoint = null;
					m_aEventSinkHelpers = null;
				}
			}
		}
	}
}
