/*
 * Declares the dual interface to clsObjErrorClass, whose members the runtime forwards to the
 * server by DispId as InternalCall methods with no managed body. Raise takes VARIANT arguments
 * with defaults, and the three message methods share one signature that ends in a params array, so
 * callers can pass any number of extra values.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The default interface of clsObjErrorClass, as the type library's import lays it out: the
    /// members of the class with their DispIds. The server's own interface id is not at hand, so
    /// the Guid here is derived from the interface's name.
    /// </summary>
    [ComImport, Guid("7CD8850F-D1FE-5688-8A9B-9CF878F05F23"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsObjError
    {
        [DispId(0x60030008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Clear();
        /// <summary>
        /// Only Number is required; Source, Description and HelpFile default to an empty string and
        /// HelpContext to a short zero, all sent as VARIANTs, so an omitted argument still reaches
        /// the server as a value.
        /// </summary>
        [DispId(0x60030009), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Raise([In] int Number, [In, Optional, MarshalAs(UnmanagedType.Struct), DefaultParameterValue("")] object Source, [In, Optional, DefaultParameterValue(""), MarshalAs(UnmanagedType.Struct)] object Description, [In, Optional, DefaultParameterValue(""), MarshalAs(UnmanagedType.Struct)] object HelpFile, [In, Optional, DefaultParameterValue((short)0), MarshalAs(UnmanagedType.Struct)] object HelpContext);
        [DispId(0x6003000a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Push();
        [DispId(0x6003000d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Pop();
        [DispId(0x6003000e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ReRaiseAfterPop();
        [DispId(0x6003000f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ReRaise();
        /// <summary>
        /// params lets a caller list the extra values inline, and the array is marshaled in and
        /// out; the first argument is a VARIANT, so it accepts an object as well as a string.
        /// </summary>
        [DispId(0x60030011), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DisplayErrorMessage([In, MarshalAs(UnmanagedType.Struct)] object ObjectOrClassNameOrModuleName, [In, MarshalAs(UnmanagedType.BStr)] string MemberName, [In, Out] params object[] Parameters);
        [DispId(0x60030012), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DisplayAndLogErrorMessage([In, MarshalAs(UnmanagedType.Struct)] object ObjectOrClassNameOrModuleName, [In, MarshalAs(UnmanagedType.BStr)] string MemberName, [In, Out] params object[] Parameters);
        [DispId(0x60030014), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LogErrorMessage([In, MarshalAs(UnmanagedType.Struct)] object ObjectOrClassNameOrModuleName, [In, MarshalAs(UnmanagedType.BStr)] string MemberName, [In, Out] params object[] Parameters);
    }
}
