namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsObjStackCollectionClass, as the type library's import lays it out:
    /// its default interface under the class's own name, with the interface id of
    /// _clsObjStackCollection.
    /// </summary>
    [ComImport, Guid("9909AE3E-8646-5489-82F7-C7E8A9B5DA90"), CoClass(typeof(clsObjStackCollectionClass))]
    public interface clsObjStackCollection : _clsObjStackCollection
    {
    }
}
