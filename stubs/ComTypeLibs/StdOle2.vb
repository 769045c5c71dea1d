' Stand-in for the Windows COM type library "OLE Automation" (stdole2.tlb), imported as DorbeRel.StdOle2.
' Only the type that the C# wrapper of part 001 names.
Namespace DorbeRel.StdOle2

	''' <summary>An OLE picture, handed in and out of the wrapper's graphic helpers as an interface.</summary>
	Public Interface StdPicture
	End Interface

End Namespace
