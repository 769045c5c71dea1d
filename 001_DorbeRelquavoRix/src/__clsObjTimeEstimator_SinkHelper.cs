/*
 * Receives the four callbacks of __clsObjTimeEstimator from the server and forwards each one to
 * the matching delegate field when that field is set; m_dwCookie holds the value that the
 * provider's Finalize passes to Unadvise.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The sink that __clsObjTimeEstimator_EventProvider advises on the connection point, one per
    /// handler added: it keeps the cookie of its advise and hands each call of the server on to its
    /// delegate.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __clsObjTimeEstimator_SinkHelper : __clsObjTimeEstimator
    {
        public __clsObjTimeEstimator_evtOperationTimeToGoEventHandler m_evtOperationTimeToGoDelegate;
        public __clsObjTimeEstimator_evtOperationTimeLastEventHandler m_evtOperationTimeLastDelegate;
        public __clsObjTimeEstimator_evtOperationProgressEventHandler m_evtOperationProgressDelegate;
        public __clsObjTimeEstimator_evtOperationDescriptionEventHandler m_evtOperationDescriptionDelegate;
        /// <summary>
        /// Finalize unadvises with this value, so it has to hold the cookie the connection point
        /// returned for this sink.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Internal, so sinks are made only inside this assembly; the cookie starts at zero and
        /// every delegate at null until the provider sets them.
        /// </summary>
        internal __clsObjTimeEstimator_SinkHelper()
        {
            m_dwCookie = 0;
            m_evtOperationTimeToGoDelegate = null;
            m_evtOperationTimeLastDelegate = null;
            m_evtOperationProgressDelegate = null;
            m_evtOperationDescriptionDelegate = null;
        }

        public void evtOperationTimeToGo()
        {
            if (m_evtOperationTimeToGoDelegate != null)
            {
                m_evtOperationTimeToGoDelegate();
            }
        }

        public void evtOperationTimeLast()
        {
            if (m_evtOperationTimeLastDelegate != null)
            {
                m_evtOperationTimeLastDelegate();
            }
        }

        public void evtOperationProgress()
        {
            if (m_evtOperationProgressDelegate != null)
            {
                m_evtOperationProgressDelegate();
            }
        }

        public void evtOperationDescription(string parDescription)
        {
            // With no handler set, the callback is dropped and returns to the server without
            // effect.
            if (m_evtOperationDescriptionDelegate != null)
            {
                // The description arrives as a BStr marshaled to a string and is handed on
                // unchanged.
                m_evtOperationDescriptionDelegate(parDescription);
            }
        }
    }
}
