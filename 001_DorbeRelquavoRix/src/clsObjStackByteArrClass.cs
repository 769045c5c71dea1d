/*
 * Binds a creatable COM class with six runtime-implemented members. One takes a VARIANT by
 * reference, one returns a VARIANT, two exchange byte arrays by reference and two take no
 * arguments.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("F6D92C88-6F83-4085-B115-8001C22DDA91")]
    public class clsObjStackByteArrClass : _clsObjStackByteArr, clsObjStackByteArr
    {
        /// <summary>
        /// The VARIANT is passed by reference, so the COM side can change the caller's variable.
        /// </summary>
        [DispId(0x60030001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void mtdToevoegen([In, Out, MarshalAs(UnmanagedType.Struct)] ref object parVariabele);
        [DispId(0x60030003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object mtdLees();
        [DispId(0x60030004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void mtdResetLeesCursor();
        /// <summary>
        /// The byte array travels as a SAFEARRAY by reference, so the COM side may fill or replace
        /// the caller's array. The variable passed in may end up referring to a different array.
        /// </summary>
        [DispId(0x60030005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void mtdBytesUitlezen([In, Out] ref byte[] parArray);
        /// <summary>
        /// Uses the same by-reference byte array marshaling as the previous member.
        /// </summary>
        [DispId(0x60030006), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void mtdBytesInstellen([In, Out] ref byte[] parBytes);
        [DispId(0x60030009), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void mtdWis();
    }
}
