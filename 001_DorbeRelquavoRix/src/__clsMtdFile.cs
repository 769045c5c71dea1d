namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The events of clsMtdFile, the source interface that the server calls back on; its id is the
    /// one the event provider asks the connection point for.
    /// </summary>
    [ComImport, Guid("DDE5A0A7-3CA5-4BF6-A239-1291BF18CA84"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible)]
    public interface __clsMtdFile
    {
        [DispId(1)]
        void evtFilesFind();
    }
}
