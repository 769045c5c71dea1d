namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsMtdSupportClass, as the type library's import lays it out: its
    /// default interface under the class's own name, with the interface id of _clsMtdSupport.
    /// </summary>
    [ComImport, Guid("623F5974-CC4D-407D-9900-E9CCEB18D1F3"), CoClass(typeof(clsMtdSupportClass))]
    public interface clsMtdSupport : _clsMtdSupport
    {
    }
}
