namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsObjErrorClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsObjError.
    /// </summary>
    [ComImport, Guid("7CD8850F-D1FE-5688-8A9B-9CF878F05F23"), CoClass(typeof(clsObjErrorClass))]
    public interface clsObjError : _clsObjError
    {
    }
}
