namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsMtdTimerClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsMtdTimer.
    /// </summary>
    [ComImport, Guid("22BE146A-ED33-4FEE-A37E-5B4CEB7BCF5B"), CoClass(typeof(clsMtdTimerClass))]
    public interface clsMtdTimer : _clsMtdTimer
    {
    }
}
