/*
 * Two-value enum with implicit values, so encExclusiveBorders is 0 and encInclusiveBorders is 1.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("4CED4175-7409-4BE1-89F1-64B67662B89E")]
    public enum enmBorders
    {
        encExclusiveBorders,
        encInclusiveBorders
    }
}
