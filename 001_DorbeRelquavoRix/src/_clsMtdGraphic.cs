/*
 * Binds managed code to an existing COM interface, identified by the GUID, whose members take
 * screen values, packed colors, window handles and file names and give back converted numbers or
 * StdPicture objects. No member has a managed body: each call goes through the runtime to the COM
 * object, with arguments marshalled as the attributes state. The types link the members: the
 * loaders turn a file name into a StdPicture that mtdGetDIBFromStdPicture, mtdPictureSaveBMP and
 * mtdPictureSave accept. mtdPicFileTypeGet yields an enmPictureType, the type that mtdVICImageSave
 * and fncImageColorbitsMaxGet take.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using DorbeRel.ssDeclares1000;
using DorbeRel.StdOle2;
using DorbeRel.VbRun;

namespace DorbeRel.quavoRix
{
	/// <summary>
	/// Because the interface is imported, the GUID must equal the COM interface ID. The declaration
	/// order of the members fixes their vtable slots after the IDispatch methods, so reordering,
	/// inserting or removing a member makes early-bound calls land on the wrong method.
	/// </summary>
	[ComImport]
	[Guid("110ECC1A-B599-44FC-BCDD-6D36F0BBC439")]
	[TypeLibType(4304)]
	public interface _clsMtdGraphic
	{
		/// <summary>
		/// The DispId must match the type library entry, since late-bound callers reach the method
		/// by this number. The two scale arguments name the source and target units of the float
		/// value.
		/// </summary>
		[DispId(1610809344)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		float fncScreenScaleX([In] float parValueX, [In] ScaleModeConstants parFromScale, [In] ScaleModeConstants parToScale);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809345)]
		float fncScreenScaleY([In] float parValueY, [In] ScaleModeConstants parFromScale, [In] ScaleModeConstants parToScale);

		/// <summary>
		/// The [In][Out] ref parameters are read and also written back, so the caller's three
		/// variables receive the parts of parColor after the call. mtdScreenRGBToColor takes the
		/// same three parts and returns them as one int.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809346)]
		void mtdScreenRGBFromColor([In] int parColor, [In] [Out] ref int parValueRed, [In] [Out] ref int parValueGreen, [In] [Out] ref int parValueBlue);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809347)]
		int mtdScreenRGBToColor([In] int parValueRed, [In] int parValueGreen, [In] int parValueBlue);

		/// <summary>
		/// Hue, luminance and saturation come back through the ref parameters, and
		/// mtdScreenRGBFromHLS takes the same trio as input and writes red, green and blue back.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809348)]
		void mtdScreenRGBToHLS([In] int parValueRed, [In] int parValueGreen, [In] int parValueBlue, [In] [Out] ref int parValueHue, [In] [Out] ref int parValueLumunation, [In] [Out] ref int parValueSaturation);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809349)]
		void mtdScreenRGBFromHLS([In] int parValueHue, [In] int parValueLumunation, [In] int parValueSaturation, [In] [Out] ref int parValueRed, [In] [Out] ref int parValueGreen, [In] [Out] ref int parValueBlue);

		[DispId(1610809351)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void mtdScreenProcessAcceleratorKey([In] short parKeyCode, [In] short parShift);

		/// <summary>
		/// parForm is passed to COM as an IDispatch pointer, and the callee may replace it. params
		/// lets callers list any number of container objects, including none.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809352)]
		void mtdScreenContainerControlEnable([In] [Out] [MarshalAs(UnmanagedType.IDispatch)] ref object parForm, [In] bool parEnable, [In] [Out] params object[] parContainers);

		/// <summary>
		/// The handle travels as a 32-bit int, and the returned picture arrives as a COM interface
		/// pointer wrapped for managed use.
		/// </summary>
		[DispId(1610809353)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		StdPicture mtdPictureFromBITMAP([In] int parHandle);

		[DispId(1610809354)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		StdPicture mtdPictureFromIcon([In] int parHandle, [In] bool parImageISCursor);

		[DispId(1610809355)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		StdPicture mtdPictureLoad([In] [MarshalAs(UnmanagedType.BStr)] string parFileName);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809356)]
		[return: MarshalAs(UnmanagedType.Interface)]
		StdPicture mtdPictureLoadBitmap([In] [MarshalAs(UnmanagedType.BStr)] string parFileName);

		[DispId(1610809357)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		StdPicture mtdPictureLoadEmf([In] [MarshalAs(UnmanagedType.BStr)] string parFileName);

		[DispId(1610809358)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int mtdMetaFile2EnhMetaFile([In] int parMetaHandle, [In] int parReferenceHDC);

		[DispId(1610809359)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		StdPicture mtdPictureLoadWmf([In] [MarshalAs(UnmanagedType.BStr)] string parFileName);

		[DispId(1610809360)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		StdPicture mtdPictureLoadIcon([In] [MarshalAs(UnmanagedType.BStr)] string parFileName);

		[DispId(1610809361)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		StdPicture mtdPictureLoadCursor([In] [MarshalAs(UnmanagedType.BStr)] string parFileName);

		[DispId(1610809362)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		enmPictureType mtdPicFileTypeGet([In] [MarshalAs(UnmanagedType.BStr)] string parPicFile);

		/// <summary>
		/// parImage and parImageFileName are both passed in and out by reference, so the callee may
		/// change the image descriptor and the file name the caller holds.
		/// </summary>
		[DispId(1610809363)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int mtdVICImageSave([In] [Out] ref imgdes parImage, [In] enmPictureType parSaveType, [In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string parImageFileName, [In] int parSaveOptions);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809364)]
		int fncImageColorbitsMaxGet([In] enmPictureType parImageType);

		[DispId(1610809365)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		StdPicture mtdPictureLoadJpg([In] [MarshalAs(UnmanagedType.BStr)] string parJPGFile);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[DispId(1610809366)]
		StdPicture mtdPictureLoadTiff([In] [MarshalAs(UnmanagedType.BStr)] string parTiffFile);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809367)]
		[return: MarshalAs(UnmanagedType.Interface)]
		StdPicture mtdPictureLoadpng([In] [MarshalAs(UnmanagedType.BStr)] string parpngFile);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809368)]
		[return: MarshalAs(UnmanagedType.Interface)]
		StdPicture mtdPictureLoadTGA([In] [MarshalAs(UnmanagedType.BStr)] string parTGAFile);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809369)]
		[return: MarshalAs(UnmanagedType.Interface)]
		StdPicture mtdPictureLoadGif([In] [MarshalAs(UnmanagedType.BStr)] string parGifFile);

		[DispId(1610809370)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		StdPicture mtdPictureLoadPCX([In] [MarshalAs(UnmanagedType.BStr)] string parPCXFile);

		/// <summary>
		/// The StdPicture and both byte arrays go by reference and may be replaced by the callee,
		/// which is how pixel data and bitmap header reach the caller; parReferenceHDC is optional
		/// and callers may leave it out.
		/// </summary>
		[DispId(1610809371)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int mtdGetDIBFromStdPicture([In] [Out] [MarshalAs(UnmanagedType.Interface)] ref StdPicture parStdPicture, [In] [Out] ref byte[] parBitmapPixelArr, [In] [Out] ref byte[] parBitmapInfo, [In] [Optional] int parReferenceHDC);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809372)]
		bool mtdPictureSaveBMP([In] [MarshalAs(UnmanagedType.BStr)] string parBMPFile, [In] [MarshalAs(UnmanagedType.Interface)] StdPicture parPicture);

		[DispId(1610809373)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		bool mtdPictureSave([In] [MarshalAs(UnmanagedType.BStr)] string parPictureFile, [In] [MarshalAs(UnmanagedType.Interface)] StdPicture parPicture);
	}
}
