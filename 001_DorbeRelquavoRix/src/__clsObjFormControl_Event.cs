namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The managed side of the events of __clsObjFormControl. A handler is attached and detached
    /// through the add_ and remove_ methods of __clsObjFormControl_EventProvider; the classes that
    /// list this interface declare no event members, so it holds none.
    /// </summary>
    [ComEventInterface(typeof(__clsObjFormControl), typeof(__clsObjFormControl_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface __clsObjFormControl_Event
    {
    }
}
