/*
 * Declares a COM class for table update messages, with three methods. One takes a flag, a table
 * name and a change-type string, one returns an int, and one fills a table name and a change type
 * through ref BSTRs, starting from a short identifier.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("96E36CDC-ECEA-4E78-8C6A-84ED8D46AB6A"), TypeLibType(TypeLibTypeFlags.FAppObject | TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FPreDeclId)]
    public class clsMtdTableMessageClass : _clsMtdTableMessage, clsMtdTableMessage
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030000)]
        public virtual extern void mtdTableUpdateMessage([In] bool parThreadID, [In, MarshalAs(UnmanagedType.BStr)] string parTableName, [In, MarshalAs(UnmanagedType.BStr)] string parChangeType);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030001)]
        public virtual extern int mtdTableUpdateMessageNrGet();
        /// <summary>
        /// Both strings are marked In and Out, so their incoming values also reach the callee
        /// before being overwritten.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030002)]
        public virtual extern void mtdTableUpdateMessageConversion([In] short parStringIdentifier, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string parTableName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string parChangeType);
    }
}
