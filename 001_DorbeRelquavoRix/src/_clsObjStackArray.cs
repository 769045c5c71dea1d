namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The default interface of clsObjStackArrayClass, as the type library's import lays it out:
    /// the members of the class with their DispIds. The server's own interface id is not at hand,
    /// so the Guid here is derived from the interface's name.
    /// </summary>
    [ComImport, Guid("30C7F696-FD9C-505F-B5F6-3CFD30F99C63"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsObjStackArray
    {
        [DispId(0x60030001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void mtdStackStore([In, Out, MarshalAs(UnmanagedType.Struct)] ref object parVariant);
        [DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object mtdStackRecall();
    }
}
