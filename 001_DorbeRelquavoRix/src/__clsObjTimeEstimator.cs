namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The events of clsObjTimeEstimator, the source interface that the server calls back on; its
    /// id is the one the event provider asks the connection point for.
    /// </summary>
    [ComImport, Guid("6727142C-2748-43E3-B0D3-C821A466E8FF"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible)]
    public interface __clsObjTimeEstimator
    {
        [DispId(1)]
        void evtOperationTimeToGo();
        [DispId(2)]
        void evtOperationTimeLast();
        [DispId(3)]
        void evtOperationProgress();
        [DispId(4)]
        void evtOperationDescription([In, MarshalAs(UnmanagedType.BStr)] string parDescription);
    }
}
