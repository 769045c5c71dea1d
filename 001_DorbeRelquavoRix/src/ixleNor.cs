// The maker's library ixleNor, imported as DorbeRel.ixleNor: only the type that this wrapper names.
namespace DorbeRel.ixleNor
{
	/// <summary>
	/// The Windows API LARGE_INTEGER: a 64-bit value as its low and high 32-bit halves, passed by
	/// reference to the wrapper's conversion to double.
	/// </summary>
	public struct apiTypLARGE_INTEGER
	{
		public int lowpart;
		public int highpart;
	}
}
