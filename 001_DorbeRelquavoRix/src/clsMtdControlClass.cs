using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using DorbeRel;
using DorbeRel.VbRun;

namespace DorbeRel.quavoRix
{
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("B78392AC-B88A-40CF-8812-B48DC41BB820")]
	[TypeLibType(TypeLibTypeFlags.FAppObject | TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FPreDeclId)]
	public class clsMtdControlClass
		: _clsMtdControl
		, clsMtdControl
	{
		/// <summary>
		/// Select all TEXT in a ComboBox object
		/// </summary>
		/// <param name='parComboBox'>ComboBox object with the TEXT to select</param>
		/// <param name='parText'>Not necessary, since parComboBox holds all info on the text selection/cursor position in the ComboBox Text</param>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809344)]
		public virtual extern System.Boolean mtdComboTextSelect([In] [Out] [MarshalAs(UnmanagedType.IDispatch)] ref System.Object parComboBox, [In] [MarshalAs(UnmanagedType.BStr)] System.String parText);

		/// <summary>
		/// Sub procedure to set a Menu Control when working with multiple DataSources for 1 Form
		/// </summary>
		/// <param name='parMenuControlArray'>An array of Menu controls. Need to pass as an argument as there may be not always an specific control array name available</param>
		/// <param name='parIndex'>Index in the Array of checking a proper Menu] control</param>
		/// <param name='parCaption'>New Menu caption, if parCaption = vbNullString, then caption will not be changed</param>
		/// <param name='parTag'>Indicates that the Current Menu Caption is added to the menu as a ChildMenu</param>
		/// <param name='parVisible'>Optional Parameter, By Default will be True. Indicates that the Menu needs a visibility set at end of calling SubSet</param>
		/// <param name='parEnabled'>Optional Parameter, By Default will be True. Indicates that the Menu needs a Enabled set at end of calling SubSet</param>
		/// <returns>Returns the added Menu as an object</returns>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809345)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern System.Object mtdMenuSubSet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parMenuControlArray, [In] System.Int32 parIndex, [In] [MarshalAs(UnmanagedType.BStr)] System.String parCaption, [In] [MarshalAs(UnmanagedType.BStr)] System.String parTag, [In] System.Boolean parVisible = true, [In] System.Boolean parEnabled = true);

		/// <summary>
		/// Return the ScrollBar Size in Twips like used in Microsoft Access
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809346)]
		public virtual extern System.Single mtdScrollBarSize();

		/// <summary>
		/// Retrieve a Control form a ControlArray
		/// </summary>
		/// <param name='parControlArray'>Name of the Control Array from which only 1 Control needs to be retrieved</param>
		/// <param name='parControlIndex'>Index in the ControlArray of the Control object</param>
		/// <returns>Return loaded Control object</returns>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809347)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern System.Object mtdControlFromArrayGet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parControlArray, [In] System.Int32 parControlIndex);

		/// <summary>
		/// Turn a MenuItem array with all items visible False to the UBound specified to unload
		/// </summary>
		/// <param name='parMenuControlArray'>Menu Control array object which holds all the Menu Control references and values</param>
		/// <param name='parNewUBound'>New UBound (always lower than current)</param>
		/// <param name='parHoofdMenu'>Specific Parameter MenuObject to add a new Menu with all price categories</param>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809348)]
		public virtual extern void mtdMenuSubShrink([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parMenuControlArray, [In] System.Int32 parNewUBound, [In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parHoofdMenu);

		/// <summary>
		/// Set the Visible Property of a Menu Control in an untyped manner
		/// </summary>
		/// <param name='parMenu'>Menu Control passed as an Untyped variable, so an end-user database does not need all the classes or references to get it compiled</param>
		/// <param name='parNewVisible'>Boolean Value to which the Menu must be changed into</param>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809349)]
		public virtual extern void mtdMenuVisibilitySet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parMenu, [In] System.Boolean parNewVisible);

		/// <summary>
		/// Get the ScaleMode of any Object to retrieve the correct ScaleWidth and ScaleHeight instead of using the VB6 Function ScaleX, ScaleY
		/// </summary>
		/// <param name='parObject'>Object to check the ScaleMode property from</param>
		/// <returns>ScaleModeConstants matching with the ScaleMode of the Object</returns>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809350)]
		public virtual extern ScaleModeConstants mtdObjectScaleModeGet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parObject);

		/// <summary>
		/// Specific function to check if the Property Top exists in an Extender object to be used for UserControls. It checks the property Top by means of a On Error Resume Next
		/// </summary>
		/// <param name='parObject'>Extender Object to check the property Top on</param>
		/// <returns>True (Property Top exists) or False (Not existing)</returns>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809351)]
		public virtual extern System.Boolean mtdControlPropertyTopExists([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parObject);

		/// <summary>
		/// Specific function to set the Property BackColor in an Extender object to be used for UserControls. It checks if the Property BackColor exists in the UserControl by means of a On Error Resume Next beforehand
		/// </summary>
		/// <param name='parObject'>Extender Object to set the property BackColor on</param>
		/// <param name='parValue'>The VB Color value to set it to.</param>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809352)]
		public virtual extern void mtdControlBackColorSet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parObject, [In] System.Int32 parValue);

		/// <summary>
		/// Set the RowSourceType of a ComboBox by means of an object, this sub has been created to avoid dependancies of a forms that uses a VB Data wizard generated Combobox, which all need a VB library reference of the ComboBox data wizard controllist object.
		/// </summary>
		/// <param name='parObject'>Untyped ComboBox or the result of the function Controls that has been cast as a Combobox object.</param>
		/// <param name='parValue'>New value of the ComboBox RowSourceType property</param>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809353)]
		public virtual extern void mtdRowSourceTypeSet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parObject, [In] System.Int32 parValue);

		/// <summary>
		/// Set the RowSource of a ComboBox by means of an object, this sub has been created to avoid dependancies of a forms that uses a VB Data wizard generated Combobox, which all need a VB library reference of the ComboBox data wizard controllist object.
		/// </summary>
		/// <param name='parObject'>Untyped ComboBox or the result of the function Controls that has been cast as a Combobox object.</param>
		/// <param name='parValue'>New value of the ComboBox RowSource property</param>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809354)]
		public virtual extern void mtdRowSourceSet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parObject, [In] [MarshalAs(UnmanagedType.BStr)] System.String parValue);

		/// <summary>
		/// Control Load will be done if the test Variant is missing
		/// </summary>
		/// <param name='parObject'>Control object to check and load if Extender.Parent is missing</param>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809355)]
		public virtual extern void mtdControlLoadIfNotLoaded([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parObject);

		/// <summary>
		/// With UserControls, controls need to be found on a 1 interface level, default Form lib don't always works with inheritance
		/// </summary>
		/// <param name='parControls'>Controls of the Form</param>
		/// <param name='parControlName'>Controlname of the UserControl</param>
		/// <returns>Array with Extender type on which the properties Top, Left, Height, Width and Visible can be set.</returns>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809356)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern System.Object mtdControlFromControlsGet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parControls, [In] [MarshalAs(UnmanagedType.BStr)] System.String parControlName);

		/// <summary>
		/// Set control focus, and select text of a Control if the control contains text, disregards it's type, so can retrieve the text type
		/// </summary>
		/// <param name='parControl'>Control object reference which has focus set on it by means of SetFocus. Text type in controls is also auto-selected</param>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809357)]
		public virtual extern void mtdControlFocusSet([In] [Out] [MarshalAs(UnmanagedType.IDispatch)] ref System.Object parControl);

		/// <summary>
		/// Retrieve the Container Control object, as the PhoBoOk solution uses multiple DataSource, we don't have specific ControlTable client classes, so the container needs to be retrieved and be passed on the ClassMethod 
		/// </summary>
		/// <param name='parControl'>Control object reference to retrieve the Control.Container object.</param>
		/// <returns>The Controls Container as an object</returns>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809358)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern System.Object mtdControlContainerGet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parControl);

		/// <summary>
		/// Retrieve the Parent object.HelpContextID value as categorization for the extender object. The Parent object is the MSSForm, which has a unique HelpContextID. Another function can be used to categorie the HelpContextID with a function (int)
		/// </summary>
		/// <param name='parExtender'>Control.Extender object of the control window</param>
		/// <param name='parParent'>Control.Parent object of the form window</param>
		/// <returns>Object.HelpContextID value which can be used to categorize screen GUI features</returns>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809359)]
		public virtual extern System.Int32 mtdControlsHelpContextIDParentGet([In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parExtender, [In] [MarshalAs(UnmanagedType.IDispatch)] System.Object parParent);
	}
}
