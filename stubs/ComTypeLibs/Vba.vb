' Stand-in for the Windows COM type library "Visual Basic For Applications" (msvbvm60.dll / VBA), imported as
' DorbeRel.Vba. Only the types that the C# wrapper of part 001 names, with the members it uses.
Namespace DorbeRel.Vba

	''' <summary>The VBA Collection, passed as an interface to the wrapper's collection helpers.</summary>
	Public Interface Collection
	End Interface

	''' <summary>Buttons and icon of a message box; vbInformation is the wrapper's default.</summary>
	Public Enum VbMsgBoxStyle
		vbInformation = 64
	End Enum

	''' <summary>The button a message box was closed with.</summary>
	Public Enum VbMsgBoxResult
		vbOK = 1
	End Enum

	''' <summary>The type of a Variant, as VarType gives it.</summary>
	Public Enum VbVarType
		vbEmpty = 0
	End Enum

End Namespace
