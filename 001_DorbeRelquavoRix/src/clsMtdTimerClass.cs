/*
 * Declares a COM class with one extern method that returns a signed 32-bit int, so its value is
 * limited to the range of int.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("3AC7F74A-C654-42CC-BF13-F8124F61B0B2"), TypeLibType(TypeLibTypeFlags.FAppObject | TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FPreDeclId)]
    public class clsMtdTimerClass : _clsMtdTimer, clsMtdTimer
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030000)]
        public virtual extern int mtdTimerMilliSec();
    }
}
