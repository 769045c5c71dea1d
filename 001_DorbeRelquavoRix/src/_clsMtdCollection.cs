/*
 * Declares the dual interface through which calls on clsMtdCollectionClass reach the COM server:
 * each member is an InternalCall with no managed body, dispatched by the DispId shown, so these
 * ids and the parameter marshaling have to match the server's type library.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using DorbeRel;

namespace DorbeRel.quavoRix
{
	/// <summary>
	/// The default interface of clsMtdCollectionClass, as the type library's import lays it out:
	/// the members of the class with their DispIds. The server's own interface id is not at hand,
	/// so the Guid here is derived from the interface's name.
	/// </summary>
	[ComImport]
	[Guid("63C233D4-17A4-580A-AA83-87E220701C57")]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface _clsMtdCollection
	{
		/// <summary>
		/// The collection goes as a plain IDispatch object, so any late-bound object can be passed;
		/// the index here is a 32-bit integer, while the next method takes a VARIANT instead.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809345)]
		System.Boolean fncCollectionIndexExists([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parCollection, [In] System.Int32 parIndex);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809346)]
		System.Boolean fncCollectionIndexKeyExists([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parCollection, [In] [MarshalAs(UnmanagedType.Struct)] System.Object parIndexKey);

		/// <summary>
		/// Unlike the IDispatch parameters, the collection here must be the typed
		/// DorbeRel.Vba.Collection interface; the array goes by reference in and out, so the server
		/// may hand back a different array.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809347)]
		void mtdCollectionMultipleAdd([In] [MarshalAs(UnmanagedType.Interface)] DorbeRel.Vba.Collection parCollection, [In] [Out] ref System.Object[] parItemsToAdd);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809348)]
		void mtdCollectionMultipleAddWithKeys([In] [MarshalAs(UnmanagedType.Interface)] DorbeRel.Vba.Collection parCollection, [In] [Out] ref System.Object[] parKeysAndItemsToAdd);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809349)]
		System.Boolean fncCollectionKeyExists([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parCollection, [In] [MarshalAs(UnmanagedType.BStr)] System.String parKey);

		/// <summary>
		/// Arguments and result are VARIANTs (UnmanagedType.Struct), so the default is passed as an
		/// object and a value of any type may come back.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809350)]
		[return: MarshalAs(UnmanagedType.Struct)]
		System.Object mtdCollectionFind([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parCollection, [In] [MarshalAs(UnmanagedType.Struct)] System.Object parIndexKey, [In] [MarshalAs(UnmanagedType.Struct)] System.Object parDefault);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809351)]
		void mtdRemoveItemIfExists([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parObject, [In] [MarshalAs(UnmanagedType.Struct)] System.Object parIndexKey);
	}
}
