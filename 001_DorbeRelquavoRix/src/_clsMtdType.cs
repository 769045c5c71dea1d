/*
 * Describes a COM dual interface whose members take and return VB-style values: loose values cross
 * as VARIANTs, text as BSTRs, money as CY, arrays as SAFEARRAYs, and type codes as VbVarType or
 * enmDbDataType enums. Each member is an independent call with no state shown; the runtime
 * marshals the arguments to the COM object and converts the result back. Parameters declared ref
 * are marshaled both ways, so the callee's changes reach the caller. Member order and DispIds must
 * keep matching the COM type.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using DorbeRel.ixleNor;
using DorbeRel.Vba;
namespace DorbeRel.quavoRix
{
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("97DA46D3-FDC9-4A95-BA4D-38E05592B0DE")]
    public interface _clsMtdType
    {
        /// <summary>
        /// parNewType crosses as the enum's integer value. The result is a VARIANT, so the boxed
        /// object's managed type follows whatever type tag the callee sets.
        /// </summary>
        [DispId(1610809344), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object fncCNewType([In, MarshalAs(UnmanagedType.Struct)] object parAnyType, [In] VbVarType parNewType);
        /// <summary>
        /// A DateTime return is marshaled from an Automation DATE, a double counting days and day
        /// fractions from a fixed epoch, so only what that format holds reaches the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809345)]
        DateTime fncCDate([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        [DispId(1610809346), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string fncCStr([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        [DispId(1610809347), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool fncCBool([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809348)]
        byte fncCByte([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        /// <summary>
        /// short is 16-bit signed, -32768 to 32767, so results outside that range cannot be
        /// represented in this return.
        /// </summary>
        [DispId(1610809349), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short fncCInt([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        [DispId(1610809350), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int fncCLng([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        [DispId(1610809351), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        float fncCSng([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        [DispId(1610809352), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        double fncCDbl([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        /// <summary>
        /// The return is a VARIANT, not decimal, so the caller receives a boxed object and must
        /// cast it. A VT_DECIMAL VARIANT arrives boxed as System.Decimal.
        /// </summary>
        [DispId(1610809353), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object fncCDec([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        /// <summary>
        /// CY is a 64-bit integer scaled by 10,000, so at most four decimal places survive. The
        /// representable range is about plus or minus 922 trillion.
        /// </summary>
        [DispId(1610809354), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Currency)]
        decimal fncCCur([In, MarshalAs(UnmanagedType.Struct)] object parAnyType);
        /// <summary>
        /// parCurrency is sent as CY, with the same four-place limit as fncCCur's return, while
        /// parDecimals is a plain 32-bit int by value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809355)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string fncCCurToFormattedString([In, MarshalAs(UnmanagedType.Currency)] decimal parCurrency, [In] int parDecimals);
        [DispId(1610809356), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool fncCanBeSingle([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809357)]
        bool fncCanBeInteger([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        [DispId(1610809358), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool fncCanBeDouble([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809359)]
        bool fncCanBeDate([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        [DispId(1610809360), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool fncCanBeByte([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        [DispId(1610809361), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool fncCanBeString([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        [DispId(1610809362), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool fncCanBeCurrency([In, MarshalAs(UnmanagedType.Struct)] object parExpression);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809363)]
        bool fncCanBeLong([MarshalAs(UnmanagedType.Struct), In] object parExpression);
        [DispId(1610809364), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool fncCanBeBoolean([MarshalAs(UnmanagedType.Struct), In] object parExpression);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809365)]
        bool fncCanBeLongOrIsNull([MarshalAs(UnmanagedType.Struct), In] object parExpression);
        /// <summary>
        /// parExpression is by reference, so the callee can change the caller's variable.
        /// parVbVarType is sent as the enum's integer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809366)]
        bool fncCanBeVarTypeOrNull([MarshalAs(UnmanagedType.Struct), In, Out] ref object parExpression, [In] VbVarType parVbVarType);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809367)]
        bool fncIsAlphaNumeric([MarshalAs(UnmanagedType.BStr), In] string parCharacter);
        [DispId(1610809368), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool fncIsDigit([In, MarshalAs(UnmanagedType.BStr)] string parCharacter);
        /// <summary>
        /// Both VARIANTs go by reference, so the caller must supply variables, not expressions, and
        /// either may be replaced when the call returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809369)]
        bool fncIsEqual([MarshalAs(UnmanagedType.Struct), Out, In] ref object parVariant1, [Out, In, MarshalAs(UnmanagedType.Struct)] ref object parVariant2);
        /// <summary>
        /// The amount crosses as CY in both directions, so any digits beyond the fourth decimal
        /// place are gone before the callee sees them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809370)]
        [return: MarshalAs(UnmanagedType.Currency)]
        decimal fncCurDecimalSet([In, MarshalAs(UnmanagedType.Currency)] decimal parValue, [In] int parDecimals);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809371)]
        int fncCurDecimalGet([In, MarshalAs(UnmanagedType.Currency)] decimal parValue, [In] int parDecimalsMinimum);
        /// <summary>
        /// The byte array is marshaled by reference as a SAFEARRAY, so the callee may replace it,
        /// including with an array of a different length, and the caller gets the new array.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809372)]
        void subCStrToBytes([In, MarshalAs(UnmanagedType.BStr)] string parString, [Out, In] ref byte[] parArrayOfBytes);
        /// <summary>
        /// The return is a signed short, so a 16-bit pattern with its top bit set, such as 0xFFFF,
        /// reaches managed code as a negative number, here -1.
        /// </summary>
        [DispId(1610809373), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short fncCGetLowWord([In] int parDoubleWord);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809374)]
        short fncCGetHighWord([In] int parDoubleWord);
        /// <summary>
        /// Both halves are signed shorts and the result is a signed int. A caller holding a ushort
        /// above 32767 must cast it explicitly; for example, 0xFFFF becomes -1.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809375)]
        int fncCMakeDWord([In] short parHighWord, [In] short parLowWord);
        /// <summary>
        /// The array travels inside a VARIANT by reference, so any array type fits the signature
        /// and the callee sees the caller's own variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809376)]
        bool fncArrayIsZeroLength([In, Out, MarshalAs(UnmanagedType.Struct)] ref object parArray);
        /// <summary>
        /// The object[] crosses as a SAFEARRAY of VARIANTs by reference, and sepchar as an optional
        /// in/out BSTR, so the callee can change either variable.
        /// </summary>
        [DispId(1610809377), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string fncCArrayToStr([In, Out] ref object[] v, [Optional, In, Out, DefaultParameterValue(""), MarshalAs(UnmanagedType.BStr)] ref string sepchar);
        /// <summary>
        /// All three arguments are by reference, so v can be replaced with a new array on return.
        /// The bool result arrives as VARIANT_BOOL.
        /// </summary>
        [DispId(1610809378), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool fncCStrToArray([In, Out] ref object[] v, [In, MarshalAs(UnmanagedType.BStr), Out] ref string s, [In, Out, MarshalAs(UnmanagedType.BStr), Optional, DefaultParameterValue("")] ref string sepchar);
        /// <summary>
        /// A double holds every 32-bit unsigned value exactly, so this return type can carry
        /// results up to 4294967295 without rounding, which an int cannot.
        /// </summary>
        [DispId(1610809379), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        double mtdCLongAsUnsignedLong([In] int parSignedLong);
        /// <summary>
        /// The struct is passed by reference, so its managed layout must match the COM definition
        /// field for field, or the callee reads the wrong bytes.
        /// </summary>
        [DispId(1610809380), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        double mtdCLargeIntegerToDouble([In, Out] ref apiTypLARGE_INTEGER parLargeInteger);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809381)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object fncCID([In, MarshalAs(UnmanagedType.Struct)] object parID);
        /// <summary>
        /// parObject crosses as an IDispatch pointer, so only objects exposing IDispatch can be
        /// passed. The property name goes as a BSTR.
        /// </summary>
        [DispId(1610809382), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool mtdObjHasPropertyGet([In, MarshalAs(UnmanagedType.IDispatch)] object parObject, [In, MarshalAs(UnmanagedType.BStr)] string parPropertyName);
        /// <summary>
        /// The VbVarType argument and the enmDbDataType result cross as integers, so both enums
        /// must keep values matching the COM type library.
        /// </summary>
        [DispId(1610809383), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        enmDbDataType mtdVbToDbTypeNr([In] VbVarType parVbTypeNr);
    }
}
