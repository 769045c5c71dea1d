/*
 * Declares the dual interface to clsMtdControlClass; every member is an InternalCall that the
 * runtime forwards to the server by its DispId, so no managed code runs here. Controls, menus and
 * containers pass as late-bound IDispatch objects and strings as BStrs, and the two ref parameters
 * go in and out, so the server may replace the object the caller holds.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using DorbeRel;
using DorbeRel.VbRun;

namespace DorbeRel.quavoRix
{
	/// <summary>
	/// The default interface of clsMtdControlClass, as the type library's import lays it out: the
	/// members of the class with their DispIds. The server's own interface id is not at hand, so
	/// the Guid here is derived from the interface's name.
	/// </summary>
	[ComImport]
	[Guid("EEDB75F0-796E-5DE1-950D-03D9DA2E57E8")]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface _clsMtdControl
	{
		/// <summary>
		/// parComboBox is passed by reference: after the call the caller's variable holds whatever
		/// object the server leaves in it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809344)]
		System.Boolean mtdComboTextSelect([In] [Out] [MarshalAs(UnmanagedType.IDispatch)] ref System.Object parComboBox, [In] [MarshalAs(UnmanagedType.BStr)] System.String parText);

		/// <summary>
		/// parVisible and parEnabled go to the server as true unless the caller gives them; the
		/// result comes back as a late-bound IDispatch object.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809345)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		System.Object mtdMenuSubSet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parMenuControlArray, [In] System.Int32 parIndex, [In] [MarshalAs(UnmanagedType.BStr)] System.String parCaption, [In] [MarshalAs(UnmanagedType.BStr)] System.String parTag, [In] System.Boolean parVisible = true, [In] System.Boolean parEnabled = true);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809346)]
		System.Single mtdScrollBarSize();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809347)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		System.Object mtdControlFromArrayGet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parControlArray, [In] System.Int32 parControlIndex);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809348)]
		void mtdMenuSubShrink([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parMenuControlArray, [In] System.Int32 parNewUBound, [In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parHoofdMenu);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809349)]
		void mtdMenuVisibilitySet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parMenu, [In] System.Boolean parNewVisible);

		/// <summary>
		/// The result is typed as the ScaleModeConstants enumeration from DorbeRel.VbRun, so the
		/// integer the server returns is read as a value of that enum.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809350)]
		ScaleModeConstants mtdObjectScaleModeGet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parObject);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809351)]
		System.Boolean mtdControlPropertyTopExists([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parObject);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809352)]
		void mtdControlBackColorSet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parObject, [In] System.Int32 parValue);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809353)]
		void mtdRowSourceTypeSet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parObject, [In] System.Int32 parValue);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809354)]
		void mtdRowSourceSet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parObject, [In] [MarshalAs(UnmanagedType.BStr)] System.String parValue);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809355)]
		void mtdControlLoadIfNotLoaded([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parObject);

		/// <summary>
		/// The control is looked up by a BStr name in the controls object, and the result comes
		/// back as IDispatch, which the caller must cast or call late-bound.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809356)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		System.Object mtdControlFromControlsGet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parControls, [In] [MarshalAs(UnmanagedType.BStr)] System.String parControlName);

		/// <summary>
		/// As with the combo box, the control is a ref IDispatch, so the caller's reference may be
		/// changed by the call.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809357)]
		void mtdControlFocusSet([In] [Out] [MarshalAs(UnmanagedType.IDispatch)] ref System.Object parControl);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809358)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		System.Object mtdControlContainerGet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parControl);

		/// <summary>
		/// Both the extender and the parent go as IDispatch; the 32-bit result comes straight from
		/// the server.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809359)]
		System.Int32 mtdControlsHelpContextIDParentGet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parExtender, [In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parParent);
	}
}
