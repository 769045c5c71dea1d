/*
 * Two-value enum with implicit values: encByteArrayIndexAbsolute is 0 and
 * encByteArrayIndexRelative is 1.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("97BC7D79-21E8-4B56-96D3-E07C61A1F7DC")]
    public enum enmByteArrayIndexType
    {
        encByteArrayIndexAbsolute,
        encByteArrayIndexRelative
    }
}
