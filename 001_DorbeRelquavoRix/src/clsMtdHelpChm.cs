namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsMtdHelpChmClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsMtdHelpChm.
    /// </summary>
    [ComImport, Guid("362199D7-BE9D-4559-8D72-D38BB5656C57"), CoClass(typeof(clsMtdHelpChmClass))]
    public interface clsMtdHelpChm : _clsMtdHelpChm
    {
    }
}
