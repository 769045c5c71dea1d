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
				Case "zip"
					Return mtdZip(parArgs)
				Case "unzip"
					Return mtdUnzip(parArgs)
				Case "ziplist"
					Return mtdZipList(parArgs)

				' 006 backup
				Case "backup"
					Return mtdBackup(parArgs)

				' 007 bank
				Case "bank"
					Return mtdBank(parArgs)

				' 009 map
				Case "map"
					Return mtdMap(parArgs)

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
		Console.WriteLine("  zip <zip-folder> <file>... [password=..] [comment=..] [ext=.zip]   one archive per file")
		Console.WriteLine("  unzip <folder> <archive>... [password=..] [names=a,b] [ext=..]   each archive's items under its name")
		Console.WriteLine("  ziplist <archive>   the archive's items (name, date, sizes, attributes) and comment")

		' 006 backup
		Console.WriteLine("  backup [<admin-folder>] [admin=<name>] [sql=<server> user=.. password=..]   backup wizard (make or restore)")
		Console.WriteLine("  backup <backup-folder> DOEL <backup-file> [sql=<server> user=.. password=..]   the wizard restoring that backup")

		' 007 bank
		Console.WriteLine("  bank <folder> <account> <kind> [watch [<seconds>]]  import every statement file of the account in the folder, then keep watching it until Enter (or <seconds>)")
		Console.WriteLine("       kind: ING, PostBank, RABO, SNS, MultiCash, StandaardMT940, Bizner, FrieslandBank")
		Console.WriteLine("  bank verwijder <file> <account> <kind>              remove the account's lines from a statement file")

		' 009 map
		Console.WriteLine("  map [<folder>] [open|save [<file>]]   folder/file dialog (clsDlgFolder): the chosen folder, file and result")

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
#Region "004 zip"

	''' <summary>BackEnd zip: clsZipFile.mtdZipFiles as the suite calls it, one archive per file, never overwriting.</summary>
	Private Function mtdZip(ByVal parArgs As String()) As Integer
		Dim lokOptions As Dictionary(Of String, String) = mtdArgsNameValues(parArgs, 1)
		Dim lokFiles As List(Of String) = mtdZipArgsPlain(parArgs)
		If lokFiles.Count < 2 Then
			Console.Error.WriteLine("zip <zip-folder> <file>... [password=..] [comment=..] [ext=.zip]")
			Return 2
		End If
		Dim lokZipFile As clsZipFile = mtdZipFileNew()
		Dim lokZipped() As String = Nothing
		Dim lokResult As Boolean = lokZipFile.mtdZipFiles(lokFiles.GetRange(1, lokFiles.Count - 1).ToArray, mtdZipOption(lokOptions, "password", ""), mtdZipOption(lokOptions, "comment", ""), "Back end", clsZipFile.enmZipThreadControl.encZipThreadControlDyna, clsZipFile.enmZipOverwrite.encZipOverwriteNot, lokFiles(0), mtdZipOption(lokOptions, "ext", ".zip"), lokZipped)
		Return mtdZipResultPrint(lokResult, lokZipped)
	End Function

	''' <summary>BackEnd unzip: clsZipFile.mtdZupFiles into a folder under the given names (or the timestamped default), replacing existing files.</summary>
	Private Function mtdUnzip(ByVal parArgs As String()) As Integer
		Dim lokOptions As Dictionary(Of String, String) = mtdArgsNameValues(parArgs, 1)
		Dim lokFiles As List(Of String) = mtdZipArgsPlain(parArgs)
		If lokFiles.Count < 2 Then
			Console.Error.WriteLine("unzip <folder> <archive>... [password=..] [names=a,b] [ext=..]")
			Return 2
		End If
		Dim lokNames() As String = Nothing
		If lokOptions.ContainsKey("names") Then lokNames = lokOptions("names").Split(","c)
		Dim lokZipFile As clsZipFile = mtdZipFileNew()
		Dim lokUnzipped() As String = Nothing
		Dim lokResult As Boolean = lokZipFile.mtdZupFiles(lokFiles.GetRange(1, lokFiles.Count - 1).ToArray, mtdZipOption(lokOptions, "password", ""), "Back end", clsZipFile.enmZipThreadControl.encZipThreadControlDyna, clsZipFile.enmZipOverwrite.encZipOverwriteSilent, lokFiles(0), lokNames, mtdZipOption(lokOptions, "ext", ""), lokUnzipped)
		Return mtdZipResultPrint(lokResult, lokUnzipped)
	End Function

	''' <summary>BackEnd ziplist: count, comment and items of one archive.</summary>
	Private Function mtdZipList(ByVal parArgs As String()) As Integer
		If parArgs.Length < 2 Then
			Console.Error.WriteLine("ziplist <archive>")
			Return 2
		End If
		Dim lokZipFile As New clsZipFile
		Dim lokOwner As clsZipFile.enmZipThreadControl = clsZipFile.enmZipThreadControl.encZipThreadControlOwner
		Console.WriteLine("Items: " & lokZipFile.mtdZupFileCountGet(parArgs(1), lokOwner))
		Console.WriteLine("Comment: " & lokZipFile.mtdZupCommentGet(parArgs(1), lokOwner))
		Dim lokInfo(,) As String = lokZipFile.mtdZupFileInfoGet(parArgs(1), lokOwner)
		If lokInfo Is Nothing Then Return 1
		For lokIndex As Integer = 0 To lokInfo.GetUpperBound(0)
			Console.WriteLine(String.Join(vbTab, lokInfo(lokIndex, clsZipFile.enmZupFileInfoIndex.encZupFileInfoFileExt), lokInfo(lokIndex, clsZipFile.enmZupFileInfoIndex.encZupFileInfoDateTime), lokInfo(lokIndex, clsZipFile.enmZupFileInfoIndex.encZupFileInfoSizeZip), lokInfo(lokIndex, clsZipFile.enmZupFileInfoIndex.encZupFileInfoSizeZup), lokInfo(lokIndex, clsZipFile.enmZupFileInfoIndex.encZupFileInfoAttributes)))
		Next
		Return 0
	End Function

	''' <summary>A clsZipFile whose progress events are printed; the message boxes it shows are printed and closed, standing in for the user's OK.</summary>
	Private Function mtdZipFileNew() As clsZipFile
		Dim lokZipFile As New clsZipFile
		AddHandler lokZipFile.evtZipMajorStatus, Sub(parName As String, parPercentage As Integer, ByRef parCancel As Boolean) Console.WriteLine("zip major " & parPercentage & "% " & parName)
		AddHandler lokZipFile.evtZipMinorStatus, Sub(parName As String, parPercentage As Integer, ByRef parCancel As Boolean) Console.WriteLine("zip minor " & parPercentage & "% " & parName)
		AddHandler lokZipFile.evtZupMajorStatus, Sub(parName As String, parPercentage As Integer, ByRef parCancel As Boolean) Console.WriteLine("unzip major " & parPercentage & "% " & parName)
		AddHandler lokZipFile.evtZupMinorStatus, Sub(parName As String, parPercentage As Integer, ByRef parCancel As Boolean) Console.WriteLine("unzip minor " & parPercentage & "% " & parName)
		Dim lokTimer As New System.Windows.Forms.Timer With {.Interval = 100}
		AddHandler lokTimer.Tick, AddressOf mtdZipMsgBoxAnswer
		lokTimer.Start()
		Return lokZipFile
	End Function

	Private Sub mtdZipMsgBoxAnswer(ByVal sender As Object, ByVal e As EventArgs)
		For Each lokForm As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
			If lokForm.Modal Then
				' Mono's message box keeps its text in this field.
				Dim lokText As Reflection.FieldInfo = lokForm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
				Console.WriteLine("MsgBox [" & lokForm.Text & "] " & If(lokText Is Nothing, "", CStr(lokText.GetValue(lokForm))))
				lokForm.Close()
				Exit For
			End If
		Next
	End Sub

	Private Function mtdZipResultPrint(ByVal parResult As Boolean, ByVal parFiles() As String) As Integer
		Console.WriteLine("Result: " & parResult)
		If parFiles IsNot Nothing Then
			For Each lokFile As String In parFiles
				Console.WriteLine("  " & lokFile)
			Next
		End If
		Return If(parResult, 0, 1)
	End Function

	''' <summary>The arguments after the command that are not name=value.</summary>
	Private Function mtdZipArgsPlain(ByVal parArgs As String()) As List(Of String)
		Dim lokPlain As New List(Of String)
		For lokIndex As Integer = 1 To parArgs.Length - 1
			If parArgs(lokIndex).IndexOf("="c) <= 0 Then lokPlain.Add(parArgs(lokIndex))
		Next
		Return lokPlain
	End Function

	Private Function mtdZipOption(ByVal parOptions As Dictionary(Of String, String), ByVal parName As String, ByVal parDefault As String) As String
		If parOptions.ContainsKey(parName) Then Return parOptions(parName)
		Return parDefault
	End Function

#End Region

	' 006 backup
#Region "006 backup"

	''' <summary>BackEnd backup: fills clsBupObject.vtpBupData as the suite does (administration folder and name,
	''' start phase, SQL support and login), opens the wizard and prints what it gives back. With sql=&lt;server&gt;
	''' the login is also stored in the registry, as the suite's login dialog does, and the tree offers SQL
	''' servers; with sql= and no folder the wizard starts at that server's databases.</summary>
	Private Function mtdBackup(ByVal parArgs As String()) As Integer
		Dim lokOptions As Dictionary(Of String, String) = mtdArgsNameValues(parArgs, 1)
		Dim lokPlain As List(Of String) = mtdZipArgsPlain(parArgs)
		Dim lokBupData As New clsBupObject.vtpBupData
		lokBupData.vtvBupDataFolderAdmi = ""
		lokBupData.vtvBupDataAdministratieNaam = mtdZipOption(lokOptions, "admin", "")
		lokBupData.vtvBupDataStartFase = "BACKUP"
		lokBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder
		lokBupData.vtvBupDataSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupportNot
		If lokPlain.Count > 0 Then lokBupData.vtvBupDataFolderAdmi = lokPlain(0).TrimEnd("/"c, "\"c) & "\"
		If lokPlain.Count > 2 AndAlso lokPlain(1).ToUpperInvariant = "DOEL" Then
			lokBupData.vtvBupDataStartFase = "DOEL"
			lokBupData.vtvBupDataAdministratieNaam = lokPlain(2)
		End If
		If lokOptions.ContainsKey("sql") Then
			Dim lokLogin As New DorbeRel.ssDbToegang1000.clsDbLoginSettings
			lokLogin.mtdDbSQLLoginSettingsSetAndWriteNET(mtdZipOption(lokOptions, "user", ""), mtdZipOption(lokOptions, "password", ""), lokOptions("sql"))
			lokBupData.vtvBupDbLoginSettings = lokLogin
			lokBupData.vtvBupDataSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupport
			If lokPlain.Count = 0 Then
				lokBupData.vtvBupDataFolderAdmi = lokOptions("sql")
				lokBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer
			End If
		End If
		Dim lokBupObject As New clsBupObject
		lokBupObject.mtdBupDataLetCom(lokBupData)
		lokBupObject.mtdBupFormOpen()
		With lokBupObject.prpBupDataGet
			Console.WriteLine("FolderAdmi: " & .vtvBupDataFolderAdmi)
			Console.WriteLine("AdministratieNaam: " & .vtvBupDataAdministratieNaam)
			Console.WriteLine("DoelFolderAdmi: " & .vtvBupDataDoelFolderAdmi)
			Console.WriteLine("StartFase: " & .vtvBupDataStartFase)
			Console.WriteLine("FolderSelectedType: " & .vtvBupDataFolderSelectedType.ToString)
			Console.WriteLine("AdmFile: " & .vtvBupDataAdmFile)
		End With
		With lokBupObject.prpBupDataExtraGet
			Console.WriteLine("Result: " & .vtvBupDataExtraResult.ToString)
			Console.WriteLine("ErrMsg: " & .vtvBupDataExtraErrMsg)
			Console.WriteLine("TerugGezetteDoelFolderFileExtName: " & .vtvBupDataExtraTerugGezetteDoelFolderFileExtName)
			If .vtvBupDataExtraTerugZettenDbLoginSettings IsNot Nothing Then Console.WriteLine("TerugZettenSqlServer: " & .vtvBupDataExtraTerugZettenDbLoginSettings.prpDbtSQLServerNameGet)
			Return If(.vtvBupDataExtraResult = clsBupObject.enmBupResult.encBupResultError, 1, 0)
		End With
	End Function

#End Region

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
#Region "009 map"

	''' <summary>
	''' BackEnd map: the folder/file dialog through clsDlgFolder as the suite calls it. The folder chosen on
	''' OK is kept in the registry under the key "BackEnd" and is the start folder next time.
	''' </summary>
	Private Function mtdMap(ByVal parArgs As String()) As Integer
		Dim lokData As New clsDlgFolder.vtpDlgClsData
		lokData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFolderSelect
		If parArgs.Length > 2 Then
			Select Case parArgs(2).ToLowerInvariant
				Case "open"
					lokData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileOpen
				Case "save"
					lokData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileSave
				Case Else
					Console.Error.WriteLine("map [<folder>] [open|save [<file>]]")
					Return 2
			End Select
			lokData.vtvDlgClsDataExtEnable = True
			lokData.vtvDlgClsDataExtRange = "Administraties (*.mdb)|*.mdb|Alle bestanden (*.*)|*.*"
			If parArgs.Length > 3 Then lokData.vtvDlgClsDataFileExtName = parArgs(3)
		End If
		lokData.vtvDlgClsDataFolderRegistry = "BackEnd"
		If parArgs.Length > 1 Then
			' a folder as the suite gives it: ending in "\", which the dialog joins file names to
			lokData.vtvDlgClsDataFolderName = If(parArgs(1).Length > 1, parArgs(1).TrimEnd("/"c), parArgs(1))
			lokData.vtvDlgClsDataFolderName = clsMtdString.mtdStringCharEndWith(lokData.vtvDlgClsDataFolderName, "\")
		End If
		lokData.vtvDlgClsDataFileExistsSave = clsDlgFolder.enmDlgFileExistsSave.encDlgFileExistsSaveMessage
		lokData.vtvDlgClsDataSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupport
		lokData.vtvDlgDbLoginSettings = New DorbeRel.ssDbToegang1000.clsDbLoginSettingsClass

		Dim lokDialog As New clsDlgFolder
		lokDialog.prpDlgClsDataSet = lokData
		Dim lokTimer As New System.Windows.Forms.Timer With {.Interval = 500}
		AddHandler lokTimer.Tick, Sub() mtdMapActivate(lokTimer)
		lokTimer.Start()
		lokDialog.mtdDlgFormOpen()
		lokTimer.Dispose()

		Dim lokExtra As clsDlgFolder.vtpDlgClsDataExtra = lokDialog.prpDlgClsDataExtraGet
		lokData = lokDialog.prpDlgClsDataGet
		Console.WriteLine("Result: " & lokExtra.vtvDlgClsDataExtraResult.ToString)
		If lokExtra.vtvDlgClsDataExtraErrMsg <> "" Then Console.WriteLine("Error: " & lokExtra.vtvDlgClsDataExtraErrMsg)
		Console.WriteLine("Folder: " & lokData.vtvDlgClsDataFolderName)
		Console.WriteLine("File: " & lokData.vtvDlgClsDataFileExtName)
		Console.WriteLine("Type: " & lokData.vtvDlgClsDataFolderSelectedType.ToString)
		Return If(lokExtra.vtvDlgClsDataExtraResult = clsDlgFolder.enmDlgResult.encDlgResultOk, 0, 1)
	End Function

	''' <summary>
	''' Mono raises Form.Activated only when a window manager activates the window, and the dialog fills
	''' its tree then; under a bare Xvfb none does. Once the dialog shows and is still not active, the
	''' start does the window manager's part (the dialog acts on its first activation only).
	''' </summary>
	Private Sub mtdMapActivate(ByVal parTimer As System.Windows.Forms.Timer)
		For Each lokForm As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
			If TypeOf lokForm Is frmDlgFolder AndAlso lokForm.Visible Then
				parTimer.Stop()
				If System.Windows.Forms.Form.ActiveForm IsNot lokForm Then
					GetType(System.Windows.Forms.Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lokForm, {EventArgs.Empty})
				End If
				Exit For
			End If
		Next
	End Sub

#End Region

	' 011 periode

	' 012 rdc vwe

	' 012 mail

End Module
