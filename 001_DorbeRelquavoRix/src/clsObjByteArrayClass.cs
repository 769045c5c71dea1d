/*
 * Binds a creatable COM class that also raises events, with every member runtime-implemented so
 * calls go straight to the COM object. Three members named with Write take bounds, a 32-bit
 * integer plus a byte count and an extra-space setting, or nothing. Four others return a bool.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComSourceInterfaces names the event interface the COM object raises through, and
    /// implementing __clsObjByteArray_Event is what lets .NET code attach handlers to those events.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("3D5C1149-B498-4910-9DBF-818FA203CABA"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComSourceInterfaces("DorbeRel.quavoRix.__clsObjByteArray\0\0")]
    public class clsObjByteArrayClass : _clsObjByteArray, clsObjByteArray, __clsObjByteArray_Event
    {
        [DispId(0x60030009), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void mtdByteArrayInitialize();
        [DispId(0x6003000a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool mtdByteArrayLBoundMove([In] int parLBoundNew);
        [DispId(0x6003000b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void subByteArrayWriteInitialize([In] int parLBound, [In] int parUBound);
        /// <summary>
        /// parExtraSpace is sent as the integer of its enmByteArrayExtraSpace value, 0 for
        /// encByteArrayExtraSpace0x up to 4 for encByteArrayExtraSpace4x.
        /// </summary>
        [DispId(0x6003000c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void subByteArrayWriteMemoryToBytes([In] int parMemoryPointer, [In] int parNrOfBytes, [In] enmByteArrayExtraSpace parExtraSpace);
        [DispId(0x6003000d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void subByteArrayWriteDeleteSpace();
        [DispId(0x6003000e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool mtdByteArrayFileWrite();
        [DispId(0x6003000f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool mtdByteArrayFileRead();
        [DispId(0x60030010), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool mtdByteArrayFileDelete();
    }
}
