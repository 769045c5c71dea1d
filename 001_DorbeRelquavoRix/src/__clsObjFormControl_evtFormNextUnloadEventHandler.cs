namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// A handler of the evtFormNextUnload event of clsObjFormControl.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsObjFormControl_evtFormNextUnloadEventHandler();
}
