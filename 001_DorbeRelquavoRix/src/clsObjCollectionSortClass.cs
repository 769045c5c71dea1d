/*
 * Binds a creatable COM class that callers can iterate with foreach, read a string from per index
 * through an indexed property, and add named items to.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.CustomMarshalers;

    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("6FF1478F-6195-4548-831E-0B20A9D58635")]
    public class clsObjCollectionSortClass : _clsObjCollectionSort, clsObjCollectionSort, IEnumerable
    {
        /// <summary>
        /// SpecialName with the get_ prefix marks this as the getter of the indexed property
        /// prpNameByIndexGet, and its string comes back as a BSTR.
        /// </summary>
        [DispId(0x68030000), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_prpNameByIndexGet([In] int parIndex);
        /// <summary>
        /// DispId -4 is the standard enumeration member and TypeLibFunc 0x40 hides it. The custom
        /// marshaler turns the COM IEnumVARIANT into an IEnumerator, which is what makes foreach
        /// work.
        /// </summary>
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(EnumeratorToEnumVariantMarshaler))]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// parItem is a VARIANT passed by reference, so the COM side can change the caller's
        /// variable.
        /// </summary>
        [DispId(0x60030004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool fncItemAdd([In, Out, MarshalAs(UnmanagedType.Struct)] ref object parItem, [In, MarshalAs(UnmanagedType.BStr)] string parItemName);
    }
}
