namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsObjStackArrayClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsObjStackArray.
    /// </summary>
    [ComImport, Guid("30C7F696-FD9C-505F-B5F6-3CFD30F99C63"), CoClass(typeof(clsObjStackArrayClass))]
    public interface clsObjStackArray : _clsObjStackArray
    {
    }
}
