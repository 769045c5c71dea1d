namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsObjNaamWaardeClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsObjNaamWaarde.
    /// </summary>
    [ComImport, Guid("7DFF56AD-EC6D-591E-A96C-387F394601A4"), CoClass(typeof(clsObjNaamWaardeClass))]
    public interface clsObjNaamWaarde : _clsObjNaamWaarde
    {
    }
}
