namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsMtdXMLClass, as the type library's import lays it out: its default
    /// interface under the class's own name, with the interface id of _clsMtdXML.
    /// </summary>
    [ComImport, Guid("A0B19577-092C-4C46-A0DE-9746B715FA48"), CoClass(typeof(clsMtdXMLClass))]
    public interface clsMtdXML : _clsMtdXML
    {
    }
}
