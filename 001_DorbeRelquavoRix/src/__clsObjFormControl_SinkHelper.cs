namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The sink that __clsObjFormControl_EventProvider advises on the connection point, one per
    /// handler added: it keeps the cookie of its advise and hands each call of the server on to its
    /// delegate.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __clsObjFormControl_SinkHelper : __clsObjFormControl
    {
        public __clsObjFormControl_evtFormNextUnloadEventHandler m_evtFormNextUnloadDelegate;
        public int m_dwCookie;

        internal __clsObjFormControl_SinkHelper()
        {
            m_dwCookie = 0;
            m_evtFormNextUnloadDelegate = null;
        }

        public void evtFormNextUnload()
        {
            if (m_evtFormNextUnloadDelegate != null)
            {
                m_evtFormNextUnloadDelegate();
            }
        }
    }
}
