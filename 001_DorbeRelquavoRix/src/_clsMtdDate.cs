using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using DorbeRel;

namespace DorbeRel.quavoRix
{
	/// <summary>
	/// The default interface of clsMtdDateClass, as the type library's import lays it out: the
	/// members of the class with their DispIds. The server's own interface id is not at hand, so
	/// the Guid here is derived from the interface's name.
	/// </summary>
	[ComImport]
	[Guid("AB247B2C-24E2-5AC8-BED9-3EAE06DF200A")]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface _clsMtdDate
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809344)]
		System.DateTime fncDatumToBeginDatumBoekJaar([In] System.DateTime parBoekDatumVanaf, [In] System.DateTime parBoekDatum);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809345)]
		System.DateTime fncDatumToEindeDatumBoekJaar([In] System.DateTime parBoekDatumVanaf, [In] System.DateTime parBoekDatum);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809346)]
		System.DateTime fncJaarToBeginDatumBoekJaar([In] System.DateTime parBoekDatumVanaf, [In] System.Int32 parBoekJaar);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809347)]
		System.DateTime fncJaarToEindeDatumBoekJaar([In] System.DateTime parBoekDatumVanaf, [In] System.Int32 parBoekJaar);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809348)]
		void overlapPeriode([In] System.DateTime BeginDatumPeriode1, [In] System.DateTime EindeDatumPeriode1, [In] System.DateTime BeginDatumPeriode2, [In] System.DateTime EindeDatumPeriode2, [In] GrenzenSoort Grenzen, [In] [Out] [Optional] [DateTimeConstant(599266080000000000L)] ref System.DateTime BeginDatumOverlap, [In] [Out] [Optional] [DateTimeConstant(599266080000000000L)] ref System.DateTime EindeDatumOverlap);
	}
}
