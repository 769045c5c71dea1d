/*
 * Binds a creatable COM class with eight runtime-implemented members, each returning nothing, so
 * their effects happen only inside the COM object or surface as exceptions. Seven take no
 * arguments and subMessage takes three strings.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Late-bound callers find each member by its DispId, so these identifiers must stay as the COM
    /// object defines them.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("F74B1CBD-2DCC-43C8-9559-F1DDDAD5B6C6")]
    public class clsObjBugLinesClass : _clsObjBugLines, clsObjBugLines
    {
        /// <summary>
        /// All three strings are passed as BSTRs and default to empty, and those defaults are
        /// compiled into C# call sites that omit them.
        /// </summary>
        [DispId(0x60030001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void subMessage([In, MarshalAs(UnmanagedType.BStr)] string parStpMsg = "", [In, MarshalAs(UnmanagedType.BStr)] string parMtdMsg = "", [In, MarshalAs(UnmanagedType.BStr)] string parCmpMsg = "");
        [DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void subRemove();
        [DispId(0x60030003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void subShow();
        [DispId(0x60030004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void subPush();
        [DispId(0x60030005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void subPop();
        [DispId(0x60030006), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void subHandle();
        [DispId(0x60030007), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void subBack();
        [DispId(0x60030008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void subClear();
    }
}
