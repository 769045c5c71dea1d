namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsMtdDateClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsMtdDate.
    /// </summary>
    [ComImport, Guid("AB247B2C-24E2-5AC8-BED9-3EAE06DF200A"), CoClass(typeof(clsMtdDateClass))]
    public interface clsMtdDate : _clsMtdDate
    {
    }
}
