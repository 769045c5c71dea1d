namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsObjTimeEstimatorClass, as the type library's import lays it out:
    /// its default interface under the class's own name, with the interface id of
    /// _clsObjTimeEstimator.
    /// </summary>
    [ComImport, Guid("FE55317D-FF10-5199-B3E6-A489A9D72273"), CoClass(typeof(clsObjTimeEstimatorClass))]
    public interface clsObjTimeEstimator : _clsObjTimeEstimator, __clsObjTimeEstimator_Event
    {
    }
}
