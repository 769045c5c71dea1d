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
				Case "bank"
					Return mtdBank(parArgs)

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
		Console.WriteLine("  bank <folder> <account> <kind> [watch [<seconds>]]  import every statement file of the account in the folder, then keep watching it until Enter (or <seconds>)")
		Console.WriteLine("       kind: ING, PostBank, RABO, SNS, MultiCash, StandaardMT940, Bizner, FrieslandBank")
		Console.WriteLine("  bank verwijder <file> <account> <kind>              remove the account's lines from a statement file")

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
#Region "007 bank"

	''' <summary>
	''' bank &lt;folder&gt; &lt;account&gt; &lt;kind&gt; [watch [&lt;seconds&gt;]]: creates clsBankRekeningen as the suite
	''' does, registers the account with its folder (which reads the files already there and watches for
	''' new ones) and prints each file's statements from the event.
	''' bank verwijder &lt;file&gt; &lt;account&gt; &lt;kind&gt;: removes the account's lines from the file.
	''' </summary>
	Private Function mtdBank(ByVal parArgs As String()) As Integer
		Dim lokVerwijder As Boolean = parArgs.Length > 1 AndAlso parArgs(1).ToLowerInvariant = "verwijder"
		Dim lokFirst As Integer = If(lokVerwijder, 2, 1)
		If parArgs.Length < lokFirst + 3 Then
			mtdCommandsPrint()
			Return 2
		End If
		Dim lokSoort As FendaVel.Bankieren.clsBankRekening.enmBankSoort = CType([Enum].Parse(GetType(FendaVel.Bankieren.clsBankRekening.enmBankSoort), "enc" & parArgs(lokFirst + 2), True), FendaVel.Bankieren.clsBankRekening.enmBankSoort)
		Using lokBankRekeningen As New FendaVel.Bankieren.clsBankRekeningen
			AddHandler lokBankRekeningen.evtAfschriftenBestandIngelezen, AddressOf mtdBankAfschriftenBestandIngelezen
			If lokVerwijder Then
				lokBankRekeningen.mtdBankRekeningToevoegen(parArgs(lokFirst + 1), "", lokSoort)
				Using lokFileStream As New IO.FileStream(parArgs(lokFirst), IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
					lokBankRekeningen.mtdItemGet(CLng(parArgs(lokFirst + 1))).mtdVerwijderRekeningUitAfschriftenBestand(lokFileStream)
				End Using
				If IO.File.Exists(parArgs(lokFirst)) Then
					Console.WriteLine("{0} now holds:", parArgs(lokFirst))
					Console.Write(IO.File.ReadAllText(parArgs(lokFirst)))
				Else
					Console.WriteLine("{0} held no other account and was deleted.", parArgs(lokFirst))
				End If
				Return 0
			End If
			lokBankRekeningen.mtdBankRekeningToevoegen(parArgs(lokFirst + 1), "", lokSoort, parArgs(lokFirst))
			If parArgs.Length > 4 AndAlso parArgs(4).ToLowerInvariant = "watch" Then
				If parArgs.Length > 5 Then
					Console.WriteLine("Watching {0} for {1} seconds.", parArgs(1), parArgs(5))
					Threading.Thread.Sleep(CInt(parArgs(5)) * 1000)
				Else
					Console.WriteLine("Watching {0}; press Enter to stop.", parArgs(1))
					Console.ReadLine()
				End If
			End If
		End Using
		Return 0
	End Function

	Private Sub mtdBankAfschriftenBestandIngelezen(ByVal parBankRekening As FendaVel.Bankieren.clsBankRekening, ByVal parBankAfschriften As FendaVel.Bankieren.clsBankAfschriften, ByVal parErrMessage As String, ByVal parFileStream As Object)
		Dim lokInv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
		SyncLock GetType(FendaVel.Bankieren.clsBankAfschriften)
			Console.WriteLine("File {0}, account {1} ({2})", CType(parFileStream, IO.FileStream).Name, parBankRekening.prpRekeningNummerString, parBankRekening.prpBankSoort)
			If parErrMessage <> "" Then Console.WriteLine("  Error: {0}", parErrMessage)
			If parBankAfschriften Is Nothing Then Exit Sub
			For Each lokAfschrift As FendaVel.Bankieren.clsBankAfschrift In parBankAfschriften
				Console.WriteLine("  Statement {0}: opening {1} on {2:yyyy-MM-dd}, closing {3} on {4:yyyy-MM-dd}, {5} mutation(s)", lokAfschrift.prpAfschriftNummer,
					If(lokAfschrift.prpVorigSaldo.HasValue, lokAfschrift.prpVorigSaldo.Value.ToString("0.00", lokInv), "-"), lokAfschrift.prpVorigSaldoBoekDatum,
					If(lokAfschrift.prpNieuwSaldo.HasValue, lokAfschrift.prpNieuwSaldo.Value.ToString("0.00", lokInv), "-"), lokAfschrift.prpNieuwSaldoBoekDatum, lokAfschrift.prpAantalMutaties)
				If lokAfschrift.prpBankAfschriftMutaties Is Nothing Then Continue For
				For Each lokMutatie As FendaVel.Bankieren.clsBankAfschriftMutatie In lokAfschrift.prpBankAfschriftMutaties
					Console.WriteLine("    {0}. {1:yyyy-MM-dd} {2,10} code {3} counter account {4} {5} x{6}: {7}", lokMutatie.prpRegelnummer, lokMutatie.prpBoekdatum,
						lokMutatie.prpMutatieBedrag.ToString("0.00", lokInv), lokMutatie.prpMutatiecode, lokMutatie.prpTegenrekeningNummer, lokMutatie.prpNaamTegenrekeningHouder,
						lokMutatie.prpAantalVoorkomens, Replace(Replace(lokMutatie.prpOmschrijving, vbCrLf, vbLf), vbLf, " | "))
				Next
			Next
		End SyncLock
	End Sub

#End Region

	' 009 map

	' 011 periode

	' 012 rdc vwe

	' 012 mail

End Module
