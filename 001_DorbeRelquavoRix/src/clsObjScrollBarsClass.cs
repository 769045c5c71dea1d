/*
 * Binds a creatable COM class with three indexed property setters, each taking a
 * ScaleModeConstants value from the VbRun namespace plus an integer. It also has an IDispatch
 * setter method and mtdSbcAdjust, which takes no arguments.
 */
namespace DorbeRel.quavoRix
{
    using DorbeRel.VbRun;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("6461039A-97C3-4403-BDD2-C5BE7F5BF1F9")]
    public class clsObjScrollBarsClass : _clsObjScrollBars, clsObjScrollBars
    {
        /// <summary>
        /// Despite the prefix this is an ordinary method and not a property accessor, and its
        /// object arrives as IDispatch.
        /// </summary>
        [DispId(0x60030008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void prpSbcEasySet2([In, MarshalAs(UnmanagedType.IDispatch)] object parSbcEasy);
        /// <summary>
        /// In a COM property put the assigned value comes last, so p1 is the value and the
        /// ScaleModeConstants argument is the index. The three setters share this shape and differ
        /// only by DispId.
        /// </summary>
        [DispId(0x68030004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        public virtual extern void set_prpSbcHeightRequired([In] ScaleModeConstants parHeightScale, [In] int p1);
        [DispId(0x68030003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        public virtual extern void set_prpSbcWidthAvailable([In] ScaleModeConstants parWidthScale, [In] int p1);
        [DispId(0x68030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        public virtual extern void set_prpSbcWidthRequired([In] ScaleModeConstants parWidthScale, [In] int p1);
        [DispId(0x60030009), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void mtdSbcAdjust();
    }
}
