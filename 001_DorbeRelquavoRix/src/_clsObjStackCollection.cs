namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The default interface of clsObjStackCollectionClass, as the type library's import lays it
    /// out: the members of the class with their DispIds. The server's own interface id is not at
    /// hand, so the Guid here is derived from the interface's name.
    /// </summary>
    [ComImport, Guid("9909AE3E-8646-5489-82F7-C7E8A9B5DA90"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsObjStackCollection
    {
        [DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string mtdStackStore([In, Out, MarshalAs(UnmanagedType.Struct)] ref object parVariant);
        [DispId(0x60030003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object mtdStackRecall([In, MarshalAs(UnmanagedType.BStr)] string parKey, [In] enmStackRecallMethod parRecallMethod, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object parDefaultVariant);
        [DispId(0x60030004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void mtdStackDelete();
    }
}
