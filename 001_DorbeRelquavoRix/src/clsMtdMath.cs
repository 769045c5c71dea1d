namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsMtdMathClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsMtdMath.
    /// </summary>
    [ComImport, Guid("1270273D-A3E7-4926-B109-AC1647155FF1"), CoClass(typeof(clsMtdMathClass))]
    public interface clsMtdMath : _clsMtdMath
    {
    }
}
