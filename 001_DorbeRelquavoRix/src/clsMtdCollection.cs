namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsMtdCollectionClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsMtdCollection.
    /// </summary>
    [ComImport, Guid("63C233D4-17A4-580A-AA83-87E220701C57"), CoClass(typeof(clsMtdCollectionClass))]
    public interface clsMtdCollection : _clsMtdCollection
    {
    }
}
