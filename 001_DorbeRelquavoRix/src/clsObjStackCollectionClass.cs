/*
 * Binds a creatable COM class whose store member returns a BSTR. Its recall member takes a BSTR
 * key, an enmStackRecallMethod and a VARIANT by reference.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("D080B848-DA54-49B8-8FE8-3169F0D57840")]
    public class clsObjStackCollectionClass : _clsObjStackCollection, clsObjStackCollection
    {
        [DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string mtdStackStore([In, Out, MarshalAs(UnmanagedType.Struct)] ref object parVariant);
        /// <summary>
        /// parRecallMethod is sent as the integer of its enum value. parDefaultVariant is a
        /// by-reference VARIANT, so it needs an assignable variable.
        /// </summary>
        [DispId(0x60030003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object mtdStackRecall([In, MarshalAs(UnmanagedType.BStr)] string parKey, [In] enmStackRecallMethod parRecallMethod, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object parDefaultVariant);
        [DispId(0x60030004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void mtdStackDelete();
    }
}
