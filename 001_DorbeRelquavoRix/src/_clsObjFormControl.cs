namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The default interface of clsObjFormControlClass, as the type library's import lays it out:
    /// the members of the class with their DispIds. The server's own interface id is not at hand,
    /// so the Guid here is derived from the interface's name.
    /// </summary>
    [ComImport, Guid("F9A0EC04-0852-5BFB-A81A-766270B859D5"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsObjFormControl
    {
        [DispId(0x60030001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void mtdFormControlShowNextByHandle([In] int parWindowHandleCurrent, [In, MarshalAs(UnmanagedType.IDispatch)] object parFormNext);
        [DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void mtdFormControlShowNextByControl([In, MarshalAs(UnmanagedType.IDispatch)] object parControl, [In, MarshalAs(UnmanagedType.IDispatch)] object parFormNext);
        [DispId(0x60030003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void mtdFormControlHideNext();
    }
}
