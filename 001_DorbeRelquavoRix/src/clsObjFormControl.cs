namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsObjFormControlClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsObjFormControl.
    /// </summary>
    [ComImport, Guid("F9A0EC04-0852-5BFB-A81A-766270B859D5"), CoClass(typeof(clsObjFormControlClass))]
    public interface clsObjFormControl : _clsObjFormControl, __clsObjFormControl_Event
    {
    }
}
