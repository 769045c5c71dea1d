/*
 * Mirrors a COM dual interface with one parameterless member returning a 32-bit int. Its GUID and
 * DispId must match the COM type.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace DorbeRel.quavoRix
{
    [ComImport, Guid("22BE146A-ED33-4FEE-A37E-5B4CEB7BCF5B"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsMtdTimer
    {
        [DispId(1610809344), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int mtdTimerMilliSec();
    }
}
