Option Strict On

''' <summary>
''' Carries documentation metadata only and has no members or behaviour.
''' </summary>
Public Class docXDocumentation
	''' <summary>
	''' docXering
	''' </summary>
	''' <identification idSys="30251" idCatego="264" />

	''' <history>
	''' 28-11-07 torvoDex v10.47.0 toegevoegd
	''' </history>

End Class
