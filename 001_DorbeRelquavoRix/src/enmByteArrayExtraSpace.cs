/*
 * Five-value enum whose implicit values follow declaration order, from 0 for
 * encByteArrayExtraSpace0x to 4 for encByteArrayExtraSpace4x, so inserting or reordering members
 * changes the integers sent over COM.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("1EBAED5C-9978-47ED-979D-8C62D342247D")]
    public enum enmByteArrayExtraSpace
    {
        encByteArrayExtraSpace0x,
        encByteArrayExtraSpace1x,
        encByteArrayExtraSpace2x,
        encByteArrayExtraSpace3x,
        encByteArrayExtraSpace4x
    }
}
