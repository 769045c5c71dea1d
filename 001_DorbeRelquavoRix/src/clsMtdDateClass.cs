using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using DorbeRel;

namespace DorbeRel.quavoRix
{
	/// <summary>
	/// Deze class bevat alle functions met betrekking tot datum berekeningen
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FAppObject | TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FPreDeclId)]
	[Guid("D05155DF-7FDC-4242-8A64-7956730B80F0")]
	[ClassInterface(ClassInterfaceType.None)]
	public class clsMtdDateClass
		: _clsMtdDate
		, clsMtdDate
	{
		/// <summary>
		/// fncDatumToBeginDatumBoekJaar
		/// fncDateTimeToFirstBookingYearDate
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809344)]
		public virtual extern System.DateTime fncDatumToBeginDatumBoekJaar([In] System.DateTime parBoekDatumVanaf, [In] System.DateTime parBoekDatum);

		/// <summary>
		/// fncDatumToEindeDatumBoekJaar
		/// fncDateTimeToLastBookingYearDate
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809345)]
		public virtual extern System.DateTime fncDatumToEindeDatumBoekJaar([In] System.DateTime parBoekDatumVanaf, [In] System.DateTime parBoekDatum);

		/// <summary>
		/// fncJaarToBeginDatumBoekJaar
		/// fncYearToFirstBookingYearDate
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809346)]
		public virtual extern System.DateTime fncJaarToBeginDatumBoekJaar([In] System.DateTime parBoekDatumVanaf, [In] System.Int32 parBoekJaar);

		/// <summary>
		/// fncJaarToEindeDatumBoekJaar
		/// fncYearToLastBookingYearDate
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809347)]
		public virtual extern System.DateTime fncJaarToEindeDatumBoekJaar([In] System.DateTime parBoekDatumVanaf, [In] System.Int32 parBoekJaar);

		/// <summary>
		/// overlapPeriode
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809348)]
		public virtual extern void overlapPeriode([In] System.DateTime BeginDatumPeriode1, [In] System.DateTime EindeDatumPeriode1, [In] System.DateTime BeginDatumPeriode2, [In] System.DateTime EindeDatumPeriode2, [In] GrenzenSoort Grenzen, [In] [Out] [Optional] [DateTimeConstant(599266080000000000L)] ref System.DateTime BeginDatumOverlap, [In] [Out] [Optional] [DateTimeConstant(599266080000000000L)] ref System.DateTime EindeDatumOverlap);
	}
}
