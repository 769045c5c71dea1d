/*
 * Two-value enum with implicit values: encClipBoardStoreNew is 0 and encClipBoardStoreAdd is 1.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("6018647F-56F5-4A31-B154-AADC6C7128EA")]
    public enum enmClipBoardStoreMethod
    {
        encClipBoardStoreNew,
        encClipBoardStoreAdd
    }
}
