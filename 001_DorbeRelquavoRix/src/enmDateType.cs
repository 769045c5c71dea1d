/*
 * Four-value enum whose implicit values follow declaration order from 0 to 3, so
 * encDateTypeDayMonthYearWithoutSeperator is 3.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("F06F706F-90A4-4E89-8BA2-780B8CAA0FBD")]
    public enum enmDateType
    {
        encDateTypeYearMonthDayWithSeperator,
        encDateTypeDayMonthYearWithSeperator,
        encDateTypeYearMonthDayWithoutSeperator,
        encDateTypeDayMonthYearWithoutSeperator
    }
}
