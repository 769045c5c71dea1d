/*
 * Binds managed code to an existing COM interface. Four of its methods take a 32-bit window handle
 * and a help file path passed as a BSTR and return an int, and mtdHelpChmTopic also takes a topic
 * id. GetTaskBarInfo takes nothing and returns a VARIANT as object.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace DorbeRel.quavoRix
{
	[TypeLibType(4304)]
	[Guid("362199D7-BE9D-4559-8D72-D38BB5656C57")]
	[ComImport]
	public interface _clsMtdHelpChm
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809344)]
		int mtdHelpChmSearch([In] int parhWnd, [In] [MarshalAs(UnmanagedType.BStr)] string parHelpFile);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809345)]
		int mtdHelpChmTableOfContents([In] int parhWnd, [In] [MarshalAs(UnmanagedType.BStr)] string parHelpFile);

		[DispId(1610809346)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int mtdHelpChmLaunch([In] int parhWnd, [In] [MarshalAs(UnmanagedType.BStr)] string parHelpFile);

		[DispId(1610809347)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int mtdHelpChmTopic([In] int parhWnd, [In] [MarshalAs(UnmanagedType.BStr)] string parHelpFile, [In] int parTopicId);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809351)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object GetTaskBarInfo();
	}
}
