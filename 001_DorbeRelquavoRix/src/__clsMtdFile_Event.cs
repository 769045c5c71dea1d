namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The managed side of the events of __clsMtdFile. A handler is attached and detached through
    /// the add_ and remove_ methods of __clsMtdFile_EventProvider; the classes that list this
    /// interface declare no event members, so it holds none.
    /// </summary>
    [ComEventInterface(typeof(__clsMtdFile), typeof(__clsMtdFile_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface __clsMtdFile_Event
    {
    }
}
