Imports System.IO
Imports FendaVel.Bankieren

''' <summary>
''' 007: statement files read through clsBankRekeningen as the suite uses it. The
''' files under data/bank hold the same two mutations in each format: -25.50 on 5 January 2024 to
''' 987654306 and +100.00 from 111111110.
''' </summary>
Public Class BankTests

	''' <summary>
	''' Collects what evtAfschriftenBestandIngelezen raises, so a test can assert on it once the
	''' import call has returned.
	''' </summary>
	Private Class clsOntvangen
		Public varAfschriften As New List(Of clsBankAfschrift)
		Public varFouten As New List(Of String)
		''' <summary>
		''' Set on every raised event, whether it brought statements or an error, so
		''' FileArrivingInWatchedFolderIsRead can block until the watched folder has produced a
		''' read.
		''' </summary>
		Public varGelezen As New Threading.ManualResetEventSlim
		Public Sub mtdIngelezen(ByVal parRekening As clsBankRekening, ByVal parAfschriften As clsBankAfschriften, ByVal parFout As String, ByVal parStream As Object)
			' Statements from all events are appended in arrival order, so tests index them across
			' files. A failed read arrives without statements and adds only its message.
			If parAfschriften IsNot Nothing Then varAfschriften.AddRange(parAfschriften)
			If parFout <> "" Then varFouten.Add(parFout)
			varGelezen.Set()
		End Sub
	End Class

	''' <summary>A new folder under the temp folder holding copies of the named files of data/bank.</summary>
	Private Shared Function mtdMap(ParamArray parBestanden As String()) As String
		' Walks up from the test binary's folder until one of them holds data/bank.
		Dim lokData As String = AppDomain.CurrentDomain.BaseDirectory
		Do Until Directory.Exists(Path.Combine(lokData, "data", "bank"))
			' The trailing separator is trimmed first; otherwise GetDirectoryName would return the
			' same folder without its slash instead of the parent.
			lokData = Path.GetDirectoryName(lokData.TrimEnd("/"c, "\"c))
		Loop
		' Each call makes a fresh folder, so a test that edits, appends to or moves a copy never
		' touches data/bank or another test's files.
		Dim lokMap As String = Path.Combine(Path.GetTempPath, "BankTest" & Guid.NewGuid.ToString("N"))
		Directory.CreateDirectory(lokMap)
		For Each lokBestand As String In parBestanden
			File.Copy(Path.Combine(lokData, "data", "bank", lokBestand), Path.Combine(lokMap, lokBestand))
		Next
		Return lokMap
	End Function

	''' <summary>
	''' Adds one account on parMap and returns what its event raised. The asserts that follow expect
	''' the folder's existing files to be read before mtdBankRekeningToevoegen returns, and the
	''' Using disposes the accounts object straight after.
	''' </summary>
	Private Shared Function mtdInlezen(ByVal parMap As String, ByVal parRekening As String, ByVal parSoort As clsBankRekening.enmBankSoort) As clsOntvangen
		Dim lokOntvangen As New clsOntvangen
		Using lokRekeningen As New clsBankRekeningen
			' The handler is attached before the account is added, because adding the account is
			' what starts the read.
			AddHandler lokRekeningen.evtAfschriftenBestandIngelezen, AddressOf lokOntvangen.mtdIngelezen
			lokRekeningen.mtdBankRekeningToevoegen(parRekening, "Test", parSoort, parMap)
		End Using
		Return lokOntvangen
	End Function

	<Fact>
	Public Sub Mt940GivesBalancesCodesAndSignedMutations()
		' ing.sta holds one MT940 statement with an opening balance of 1000. Minus 25.50 plus
		' 100.00 gives the closing 1074.50 asserted below.
		Dim lokOntvangen As clsOntvangen = mtdInlezen(mtdMap("ing.sta"), "123456789", clsBankRekening.enmBankSoort.encING)
		Assert.Empty(lokOntvangen.varFouten)
		Dim lokAfschrift As clsBankAfschrift = Assert.Single(lokOntvangen.varAfschriften)
		Assert.Equal(1000D, lokAfschrift.prpVorigSaldo.Value)
		Assert.Equal(#1/4/2024#, lokAfschrift.prpVorigSaldoBoekDatum)
		Assert.Equal(1074.5D, lokAfschrift.prpNieuwSaldo.Value)
		Assert.Equal(#1/5/2024#, lokAfschrift.prpNieuwSaldoBoekDatum)
		Assert.Equal(20240105, lokAfschrift.prpAfschriftNummer)
		Dim lokMutaties As New List(Of clsBankAfschriftMutatie)(lokAfschrift.prpBankAfschriftMutaties)
		' Debits come back negative and credits positive, in file order.
		Assert.Equal({-25.5D, 100D}, lokMutaties.ConvertAll(Function(m) m.prpMutatieBedrag))
		Assert.Equal({"NTRF", "NTRF"}, lokMutaties.ConvertAll(Function(m) m.prpMutatiecode))
		Assert.Equal(#1/5/2024#, lokMutaties(1).prpBoekdatum)
		Assert.StartsWith("Salaris januari", lokMutaties(1).prpOmschrijving)
	End Sub

	''' <summary>The text formats: statements per booking date, no balances.</summary>
	<Theory>
	<InlineData("rabo.csv", "123456789", clsBankRekening.enmBankSoort.encRABO, "", 2)>
	<InlineData("ing.csv", "123456789", clsBankRekening.enmBankSoort.encING, "", 1)>
	<InlineData("postbank.txt", "1234567", clsBankRekening.enmBankSoort.encING, "GM ", 2)>
	<InlineData("friesland.csv", "123456789", clsBankRekening.enmBankSoort.encFrieslandBank, "AF", 2)>
	Public Sub TextFormatsGiveSignedMutationsWithCounterAccounts(ByVal parBestand As String, ByVal parRekening As String, ByVal parSoort As clsBankRekening.enmBankSoort, ByVal parCode As String, ByVal parAantalAfschriften As Integer)
		Dim lokOntvangen As clsOntvangen = mtdInlezen(mtdMap(parBestand), parRekening, parSoort)
		Assert.Empty(lokOntvangen.varFouten)
		' The text formats split the mutations over a different number of statements, so the
		' expected count comes from the InlineData.
		Assert.Equal(parAantalAfschriften, lokOntvangen.varAfschriften.Count)
		Assert.Equal(20240105, lokOntvangen.varAfschriften(0).prpAfschriftNummer)
		Assert.Null(lokOntvangen.varAfschriften(0).prpVorigSaldo)
		Dim lokMutaties As New List(Of clsBankAfschriftMutatie)
		' Mutations are gathered over all statements, so the amount and counter-account asserts
		' hold whether a format puts them on one statement or two.
		For Each lokAfschrift As clsBankAfschrift In lokOntvangen.varAfschriften
			lokMutaties.AddRange(lokAfschrift.prpBankAfschriftMutaties)
		Next
		Assert.Equal({-25.5D, 100D}, lokMutaties.ConvertAll(Function(m) m.prpMutatieBedrag))
		Assert.Equal({987654306L, 111111110L}, lokMutaties.ConvertAll(Function(m) m.prpTegenrekeningNummer))
		Assert.Equal(#1/5/2024#, lokMutaties(0).prpBoekdatum)
		' The mutation code is compared as the format writes it: postbank keeps its trailing
		' space, and rabo.csv and ing.csv expect an empty code.
		Assert.Equal(parCode, lokMutaties(0).prpMutatiecode)
		Assert.Contains("Huur januari", lokMutaties(0).prpOmschrijving)
	End Sub

	''' <summary>A reversed debit (RD) is a credit, so the statement's balance still holds.</summary>
	<Fact>
	Public Sub Mt940ReversedDebitIsACredit()
		Dim lokMap As String = mtdMap("ing.sta")
		Dim lokBestand As String = Path.Combine(lokMap, "ing.sta")
		' Turning the debit into a reversed debit makes it +25.50, so the closing balance is
		' changed to match: 1000 + 25.50 + 100.00 = 1125.50 replaces 1074.50.
		File.WriteAllText(lokBestand, File.ReadAllText(lokBestand).Replace("0105D25,50", "0105RD25,50").Replace("EUR1074,50", "EUR1125,50"))
		Dim lokOntvangen As clsOntvangen = mtdInlezen(lokMap, "123456789", clsBankRekening.enmBankSoort.encING)
		Assert.Empty(lokOntvangen.varFouten)
		Assert.Equal({25.5D, 100D}, New List(Of clsBankAfschriftMutatie)(Assert.Single(lokOntvangen.varAfschriften).prpBankAfschriftMutaties).ConvertAll(Function(m) m.prpMutatieBedrag))
	End Sub

	''' <summary>A line of another account that fails the eleven-test does not stop the account's import.</summary>
	<Fact>
	Public Sub OtherAccountFailingTheElevenTestIsSkipped()
		Dim lokMap As String = mtdMap("ing.csv")
		' The appended row is for a ten-digit account that is not the one being imported. No error
		' may be reported, and the account's own second mutation must still be 100.00.
		File.AppendAllText(Path.Combine(lokMap, "ing.csv"), "1234567890;05-01-2024;Af;1,00;987654306;Proefrekening" & vbCrLf)
		Dim lokOntvangen As clsOntvangen = mtdInlezen(lokMap, "123456789", clsBankRekening.enmBankSoort.encING)
		Assert.Empty(lokOntvangen.varFouten)
		Assert.Equal(100D, Assert.Single(lokOntvangen.varAfschriften).prpBankAfschriftMutaties(1).prpMutatieBedrag)
	End Sub

	<Fact>
	Public Sub FileArrivingInWatchedFolderIsRead()
		' The watched folder starts empty, so adding the account finds nothing and the event must
		' not have fired yet.
		Dim lokMap As String = mtdMap()
		Dim lokOntvangen As New clsOntvangen
		Using lokRekeningen As New clsBankRekeningen
			AddHandler lokRekeningen.evtAfschriftenBestandIngelezen, AddressOf lokOntvangen.mtdIngelezen
			lokRekeningen.mtdBankRekeningToevoegen("123456789", "Test", clsBankRekening.enmBankSoort.encRABO, lokMap)
			Assert.False(lokOntvangen.varGelezen.IsSet)
			' The source comes from a second temp folder. The copy under a new name is what the
			' folder watcher must notice within the twenty-second wait.
			File.Copy(Path.Combine(mtdMap("rabo.csv"), "rabo.csv"), Path.Combine(lokMap, "later.csv"))
			Assert.True(lokOntvangen.varGelezen.Wait(20000))
		End Using
		Assert.Equal(-25.5D, lokOntvangen.varAfschriften(0).prpBankAfschriftMutaties(0).prpMutatieBedrag)
	End Sub

	<Fact>
	Public Sub RemovingAnAccountKeepsTheOtherAccountsLines()
		' twee.sta holds lines for two accounts, 123456789 and 987654306.
		Dim lokMap As String = mtdMap("twee.sta")
		Dim lokBestand As String = Path.Combine(lokMap, "twee.sta")
		Using lokRekeningen As New clsBankRekeningen
			' No folder is given here; the account is needed only to reach
			' mtdVerwijderRekeningUitAfschriftenBestand through mtdItemGet.
			lokRekeningen.mtdBankRekeningToevoegen("123456789", "Test", clsBankRekening.enmBankSoort.encING)
			' FileShare.None holds the file exclusively while the account's lines are removed
			' through the stream.
			Using lokStream As New FileStream(lokBestand, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
				lokRekeningen.mtdItemGet(123456789).mtdVerwijderRekeningUitAfschriftenBestand(lokStream)
			End Using
		End Using
		Dim lokTekst As String = File.ReadAllText(lokBestand)
		' The asserts look for the account numbers with a leading zero, as they appear in the
		' file.
		Assert.DoesNotContain("0123456789", lokTekst)
		Assert.Contains("0987654306", lokTekst)
		' Reading the rewritten file again: the removed account yields no statement, while the
		' other one is intact and still closes at 60.
		Assert.Empty(mtdInlezen(lokMap, "123456789", clsBankRekening.enmBankSoort.encING).varAfschriften)
		Dim lokAnder As clsBankAfschrift = Assert.Single(mtdInlezen(lokMap, "987654306", clsBankRekening.enmBankSoort.encING).varAfschriften)
		Assert.Equal(60D, lokAnder.prpNieuwSaldo.Value)
	End Sub

	<Fact>
	Public Sub BrokenFileGoesToOnverwerkteBestanden()
		Dim lokMap As String = mtdMap("kapot.sta")
		' kapot.sta cannot be read. The import must report exactly one error naming
		' OnverwerkteBestanden and move the file into that subfolder.
		Dim lokOntvangen As clsOntvangen = mtdInlezen(lokMap, "123456789", clsBankRekening.enmBankSoort.encING)
		Assert.Contains("OnverwerkteBestanden", Assert.Single(lokOntvangen.varFouten))
		Assert.False(File.Exists(Path.Combine(lokMap, "kapot.sta")))
		Assert.True(File.Exists(Path.Combine(lokMap, "OnverwerkteBestanden", "kapot.sta")))
	End Sub

End Class
