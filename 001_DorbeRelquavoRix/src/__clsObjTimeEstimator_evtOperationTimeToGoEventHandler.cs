namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// A handler of the evtOperationTimeToGo event of clsObjTimeEstimator.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsObjTimeEstimator_evtOperationTimeToGoEventHandler();
}
