/*
 * Declares a COM class with two methods that run inside the COM object; creating an instance with
 * new makes the runtime activate it by the CLSID in the Guid attribute.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("4A2C6B90-5C94-4479-A764-4549D47FD509"), TypeLibType(TypeLibTypeFlags.FAppObject | TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FPreDeclId)]
    public class clsMtdSupportClass : _clsMtdSupport, clsMtdSupport
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030001)]
        public virtual extern void mtdMtdInitialize();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030002)]
        public virtual extern void mtdMtdTerminate();
    }
}
