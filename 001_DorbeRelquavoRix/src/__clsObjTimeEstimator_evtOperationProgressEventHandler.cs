namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// A handler of the evtOperationProgress event of clsObjTimeEstimator.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsObjTimeEstimator_evtOperationProgressEventHandler();
}
