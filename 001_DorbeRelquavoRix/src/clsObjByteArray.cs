namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsObjByteArrayClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsObjByteArray.
    /// </summary>
    [ComImport, Guid("E8AE1D3F-2F7C-51B0-8E0D-3DC87F3E23AF"), CoClass(typeof(clsObjByteArrayClass))]
    public interface clsObjByteArray : _clsObjByteArray, __clsObjByteArray_Event
    {
    }
}
