namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The managed side of the events of __clsObjTimeEstimator. A handler is attached and detached
    /// through the add_ and remove_ methods of __clsObjTimeEstimator_EventProvider; the classes
    /// that list this interface declare no event members, so it holds none.
    /// </summary>
    [ComEventInterface(typeof(__clsObjTimeEstimator), typeof(__clsObjTimeEstimator_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface __clsObjTimeEstimator_Event
    {
    }
}
