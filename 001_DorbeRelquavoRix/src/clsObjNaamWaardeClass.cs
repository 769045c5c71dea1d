/*
 * Binds a creatable COM class with a single runtime-implemented member, reached through its
 * implemented interfaces.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("E930A9B0-346E-49D4-9696-666DDCD12458")]
    public class clsObjNaamWaardeClass : _clsObjNaamWaarde, clsObjNaamWaarde
    {
        /// <summary>
        /// The second argument is marshaled as a VARIANT, so it accepts a value of any type.
        /// </summary>
        [DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void mtdNwInitialize([In, MarshalAs(UnmanagedType.BStr)] string parNaam, [In, MarshalAs(UnmanagedType.Struct)] object parWaarde);
    }
}
