namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsObjBugLinesClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsObjBugLines.
    /// </summary>
    [ComImport, Guid("396DFBD2-EC5A-5D83-88A8-FF66636876B0"), CoClass(typeof(clsObjBugLinesClass))]
    public interface clsObjBugLines : _clsObjBugLines
    {
    }
}
