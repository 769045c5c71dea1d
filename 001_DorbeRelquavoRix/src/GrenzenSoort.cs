namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// How overlapPeriode treats the bounds of the two periods: whether the first and last dates
    /// count as part of a period.
    /// </summary>
    public enum GrenzenSoort
    {
        GrenzenExclusief,
        GrenzenInclusief
    }
}
