namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsMtdSystemClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsMtdSystem.
    /// </summary>
    [ComImport, Guid("5951BC92-A70C-4136-9F11-611C554C2211"), CoClass(typeof(clsMtdSystemClass))]
    public interface clsMtdSystem : _clsMtdSystem
    {
    }
}
