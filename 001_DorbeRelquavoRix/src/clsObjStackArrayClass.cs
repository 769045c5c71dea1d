/*
 * Binds a creatable COM class where one member takes a VARIANT by reference and the other returns
 * a VARIANT.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("8B325FE8-CD79-418D-88F4-732A9CDDFDC6")]
    public class clsObjStackArrayClass : _clsObjStackArray, clsObjStackArray
    {
        /// <summary>
        /// ref with In and Out lets the COM side replace the caller's variable, so the argument
        /// must be an assignable variable rather than a value.
        /// </summary>
        [DispId(0x60030001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void mtdStackStore([In, Out, MarshalAs(UnmanagedType.Struct)] ref object parVariant);
        [DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object mtdStackRecall();
    }
}
