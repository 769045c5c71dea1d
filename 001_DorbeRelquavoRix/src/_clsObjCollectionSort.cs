namespace DorbeRel.quavoRix
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.CustomMarshalers;

    /// <summary>
    /// The default interface of clsObjCollectionSortClass, as the type library's import lays it
    /// out: the members of the class with their DispIds. The server's own interface id is not at
    /// hand, so the Guid here is derived from the interface's name.
    /// </summary>
    [ComImport, Guid("DEEAD58E-1938-5CF9-9D3D-6FE2C010ED6D"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsObjCollectionSort : IEnumerable
    {
        [DispId(0x68030000), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_prpNameByIndexGet([In] int parIndex);
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(EnumeratorToEnumVariantMarshaler))]
        new IEnumerator GetEnumerator();
        [DispId(0x60030004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool fncItemAdd([In, Out, MarshalAs(UnmanagedType.Struct)] ref object parItem, [In, MarshalAs(UnmanagedType.BStr)] string parItemName);
    }
}
