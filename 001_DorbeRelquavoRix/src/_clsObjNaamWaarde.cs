namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The default interface of clsObjNaamWaardeClass, as the type library's import lays it out:
    /// the members of the class with their DispIds. The server's own interface id is not at hand,
    /// so the Guid here is derived from the interface's name.
    /// </summary>
    [ComImport, Guid("7DFF56AD-EC6D-591E-A96C-387F394601A4"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsObjNaamWaarde
    {
        [DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void mtdNwInitialize([In, MarshalAs(UnmanagedType.BStr)] string parNaam, [In, MarshalAs(UnmanagedType.Struct)] object parWaarde);
    }
}
