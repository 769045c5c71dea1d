namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsObjScrollBarsClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsObjScrollBars.
    /// </summary>
    [ComImport, Guid("9C2F2230-70C6-5714-B13D-F572F2D7082D"), CoClass(typeof(clsObjScrollBarsClass))]
    public interface clsObjScrollBars : _clsObjScrollBars
    {
    }
}
