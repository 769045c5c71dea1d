namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsMtdTypeClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsMtdType.
    /// </summary>
    [ComImport, Guid("97DA46D3-FDC9-4A95-BA4D-38E05592B0DE"), CoClass(typeof(clsMtdTypeClass))]
    public interface clsMtdType : _clsMtdType
    {
    }
}
