namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// A handler of the evtByteArrayError event of clsObjByteArray.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsObjByteArray_evtByteArrayErrorEventHandler();
}
