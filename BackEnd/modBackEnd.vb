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
				Case "pin"
					Return mtdPin(parArgs)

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
		Console.WriteLine("  pin <port> check|<amount>     CCV PIN terminal on a serial port: check the link, or pay an amount (12,34)")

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
#Region "002 pin"

	''' <summary>pin &lt;port&gt; check|&lt;amount&gt;: checks the link with the CCV PIN terminal (mtdCheckCCV) or pays an
	''' amount (mtdPinTransactie, written as 12,34), and prints what clsCCVCommunicatie gives back.</summary>
	Private Function mtdPin(ByVal parArgs As String()) As Integer
		If parArgs.Length < 3 Then
			Console.Error.WriteLine("Usage: BackEnd pin <port> check|<amount>")
			Return 2
		End If
		Dim lokCultuur As New Globalization.CultureInfo("nl-NL")
		Dim lokCCV As New pelreBex.clsCCVCommunicatie()
		lokCCV.prpPortName = parArgs(1)
		If parArgs(2).ToLowerInvariant = "check" Then
			Console.WriteLine("Result: " & lokCCV.mtdCheckCCV().ToString)
		Else
			Dim lokBedrag As Decimal = Decimal.Parse(parArgs(2), Globalization.NumberStyles.AllowDecimalPoint Or Globalization.NumberStyles.AllowLeadingSign, lokCultuur)
			Console.WriteLine("Result: " & lokCCV.mtdPinTransactie(lokBedrag).ToString)
		End If
		Console.WriteLine("TerminalNr: " & lokCCV.prpTerminalNr)
		Console.WriteLine("Amount: " & lokCCV.prpAmount.ToString(lokCultuur))
		Console.WriteLine("IssuerInf: " & lokCCV.prpIssuerInf)
		Console.WriteLine("CardIssuer: " & lokCCV.prpCardIssuer.ToString)
		Console.WriteLine("ExceptionMessage: " & lokCCV.prpExceptionMessage)
		Return 0
	End Function

#End Region

	' 004 zip

	' 006 backup

	' 007 bank

	' 009 map

	' 011 periode

	' 012 rdc vwe

	' 012 mail

End Module
