namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// A handler of the evtFilesFind event of clsMtdFile.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsMtdFile_evtFilesFindEventHandler();
}
