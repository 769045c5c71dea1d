/*
 * Declares a COM class of conversion and test helpers that take VARIANT arguments and return typed
 * values, along with word-packing, array-to-string and Currency helpers. Every method is extern,
 * so the runtime marshals each argument as its attribute states and the COM object computes the
 * result. The return types fix the widths a caller receives: fncCInt gives a 16-bit short, fncCLng
 * a 32-bit int, fncCByte a byte from 0 to 255 and fncCSng a single-precision float.
 */
namespace DorbeRel.quavoRix
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using DorbeRel.Vba;

    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("817C2CE1-53BE-4D95-BC2D-D7C367C79709"), TypeLibType(TypeLibTypeFlags.FAppObject | TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FPreDeclId)]
    public class clsMtdTypeClass : _clsMtdType, clsMtdType
    {
        /// <summary>
        /// The target type is given as a VbVarType value and the result comes back as a VARIANT, so
        /// its runtime type depends on what the callee returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030000)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object fncCNewType([In, MarshalAs(UnmanagedType.Struct)] object parAnyType, [In] VbVarType parNewType);
        /// <summary>
        /// The marshaller converts the OLE Automation DATE returned by COM into a DateTime.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030001)]
        public virtual extern DateTime fncCDate([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030002)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string fncCStr([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030003)]
        public virtual extern bool fncCBool([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030004)]
        public virtual extern byte fncCByte([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030005)]
        public virtual extern short fncCInt([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030006)]
        public virtual extern int fncCLng([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030007)]
        public virtual extern float fncCSng([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030008)]
        public virtual extern double fncCDbl([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        /// <summary>
        /// The result is typed object rather than decimal, so callers must cast or check the boxed
        /// value it returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030009)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object fncCDec([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        /// <summary>
        /// Currency marshalling converts between decimal and the OLE CY type, a 64-bit integer
        /// scaled by 10,000, so only four decimal places can be carried; for example, 1.2345
        /// travels as the integer 12345.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000a)]
        [return: MarshalAs(UnmanagedType.Currency)]
        public virtual extern decimal fncCCur([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000b)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string fncCCurToFormattedString([In, MarshalAs(UnmanagedType.Currency)] decimal parCurrency, [In] int parDecimals);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000c)]
        public virtual extern bool fncCanBeSingle([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000d)]
        public virtual extern bool fncCanBeInteger([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000e)]
        public virtual extern bool fncCanBeDouble([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000f)]
        public virtual extern bool fncCanBeDate([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030010)]
        public virtual extern bool fncCanBeByte([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030011)]
        public virtual extern bool fncCanBeString([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030012)]
        public virtual extern bool fncCanBeCurrency([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030013)]
        public virtual extern bool fncCanBeLong([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030014)]
        public virtual extern bool fncCanBeBoolean([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        /// <summary>
        /// This method takes its VARIANT by value, whereas fncCanBeVarTypeOrNull below takes its
        /// VARIANT by reference and so can write a changed value back to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030015)]
        public virtual extern bool fncCanBeLongOrIsNull([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030016)]
        public virtual extern bool fncCanBeVarTypeOrNull([In, Out, MarshalAs(UnmanagedType.Struct)] ref object parExpression, [In] VbVarType parVbVarType);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030017)]
        public virtual extern bool fncIsAlphaNumeric([In, MarshalAs(UnmanagedType.BStr)] string parCharacter);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030018)]
        public virtual extern bool fncIsDigit([In, MarshalAs(UnmanagedType.BStr)] string parCharacter);
        /// <summary>
        /// Both VARIANTs are passed by reference and marked In and Out, so whatever the callee
        /// leaves in them replaces the caller's values after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030019)]
        public virtual extern bool fncIsEqual([In, Out, MarshalAs(UnmanagedType.Struct)] ref object parVariant1, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object parVariant2);
        /// <summary>
        /// Returns a Currency value instead of changing its argument, which is passed in by value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003001a)]
        [return: MarshalAs(UnmanagedType.Currency)]
        public virtual extern decimal fncCurDecimalSet([In, MarshalAs(UnmanagedType.Currency)] decimal parValue, [In] int parDecimals);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003001b)]
        public virtual extern int fncCurDecimalGet([In, MarshalAs(UnmanagedType.Currency)] decimal parValue, [In] int parDecimalsMinimum);
        /// <summary>
        /// The byte array is a ref parameter, so the callee can hand back a different array of any
        /// length.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003001c)]
        public virtual extern void subCStrToBytes([In, MarshalAs(UnmanagedType.BStr)] string parString, [In, Out] ref byte[] parArrayOfBytes);
        /// <summary>
        /// Words are signed 16-bit shorts, so a word of 0xFFFF shows up as -1 and any word from
        /// 0x8000 upward is negative.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003001d)]
        public virtual extern short fncCGetLowWord([In] int parDoubleWord);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003001e)]
        public virtual extern short fncCGetHighWord([In] int parDoubleWord);
        /// <summary>
        /// The high word is the first parameter and the low word the second.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003001f)]
        public virtual extern int fncCMakeDWord([In] short parHighWord, [In] short parLowWord);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030020)]
        public virtual extern bool fncArrayIsZeroLength([In, Out, MarshalAs(UnmanagedType.Struct)] ref object parArray);
        /// <summary>
        /// Both parameters are ref, so the array travels as a SAFEARRAY of VARIANTs that the callee
        /// may replace; the separator is marked optional, with an empty-string default recorded in
        /// metadata.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030021)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string fncCArrayToStr([In, Out] ref object[] v, [In, Out, DefaultParameterValue(""), Optional, MarshalAs(UnmanagedType.BStr)] ref string sepchar);
        /// <summary>
        /// Takes the same ref array and optional separator as fncCArrayToStr, plus the string s,
        /// also by reference, and returns a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030022)]
        public virtual extern bool fncCStrToArray([In, Out] ref object[] v, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string s, [In, Out, DefaultParameterValue(""), Optional, MarshalAs(UnmanagedType.BStr)] ref string sepchar);
        /// <summary>
        /// A double holds every integer up to 2^53 exactly, so the whole unsigned 32-bit range, up
        /// to 4,294,967,295, fits without rounding.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030023)]
        public virtual extern double mtdCLongAsUnsignedLong([In] int parSignedLong);
        /// <summary>
        /// The struct is passed by reference; a double keeps integers exact only up to 2^53, so
        /// larger magnitudes come back rounded.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030024)]
        public virtual extern double mtdCLargeIntegerToDouble([In, Out] ref ixleNor.apiTypLARGE_INTEGER parLargeInteger);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030025)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object fncCID([In, MarshalAs(UnmanagedType.Struct)] object parID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030026)]
        public virtual extern bool mtdObjHasPropertyGet([In, MarshalAs(UnmanagedType.IDispatch)] object parObject, [In, MarshalAs(UnmanagedType.BStr)] string parPropertyName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030027)]
        public virtual extern enmDbDataType mtdVbToDbTypeNr([In] VbVarType parVbTypeNr);
    }
}
