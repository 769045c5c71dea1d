namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The default interface of clsObjByteArrayClass, as the type library's import lays it out: the
    /// members of the class with their DispIds. The server's own interface id is not at hand, so
    /// the Guid here is derived from the interface's name.
    /// </summary>
    [ComImport, Guid("E8AE1D3F-2F7C-51B0-8E0D-3DC87F3E23AF"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsObjByteArray
    {
        [DispId(0x60030009), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void mtdByteArrayInitialize();
        [DispId(0x6003000a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool mtdByteArrayLBoundMove([In] int parLBoundNew);
        [DispId(0x6003000b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void subByteArrayWriteInitialize([In] int parLBound, [In] int parUBound);
        [DispId(0x6003000c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void subByteArrayWriteMemoryToBytes([In] int parMemoryPointer, [In] int parNrOfBytes, [In] enmByteArrayExtraSpace parExtraSpace);
        [DispId(0x6003000d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void subByteArrayWriteDeleteSpace();
        [DispId(0x6003000e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool mtdByteArrayFileWrite();
        [DispId(0x6003000f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool mtdByteArrayFileRead();
        [DispId(0x60030010), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool mtdByteArrayFileDelete();
    }
}
