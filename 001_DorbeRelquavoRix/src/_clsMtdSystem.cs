/*
 * Mirrors a COM dual interface whose members take forms and controls as IDispatch pointers, text
 * as BSTRs and loose values as VARIANTs, for managed code to call through the runtime's COM
 * wrapper. Each member is a single cross-boundary call: arguments are converted on the way in, and
 * ref parameters are copied back on return. Member order must match the vtable for early-bound
 * callers, and DispIds must match for late-bound ones.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using DorbeRel.ixleNor;
using DorbeRel.Vba;
namespace DorbeRel.quavoRix
{
    [ComImport, Guid("5951BC92-A70C-4136-9F11-611C554C2211"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsMtdSystem
    {
        /// <summary>
        /// parForm crosses as an IDispatch pointer, so any object exposing IDispatch fits the
        /// signature. parTopOffset is optional, and C# callers who omit it pass 0.
        /// </summary>
        [DispId(1610809344), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void mtdSystemFormDimensionsSave([In, MarshalAs(UnmanagedType.IDispatch)] object parForm, [In, MarshalAs(UnmanagedType.BStr)] string parFormName, [In] bool parDoSize, [In] bool parDoWindowState, [In, Optional, DefaultParameterValue(0f)] float parTopOffset);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809345)]
        void mtdSystemFormDimensionsLoad([In, MarshalAs(UnmanagedType.IDispatch)] object parForm, [In, MarshalAs(UnmanagedType.BStr)] string parFormName, [In] bool parDoSize, [In] bool parDoWindowState, [Optional, DefaultParameterValue(0f), In] float parTopOffset);
        /// <summary>
        /// Both ints are passed by reference in and out, so the callee can write values that the
        /// caller reads after the call returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809346)]
        void mtdSystemScreenDPISettings([In, Out] ref int parPhysicalDPI, [Out, In] ref int parAppliedDBI);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809347)]
        int mtdSystemModuleMethodAdres([In] int parMethodAddress);
        /// <summary>
        /// Both VARIANTs go by reference, so the caller must pass variables, and either boxed
        /// object may be replaced on return.
        /// </summary>
        [DispId(1610809348), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void mtdSystemReturnValueAsign([Out, In, MarshalAs(UnmanagedType.Struct)] ref object parVariantIn, [In, MarshalAs(UnmanagedType.Struct), Out] ref object parVariantOut);
        /// <summary>
        /// parObject is by reference, so the callee can swap the caller's variable while also
        /// returning a separate IDispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809349)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object mtdSystemControlFormGet([Out, In, MarshalAs(UnmanagedType.IDispatch)] ref object parObject);
        /// <summary>
        /// Both IDispatch arguments are copied back after the call, so either caller variable may
        /// point to a different object on return.
        /// </summary>
        [DispId(1610809350), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void mtdSystemControlFormSet([Out, In, MarshalAs(UnmanagedType.IDispatch)] ref object parObject, [Out, MarshalAs(UnmanagedType.IDispatch), In] ref object parObjectToBeSet);
        [DispId(1610809351), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int mtdSystemWindowZorderGet([In] int parhWnd);
        /// <summary>
        /// The bool returns here and below cross COM as VARIANT_BOOL, with true as -1 and false as
        /// 0, and the runtime converts them to managed bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809352)]
        bool mtdSystemPDFReaderInstalled();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809353)]
        bool mtdSystemVb6RunsInIDE();
        /// <summary>
        /// parButtons and parTitle are optional. Omitting them sends vbInformation and the declared
        /// title string. The result arrives as a VbMsgBoxResult enum value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809354)]
        VbMsgBoxResult mtdMsg([In, MarshalAs(UnmanagedType.BStr)] string parPrompt, [In, Optional, DefaultParameterValue(VbMsgBoxStyle.vbInformation)] VbMsgBoxStyle parButtons, [MarshalAs(UnmanagedType.BStr), In, Optional, DefaultParameterValue("FendaVel")] string parTitle);
    }
}
