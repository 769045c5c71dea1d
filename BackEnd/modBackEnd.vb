''' <summary>
''' The start of Back end. The parts were called by the suite's main program, which is not here: for
''' each job this module does that program's part and no more. It creates the real classes, sets what
''' the suite would set, starts the job and prints what the job gives back.
''' </summary>
Module modBackEnd

#Region "Start"

	Public Function Main(ByVal parArgs As String()) As Integer
		If parArgs.Length = 0 Then
			mtdCommandsPrint()
			Return 0
		End If
		Try
			Select Case parArgs(0).ToLowerInvariant
				' 002 pin

				' 004 zip

				' 006 backup

				' 007 bank

				' 009 map

				' 011 periode

				' 012 rdc vwe

				' 012 mail

				Case Else
					Console.Error.WriteLine("Unknown command: " & parArgs(0))
					mtdCommandsPrint()
					Return 2
			End Select
		Catch ex As Exception
			Console.Error.WriteLine(ex.ToString)
			Return 1
		End Try
	End Function

	Private Sub mtdCommandsPrint()
		Console.WriteLine("Back end: BackEnd <command> [arguments]")
		Console.WriteLine("Commands:")
		' 002 pin

		' 004 zip

		' 006 backup

		' 007 bank

		' 009 map

		' 011 periode

		' 012 rdc vwe

		' 012 mail

	End Sub

	''' <summary>Reads name=value arguments from parFirst on.</summary>
	Friend Function mtdArgsNameValues(ByVal parArgs As String(), ByVal parFirst As Integer) As Dictionary(Of String, String)
		Dim lokValues As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
		For lokIndex As Integer = parFirst To parArgs.Length - 1
			Dim lokPos As Integer = parArgs(lokIndex).IndexOf("="c)
			If lokPos > 0 Then lokValues(parArgs(lokIndex).Substring(0, lokPos)) = parArgs(lokIndex).Substring(lokPos + 1)
		Next
		Return lokValues
	End Function

#End Region

	' 002 pin

	' 004 zip

	' 006 backup

	' 007 bank

	' 009 map

	' 011 periode

	' 012 rdc vwe

	' 012 mail

End Module
