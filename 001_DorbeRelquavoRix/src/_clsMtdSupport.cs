/*
 * Declares a hidden COM dual interface with two parameterless void members. The GUID must match
 * the COM interface ID, and member order must match its vtable, or calls through the runtime
 * wrapper fail or reach the wrong method.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace DorbeRel.quavoRix
{
    /// <summary>
    /// ComImport with InternalCall members gives these methods no managed body: the runtime routes
    /// each call to the wrapped COM object. FDual and FDispatchable allow both vtable calls and
    /// IDispatch calls by DispId.
    /// </summary>
    [ComImport, Guid("623F5974-CC4D-407D-9900-E9CCEB18D1F3"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsMtdSupport
    {
        [DispId(1610809345), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void mtdMtdInitialize();
        [DispId(1610809346), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void mtdMtdTerminate();
    }
}
