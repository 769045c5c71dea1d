/*
 * Declares three COM class wrappers whose methods have no managed bodies. Each extern method
 * marked InternalCall is forwarded by the runtime's COM interop to the registered component named
 * by the class Guid. A caller creates an instance with new, which activates that component, and
 * then calls methods on the class or on the interfaces it implements. The attributes only describe
 * how arguments cross the boundary: every string goes as a BSTR, objects marked Struct go as
 * VARIANTs, and pictures go as StdOle2 StdPicture interface pointers. The classes declare no
 * fields, so all state lives in the COM object.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using DorbeRel.Vba;
using DorbeRel.Scripting;
using DorbeRel.VbRun;
using DorbeRel.StdOle2;
using DorbeRel.msXml4;
using DorbeRel.ssDeclares1000;


namespace DorbeRel.quavoRix {
	/// <summary>
	/// The Guid is the CLSID used when new activates the component, so changing it makes
	/// construction bind to a different registration or fail. ClassInterfaceType.None means no
	/// class interface is generated, and the members are exposed through _clsMtdGraphic and
	/// clsMtdGraphic.
	/// </summary>
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("DAD3717B-E3C9-4DA9-A8DA-7ECDDD2A8F4D")]
	[TypeLibType((short)11)]
	public class clsMtdGraphicClass : _clsMtdGraphic, clsMtdGraphic
	{
		/// <summary>
		/// Late-bound IDispatch callers find each member by its DispId, so these numbers must match
		/// the component's type library. The sequence skips 1610809350 between the HLS and
		/// accelerator-key methods, so an ID cannot be worked out from declaration order.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809344)]
		extern public virtual float fncScreenScaleX([In] float parValueX, [In] ScaleModeConstants parFromScale, [In] ScaleModeConstants parToScale);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809345)]
		extern public virtual float fncScreenScaleY([In] float parValueY, [In] ScaleModeConstants parFromScale, [In] ScaleModeConstants parToScale);
		/// <summary>
		/// The three colour outputs are ref, so C# requires initialised variables to be passed in.
		/// The component writes its results back into those same variables.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809346)]
		extern public virtual void mtdScreenRGBFromColor([In] int parColor, [In][Out] ref int parValueRed, [In][Out] ref int parValueGreen, [In][Out] ref int parValueBlue);
		/// <summary>
		/// The three components go in as 32-bit ints and one packed 32-bit int comes back.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809347)]
		extern public virtual int mtdScreenRGBToColor([In] int parValueRed, [In] int parValueGreen, [In] int parValueBlue);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809348)]
		extern public virtual void mtdScreenRGBToHLS([In] int parValueRed, [In] int parValueGreen, [In] int parValueBlue, [In][Out] ref int parValueHue, [In][Out] ref int parValueLumunation, [In][Out] ref int parValueSaturation);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809349)]
		extern public virtual void mtdScreenRGBFromHLS([In] int parValueHue, [In] int parValueLumunation, [In] int parValueSaturation, [In][Out] ref int parValueRed, [In][Out] ref int parValueGreen, [In][Out] ref int parValueBlue);
		/// <summary>
		/// Key code and shift state are 16-bit shorts, not ints, so callers holding int values must
		/// cast them.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809351)]
		extern public virtual void mtdScreenProcessAcceleratorKey([In] short parKeyCode, [In] short parShift);
		/// <summary>
		/// parForm is marshalled as an IDispatch pointer, so the object passed must expose
		/// IDispatch. parContainers is a params array of VARIANTs, so callers may list any number
		/// of containers, and listing none passes an empty array. Because the array is [In][Out],
		/// its elements may come back changed.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809352)]
		extern public virtual void mtdScreenContainerControlEnable([In][Out][MarshalAs(UnmanagedType.IDispatch)] ref object parForm, [In] bool parEnable, [In][Out] params object[] parContainers);
		/// <summary>
		/// The handle is taken as a 32-bit int. The result arrives as a StdPicture interface
		/// pointer wrapped by the runtime, and the same return pattern holds for every
		/// picture-loading method below.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809353)]
		[return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual DorbeRel.StdOle2.StdPicture mtdPictureFromBITMAP([In] int parHandle);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809354)]
		[return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual DorbeRel.StdOle2.StdPicture mtdPictureFromIcon([In] int parHandle, [In] bool parImageISCursor);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809355)]
		[return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual DorbeRel.StdOle2.StdPicture mtdPictureLoad([In][MarshalAs(UnmanagedType.BStr)] string parFileName);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809356)]
		[return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual DorbeRel.StdOle2.StdPicture mtdPictureLoadBitmap([In][MarshalAs(UnmanagedType.BStr)] string parFileName);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809357)]
		[return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual DorbeRel.StdOle2.StdPicture mtdPictureLoadEmf([In][MarshalAs(UnmanagedType.BStr)] string parFileName);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809358)]
		extern public virtual int mtdMetaFile2EnhMetaFile([In] int parMetaHandle, [In] int parReferenceHDC);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809359)]
		[return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual DorbeRel.StdOle2.StdPicture mtdPictureLoadWmf([In][MarshalAs(UnmanagedType.BStr)] string parFileName);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809360)]
		[return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual DorbeRel.StdOle2.StdPicture mtdPictureLoadIcon([In][MarshalAs(UnmanagedType.BStr)] string parFileName);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809361)]
		[return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual DorbeRel.StdOle2.StdPicture mtdPictureLoadCursor([In][MarshalAs(UnmanagedType.BStr)] string parFileName);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809362)]
		extern public virtual enmPictureType mtdPicFileTypeGet([In][MarshalAs(UnmanagedType.BStr)] string parPicFile);
		/// <summary>
		/// imgdes is passed by reference as a structure, so its managed layout must match what the
		/// component reads and writes. The file name is a ref BSTR, so the call can rewrite the
		/// caller's string.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809363)]
		extern public virtual int mtdVICImageSave([In][Out] ref DorbeRel.ssDeclares1000.imgdes parImage, [In] enmPictureType parSaveType, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string parImageFileName, [In] int parSaveOptions);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809364)]
		extern public virtual int fncImageColorbitsMaxGet([In] enmPictureType parImageType);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809365)]
		[return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual DorbeRel.StdOle2.StdPicture mtdPictureLoadJpg([In][MarshalAs(UnmanagedType.BStr)] string parJPGFile);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809366)]
		[return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual DorbeRel.StdOle2.StdPicture mtdPictureLoadTiff([In][MarshalAs(UnmanagedType.BStr)] string parTiffFile);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809367)]
		[return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual DorbeRel.StdOle2.StdPicture mtdPictureLoadpng([In][MarshalAs(UnmanagedType.BStr)] string parpngFile);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809368)]
		[return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual DorbeRel.StdOle2.StdPicture mtdPictureLoadTGA([In][MarshalAs(UnmanagedType.BStr)] string parTGAFile);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809369)]
		[return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual DorbeRel.StdOle2.StdPicture mtdPictureLoadGif([In][MarshalAs(UnmanagedType.BStr)] string parGifFile);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809370)]
		[return: MarshalAs(UnmanagedType.Interface)]
		extern public virtual DorbeRel.StdOle2.StdPicture mtdPictureLoadPCX([In][MarshalAs(UnmanagedType.BStr)] string parPCXFile);
		/// <summary>
		/// The picture and both byte arrays are passed by ref, so the component can hand back newly
		/// sized arrays in place of the ones supplied. The reference device context is marked
		/// Optional, so callers that honour optional COM parameters may leave it out.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809371)]
		extern public virtual int mtdGetDIBFromStdPicture([In][Out][MarshalAs(UnmanagedType.Interface)] ref DorbeRel.StdOle2.StdPicture parStdPicture, [In][Out] ref byte[] parBitmapPixelArr, [In][Out] ref byte[] parBitmapInfo, [In][Optional] int parReferenceHDC);
		/// <summary>
		/// Both save methods return a bool, which COM interop marshals by default as a
		/// VARIANT_BOOL.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809372)]
		extern public virtual bool mtdPictureSaveBMP([In][MarshalAs(UnmanagedType.BStr)] string parBMPFile, [In][MarshalAs(UnmanagedType.Interface)] DorbeRel.StdOle2.StdPicture parPicture);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809373)]
		extern public virtual bool mtdPictureSave([In][MarshalAs(UnmanagedType.BStr)] string parPictureFile, [In][MarshalAs(UnmanagedType.Interface)] DorbeRel.StdOle2.StdPicture parPicture);
	}

	/// <summary>
	/// Follows the same activation pattern as the graphics class. This Guid selects the component,
	/// and members are reached through _clsMtdHelpChm and clsMtdHelpChm.
	/// </summary>
	[ComImport]
	[Guid("73ABDFE6-09BC-49BD-A072-F2AF6A8D1EF9")]
	[TypeLibType((short)11)]
	[ClassInterface(ClassInterfaceType.None)]
	public class clsMtdHelpChmClass : _clsMtdHelpChm, clsMtdHelpChm
	{
		/// <summary>
		/// The window handle is a 32-bit int. Each help method takes its help file as a BSTR and
		/// returns an int from the component.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809344)]
		extern public virtual int mtdHelpChmSearch([In] int parhWnd, [In][MarshalAs(UnmanagedType.BStr)] string parHelpFile);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809345)]
		extern public virtual int mtdHelpChmTableOfContents([In] int parhWnd, [In][MarshalAs(UnmanagedType.BStr)] string parHelpFile);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809346)]
		extern public virtual int mtdHelpChmLaunch([In] int parhWnd, [In][MarshalAs(UnmanagedType.BStr)] string parHelpFile);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809347)]
		extern public virtual int mtdHelpChmTopic([In] int parhWnd, [In][MarshalAs(UnmanagedType.BStr)] string parHelpFile, [In] int parTopicId);
		/// <summary>
		/// The DispId jumps from 1610809347 to 1610809351 here. The result is a VARIANT surfaced as
		/// object, so callers must test its runtime type before using it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809351)]
		[return: MarshalAs(UnmanagedType.Struct)]
		extern public virtual object GetTaskBarInfo();
	}

	/// <summary>
	/// Keeps no fields, so every call, even simple integer arithmetic, crosses the interop boundary
	/// and pays the marshalling cost. DispIds start at 1610809345 rather than 1610809344.
	/// </summary>
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("1D5EA827-42D9-43F2-985E-804B1B20447E")]
	[TypeLibType((short)11)]
	public class clsMtdMathClass : _clsMtdMath, clsMtdMath
	{
		/// <summary>
		/// Both arguments are VARIANTs passed by reference, so the component may change the
		/// caller's variables as well as returning a VARIANT.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809345)]
		[return: MarshalAs(UnmanagedType.Struct)]
		extern public virtual object mtdMathVariantMax([In][Out][MarshalAs(UnmanagedType.Struct)] ref object parVariant1, [In][Out][MarshalAs(UnmanagedType.Struct)] ref object parVariant2);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809346)]
		[return: MarshalAs(UnmanagedType.Struct)]
		extern public virtual object mtdMathVariantMin([In][Out][MarshalAs(UnmanagedType.Struct)] ref object parVariant1, [In][Out][MarshalAs(UnmanagedType.Struct)] ref object parVariant2);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809347)]
		extern public virtual int mtdMathLongMax([In] int parLong1, [In] int parLong2);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809348)]
		extern public virtual int mtdMathLongMin([In] int parLong1, [In] int parLong2);
		/// <summary>
		/// decimal is marshalled as OLE CURRENCY, a 64-bit integer scaled by 10,000. It therefore
		/// holds only four decimal places and a range of about plus or minus 9.22e14. For example,
		/// 1.5 crosses the boundary as the integer 15000.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809349)]
		[return: MarshalAs(UnmanagedType.Currency)]
		extern public virtual decimal mtdMathCurrencyMax([In][MarshalAs(UnmanagedType.Currency)] decimal parCurrency1, [In][MarshalAs(UnmanagedType.Currency)] decimal parCurrency2);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809350)]
		[return: MarshalAs(UnmanagedType.Currency)]
		extern public virtual decimal mtdMathCurrencyMin([In][MarshalAs(UnmanagedType.Currency)] decimal parCurrency1, [In][MarshalAs(UnmanagedType.Currency)] decimal parCurrency2);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809351)]
		extern public virtual int mtdMathLongLimitLow([In] int parLimitLow, [In] int parLong);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809352)]
		extern public virtual int mtdMathLongLimitHigh([In] int parLong, [In] int parLimitHigh);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809353)]
		extern public virtual int mtdMathLongLimitLowHigh([In] int parLimitLow, [In] int parLong, [In] int parLimitHigh);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809354)]
		extern public virtual int mtdMathLongJoJo([In] int parLongMin, [In] int parLong, [In] int parLongMax);
		/// <summary>
		/// The result comes back as a VARIANT_BOOL under the default COM marshalling for bool.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809355)]
		extern public virtual bool mtdMathLongIsEven([In] int parLong);
		/// <summary>
		/// Both result parameters carry a default of 0 through DefaultParameterValue, but they are
		/// ref. C# callers therefore normally pass variables, which receive the values the
		/// component writes.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809356)]
		extern public virtual void mtdMathQuotientRest([In] int parGetal, [In] int parDeelDoor, [In][Out][Optional][DefaultParameterValue((object)0)] ref int parQuotient, [In][Out][Optional][DefaultParameterValue((object)0)] ref int parRest);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809357)]
		extern public virtual int mtdMathExpMinSufficient([In] int parLong, [In] int parBase);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809358)]
		extern public virtual void mtdMathRandomInit();
		/// <summary>
		/// Both bounds and the result are 32-bit ints, and nothing on the managed side calls the
		/// initialiser above before this.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809359)]
		extern public virtual int mtdMathRandom([In] int parNumberMinimum, [In] int parNumberMaximum);
		/// <summary>
		/// The chop method is picked by the enmMathChop value. The double and float overloads have
		/// separate DispIds, so they are separate COM members rather than one member called with
		/// different types.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809360)]
		extern public virtual double mtdMathDoubleChop([In] double parDouble, [In] enmMathChop parMethod);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809361)]
		extern public virtual float mtdMathSingleChop([In] float parSingle, [In] enmMathChop parMethod);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809362)]
		extern public virtual float mtdMathSingleLimitLow([In] float parLimitLow, [In] float parSingle);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809363)]
		extern public virtual float mtdMathSingleLimitHigh([In] float parSingle, [In] float parLimitHigh);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809364)]
		extern public virtual float mtdMathSingleLimitLowHigh([In] float parLimitLow, [In] float parSingle, [In] float parLimitHigh);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809365)]
		extern public virtual int mtdMathBase1ToBase0([In] int parIndexBase1);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809366)]
		extern public virtual int mtdMathBase0ToBase1([In] int parIndexBase0);
		/// <summary>
		/// The value is a 32-bit int, but the bit count is a 16-bit short in both shift methods, so
		/// callers holding an int count must cast it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809367)]
		extern public virtual int mtdMathLongShiftRight([In] int parLong, [In] short parBitPositions);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809368)]
		extern public virtual int mtdMathLongShiftLeft([In] int parLong, [In] short parBitPositions);
		/// <summary>
		/// The hexadecimal text goes in as a BSTR and comes back as a 32-bit int.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809369)]
		extern public virtual int mtdMathHexToDecimal([In][MarshalAs(UnmanagedType.BStr)] string parHexadecimal);
	}

}
