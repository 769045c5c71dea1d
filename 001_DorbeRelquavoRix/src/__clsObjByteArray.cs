namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The events of clsObjByteArray, the source interface that the server calls back on; its id is
    /// the one the event provider asks the connection point for.
    /// </summary>
    [ComImport, Guid("A62EF00A-CA42-4657-956E-96420C97DBC2"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible)]
    public interface __clsObjByteArray
    {
        [DispId(1)]
        void evtByteArrayError();
    }
}
