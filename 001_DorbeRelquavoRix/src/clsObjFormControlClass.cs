/*
 * Binds a creatable COM class that raises events and exposes three runtime-implemented members:
 * two take a form object as IDispatch and one takes no arguments.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("1CCA236F-F849-4339-AFB2-60EE32CB375E"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComSourceInterfaces("DorbeRel.quavoRix.__clsObjFormControl\0\0")]
    public class clsObjFormControlClass : _clsObjFormControl, clsObjFormControl, __clsObjFormControl_Event
    {
        /// <summary>
        /// The current window is given as a 32-bit integer handle and the next form as IDispatch,
        /// so the compiler accepts any object.
        /// </summary>
        [DispId(0x60030001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void mtdFormControlShowNextByHandle([In] int parWindowHandleCurrent, [In, MarshalAs(UnmanagedType.IDispatch)] object parFormNext);
        /// <summary>
        /// Same shape as the previous member, except that the current side is given as an IDispatch
        /// object instead of a handle.
        /// </summary>
        [DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void mtdFormControlShowNextByControl([In, MarshalAs(UnmanagedType.IDispatch)] object parControl, [In, MarshalAs(UnmanagedType.IDispatch)] object parFormNext);
        [DispId(0x60030003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void mtdFormControlHideNext();
    }
}
