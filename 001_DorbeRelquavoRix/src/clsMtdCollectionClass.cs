using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using DorbeRel;

namespace DorbeRel.quavoRix
{
	/// <summary>
	/// COM wrapper for the collection helpers. Every member is extern with InternalCall, so .NET
	/// holds no body here and each call goes to the COM object created from this Guid. Changing the
	/// Guid makes new clsMtdCollectionClass() fail to create the object. The DispId values must
	/// match the type library; two members with the same DispId, or one shifted, would call the
	/// wrong routine for late-bound callers. The collection arguments are marshalled as IDispatch,
	/// so any automation object can be passed and members are resolved by name at call time. Keys
	/// and index keys are marshalled as Struct, which crosses as a VARIANT, so a number or a string
	/// can be given. The item arrays are passed In and Out by reference as SAFEARRAYs, so after the
	/// call the caller's variable may point to a different array. FPreDeclId and FAppObject let VB
	/// callers use the members without declaring an instance.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FAppObject | TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FPreDeclId)]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("B8ACBA83-FD48-447F-8512-E92E99F1B79D")]
	public class clsMtdCollectionClass
		: _clsMtdCollection
		, clsMtdCollection
	{
		/// <summary>
		/// Checks if there's an index with specified index in the collection
		/// </summary>
		/// <param name='parCollection'>Collection object to invest</param>
		/// <param name='parIndex'>Index will be checked if it's in the collection</param>
		/// <returns>True(exists) or False(not existing)</returns>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809345)]
		public virtual extern System.Boolean fncCollectionIndexExists([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parCollection, [In] System.Int32 parIndex);

		/// <summary>
		/// Checks if there's an indexkey with specified indexkey in the collection
		/// </summary>
		/// <param name='parCollection'>Collection object to invest</param>
		/// <param name='parIndexKey'>Indexkey which will be checked</param>
		/// <returns>True(exists) or False(not existing)</returns>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809346)]
		public virtual extern System.Boolean fncCollectionIndexKeyExists([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parCollection, [In] [MarshalAs(UnmanagedType.Struct)] System.Object parIndexKey);

		/// <summary>
		/// Add Multiple Items to a Collection
		/// </summary>
		/// <param name='parCollection'>The Collection to add Items to</param>
		/// <param name='parItemsToAdd'>Either Array or List of Object(Variant) Items to add to the Collection</param>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809347)]
		public virtual extern void mtdCollectionMultipleAdd([In] [MarshalAs(UnmanagedType.Interface)] DorbeRel.Vba.Collection parCollection, [In] [Out] ref System.Object[] parItemsToAdd);

		/// <summary>
		/// Add Multiple Items to a Collection
		/// </summary>
		/// <param name='parCollection'>The Collection to add Items to</param>
		/// <param name='parKeysAndItemsToAdd'>Combination of a KeyString and Object(Variant) Item Type. If you submit 1 Parameter, then the array index will be determined as the Key of Add</param>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809348)]
		public virtual extern void mtdCollectionMultipleAddWithKeys([In] [MarshalAs(UnmanagedType.Interface)] DorbeRel.Vba.Collection parCollection, [In] [Out] ref System.Object[] parKeysAndItemsToAdd);

		/// <summary>
		/// Checks if there's an Key with specified key in the collection
		/// </summary>
		/// <param name='parCollection'>Collection object to invest</param>
		/// <param name='parKey'>Key will be checked if it's in the collection</param>
		/// <returns>True(exists) or False(not existing)</returns>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809349)]
		public virtual extern System.Boolean fncCollectionKeyExists([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parCollection, [In] [MarshalAs(UnmanagedType.BStr)] System.String parKey);

		/// <summary>
		/// Get Item, if IndexKey not exists, then return the Default
		/// </summary>
		/// <param name='parCollection'>Collection to search with fncCollectionIndexKeyExists</param>
		/// <param name='parIndexKey'>IndexKey to pass to fncCollectionIndexKeyExists</param>
		/// <param name='parDefault'>Return value if fncCollectionIndexKeyExists returns False</param>
		/// <returns>Returns the value which is put in the Array index position</returns>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809350)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern System.Object mtdCollectionFind([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parCollection, [In] [MarshalAs(UnmanagedType.Struct)] System.Object parIndexKey, [In] [MarshalAs(UnmanagedType.Struct)] System.Object parDefault);

		/// <summary>
		/// Removes a collection value if the index exists with IsMissing, Collection and Variant
		/// </summary>
		/// <param name='parObject'>Collection Object to work with</param>
		/// <param name='parIndexKey'>Index or Key value that may exist in the Collection or may not. If not exists in the collection, then no error will be given</param>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809351)]
		public virtual extern void mtdRemoveItemIfExists([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parObject, [In] [MarshalAs(UnmanagedType.Struct)] System.Object parIndexKey);
	}
}
