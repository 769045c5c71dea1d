namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsObjCollectionSortClass, as the type library's import lays it out:
    /// its default interface under the class's own name, with the interface id of
    /// _clsObjCollectionSort.
    /// </summary>
    [ComImport, Guid("DEEAD58E-1938-5CF9-9D3D-6FE2C010ED6D"), CoClass(typeof(clsObjCollectionSortClass))]
    public interface clsObjCollectionSort : _clsObjCollectionSort
    {
    }
}
