' Stand-in for the Windows COM type library "Visual Basic runtime objects and procedures" (msvbvm60.dll / VBRUN),
' imported as DorbeRel.VbRun. Only the type that the C# wrapper of part 001 names.
Namespace DorbeRel.VbRun

	''' <summary>The scale mode of a form or control, the unit that the wrapper's scale helpers convert between.</summary>
	Public Enum ScaleModeConstants
		vbUser = 0
	End Enum

End Namespace
