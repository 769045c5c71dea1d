namespace DorbeRel.quavoRix
{
    using DorbeRel.VbRun;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The default interface of clsObjScrollBarsClass, as the type library's import lays it out:
    /// the members of the class with their DispIds. The server's own interface id is not at hand,
    /// so the Guid here is derived from the interface's name.
    /// </summary>
    [ComImport, Guid("9C2F2230-70C6-5714-B13D-F572F2D7082D"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsObjScrollBars
    {
        [DispId(0x60030008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void prpSbcEasySet2([In, MarshalAs(UnmanagedType.IDispatch)] object parSbcEasy);
        [DispId(0x68030004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        void set_prpSbcHeightRequired([In] ScaleModeConstants parHeightScale, [In] int p1);
        [DispId(0x68030003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        void set_prpSbcWidthAvailable([In] ScaleModeConstants parWidthScale, [In] int p1);
        [DispId(0x68030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        void set_prpSbcWidthRequired([In] ScaleModeConstants parWidthScale, [In] int p1);
        [DispId(0x60030009), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void mtdSbcAdjust();
    }
}
