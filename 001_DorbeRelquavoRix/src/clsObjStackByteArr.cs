namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsObjStackByteArrClass, as the type library's import lays it out:
    /// its default interface under the class's own name, with the interface id of
    /// _clsObjStackByteArr.
    /// </summary>
    [ComImport, Guid("AA973BD3-9E73-5174-AAA2-9805566E68F4"), CoClass(typeof(clsObjStackByteArrClass))]
    public interface clsObjStackByteArr : _clsObjStackByteArr
    {
    }
}
