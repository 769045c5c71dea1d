namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The events of clsObjFormControl, the source interface that the server calls back on; its id
    /// is the one the event provider asks the connection point for.
    /// </summary>
    [ComImport, Guid("A7B3057B-14EF-4E48-96E4-51CA0CA5337D"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible)]
    public interface __clsObjFormControl
    {
        [DispId(1)]
        void evtFormNextUnload();
    }
}
