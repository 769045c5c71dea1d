''' <summary>
''' The start of Back end. The parts were called by the suite's main program, which is not here: for
''' each job this module does that program's part and no more. It creates the real classes, sets what
''' the suite would set, starts the job and prints what the job gives back.
''' </summary>
Module modBackEnd

#Region "Start"

	Private ReadOnly varCommands As String() = { _
		"(no job is joined yet)"}

	Public Function Main(ByVal parArgs As String()) As Integer
		If parArgs.Length = 0 Then
			Console.WriteLine("Back end: BackEnd <command> [arguments]")
			Console.WriteLine("Commands:")
			For Each lokCommand As String In varCommands
				Console.WriteLine("  " & lokCommand)
			Next
			Return 0
		End If
		Try
			Select Case parArgs(0).ToLowerInvariant
				Case Else
					Console.Error.WriteLine("Unknown command: " & parArgs(0))
					Return 2
			End Select
		Catch ex As Exception
			Console.Error.WriteLine(ex.ToString)
			Return 1
		End Try
	End Function

#End Region

End Module
