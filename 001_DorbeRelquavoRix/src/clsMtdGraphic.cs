namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsMtdGraphicClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsMtdGraphic.
    /// </summary>
    [ComImport, Guid("110ECC1A-B599-44FC-BCDD-6D36F0BBC439"), CoClass(typeof(clsMtdGraphicClass))]
    public interface clsMtdGraphic : _clsMtdGraphic
    {
    }
}
