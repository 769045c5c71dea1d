namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsMtdControlClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsMtdControl.
    /// </summary>
    [ComImport, Guid("EEDB75F0-796E-5DE1-950D-03D9DA2E57E8"), CoClass(typeof(clsMtdControlClass))]
    public interface clsMtdControl : _clsMtdControl
    {
    }
}
