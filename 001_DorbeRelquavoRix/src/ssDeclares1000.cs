// The maker's declaration library ssDeclares1000, imported as DorbeRel.ssDeclares1000: only the type that
// this wrapper names.
namespace DorbeRel.ssDeclares1000
{
	/// <summary>
	/// The image descriptor of the imaging library, passed by reference to the wrapper's image
	/// save; its fields are filled and read by the COM server, so none is named here.
	/// </summary>
	public struct imgdes
	{
	}
}
