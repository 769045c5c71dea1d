namespace DorbeRel.quavoRix
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The class interface of clsMtdTableMessageClass, as the type library's import lays it out:
    /// its default interface under the class's own name, with the interface id of
    /// _clsMtdTableMessage.
    /// </summary>
    [ComImport, Guid("D78C83BC-B2BE-4CED-9F89-347AD7CEB91D"), CoClass(typeof(clsMtdTableMessageClass))]
    public interface clsMtdTableMessage : _clsMtdTableMessage
    {
    }
}
