namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The sink that __clsObjByteArray_EventProvider advises on the connection point, one per
    /// handler added: it keeps the cookie of its advise and hands each call of the server on to its
    /// delegate.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __clsObjByteArray_SinkHelper : __clsObjByteArray
    {
        public __clsObjByteArray_evtByteArrayErrorEventHandler m_evtByteArrayErrorDelegate;
        public int m_dwCookie;

        internal __clsObjByteArray_SinkHelper()
        {
            m_dwCookie = 0;
            m_evtByteArrayErrorDelegate = null;
        }

        public void evtByteArrayError()
        {
            if (m_evtByteArrayErrorDelegate != null)
            {
                m_evtByteArrayErrorDelegate();
            }
        }
    }
}
