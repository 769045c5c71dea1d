namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The sink that __clsMtdFile_EventProvider advises on the connection point, one per handler
    /// added: it keeps the cookie of its advise and hands each call of the server on to its
    /// delegate.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __clsMtdFile_SinkHelper : __clsMtdFile
    {
        public __clsMtdFile_evtFilesFindEventHandler m_evtFilesFindDelegate;
        public int m_dwCookie;

        internal __clsMtdFile_SinkHelper()
        {
            m_dwCookie = 0;
            m_evtFilesFindDelegate = null;
        }

        public void evtFilesFind()
        {
            if (m_evtFilesFindDelegate != null)
            {
                m_evtFilesFindDelegate();
            }
        }
    }
}
