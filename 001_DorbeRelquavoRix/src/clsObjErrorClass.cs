/*
 * Binds a creatable COM error object with Clear, Raise, Push, Pop and two re-raise members, plus
 * three reporting members that share one signature. Every member is runtime-implemented, so all
 * behaviour, including any required order of Push, Pop and the re-raise calls, lives inside the
 * COM object.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// DefaultMember names Number as the default member, so late-bound callers that use the object
    /// without a member name reach Number.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("5BDA969C-137F-4AA4-9D95-9D889481AECF"), DefaultMember("Number")]
    public class clsObjErrorClass : _clsObjError, clsObjError
    {
        [DispId(0x60030008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Clear();
        /// <summary>
        /// Only Number is required. Each of the other four is Optional and marshaled as a VARIANT,
        /// and C# callers that omit them get an empty string for the three text values and a short
        /// 0 for HelpContext.
        /// </summary>
        [DispId(0x60030009), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Raise([In] int Number, [In, Optional, MarshalAs(UnmanagedType.Struct), DefaultParameterValue("")] object Source, [In, Optional, DefaultParameterValue(""), MarshalAs(UnmanagedType.Struct)] object Description, [In, Optional, DefaultParameterValue(""), MarshalAs(UnmanagedType.Struct)] object HelpFile, [In, Optional, DefaultParameterValue((short)0), MarshalAs(UnmanagedType.Struct)] object HelpContext);
        [DispId(0x6003000a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Push();
        [DispId(0x6003000d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Pop();
        [DispId(0x6003000e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ReRaiseAfterPop();
        [DispId(0x6003000f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ReRaise();
        /// <summary>
        /// The first argument is a VARIANT, so a value of any type can be passed. Parameters
        /// gathers any trailing arguments into a SAFEARRAY of VARIANTs, and In with Out lets
        /// changes made by the COM side be copied back into the array.
        /// </summary>
        [DispId(0x60030011), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void DisplayErrorMessage([In, MarshalAs(UnmanagedType.Struct)] object ObjectOrClassNameOrModuleName, [In, MarshalAs(UnmanagedType.BStr)] string MemberName, [In, Out] params object[] Parameters);
        /// <summary>
        /// Has the same signature and marshaling as DisplayErrorMessage and is reached through its
        /// own DispId.
        /// </summary>
        [DispId(0x60030012), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void DisplayAndLogErrorMessage([In, MarshalAs(UnmanagedType.Struct)] object ObjectOrClassNameOrModuleName, [In, MarshalAs(UnmanagedType.BStr)] string MemberName, [In, Out] params object[] Parameters);
        /// <summary>
        /// Has the same signature and marshaling as DisplayErrorMessage and is reached through its
        /// own DispId.
        /// </summary>
        [DispId(0x60030014), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void LogErrorMessage([In, MarshalAs(UnmanagedType.Struct)] object ObjectOrClassNameOrModuleName, [In, MarshalAs(UnmanagedType.BStr)] string MemberName, [In, Out] params object[] Parameters);
    }
}
