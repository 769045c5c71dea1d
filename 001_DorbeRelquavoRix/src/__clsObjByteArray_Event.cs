namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The managed side of the events of __clsObjByteArray. A handler is attached and detached
    /// through the add_ and remove_ methods of __clsObjByteArray_EventProvider; the classes that
    /// list this interface declare no event members, so it holds none.
    /// </summary>
    [ComEventInterface(typeof(__clsObjByteArray), typeof(__clsObjByteArray_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface __clsObjByteArray_Event
    {
    }
}
