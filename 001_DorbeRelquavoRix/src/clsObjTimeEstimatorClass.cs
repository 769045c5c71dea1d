/*
 * Binds a creatable COM class that raises events through __clsObjTimeEstimator, with three
 * runtime-implemented members taking an integer, nothing and a string.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Handlers for the COM events attach through the implemented __clsObjTimeEstimator_Event
    /// interface.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("691AE302-2B2F-4D6F-A47F-AF316527F6A2"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComSourceInterfaces("DorbeRel.quavoRix.__clsObjTimeEstimator\0\0")]
    public class clsObjTimeEstimatorClass : _clsObjTimeEstimator, clsObjTimeEstimator, __clsObjTimeEstimator_Event
    {
        /// <summary>
        /// parOperationTotal is a 32-bit signed integer, so no value above 2,147,483,647 can be
        /// passed.
        /// </summary>
        [DispId(0x60030000), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void mtdOperationInitialize([In] int parOperationTotal);
        [DispId(0x60030001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void mtdOperationStep();
        [DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void mtdOperationDescription([In, MarshalAs(UnmanagedType.BStr)] string parDescription);
    }
}
