/*
 * Declares a COM class with helpers for form placement, screen settings, windows, VARIANTs and
 * message boxes. Every method is an extern declaration, so each call crosses into the COM object
 * and its arguments are converted as the marshalling attributes state. Strings travel as BSTRs,
 * forms and controls as IDispatch pointers, and object parameters marked Struct as VARIANTs.
 * Parameters declared ref and marked In and Out are copied back after the call, so the caller sees
 * any value the COM side leaves in them.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using DorbeRel.Vba;

    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("41D16AB1-E714-43F8-8B83-AC62A182F5A0"), TypeLibType(TypeLibTypeFlags.FAppObject | TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FPreDeclId)]
    public class clsMtdSystemClass : _clsMtdSystem, clsMtdSystem
    {
        /// <summary>
        /// Save and Load take the same parameter list; the optional float offset defaults to 0, and
        /// that default is compiled into each calling site.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030000)]
        public virtual extern void mtdSystemFormDimensionsSave([In, MarshalAs(UnmanagedType.IDispatch)] object parForm, [In, MarshalAs(UnmanagedType.BStr)] string parFormName, [In] bool parDoSize, [In] bool parDoWindowState, [In] float parTopOffset = 0f);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030001)]
        public virtual extern void mtdSystemFormDimensionsLoad([In, MarshalAs(UnmanagedType.IDispatch)] object parForm, [In, MarshalAs(UnmanagedType.BStr)] string parFormName, [In] bool parDoSize, [In] bool parDoWindowState, [In] float parTopOffset = 0f);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030002)]
        public virtual extern void mtdSystemScreenDPISettings([In, Out] ref int parPhysicalDPI, [In, Out] ref int parAppliedDBI);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030003)]
        public virtual extern int mtdSystemModuleMethodAdres([In] int parMethodAddress);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030004)]
        public virtual extern void mtdSystemReturnValueAsign([In, Out, MarshalAs(UnmanagedType.Struct)] ref object parVariantIn, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object parVariantOut);
        /// <summary>
        /// Because the argument is a ref IDispatch, the callee may replace the caller's reference
        /// as well as return another object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030005)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object mtdSystemControlFormGet([In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object parObject);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030006)]
        public virtual extern void mtdSystemControlFormSet([In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object parObject, [In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object parObjectToBeSet);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030007)]
        public virtual extern int mtdSystemWindowZorderGet([In] int parhWnd);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030008)]
        public virtual extern bool mtdSystemPDFReaderInstalled();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030009)]
        public virtual extern bool mtdSystemVb6RunsInIDE();
        /// <summary>
        /// A caller that omits the last two arguments gets the vbInformation style and a fixed
        /// default title; the result comes back as a VbMsgBoxResult value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000a)]
        public virtual extern VbMsgBoxResult mtdMsg([In, MarshalAs(UnmanagedType.BStr)] string parPrompt, [In] VbMsgBoxStyle parButtons = VbMsgBoxStyle.vbInformation, [In, MarshalAs(UnmanagedType.BStr)] string parTitle = "Ledgerwise");
    }
}
