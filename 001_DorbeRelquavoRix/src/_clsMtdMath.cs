/*
 * Binds managed code to an existing COM interface of numeric helpers over int, float, double,
 * CURRENCY and VARIANT values. Member order fixes the vtable slots and each DispId must match the
 * type library, so neither may change. Most members take values and return one result, while
 * mtdMathQuotientRest hands back two results through ref parameters.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace DorbeRel.quavoRix
{
	[Guid("1270273D-A3E7-4926-B109-AC1647155FF1")]
	[TypeLibType(4304)]
	[ComImport]
	public interface _clsMtdMath
	{
		/// <summary>
		/// Both VARIANT arguments are marshalled in and out by reference, so the callee may alter
		/// the caller's objects as well as returning a VARIANT.
		/// </summary>
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809345)]
		object mtdMathVariantMax([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object parVariant1, [In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object parVariant2);

		[DispId(1610809346)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		object mtdMathVariantMin([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object parVariant1, [In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object parVariant2);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809347)]
		int mtdMathLongMax([In] int parLong1, [In] int parLong2);

		[DispId(1610809348)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int mtdMathLongMin([In] int parLong1, [In] int parLong2);

		/// <summary>
		/// Decimals cross as OLE CURRENCY, a 64-bit fixed-point type with four decimal places, so
		/// values with more precision or outside its range do not pass through unchanged.
		/// </summary>
		[DispId(1610809349)]
		[return: MarshalAs(UnmanagedType.Currency)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		decimal mtdMathCurrencyMax([In] [MarshalAs(UnmanagedType.Currency)] decimal parCurrency1, [In] [MarshalAs(UnmanagedType.Currency)] decimal parCurrency2);

		[DispId(1610809350)]
		[return: MarshalAs(UnmanagedType.Currency)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		decimal mtdMathCurrencyMin([In] [MarshalAs(UnmanagedType.Currency)] decimal parCurrency1, [In] [MarshalAs(UnmanagedType.Currency)] decimal parCurrency2);

		/// <summary>
		/// Argument order follows the number line. Here the low limit comes before the value, in
		/// mtdMathLongLimitHigh the high limit comes after it, and in mtdMathLongLimitLowHigh the
		/// two limits surround it. All are int, so swapping them compiles and silently changes the
		/// meaning.
		/// </summary>
		[DispId(1610809351)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int mtdMathLongLimitLow([In] int parLimitLow, [In] int parLong);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809352)]
		int mtdMathLongLimitHigh([In] int parLong, [In] int parLimitHigh);

		[DispId(1610809353)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int mtdMathLongLimitLowHigh([In] int parLimitLow, [In] int parLong, [In] int parLimitHigh);

		[DispId(1610809354)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int mtdMathLongJoJo([In] int parLongMin, [In] int parLong, [In] int parLongMax);

		[DispId(1610809355)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		bool mtdMathLongIsEven([In] int parLong);

		/// <summary>
		/// C# callers of this COM interface may omit the optional ref results. A temporary starting
		/// at 0 then receives the value, and that value is lost.
		/// </summary>
		[DispId(1610809356)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void mtdMathQuotientRest([In] int parGetal, [In] int parDeelDoor, [In] [Out] [Optional] [DefaultParameterValue(0)] ref int parQuotient, [In] [Out] [Optional] [DefaultParameterValue(0)] ref int parRest);

		[DispId(1610809357)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int mtdMathExpMinSufficient([In] int parLong, [In] int parBase);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809358)]
		void mtdMathRandomInit();

		[DispId(1610809359)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int mtdMathRandom([In] int parNumberMinimum, [In] int parNumberMaximum);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809360)]
		double mtdMathDoubleChop([In] double parDouble, [In] enmMathChop parMethod);

		[DispId(1610809361)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		float mtdMathSingleChop([In] float parSingle, [In] enmMathChop parMethod);

		/// <summary>
		/// The float limit helpers keep the same argument order as their int counterparts.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809362)]
		float mtdMathSingleLimitLow([In] float parLimitLow, [In] float parSingle);

		[DispId(1610809363)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		float mtdMathSingleLimitHigh([In] float parSingle, [In] float parLimitHigh);

		[DispId(1610809364)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		float mtdMathSingleLimitLowHigh([In] float parLimitLow, [In] float parSingle, [In] float parLimitHigh);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809365)]
		int mtdMathBase1ToBase0([In] int parIndexBase1);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809366)]
		int mtdMathBase0ToBase1([In] int parIndexBase0);

		/// <summary>
		/// The shift count is a 16-bit short, while the shifted value is a 32-bit int.
		/// </summary>
		[DispId(1610809367)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int mtdMathLongShiftRight([In] int parLong, [In] short parBitPositions);

		[DispId(1610809368)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int mtdMathLongShiftLeft([In] int parLong, [In] short parBitPositions);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809369)]
		int mtdMathHexToDecimal([In] [MarshalAs(UnmanagedType.BStr)] string parHexadecimal);
	}
}
