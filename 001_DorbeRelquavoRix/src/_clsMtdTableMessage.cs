/*
 * Mirrors a COM dual interface of three members that pass table names and change types as BSTRs.
 * The GUID, member order and DispIds must stay matched to the COM type.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace DorbeRel.quavoRix
{
    [ComImport, Guid("D78C83BC-B2BE-4CED-9F89-347AD7CEB91D"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsMtdTableMessage
    {
        [DispId(1610809344), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void mtdTableUpdateMessage([In] bool parThreadID, [In, MarshalAs(UnmanagedType.BStr)] string parTableName, [MarshalAs(UnmanagedType.BStr), In] string parChangeType);
        [DispId(1610809345), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int mtdTableUpdateMessageNrGet();
        /// <summary>
        /// parStringIdentifier goes by value as a 16-bit short. Both strings are in/out BSTRs, so
        /// text the callee writes replaces the caller's variables.
        /// </summary>
        [DispId(1610809346), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void mtdTableUpdateMessageConversion([In] short parStringIdentifier, [MarshalAs(UnmanagedType.BStr), In, Out] ref string parTableName, [In, MarshalAs(UnmanagedType.BStr), Out] ref string parChangeType);
    }
}
