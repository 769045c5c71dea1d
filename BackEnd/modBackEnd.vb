''' <summary>
''' The start of Back end. The parts were called by the suite's main program, which is not here: for
''' each job this module does that program's part and no more. It creates the real classes, sets what
''' the suite would set, starts the job and prints what the job gives back.
''' </summary>
Module modBackEnd

#Region "Start"

	''' <summary>
	''' Dispatches on the first argument and returns the process exit code: 0 for success or for no
	''' arguments, 2 for an unknown command or a usage error, 1 for an exception or a job that
	''' reports failure, and 3 only from rdc when the job returns an error. Each job receives the
	''' whole argument array, so its own arguments start at index 1.
	''' </summary>
	Public Function Main(ByVal parArgs As String()) As Integer
		' With no command the usage text is printed and the run still counts as success.
		If parArgs.Length = 0 Then
			mtdCommandsPrint()
			Return 0
		End If
		Try
			' Lower-casing here makes commands case-insensitive, so "ZIP" and "Zip" both reach the
			' zip job.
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
				Case "periode"
					Return mtdPeriode(parArgs)
				Case "periode-accountant"
					Return mtdPeriodeAccountant(parArgs)

				' 012 rdc vwe
				Case "vwe"
					Return mtdVwe(parArgs)
				Case "rdc"
					Return mtdRdc(parArgs)

				' 012 mail
				Case "mail"
					Return mtdMail(parArgs)
				Case "mailtekst"
					Return mtdMailTekst(parArgs)
				Case "certificaat"
					Return mtdCertificaat()
				Case "download"
					Return mtdDownload(parArgs)

				Case Else
					' The unknown command goes to standard error, and the usage text to standard
					' output.
					Console.Error.WriteLine("Unknown command: " & parArgs(0))
					mtdCommandsPrint()
					Return 2
			End Select
		Catch ex As Exception
			' Any exception thrown by a job lands here, such as a failed CInt, Date.ParseExact or
			' Enum.Parse on an argument, or the ArgumentException for an unknown rdc name. The
			' full exception text is printed and the exit code is 1.
			Console.Error.WriteLine(ex.ToString)
			Return 1
		End Try
	End Function

	''' <summary>
	''' Prints the usage text. The rdc and vwe job lists are read from varRdcJobs and mtdVweJobs, so
	''' adding a job to either dictionary also lists it here.
	''' </summary>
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
		Console.WriteLine("  periode [action=geen|exportdeelb] [bron=<prepared .mdb>] [doel=<folder>] [map=<period folder>] [id=..] [code=..] [password=..]")
		Console.WriteLine("          [exportdatum=..] [totenmet=..] [importdatum=..] [importtotenmet=..] [boek=True] [btw=klant|accountant] [herexport=False] [versie=..] [minversie=..]")
		Console.WriteLine("      client period wizard (pass 1: export, import, release, block, cancel export; pass 2: write the .ssc)")
		Console.WriteLine("  periode-accountant import [map=<folder of .ssc>] [admin=<administration folder>]")
		Console.WriteLine("  periode-accountant export db=<administration .mdb> code=.. [id=..] [map=<target folder>] [exportdatum=..] [totenmet=..] [minversie=..]")
		Console.WriteLine("      accountant period wizard: read a client's .ssc, or write the checked period as .ssa")

		' 012 rdc vwe
		Console.WriteLine("  rdc <job> name=value...     012: one RDC job against HKCU\Software\Fendavel\V7\Url\<name> (stubs/webservices);")
		' The keys are joined in the dictionary's enumeration order.
		Console.WriteLine("                              jobs: " & String.Join(" ", varRdcJobs.Keys))
		Console.WriteLine("                              names: the properties of clsRdcXmlAlgemeen and of the job (prp may be left off),")
		Console.WriteLine("                              gebrek=<aantal>:<Afkeurpunt|Reparatiepunt|...>:<code>[;...] (eki), file=<pdf> (pdf)")
		Console.WriteLine("  vwe <job> name=value...     012: one VWE job against HKCU\Software\Fendavel\V7\Url\Vwe<service>[Key] (stubs/webservices);")
		Console.WriteLine("                              jobs: " & String.Join(" ", mtdVweJobs.Keys))
		Console.WriteLine("                              names: vweinlognaam, vwewachtwoord, vweextranetnummer, vweeasykeycode, vwesessionkey,")
		Console.WriteLine("                              vwereferentie, certificateserialcode (clsVweXmlAlgemeen); the job's properties (prp may")
		Console.WriteLine("                              be left off) and its methods in the order given: addReparatiepunt=2,505 (apk2), mtdAddAdvies=..")

		' 012 mail
		Console.WriteLine("  mail simple|send|list|factuur|test host=.. port=.. [user=.. password=..] from=.. [naam=..] to=a;b [cc=..] [bcc=..] [subject=..] [body=..] <file>...")
		Console.WriteLine("       simple: SmtpMailer.SimpleSendMail (one file); send: ElektronischFactureren.SendMail (pdf, xml, the rest as")
		Console.WriteLine("       standard attachments); list: SendMailAttachList; factuur: MailFactuur with its dialog; test: TestSmtpServer")
		Console.WriteLine("  mailtekst <type-name> <text> [<file>...]   the message-template dialog; the files stand as its database attachments")
		Console.WriteLine("  certificaat   choose a client certificate of the current user's store; prints its name and serial")
		Console.WriteLine("  download <url> <file>   clsSimpleWebClient.getWebFile")

	End Sub

	''' <summary>Reads name=value arguments from parFirst on.</summary>
	Friend Function mtdArgsNameValues(ByVal parArgs As String(), ByVal parFirst As Integer) As Dictionary(Of String, String)
		' Keys ignore case, so "Password=x" and "password=x" fill the same entry.
		Dim lokValues As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
		' Scanning starts at parFirst, so a job passes the index of its first free argument: 1 for
		' most jobs, 2 when a subcommand or job name comes first.
		For lokIndex As Integer = parFirst To parArgs.Length - 1
			Dim lokPos As Integer = parArgs(lokIndex).IndexOf("="c)
			' The split is at the first "=", so "password=a=b" gives the name "password" and the
			' value "a=b". An argument with no "=", or one that starts with "=", is skipped. A
			' later duplicate name overwrites an earlier one. mtdArgsPlain uses the opposite test,
			' so every argument lands in exactly one of the two.
			If lokPos > 0 Then lokValues(parArgs(lokIndex).Substring(0, lokPos)) = parArgs(lokIndex).Substring(lokPos + 1)
		Next
		Return lokValues
	End Function

	''' <summary>
	''' Mono raises Form.Activated only when a window manager activates the window; under a bare Xvfb none
	''' does. The folder dialog fills its tree on its first activation, the period wizards close themselves
	''' there after an error. While the job runs, this timer does the window manager's part once for each
	''' form of parFormTypes that shows and is still not active. Dispose it when the job is done.
	''' </summary>
	Private Function mtdFormActivateTimer(ByVal ParamArray parFormTypes() As Type) As System.Windows.Forms.Timer
		' A Windows Forms timer ticks on the UI thread only while a message loop runs, so these
		' ticks come from the modal form's own ShowDialog loop; nothing ticks before the job opens
		' a form.
		Dim lokTimer As New System.Windows.Forms.Timer With {.Interval = 500}
		' Every form that has been handled is remembered, so each form receives at most one
		' activation from this timer.
		Dim lokDone As New List(Of System.Windows.Forms.Form)
		AddHandler lokTimer.Tick, Sub()
									  ' the front form only: one that shows a message box from its Load has not loaded yet
									  Dim lokForms As System.Windows.Forms.FormCollection = System.Windows.Forms.Application.OpenForms
									  ' Only the last form in OpenForms is examined, which is the
									  ' one most recently opened.
									  If lokForms.Count = 0 Then Return
									  Dim lokForm As System.Windows.Forms.Form = lokForms(lokForms.Count - 1)
									  ' Forms that are hidden, already handled, or not of one of
									  ' parFormTypes are left alone. The type test uses
									  ' IsInstanceOfType, so subclasses of the given types match
									  ' too.
									  If Not lokForm.Visible OrElse lokDone.Contains(lokForm) OrElse Not Array.Exists(parFormTypes, Function(parType) parType.IsInstanceOfType(lokForm)) Then Return
									  lokDone.Add(lokForm)
									  ' The form is recorded as done before this test, so a form
									  ' that a real window manager has already activated is never
									  ' activated a second time.
									  If System.Windows.Forms.Form.ActiveForm Is lokForm Then Return
									  ' the form may show a message box here, in a loop of its own
									  lokTimer.Stop()
									  ' OnActivated is protected, so it is reached through
									  ' reflection. Calling it raises the form's Activated event
									  ' exactly as a real activation would.
									  GetType(System.Windows.Forms.Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lokForm, {EventArgs.Empty})
									  lokTimer.Start()
								  End Sub
		lokTimer.Start()
		Return lokTimer
	End Function

#End Region

	' 002 pin
#Region "002 pin"

	''' <summary>pin &lt;port&gt; check|&lt;amount&gt;: checks the link with the CCV PIN terminal (mtdCheckCCV) or pays an
	''' amount (mtdPinTransactie, written as 12,34), and prints what clsCCVCommunicatie gives back.</summary>
	Private Function mtdPin(ByVal parArgs As String()) As Integer
		' The job needs both a port and either "check" or an amount, so at least three arguments.
		If parArgs.Length < 3 Then
			Console.Error.WriteLine("Usage: BackEnd pin <port> check|<amount>")
			Return 2
		End If
		' The Dutch culture makes "," the decimal separator, so "12,34" parses as 12.34.
		' AllowDecimalPoint and AllowLeadingSign do not allow group separators, so "1.234,56"
		' throws and Main returns 1.
		Dim lokCultuur As New Globalization.CultureInfo("nl-NL")
		Dim lokCCV As New pelreBex.clsCCVCommunicatie()
		lokCCV.prpPortName = parArgs(1)
		' The word "check" is matched in any case; any other text is treated as an amount.
		If parArgs(2).ToLowerInvariant = "check" Then
			Console.WriteLine("Result: " & lokCCV.mtdCheckCCV().ToString)
		Else
			Dim lokBedrag As Decimal = Decimal.Parse(parArgs(2), Globalization.NumberStyles.AllowDecimalPoint Or Globalization.NumberStyles.AllowLeadingSign, lokCultuur)
			Console.WriteLine("Result: " & lokCCV.mtdPinTransactie(lokBedrag).ToString)
		End If
		' The terminal fields are printed after either call, so they show whatever the check or
		' the payment left behind.
		Console.WriteLine("TerminalNr: " & lokCCV.prpTerminalNr)
		Console.WriteLine("Amount: " & lokCCV.prpAmount.ToString(lokCultuur))
		Console.WriteLine("IssuerInf: " & lokCCV.prpIssuerInf)
		Console.WriteLine("CardIssuer: " & lokCCV.prpCardIssuer.ToString)
		Console.WriteLine("ExceptionMessage: " & lokCCV.prpExceptionMessage)
		' The exit code is 0 even when the terminal reports failure; the outcome can only be read
		' from the printed Result line.
		Return 0
	End Function

#End Region

	' 004 zip
#Region "004 zip"

	''' <summary>BackEnd zip: clsZipFile.mtdZipFiles as the suite calls it, one archive per file, never overwriting.</summary>
	Private Function mtdZip(ByVal parArgs As String()) As Integer
		' Both helpers scan from index 1, so name=value options and plain paths may appear in any
		' order after the command.
		Dim lokOptions As Dictionary(Of String, String) = mtdArgsNameValues(parArgs, 1)
		Dim lokFiles As List(Of String) = mtdArgsPlain(parArgs)
		' At least a target folder and one file are needed.
		If lokFiles.Count < 2 Then
			Console.Error.WriteLine("zip <zip-folder> <file>... [password=..] [comment=..] [ext=.zip]")
			Return 2
		End If
		Dim lokZipFile As clsZipFile = mtdZipFileNew()
		Dim lokZipped() As String = Nothing
		' The first plain argument is the zip folder and the rest are the files. For example, "zip
		' out a.txt b.txt password=x" gives the folder "out" and the files a.txt and b.txt, with
		' the defaults "" for the comment and ".zip" for the extension. The paths of the created
		' archives come back through lokZipped.
		Dim lokResult As Boolean = lokZipFile.mtdZipFiles(lokFiles.GetRange(1, lokFiles.Count - 1).ToArray, mtdOption(lokOptions, "password", ""), mtdOption(lokOptions, "comment", ""), "Back end", clsZipFile.enmZipThreadControl.encZipThreadControlDyna, clsZipFile.enmZipOverwrite.encZipOverwriteNot, lokFiles(0), mtdOption(lokOptions, "ext", ".zip"), lokZipped)
		Return mtdZipResultPrint(lokResult, lokZipped)
	End Function

	''' <summary>BackEnd unzip: clsZipFile.mtdZupFiles into a folder under the given names (or the timestamped default), replacing existing files.</summary>
	Private Function mtdUnzip(ByVal parArgs As String()) As Integer
		Dim lokOptions As Dictionary(Of String, String) = mtdArgsNameValues(parArgs, 1)
		Dim lokFiles As List(Of String) = mtdArgsPlain(parArgs)
		If lokFiles.Count < 2 Then
			Console.Error.WriteLine("unzip <folder> <archive>... [password=..] [names=a,b] [ext=..]")
			Return 2
		End If
		Dim lokNames() As String = Nothing
		' Names are split on commas with no trimming, so "names=a, b" yields " b". Without names=
		' the argument stays Nothing and the class chooses the names.
		If lokOptions.ContainsKey("names") Then lokNames = lokOptions("names").Split(","c)
		Dim lokZipFile As clsZipFile = mtdZipFileNew()
		Dim lokUnzipped() As String = Nothing
		' encZipOverwriteSilent replaces existing output without asking, and the extension
		' defaults to "" rather than ".zip".
		Dim lokResult As Boolean = lokZipFile.mtdZupFiles(lokFiles.GetRange(1, lokFiles.Count - 1).ToArray, mtdOption(lokOptions, "password", ""), "Back end", clsZipFile.enmZipThreadControl.encZipThreadControlDyna, clsZipFile.enmZipOverwrite.encZipOverwriteSilent, lokFiles(0), lokNames, mtdOption(lokOptions, "ext", ""), lokUnzipped)
		Return mtdZipResultPrint(lokResult, lokUnzipped)
	End Function

	''' <summary>BackEnd ziplist: count, comment and items of one archive.</summary>
	Private Function mtdZipList(ByVal parArgs As String()) As Integer
		' Only parArgs(1) is read; any further arguments are ignored.
		If parArgs.Length < 2 Then
			Console.Error.WriteLine("ziplist <archive>")
			Return 2
		End If
		Dim lokZipFile As New clsZipFile
		' Uses encZipThreadControlOwner, unlike zip and unzip, which run with
		' encZipThreadControlDyna through mtdZipFileNew.
		Dim lokOwner As clsZipFile.enmZipThreadControl = clsZipFile.enmZipThreadControl.encZipThreadControlOwner
		Console.WriteLine("Items: " & lokZipFile.mtdZupFileCountGet(parArgs(1), lokOwner))
		Console.WriteLine("Comment: " & lokZipFile.mtdZupCommentGet(parArgs(1), lokOwner))
		Dim lokInfo(,) As String = lokZipFile.mtdZupFileInfoGet(parArgs(1), lokOwner)
		' Count and comment are already printed by this point; only a missing info table makes the
		' exit code 1.
		If lokInfo Is Nothing Then Return 1
		' Each row of the first dimension is one archive item, and the second dimension is indexed
		' by enmZupFileInfoIndex.
		For lokIndex As Integer = 0 To lokInfo.GetUpperBound(0)
			' The columns are tab-separated in a fixed order: name, date, packed size, unpacked
			' size, attributes.
			Console.WriteLine(String.Join(vbTab, lokInfo(lokIndex, clsZipFile.enmZupFileInfoIndex.encZupFileInfoFileExt), lokInfo(lokIndex, clsZipFile.enmZupFileInfoIndex.encZupFileInfoDateTime), lokInfo(lokIndex, clsZipFile.enmZupFileInfoIndex.encZupFileInfoSizeZip), lokInfo(lokIndex, clsZipFile.enmZupFileInfoIndex.encZupFileInfoSizeZup), lokInfo(lokIndex, clsZipFile.enmZupFileInfoIndex.encZupFileInfoAttributes)))
		Next
		Return 0
	End Function

	''' <summary>A clsZipFile whose progress events are printed; the message boxes it shows are printed and closed, standing in for the user's OK.</summary>
	Private Function mtdZipFileNew() As clsZipFile
		Dim lokZipFile As New clsZipFile
		' The handlers never set parCancel, so a zip or unzip is never cancelled from here.
		AddHandler lokZipFile.evtZipMajorStatus, Sub(parName As String, parPercentage As Integer, ByRef parCancel As Boolean) Console.WriteLine("zip major " & parPercentage & "% " & parName)
		AddHandler lokZipFile.evtZipMinorStatus, Sub(parName As String, parPercentage As Integer, ByRef parCancel As Boolean) Console.WriteLine("zip minor " & parPercentage & "% " & parName)
		AddHandler lokZipFile.evtZupMajorStatus, Sub(parName As String, parPercentage As Integer, ByRef parCancel As Boolean) Console.WriteLine("unzip major " & parPercentage & "% " & parName)
		AddHandler lokZipFile.evtZupMinorStatus, Sub(parName As String, parPercentage As Integer, ByRef parCancel As Boolean) Console.WriteLine("unzip minor " & parPercentage & "% " & parName)
		' The 100 ms timer is not returned with the object; it ticks whenever a message loop runs,
		' which a message box shown by clsZipFile provides.
		Dim lokTimer As New System.Windows.Forms.Timer With {.Interval = 100}
		AddHandler lokTimer.Tick, AddressOf mtdZipMsgBoxAnswer
		lokTimer.Start()
		Return lokZipFile
	End Function

	Private Sub mtdZipMsgBoxAnswer(ByVal sender As Object, ByVal e As EventArgs)
		For Each lokForm As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
			' A message box is modal, and the first modal form found is taken to be the one
			' waiting for an answer.
			If lokForm.Modal Then
				' Mono's message box keeps its text in this field.
				Dim lokText As Reflection.FieldInfo = lokForm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
				Console.WriteLine("MsgBox [" & lokForm.Text & "] " & If(lokText Is Nothing, "", CStr(lokText.GetValue(lokForm))))
				' Closing the modal form ends its message loop, which has the same effect as the
				' user pressing its default button.
				lokForm.Close()
				' Only one form is closed per tick; any further modal form is handled on a later
				' tick.
				Exit For
			End If
		Next
	End Sub

	''' <summary>
	''' The returned or processed files are printed even when the result is False, whenever the
	''' array was filled.
	''' </summary>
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
	Private Function mtdArgsPlain(ByVal parArgs As String()) As List(Of String)
		Dim lokPlain As New List(Of String)
		' Starting at 1 skips the command itself. Subcommands such as the mail mode or "DOEL" in
		' backup are returned as plain arguments, and the caller separates them out.
		For lokIndex As Integer = 1 To parArgs.Length - 1
			If parArgs(lokIndex).IndexOf("="c) <= 0 Then lokPlain.Add(parArgs(lokIndex))
		Next
		Return lokPlain
	End Function

	Private Function mtdOption(ByVal parOptions As Dictionary(Of String, String), ByVal parName As String, ByVal parDefault As String) As String
		' The lookup ignores case through the dictionary's comparer. A name given with an empty
		' value, such as "password=", returns "" and not the default.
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
		Dim lokPlain As List(Of String) = mtdArgsPlain(parArgs)
		Dim lokBupData As New clsBupObject.vtpBupData
		' Every field is given a value before the optional arguments are applied, so the wizard
		' never receives an unset folder or name.
		lokBupData.vtvBupDataFolderAdmi = ""
		lokBupData.vtvBupDataAdministratieNaam = mtdOption(lokOptions, "admin", "")
		lokBupData.vtvBupDataStartFase = "BACKUP"
		lokBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder
		lokBupData.vtvBupDataSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupportNot
		' Trailing "/" and "\" are trimmed and one "\" is appended, so "/data/adm/" becomes
		' "/data/adm\", the form the suite's folders take.
		If lokPlain.Count > 0 Then lokBupData.vtvBupDataFolderAdmi = lokPlain(0).TrimEnd("/"c, "\"c) & "\"
		' "backup /b DOEL x.bak" gives the plain arguments [/b, DOEL, x.bak]; the file name then
		' replaces any admin= value, and the word DOEL matches in any case.
		If lokPlain.Count > 2 AndAlso lokPlain(1).ToUpperInvariant = "DOEL" Then
			lokBupData.vtvBupDataStartFase = "DOEL"
			lokBupData.vtvBupDataAdministratieNaam = lokPlain(2)
		End If
		' The presence of the name is what counts, so "sql=" with an empty value still turns SQL
		' support on.
		If lokOptions.ContainsKey("sql") Then
			Dim lokLogin As New DorbeRel.ssDbToegang1000.clsDbLoginSettings
			' Writing the login here is what stores it in the registry before the wizard reads it.
			lokLogin.mtdDbSQLLoginSettingsSetAndWriteNET(mtdOption(lokOptions, "user", ""), mtdOption(lokOptions, "password", ""), lokOptions("sql"))
			lokBupData.vtvBupDbLoginSettings = lokLogin
			lokBupData.vtvBupDataSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupport
			' With no folder argument, the server name takes the folder's place and the selected
			' type says it is an SQL server.
			If lokPlain.Count = 0 Then
				lokBupData.vtvBupDataFolderAdmi = lokOptions("sql")
				lokBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer
			End If
		End If
		Dim lokBupObject As New clsBupObject
		' The data must be handed over before mtdBupFormOpen, because the wizard starts from it.
		lokBupObject.mtdBupDataLetCom(lokBupData)
		' the wizard itself does nothing on activation; the folder dialogs of Bladeren fill their tree then
		Using lokTimer As System.Windows.Forms.Timer = mtdFormActivateTimer(GetType(frmDlgFolder))
			lokBupObject.mtdBupFormOpen()
		End Using
		' Reads the data back after the wizard closes; the wizard may have changed the folder,
		' name and phase.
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
			' Only encBupResultError gives exit code 1; every other result, including a cancel,
			' counts as 0.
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
		' In verwijder mode every argument shifts one place, so the file, account and kind start
		' at index 2 instead of 1.
		Dim lokVerwijder As Boolean = parArgs.Length > 1 AndAlso parArgs(1).ToLowerInvariant = "verwijder"
		Dim lokFirst As Integer = If(lokVerwijder, 2, 1)
		' Three arguments must follow lokFirst: a folder or file, an account and a kind.
		If parArgs.Length < lokFirst + 3 Then
			mtdCommandsPrint()
			Return 2
		End If
		' The kind gets the "enc" prefix and is parsed ignoring case, so "ing" finds encING. An
		' unknown kind throws, and Main returns 1.
		Dim lokSoort As FendaVel.Bankieren.clsBankRekening.enmBankSoort = CType([Enum].Parse(GetType(FendaVel.Bankieren.clsBankRekening.enmBankSoort), "enc" & parArgs(lokFirst + 2), True), FendaVel.Bankieren.clsBankRekening.enmBankSoort)
		Using lokBankRekeningen As New FendaVel.Bankieren.clsBankRekeningen
			' The handler is attached before any account is added, so that statements read during
			' registration are printed too.
			AddHandler lokBankRekeningen.evtAfschriftenBestandIngelezen, AddressOf mtdBankAfschriftenBestandIngelezen
			If lokVerwijder Then
				' Registered here without a folder, because only the removal is needed.
				lokBankRekeningen.mtdBankRekeningToevoegen(parArgs(lokFirst + 1), "", lokSoort)
				' The file is opened read-write with no sharing, so no other process can touch it
				' during the removal.
				Using lokFileStream As New IO.FileStream(parArgs(lokFirst), IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
					' The account is looked up by number, so an account that is not numeric throws
					' in CLng.
					lokBankRekeningen.mtdItemGet(CLng(parArgs(lokFirst + 1))).mtdVerwijderRekeningUitAfschriftenBestand(lokFileStream)
				End Using
				' The file is checked again afterwards, because the removal can leave it gone;
				' both outcomes are reported.
				If IO.File.Exists(parArgs(lokFirst)) Then
					Console.WriteLine("{0} now holds:", parArgs(lokFirst))
					Console.Write(IO.File.ReadAllText(parArgs(lokFirst)))
				Else
					Console.WriteLine("{0} held no other account and was deleted.", parArgs(lokFirst))
				End If
				Return 0
			End If
			' Registering with a folder is what starts the reading, so the files already in the
			' folder are printed through the event handler during this call.
			lokBankRekeningen.mtdBankRekeningToevoegen(parArgs(lokFirst + 1), "", lokSoort, parArgs(lokFirst))
			' The fixed indices fit only the normal layout: folder 1, account 2, kind 3, watch 4,
			' seconds 5.
			If parArgs.Length > 4 AndAlso parArgs(4).ToLowerInvariant = "watch" Then
				If parArgs.Length > 5 Then
					Console.WriteLine("Watching {0} for {1} seconds.", parArgs(1), parArgs(5))
					' "watch 30" sleeps 30000 ms while files arriving in the folder are printed.
					' The account is disposed only after the sleep or the Enter, when the Using
					' block ends.
					Threading.Thread.Sleep(CInt(parArgs(5)) * 1000)
				Else
					Console.WriteLine("Watching {0}; press Enter to stop.", parArgs(1))
					Console.ReadLine()
				End If
			End If
		End Using
		Return 0
	End Function

	''' <summary>
	''' Prints one statement file's result. parFileStream is cast to FileStream, so the event must
	''' pass one.
	''' </summary>
	Private Sub mtdBankAfschriftenBestandIngelezen(ByVal parBankRekening As FendaVel.Bankieren.clsBankRekening, ByVal parBankAfschriften As FendaVel.Bankieren.clsBankAfschriften, ByVal parErrMessage As String, ByVal parFileStream As Object)
		Dim lokInv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
		' Locking on the type object keeps the lines of one file together if the event is raised
		' for several files at the same time.
		SyncLock GetType(FendaVel.Bankieren.clsBankAfschriften)
			Console.WriteLine("File {0}, account {1} ({2})", CType(parFileStream, IO.FileStream).Name, parBankRekening.prpRekeningNummerString, parBankRekening.prpBankSoort)
			If parErrMessage <> "" Then Console.WriteLine("  Error: {0}", parErrMessage)
			' An error without statements prints only the error line.
			If parBankAfschriften Is Nothing Then Exit Sub
			For Each lokAfschrift As FendaVel.Bankieren.clsBankAfschrift In parBankAfschriften
				' A balance that is missing prints as "-" instead of a number, and amounts use the
				' invariant format with a point, such as 12.50.
				Console.WriteLine("  Statement {0}: opening {1} on {2:yyyy-MM-dd}, closing {3} on {4:yyyy-MM-dd}, {5} mutation(s)", lokAfschrift.prpAfschriftNummer,
					If(lokAfschrift.prpVorigSaldo.HasValue, lokAfschrift.prpVorigSaldo.Value.ToString("0.00", lokInv), "-"), lokAfschrift.prpVorigSaldoBoekDatum,
					If(lokAfschrift.prpNieuwSaldo.HasValue, lokAfschrift.prpNieuwSaldo.Value.ToString("0.00", lokInv), "-"), lokAfschrift.prpNieuwSaldoBoekDatum, lokAfschrift.prpAantalMutaties)
				If lokAfschrift.prpBankAfschriftMutaties Is Nothing Then Continue For
				For Each lokMutatie As FendaVel.Bankieren.clsBankAfschriftMutatie In lokAfschrift.prpBankAfschriftMutaties
					' The amount is right-aligned in ten characters. Line breaks in the
					' description become " | ", so "a" CRLF "b" LF "c" prints as "a | b | c" and
					' each mutation stays on one line.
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
		' Without a mode argument the dialog selects a folder.
		lokData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFolderSelect
		' The mode is the second argument, so choosing open or save also requires a folder
		' argument before it.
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
			' The file name is taken only when a mode was given, since it sits after the mode.
			If parArgs.Length > 3 Then lokData.vtvDlgClsDataFileExtName = parArgs(3)
		End If
		' The chosen folder is remembered in the registry under the name "BackEnd" as its key.
		lokData.vtvDlgClsDataFolderRegistry = "BackEnd"
		If parArgs.Length > 1 Then
			' a folder as the suite gives it: ending in "\", which the dialog joins file names to
			lokData.vtvDlgClsDataFolderName = If(parArgs(1).Length > 1, parArgs(1).TrimEnd("/"c), parArgs(1))
			lokData.vtvDlgClsDataFolderName = clsMtdString.mtdStringCharEndWith(lokData.vtvDlgClsDataFolderName, "\")
		End If
		' Saving over an existing file asks the user through a message.
		lokData.vtvDlgClsDataFileExistsSave = clsDlgFolder.enmDlgFileExistsSave.encDlgFileExistsSaveMessage
		lokData.vtvDlgClsDataSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupport
		' An empty login object is always supplied, because SQL support is switched on.
		lokData.vtvDlgDbLoginSettings = New DorbeRel.ssDbToegang1000.clsDbLoginSettingsClass

		Dim lokDialog As New clsDlgFolder
		lokDialog.prpDlgClsDataSet = lokData
		' The timer activates the dialog, and that activation is when its tree is filled.
		Using lokTimer As System.Windows.Forms.Timer = mtdFormActivateTimer(GetType(frmDlgFolder))
			lokDialog.mtdDlgFormOpen()
		End Using

		' Both structures are read back after the dialog closes; the folder, file and type printed
		' below are what the user chose.
		Dim lokExtra As clsDlgFolder.vtpDlgClsDataExtra = lokDialog.prpDlgClsDataExtraGet
		lokData = lokDialog.prpDlgClsDataGet
		Console.WriteLine("Result: " & lokExtra.vtvDlgClsDataExtraResult.ToString)
		If lokExtra.vtvDlgClsDataExtraErrMsg <> "" Then Console.WriteLine("Error: " & lokExtra.vtvDlgClsDataExtraErrMsg)
		Console.WriteLine("Folder: " & lokData.vtvDlgClsDataFolderName)
		Console.WriteLine("File: " & lokData.vtvDlgClsDataFileExtName)
		Console.WriteLine("Type: " & lokData.vtvDlgClsDataFolderSelectedType.ToString)
		' Only encDlgResultOk gives exit code 0, so a cancel returns 1.
		Return If(lokExtra.vtvDlgClsDataExtraResult = clsDlgFolder.enmDlgResult.encDlgResultOk, 0, 1)
	End Function

#End Region

	' 011 periode
#Region "011 periode"

	''' <summary>BackEnd periode: fills clsPrdObject.vtpPrdData as the suite does, opens the client wizard (mtdPrdFormOpen)
	''' and prints the data and result it gives back. action=geen is pass 1 (the user chooses the action; an import is done
	''' there); action=exportdeelb is pass 2, which packs the prepared temp database bron= into doel=. map= is kept as the
	''' period folder, as the wizard keeps the folder last chosen. Dates are written yyyy-MM-dd; none is 1-1-1900.</summary>
	Private Function mtdPeriode(ByVal parArgs As String()) As Integer
		Dim lokOptions As Dictionary(Of String, String) = mtdArgsNameValues(parArgs, 1)
		Dim lokPrdData As New clsPrdObject.vtpPrdData
		With lokPrdData
			' Any action other than exportdeelb (in any case), including a misspelling, means pass
			' 1.
			.vtvPrdDataAction = If(mtdOption(lokOptions, "action", "geen").ToLowerInvariant = "exportdeelb", clsPrdObject.enmPrdAction.encPrdActionExportDeelB, clsPrdObject.enmPrdAction.encPrdActionGeen)
			.vtvPrdKlantOfAccnt = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntKlant
			' CBool accepts "True" and "False"; any other text throws, and Main returns 1.
			.vtvPrdKlantHeeftBoek = CBool(mtdOption(lokOptions, "boek", "True"))
			.vtvPrdIsHerExport = CBool(mtdOption(lokOptions, "herexport", "False"))
			' "btw=klant" builds "encPrdKlantOfAccntklant", which resolves to
			' encPrdKlantOfAccntKlant because the parse ignores case.
			.vtvPrdBtwAangifteDoor = CType([Enum].Parse(GetType(clsPrdObject.enmPrdKlantOfAccnt), "encPrdKlantOfAccnt" & mtdOption(lokOptions, "btw", "Accountant"), True), clsPrdObject.enmPrdKlantOfAccnt)
			.vtvPrdDataProgrammaVersie = CInt(mtdOption(lokOptions, "versie", "21005003"))
			.vtvPrdDataMinVersieUitwisseling = CInt(mtdOption(lokOptions, "minversie", "21005000"))
			' A missing bron= leaves the field Nothing rather than "", so the wizard can tell the
			' two apart.
			.vtvPrdDataExportBronTempFolderFileExtName = If(lokOptions.ContainsKey("bron"), lokOptions("bron"), Nothing)
			.vtvPrdDataExportDoelFolderName = mtdOption(lokOptions, "doel", "")
			.vtvPrdDataExportZipWachtwoord = mtdOption(lokOptions, "password", "")
			.vtvPrdDataExportCode = mtdOption(lokOptions, "code", "")
			.vtvPrdDataExportId = CInt(mtdOption(lokOptions, "id", "1"))
			' Each date option falls back to the 1900 value, which stands for no date; only
			' totenmet falls back to today.
			.vtvPrdDataExportDatum = mtdPeriodeDatum(lokOptions, "exportdatum", "1900-01-01")
			.vtvPrdDataExportDatumTotEnMet = mtdPeriodeDatum(lokOptions, "totenmet", Today.ToString("yyyy-MM-dd"))
			.vtvPrdDataExportDatumOpgeheven = mtdPeriodeDatum(lokOptions, "opgeheven", "1900-01-01")
			.vtvPrdDataExportHandmatigeBlokkeerDatum = mtdPeriodeDatum(lokOptions, "blokkeerdatum", "1900-01-01")
			.vtvPrdDataImportDatum = mtdPeriodeDatum(lokOptions, "importdatum", "1900-01-01")
			.vtvPrdDataImportDatumTotEnMet = mtdPeriodeDatum(lokOptions, "importtotenmet", "1900-01-01")
			.vtvPrdDataImportFolderFileExtName = ""
			.vtvPrdDataImportFoutmelding = ""
		End With
		Dim lokPrdObject As New clsPrdObject
		lokPrdObject.prpPrdDataSet = lokPrdData
		' The period folder is written to the registry before the wizard opens, so the wizard
		' starts in it.
		If lokOptions.ContainsKey("map") Then lokPrdObject.mtdPrdDataWritePeriodeMapToRegistry(lokOptions("map"))
		' One timer covers both the wizard and any folder dialog it opens, because both are handed
		' over as form types.
		Using lokTimer As System.Windows.Forms.Timer = mtdFormActivateTimer(GetType(frmPrdForm), GetType(frmDlgFolder))
			lokPrdObject.mtdPrdFormOpen()
		End Using
		' The data, which the wizard may have changed, and the extra result are printed field by
		' field.
		mtdPeriodeFieldsPrint(lokPrdObject.prpPrdDataGet)
		mtdPeriodeFieldsPrint(lokPrdObject.prpPrdDataExtraGet)
		' Only encPrdResultError gives exit code 1.
		Return If(lokPrdObject.prpPrdDataExtraGet.vtvPrdDataExtraResult = clsPrdObject.enmPrdResult.encPrdResultError, 1, 0)
	End Function

	''' <summary>BackEnd periode-accountant import|export: fills clsPrdObjectAccnt.vtpPrdDataAccnt as the suite does, shows
	''' frmPrdFormAccnt and prints what evtFormClosed gives back. map= is kept as the folder of the exchange files.</summary>
	Private Function mtdPeriodeAccountant(ByVal parArgs As String()) As Integer
		Dim lokOptions As Dictionary(Of String, String) = mtdArgsNameValues(parArgs, 1)
		' The subcommand is checked ignoring case, and it is also included in the options scan
		' from index 1, where it is skipped because it has no "=".
		If parArgs.Length < 2 OrElse (parArgs(1).ToLowerInvariant <> "import" AndAlso parArgs(1).ToLowerInvariant <> "export") Then
			Console.Error.WriteLine("Usage: BackEnd periode-accountant import|export [name=value...]")
			Return 2
		End If
		Dim lokPrdData As New clsPrdObjectAccnt.vtpPrdDataAccnt
		With lokPrdData
			.vtvPrdDataAccntVorgAction = If(parArgs(1).ToLowerInvariant = "import", clsPrdObjectAccnt.enmPrdActionAccnt.encPrdActionAccntImport, clsPrdObjectAccnt.enmPrdActionAccnt.encPrdActionAccntExport)
			' Like bron= in periode, a missing db= or code= leaves the field Nothing.
			.vtvPrdDataAccntFolderFileExtName = If(lokOptions.ContainsKey("db"), lokOptions("db"), Nothing)
			.vtvPrdDataAccntFolderAdmi = mtdOption(lokOptions, "admin", "")
			.vtvPrdDataAccntProgrammaVersie = CInt(mtdOption(lokOptions, "versie", "21005003"))
			.vtvPrdDataAccntMinVersieUitwisseling = CInt(mtdOption(lokOptions, "minversie", "21005000"))
			.vtvPrdDataAccntExportCode = If(lokOptions.ContainsKey("code"), lokOptions("code"), Nothing)
			.vtvPrdDataAccntExportId = CInt(mtdOption(lokOptions, "id", "1"))
			' Unlike the client wizard, the export date defaults to today here.
			.vtvPrdDataAccntExportDatum = mtdPeriodeDatum(lokOptions, "exportdatum", Today.ToString("yyyy-MM-dd"))
			.vtvPrdDataAccntExportDatumTotEnMet = mtdPeriodeDatum(lokOptions, "totenmet", Today.ToString("yyyy-MM-dd"))
		End With
		If lokOptions.ContainsKey("map") Then
			' The client class is used only to write the folder into the registry; the accountant
			' form then reads the same value.
			Dim lokPrdObject As New clsPrdObject
			lokPrdObject.mtdPrdDataWritePeriodeMapToRegistry(lokOptions("map"))
		End If
		' Empty structures are ready in advance, so printing still works if the form closes
		' without raising evtFormClosed.
		Dim lokGet As New clsPrdObjectAccnt.vtpPrdDataAccnt
		Dim lokExtra As New clsPrdObjectAccnt.vtpPrdDataExtraAccnt
		Using lokForm As New frmPrdFormAccnt
			' The handler copies both structures, which are read after ShowDialog returns.
			AddHandler lokForm.evtFormClosed, Sub(parGet As clsPrdObjectAccnt.vtpPrdDataAccnt, parExtra As clsPrdObjectAccnt.vtpPrdDataExtraAccnt)
												  lokGet = parGet
												  lokExtra = parExtra
											  End Sub
			lokForm.prpPrdDataAccntSet = lokPrdData
			Using lokTimer As System.Windows.Forms.Timer = mtdFormActivateTimer(GetType(frmPrdFormAccnt), GetType(frmDlgFolder))
				lokForm.ShowDialog()
			End Using
		End Using
		mtdPeriodeFieldsPrint(lokGet)
		mtdPeriodeFieldsPrint(lokExtra)
		Return If(lokExtra.vtvPrdDataExtraAccntResult = clsPrdObjectAccnt.enmPrdResultAccnt.encPrdResultAccntError, 1, 0)
	End Function

	Private Function mtdPeriodeDatum(ByVal parOptions As Dictionary(Of String, String), ByVal parName As String, ByVal parDefault As String) As Date
		' ParseExact requires exactly yyyy-MM-dd, so a month or day without its leading zero
		' throws, and Main returns 1.
		Return Date.ParseExact(mtdOption(parOptions, parName, parDefault), "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
	End Function

	''' <summary>Prints each field of a period structure as name: value (dates as yyyy-MM-dd).</summary>
	Private Sub mtdPeriodeFieldsPrint(ByVal parStructure As Object)
		' Only public fields are printed, in the order reflection returns them; properties are not
		' included.
		For Each lokField As Reflection.FieldInfo In parStructure.GetType.GetFields
			Dim lokValue As Object = lokField.GetValue(parStructure)
			' Dates are printed in the same yyyy-MM-dd format the options take, so the output can
			' be fed back in.
			If TypeOf lokValue Is Date Then lokValue = CDate(lokValue).ToString("yyyy-MM-dd")
			Console.WriteLine(lokField.Name & ": " & If(lokValue Is Nothing, "", lokValue.ToString))
		Next
	End Sub

#End Region

	' 012 rdc vwe
#Region "012 vwe"

	''' <summary>The VWE jobs: the start's name and the class of 012 that does the job.</summary>
	Private Function mtdVweJobs() As Dictionary(Of String, Type)
		' A new dictionary is built on every call, and its keys ignore case.
		Return New Dictionary(Of String, Type)(StringComparer.OrdinalIgnoreCase) From {
			{"apk", GetType(torvoDex.clsVweApkMelden)}, {"apk2", GetType(torvoDex.clsVweApk2Melden)}, {"gebreken", GetType(torvoDex.clsVweApkGebrekenOphalen)},
			{"steekproef", GetType(torvoDex.clsVweApkSteekproef)}, {"rapport", GetType(torvoDex.clsVweAPKOpvragenKeuringsRaport)}, {"pincode", GetType(torvoDex.clsVweApkPincodeWijzigen)},
			{"nappas", GetType(torvoDex.clsVweNapAanvragenPas)}, {"napkm", GetType(torvoDex.clsVweNapOpvoerenKMstand)}, {"okr", GetType(torvoDex.clsVweOkr)},
			{"orad", GetType(torvoDex.clsVweOrad)}, {"orb", GetType(torvoDex.clsVweOrb)}, {"oreh", GetType(torvoDex.clsVweOreh)}, {"rv", GetType(torvoDex.clsVweRV)}, {"tvi", GetType(torvoDex.clsVweTviOpvragen)}}
	End Function

	''' <summary>vwe &lt;job&gt; name=value...: fills clsVweXmlAlgemeen (prpVwe* and prpCertificateSerialCode) and the job's
	''' properties and lists in the order given, calls the job with the clsVweXmlAlgemeen as the suite does, and prints
	''' PrpVweXmlError or the answer (every prpAntw* of the job).</summary>
	Private Function mtdVwe(ByVal parArgs As String()) As Integer
		' Both the usage text and the lookup call mtdVweJobs again, and each call builds a fresh
		' dictionary.
		If parArgs.Length < 2 OrElse Not mtdVweJobs.ContainsKey(parArgs(1)) Then
			Console.Error.WriteLine("Usage: BackEnd vwe " & String.Join("|", mtdVweJobs.Keys) & " name=value...")
			Return 2
		End If
		Dim lokAlgemeen As New torvoDex.clsVweXmlAlgemeen
		' The job class needs a public parameterless constructor.
		Dim lokJob As Object = Activator.CreateInstance(mtdVweJobs(parArgs(1)))
		For lokIndex As Integer = 2 To parArgs.Length - 1
			Dim lokPos As Integer = parArgs(lokIndex).IndexOf("="c)
			' Arguments without "=" are skipped silently.
			If lokPos <= 0 Then Continue For
			Dim lokNaam As String = parArgs(lokIndex).Substring(0, lokPos)
			Dim lokWaarde As String = parArgs(lokIndex).Substring(lokPos + 1)
			' A name is tried in this order: "prp" plus the name on clsVweXmlAlgemeen, "prp" plus
			' the name on the job, the bare name on the job, and finally a job method. For
			' example, "vweinlognaam=x" sets prpVweInlognaam on the general object if that
			' property exists there, whatever its case.
			If Not mtdVweZet(lokAlgemeen, "prp" & lokNaam, lokWaarde) AndAlso Not mtdVweZet(lokJob, "prp" & lokNaam, lokWaarde) AndAlso Not mtdVweZet(lokJob, lokNaam, lokWaarde) Then
				' Methods are found ignoring case, and only public instance methods are
				' considered.
				Dim lokMethode As Reflection.MethodInfo = lokJob.GetType.GetMethod(lokNaam, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
				If lokMethode Is Nothing Then
					Console.Error.WriteLine("Unknown name: " & lokNaam)
					Return 2
				End If
				' "addReparatiepunt=2,505" gives the parts ["2","505"], one for each parameter in
				' order. With fewer parts than parameters the indexing throws, while extra parts
				' are ignored.
				Dim lokDelen() As String = If(lokWaarde = "", New String() {}, lokWaarde.Split(","c))
				Dim lokParameters() As Reflection.ParameterInfo = lokMethode.GetParameters
				Dim lokWaarden(lokParameters.Length - 1) As Object
				For lokParameter As Integer = 0 To lokParameters.Length - 1
					lokWaarden(lokParameter) = mtdVweWaarde(lokParameters(lokParameter).ParameterType, lokDelen(lokParameter))
				Next
				' Each method is called at once, so the order of the arguments on the command line
				' is the order of the calls.
				lokMethode.Invoke(lokJob, lokWaarden)
			End If
		Next
		' The job's one method that takes the clsVweXmlAlgemeen.
		For Each lokMethode As Reflection.MethodInfo In lokJob.GetType.GetMethods
			Dim lokParameters() As Reflection.ParameterInfo = lokMethode.GetParameters
			' GetElementType is non-Nothing only for ByRef or array types, so the method matches
			' only when its single parameter is passed ByRef. If no method matches, nothing is
			' called and the answer printed is whatever the job held beforehand.
			If lokParameters.Length = 1 AndAlso lokParameters(0).ParameterType.GetElementType Is GetType(torvoDex.clsVweXmlAlgemeen) Then
				lokMethode.Invoke(lokJob, New Object() {lokAlgemeen})
				Exit For
			End If
		Next
		' Late-bound: the job must expose PrpVweXmlError, or CallByName throws.
		Dim lokFout As torvoDex.clsVweXmlError = CallByName(lokJob, "PrpVweXmlError", CallType.Get)
		If lokFout IsNot Nothing Then
			' The detail is shown in brackets only when it is not empty.
			Console.WriteLine("PrpVweXmlError: " & lokFout.prpErrorNumber & " " & lokFout.prpErrorMessage & If(lokFout.prpDetail = "", "", " (" & lokFout.prpDetail & ")"))
			Return 1
		End If
		mtdVweAfdruk(lokJob, "")
		Return 0
	End Function

	''' <summary>Sets the property parNaam of parDoel when it has one.</summary>
	Private Function mtdVweZet(ByVal parDoel As Object, ByVal parNaam As String, ByVal parWaarde As String) As Boolean
		Dim lokProperty As Reflection.PropertyInfo = parDoel.GetType.GetProperty(parNaam, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
		' A read-only or missing property returns False, so the caller tries its next target. A
		' failed conversion in mtdVweWaarde throws instead.
		If lokProperty Is Nothing OrElse Not lokProperty.CanWrite Then Return False
		lokProperty.SetValue(parDoel, mtdVweWaarde(lokProperty.PropertyType, parWaarde), Nothing)
		Return True
	End Function

	''' <summary>A value of the argument's text: an enum by its name or number, a date as yyyy-MM-dd, a number as written.</summary>
	Private Function mtdVweWaarde(ByVal parType As Type, ByVal parTekst As String) As Object
		' Enum.Parse also accepts the number as text, so "2" and the member's name both work, in
		' any case.
		If parType.IsEnum Then Return [Enum].Parse(parType, parTekst, True)
		If parType Is GetType(Date) Then Return Date.Parse(parTekst, Globalization.CultureInfo.InvariantCulture)
		' The invariant culture makes "." the decimal separator, whatever the machine's culture.
		Return Convert.ChangeType(parTekst, parType, Globalization.CultureInfo.InvariantCulture)
	End Function

	''' <summary>Prints every answer member (prpAntw*) of the job, and of an answer object each of its members; an indexed
	''' one (prpAntwNieuwsBericht(i)) runs over the count property whose name it starts with, or else up to the first
	''' index that gives Nothing or fails.</summary>
	Private Sub mtdVweAfdruk(ByVal parObject As Object, ByVal parVoor As String)
		Dim lokType As Type = parObject.GetType
		' The counters are collected first, so that an indexed member can later find the Count
		' property that bounds it.
		Dim lokTellers As New List(Of Reflection.PropertyInfo)
		For Each lokProperty As Reflection.PropertyInfo In lokType.GetProperties
			If lokProperty.Name.EndsWith("Count", StringComparison.OrdinalIgnoreCase) Then lokTellers.Add(lokProperty)
		Next
		' At the top level only prpAntw* members are printed. Inside a nested answer object
		' (parVoor not empty) every public member is considered.
		For Each lokLid As Reflection.MemberInfo In lokType.GetMembers(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
			If parVoor = "" AndAlso Not lokLid.Name.StartsWith("prpAntw", StringComparison.OrdinalIgnoreCase) Then Continue For
			Dim lokLezer As Func(Of Object(), Object) = Nothing
			Dim lokParameters() As Reflection.ParameterInfo = Nothing
			Try
				If TypeOf lokLid Is Reflection.FieldInfo Then
					mtdVweRegel(parVoor & lokLid.Name, CType(lokLid, Reflection.FieldInfo).GetValue(parObject))
				ElseIf TypeOf lokLid Is Reflection.PropertyInfo Then
					lokParameters = CType(lokLid, Reflection.PropertyInfo).GetIndexParameters
					lokLezer = Function(parIndex As Object()) CType(lokLid, Reflection.PropertyInfo).GetValue(parObject, parIndex)
				ElseIf TypeOf lokLid Is Reflection.MethodInfo AndAlso Not CType(lokLid, Reflection.MethodInfo).IsSpecialName Then
					lokParameters = CType(lokLid, Reflection.MethodInfo).GetParameters
					lokLezer = Function(parIndex As Object()) CType(lokLid, Reflection.MethodInfo).Invoke(parObject, parIndex)
				End If
				' Events, constructors and nested types have no reader and are skipped.
				If lokLezer Is Nothing Then Continue For
				' Parameterless methods fall through both branches and are never called; only
				' plain properties print directly.
				If lokParameters.Length = 0 AndAlso TypeOf lokLid Is Reflection.PropertyInfo Then
					mtdVweRegel(parVoor & lokLid.Name, lokLezer(Nothing))
				ElseIf lokParameters.Length = 1 AndAlso lokParameters(0).ParameterType Is GetType(Integer) Then
					Dim lokTeller As Reflection.PropertyInfo = Nothing
					For Each lokKandidaat As Reflection.PropertyInfo In lokTellers
						' The stem is the counter's name without its "prp" prefix and "Count"
						' suffix: prpAntwNieuwsBerichtCount gives AntwNieuwsBericht, which
						' prpAntwNieuwsBericht starts with. When several counters match, the
						' longest stem wins.
						Dim lokStam As String = lokKandidaat.Name.Substring(3, lokKandidaat.Name.Length - 8)
						If lokLid.Name.Substring(3).StartsWith(lokStam, StringComparison.OrdinalIgnoreCase) AndAlso (lokTeller Is Nothing OrElse lokStam.Length > lokTeller.Name.Length - 8) Then lokTeller = lokKandidaat
					Next
					' With no counter, up to 1000 indices are tried, and the loop stops early at
					' the first failure or Nothing.
					Dim lokAantal As Integer = If(lokTeller Is Nothing, 1000, CInt(lokTeller.GetValue(parObject, Nothing)))
					For lokIndex As Integer = 0 To lokAantal - 1
						Dim lokWaarde As Object
						Try
							lokWaarde = lokLezer(New Object() {lokIndex})
						Catch ex As Reflection.TargetInvocationException When lokTeller Is Nothing
							Exit For
						End Try
						' With a counter, a Nothing item is still printed (as an empty value), so
						' the number of lines matches the count.
						If lokWaarde Is Nothing AndAlso lokTeller Is Nothing Then Exit For
						mtdVweRegel(parVoor & lokLid.Name & "(" & lokIndex & ")", lokWaarde)
					Next
				End If
			Catch ex As Reflection.TargetInvocationException
				' A getter or method that throws is printed as <ExceptionType: message>, and the
				' loop goes on to the next member.
				Console.WriteLine(parVoor & lokLid.Name & ": <" & ex.InnerException.GetType.Name & ": " & ex.InnerException.Message & ">")
			End Try
		Next
	End Sub


	Private Sub mtdVweRegel(ByVal parNaam As String, ByVal parWaarde As Object)
		' Arrays are printed element by element with their index: prpAntwX with two items gives
		' prpAntwX(0) and prpAntwX(1).
		If TypeOf parWaarde Is Array Then
			Dim lokIndex As Integer = 0
			For Each lokDeel As Object In CType(parWaarde, Array)
				mtdVweRegel(parNaam & "(" & lokIndex & ")", lokDeel)
				lokIndex += 1
			Next
		ElseIf parWaarde IsNot Nothing AndAlso parWaarde.GetType.Assembly Is GetType(torvoDex.clsVweXmlAlgemeen).Assembly AndAlso Not parWaarde.GetType.IsEnum Then
			mtdVweAfdruk(parWaarde, parNaam & ".")
		Else
			' Everything else is printed with invariant formatting, and Nothing prints as an empty
			' value.
			Console.WriteLine(parNaam & ": " & If(parWaarde Is Nothing, "", Convert.ToString(parWaarde, Globalization.CultureInfo.InvariantCulture)))
		End If
	End Sub

#End Region

#Region "012 rdc"

	''' <summary>The RDC jobs: the class the suite creates and the method it calls.</summary>
	Private ReadOnly varRdcJobs As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase) From {
		{"apk", {"clsRdcApkMelden", "mtdAPKMelden"}},
		{"rdwapk", {"clsRdwDienstenXml", "mtdRdcApk"}},
		{"ekigoed", {"clsRdcApkMeldenEKI", "mtdAPKMeldenGoed"}},
		{"ekiaf", {"clsRdcApkMeldenEKI", "mtdAPKMeldenAf"}},
		{"pincode", {"clsRdcApkPincodeWijzigen", "mtdWijzigenPincode"}},
		{"steekproef", {"clsRdcApkSteekproefBevestig", "mtdSteekProefBevestiging"}},
		{"voertuig", {"clsRdcApkRvVoertuigGegevens", "mtdRdcApkRvVoertuigGegevens"}},
		{"roet", {"clsRdcApkRVRoetGegevens", "mtdRaadplegenRoetgegevensBasis"}},
		{"pdf", {"clsRdcEkiPdfKeuringsRapport", "mtdEkiOpvragenKeuringsrapport"}},
		{"autopas", {"clsRdcNapAutoPas", "mtdAutoPasAanvragen"}},
		{"nap", {"clsRdcNapOpvoerKilometers", "mtdKilometersOpvoeren"}},
		{"okr", {"clsRdcOkrOpvoeren", "mtdOkrOpvoeren"}},
		{"orad", {"clsRdcOrxOrad", "mtdOnlineDemontageAanmelden"}},
		{"orb", {"clsRdcOrxOrb", "mtdOnlineMeldenBedrijfsvooraad"}},
		{"oreh", {"clsRdcOrxOreh", "mtdOnlineExportMelden"}},
		{"tvi", {"clsRdcTviOpvragen", "mtdTechnischeVoertuigInformatie"}},
		{"ww", {"clsRdcWwWijzigenWachtwoord", "mtdWwWijzigenWachtwoord"}}}

	''' <summary>rdc &lt;job&gt; name=value...: fills clsRdcXmlAlgemeen and the job as the suite does, starts the job
	''' and prints its error or its answer. Returns 0, or 3 when the job gives an error.</summary>
	Private Function mtdRdc(ByVal parArgs As String()) As Integer
		' The job name is matched ignoring case, because varRdcJobs uses OrdinalIgnoreCase.
		If parArgs.Length < 2 OrElse Not varRdcJobs.ContainsKey(parArgs(1)) Then
			Console.Error.WriteLine("rdc <job> name=value...; jobs: " & String.Join(" ", varRdcJobs.Keys))
			Return 2
		End If
		' Options start at index 2, after the job name.
		Dim lokJob As Object = mtdRdcJobRun(parArgs(1), mtdArgsNameValues(parArgs, 2))
		' This job has no PrpRdcXmlError check here, because its call returns nothing to inspect.
		If TypeOf lokJob Is torvoDex.clsRdwDienstenXml Then
			' mtdRdcApk hands nothing back: what it sent shows at the service.
			Console.WriteLine("mtdRdcApk done")
			Return 0
		End If
		' Late-bound: every other job must expose PrpRdcXmlError.
		Dim lokError As torvoDex.clsRdcXmlError = CType(CallByName(lokJob, "PrpRdcXmlError", CallType.Get), torvoDex.clsRdcXmlError)
		If lokError IsNot Nothing Then
			Console.WriteLine("Error " & lokError.prpErrorNumber & " (" & lokError.prpErrorCat.ToString & "): " & lokError.prpErrorMessage)
			If lokError.prpCode <> "" Then Console.WriteLine("Code: " & lokError.prpCode)
			If lokError.prpDetail <> "" Then Console.WriteLine("Detail: " & lokError.prpDetail)
			If lokError.prpRDWMessage <> "" Then Console.WriteLine("RDW: " & lokError.prpRDWMessage)
			' Exit code 3 keeps a reported service error apart from an exception (1) and a usage
			' error (2).
			Return 3
		End If
		mtdRdcAntwoordPrint(lokJob)
		Return 0
	End Function

	''' <summary>Creates the job's class, sets each name=value on clsRdcXmlAlgemeen or on the job (with or
	''' without its prp prefix) and calls the job's method; file= writes the PDF the pdf job got.
	''' Gives the job object back.</summary>
	Friend Function mtdRdcJobRun(ByVal parJob As String, ByVal parValues As Dictionary(Of String, String)) As Object
		Dim lokAlgemeen As New torvoDex.clsRdcXmlAlgemeen
		' The class name from varRdcJobs is looked up in the torvoDex namespace of the assembly
		' that holds clsRdcXmlAlgemeen. A name that is not found gives Nothing, and CreateInstance
		' then throws.
		Dim lokJob As Object = Activator.CreateInstance(GetType(torvoDex.clsRdcXmlAlgemeen).Assembly.GetType("torvoDex." & varRdcJobs(parJob)(0)))
		' Names that match neither the general object nor the job go to this clsRdwGegevens, which
		' only the rdwapk job passes on.
		Dim lokRdw As New torvoDex.clsRdwGegevens
		For Each lokPaar As KeyValuePair(Of String, String) In parValues
			Select Case lokPaar.Key.ToLowerInvariant
				Case "gebrek"
					' one argument, several defects: separated by ";"
					For Each lokGebrek As String In lokPaar.Value.Split(";"c)
						Dim lokDelen As String() = lokGebrek.Split(":"c)
						CallByName(lokJob, "mtdVoertuigGebrekAdd", CallType.Method, CInt(lokDelen(0)), [Enum].Parse(GetType(torvoDex.enmGebrekSoort), lokDelen(1), True), lokDelen(2))
					Next
				' file= is not a property, so it is skipped here and handled after the call.
				Case "file"
				Case Else
					If Not mtdRdcPropertySet(lokAlgemeen, lokPaar.Key, lokPaar.Value) AndAlso Not mtdRdcPropertySet(lokJob, lokPaar.Key, lokPaar.Value) _
						AndAlso Not mtdRdcPropertySet(lokRdw, lokPaar.Key, lokPaar.Value) Then
						' An unmatched name stops the job before any call, and Main returns 1.
						Throw New ArgumentException("Unknown name: " & lokPaar.Key)
					End If
			End Select
		Next
		If TypeOf lokJob Is torvoDex.clsRdwDienstenXml Then
			CType(lokJob, torvoDex.clsRdwDienstenXml).prpRdcXmlAlgemeen = lokAlgemeen
			' This job takes the general data through a property and the RDW data as its argument.
			CType(lokJob, torvoDex.clsRdwDienstenXml).mtdRdcApk(lokRdw)
		Else
			' Every other job's method takes the general data as its only argument.
			CallByName(lokJob, varRdcJobs(parJob)(1), CallType.Method, lokAlgemeen)
		End If
		' file= is written only when there is no error. It is meant for the pdf job: with any
		' other job the cast throws, and Main returns 1.
		If parValues.ContainsKey("file") AndAlso CallByName(lokJob, "PrpRdcXmlError", CallType.Get) Is Nothing Then
			CType(lokJob, torvoDex.clsRdcEkiPdfKeuringsRapport).mtdWritePdfKeuringsrapport(parValues("file"))
		End If
		Return lokJob
	End Function

	Private Function mtdRdcPropertySet(ByVal parObject As Object, ByVal parName As String, ByVal parValue As String) As Boolean
		Dim lokFlags As Reflection.BindingFlags = Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase
		Dim lokProperty As Reflection.PropertyInfo = parObject.GetType.GetProperty(parName, lokFlags)
		' The exact name is tried first and the prp-prefixed one second, so both "referentie=" and
		' "prpreferentie=" work.
		If lokProperty Is Nothing Then lokProperty = parObject.GetType.GetProperty("prp" & parName, lokFlags)
		' "afkeurcode1" matches with the groups "afkeurcode" and "1". This route is tried only
		' when no plain property was found.
		Dim lokSlot As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(parName, "^(?:prp)?(\D+)(\d+)$", Text.RegularExpressions.RegexOptions.IgnoreCase)
		If lokProperty Is Nothing AndAlso lokSlot.Success Then
			' A numbered slot (afkeurcode1=...) of an indexed property such as prpAFKEURCODE(1 to 12).
			lokProperty = parObject.GetType.GetProperty("prp" & lokSlot.Groups(1).Value, lokFlags)
			' The slot form requires exactly one index parameter; otherwise False sends the name
			' on to the next target object.
			If lokProperty Is Nothing OrElse lokProperty.GetIndexParameters.Length <> 1 Then Return False
			' Slots have no enum handling; their values go through ChangeType only.
			lokProperty.SetValue(parObject, Convert.ChangeType(parValue, lokProperty.PropertyType, Globalization.CultureInfo.InvariantCulture), {CInt(lokSlot.Groups(2).Value)})
			Return True
		End If
		' Indexed and read-only properties are rejected, so a name like "afkeurcode" without a
		' number never sets a slot.
		If lokProperty Is Nothing OrElse Not lokProperty.CanWrite OrElse lokProperty.GetIndexParameters.Length > 0 Then Return False
		If lokProperty.PropertyType.IsEnum Then
			' Enum values are parsed by name ignoring case, or by their number.
			lokProperty.SetValue(parObject, [Enum].Parse(lokProperty.PropertyType, parValue, True), Nothing)
		Else
			lokProperty.SetValue(parObject, Convert.ChangeType(parValue, lokProperty.PropertyType, Globalization.CultureInfo.InvariantCulture), Nothing)
		End If
		Return True
	End Function

	''' <summary>Prints OK and each prpAntw* property of the job; a list as its count and its items.</summary>
	Private Sub mtdRdcAntwoordPrint(ByVal parJob As Object)
		Console.WriteLine("OK")
		Dim lokFlags As Reflection.BindingFlags = Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase
		For Each lokProperty As Reflection.PropertyInfo In parJob.GetType.GetProperties
			' Indexed properties are skipped here and reached only through their Count below.
			If Not lokProperty.Name.StartsWith("prpAntw", StringComparison.OrdinalIgnoreCase) OrElse lokProperty.GetIndexParameters.Length > 0 Then Continue For
			Dim lokWaarde As Object
			Try
				lokWaarde = lokProperty.GetValue(parJob, Nothing)
			Catch ex As Exception
				' A getter that throws is skipped without any output.
				Continue For
			End Try
			If TypeOf lokWaarde Is torvoDex.clsRdcXmlAntwAlgemeen Then
				' The general answer object is shown as its RDC number and reference joined by " /
				' ".
				lokWaarde = CType(lokWaarde, torvoDex.clsRdcXmlAntwAlgemeen).prpRDCNUMMER & " / " & CType(lokWaarde, torvoDex.clsRdcXmlAntwAlgemeen).prpREFERENTIE
			End If
			Console.WriteLine(lokProperty.Name & " = " & Convert.ToString(lokWaarde))
			' This suffix test is case-sensitive, unlike the prefix test above.
			If Not lokProperty.Name.EndsWith("Count") Then Continue For
			' The item method's name is the property name without "Count" and must take a single
			' Integer: prpAntwRegelCount leads to prpAntwRegel(Integer).
			Dim lokItem As Reflection.MethodInfo = parJob.GetType.GetMethod(lokProperty.Name.Substring(0, lokProperty.Name.Length - 5), lokFlags, Nothing, {GetType(Integer)}, Nothing)
			If lokItem Is Nothing Then Continue For
			' The count's value bounds the loop, and a count of 0 prints no items.
			For lokIndex As Integer = 0 To CInt(lokWaarde) - 1
				Console.WriteLine("  " & lokIndex & ": " & mtdRdcTekst(lokItem.Invoke(parJob, {lokIndex})))
			Next
		Next
	End Sub

	''' <summary>An item of a list: its text, or the prp properties of an answer object.</summary>
	Private Function mtdRdcTekst(ByVal parItem As Object) As String
		' Strings, numbers, dates and enums are IConvertible and print as text; Nothing prints as
		' "".
		If parItem Is Nothing OrElse TypeOf parItem Is IConvertible Then Return Convert.ToString(parItem)
		' Any other item prints as Name=value pairs of its non-indexed properties, in reflection
		' order.
		Return String.Join(", ", From lokProperty In parItem.GetType.GetProperties Where lokProperty.GetIndexParameters.Length = 0
								 Select lokProperty.Name & "=" & Convert.ToString(lokProperty.GetValue(parItem, Nothing)))
	End Function

#End Region

	' 012 mail
#Region "012 mail"

	''' <summary>The files given as database attachments to mailtekst, by attachment ID - 1: the suite's database.</summary>
	Private varMailTekstBestanden As New List(Of String)

	''' <summary>BackEnd mail: sends the files through SmtpMailer or ElektronischFactureren as the suite calls them, with
	''' the SMTP host, port and login given; test: the SMTP test of the settings.</summary>
	Private Function mtdMail(ByVal parArgs As String()) As Integer
		' Options are read from index 2, while mtdArgsPlain starts at 1, so the first plain
		' argument is the mode and the rest are files.
		Dim lokOpties As Dictionary(Of String, String) = mtdArgsNameValues(parArgs, 2)
		Dim lokBestanden As List(Of String) = mtdArgsPlain(parArgs)
		' Only the mode is required here; the number of files is checked per mode.
		If lokBestanden.Count < 1 Then
			Console.Error.WriteLine("mail simple|send|list|factuur|test host=.. port=.. [user=.. password=..] from=.. to=.. <file>...")
			Return 2
		End If
		Dim lokWijze As String = lokBestanden(0).ToLowerInvariant
		lokBestanden.RemoveAt(0)
		' The defaults are the local host and port 25, with no login.
		Dim lokHost As String = mtdOption(lokOpties, "host", "127.0.0.1")
		Dim lokPort As Integer = CInt(mtdOption(lokOpties, "port", "25"))
		Dim lokUser As String = mtdOption(lokOpties, "user", "")
		Dim lokPassword As String = mtdOption(lokOpties, "password", "")
		Dim lokVan As String = mtdOption(lokOpties, "from", "")
		Dim lokNaam As String = mtdOption(lokOpties, "naam", "Back end")
		Dim lokAan As String = mtdOption(lokOpties, "to", "")
		Dim lokCc As String = mtdOption(lokOpties, "cc", "")
		Dim lokBcc As String = mtdOption(lokOpties, "bcc", "")
		Dim lokOnderwerp As String = mtdOption(lokOpties, "subject", "")
		Dim lokBericht As String = mtdOption(lokOpties, "body", "")
		' pdf, xml and the standard attachments, which the suite joins with "/" (its paths are written with "\")
		Dim lokPdf As String = If(lokBestanden.Count > 0, lokBestanden(0), "")
		Dim lokXml As String = If(lokBestanden.Count > 1, lokBestanden(1), "")
		' The first file is the pdf and the second the xml. The rest get "/" replaced by "\" and
		' are joined with "/": "/t/c.txt /t/d.txt" becomes "\t\c.txt/\t\d.txt".
		Dim lokStandaard As String = If(lokBestanden.Count > 2, String.Join("/", lokBestanden.GetRange(2, lokBestanden.Count - 2).ConvertAll(Function(parBestand) parBestand.Replace("/", "\"))), "")
		Dim lokFactureren As New torvoDex.ElektronischFactureren
		Select Case lokWijze
			Case "simple"
				' simple sends at most one file, which is the one in the pdf slot.
				If lokBestanden.Count > 1 Then
					Console.Error.WriteLine("SimpleSendMail takes one file")
					Return 2
				End If
				Dim lokMailer As New torvoDex.SmtpMailer(lokHost, lokPort)
				' A login is set only when user= is given.
				If lokUser <> "" Then lokMailer.SmtpHostAndLoginset(lokHost, lokUser, lokPassword)
				lokMailer.AddressFrom = lokVan
				lokMailer.SimpleSendMail(lokAan, lokOnderwerp, lokBericht, lokPdf)
				Console.WriteLine("Sent")
			Case "send"
				' A non-empty bcc= also turns the bcc flag on.
				lokFactureren.SendMail(lokNaam, lokVan, lokAan, lokCc, lokPort, lokHost, lokUser, lokPassword, lokOnderwerp, lokBericht, lokPdf, lokXml, lokStandaard, lokBcc <> "", lokBcc)
				Console.WriteLine("Sent")
			Case "list"
				' list passes the files unsplit, with no pdf or xml roles.
				lokFactureren.SendMailAttachList(lokNaam, lokVan, lokAan, lokCc, lokPort, lokHost, lokUser, lokPassword, lokOnderwerp, lokBericht, lokBestanden, lokBcc <> "", lokBcc)
				Console.WriteLine("Sent")
			Case "factuur"
				Dim lokResultaat As Boolean = lokFactureren.MailFactuur(lokAan, lokCc, lokOnderwerp, lokPdf, lokXml, lokStandaard, lokBericht, lokVan, lokNaam, lokPort, lokHost, lokUser, lokPassword, lokBcc <> "", lokBcc)
				Console.WriteLine("Result: " & lokResultaat)
				Return If(lokResultaat, 0, 1)
			Case "test"
				Dim lokResultaat As Boolean = lokFactureren.TestSmtpServer(lokVan, lokNaam, lokPort, lokHost, lokUser, lokPassword)
				Console.WriteLine("Result: " & lokResultaat)
				Return If(lokResultaat, 0, 1)
			Case Else
				Console.Error.WriteLine("mail simple|send|list|factuur|test ...")
				Return 2
		End Select
		' simple, send and list return 0 whenever no exception was thrown.
		Return 0
	End Function

	''' <summary>BackEnd mailtekst: the message-template dialog with the given files as the template's attachments
	''' in the suite's database (fetched into the temp folder when opened); prints the text and attachments it gives back.</summary>
	Private Function mtdMailTekst(ByVal parArgs As String()) As Integer
		If parArgs.Length < 3 Then
			Console.Error.WriteLine("mailtekst <type-name> <text> [<file>...]")
			Return 2
		End If
		' Attachments are fetched into one fixed folder under the temp path.
		Dim lokMap As String = IO.Path.Combine(IO.Path.GetTempPath, "BackEnd-mailtekst")
		Dim lokForm As New torvoDex.EmailBerichtTekstMetBijlageForm
		AddHandler lokForm.evtOpenDatabaseAttachment, AddressOf mtdMailTekstBijlageOphalen
		' Files start at the fourth argument. Each file's ID is its 1-based place in
		' varMailTekstBestanden, so the first file gets ID 1 and the path
		' <temp>/BackEnd-mailtekst/1-<name>.
		For lokIndex As Integer = 3 To parArgs.Length - 1
			varMailTekstBestanden.Add(parArgs(lokIndex))
			lokForm.mtdAddAttachmentInDatabase(varMailTekstBestanden.Count, IO.Path.Combine(lokMap, varMailTekstBestanden.Count & "-" & IO.Path.GetFileName(parArgs(lokIndex))), IO.Path.GetFileName(parArgs(lokIndex)), CInt(FileLen(parArgs(lokIndex))))
		Next
		' The first argument after the command is the type name, and the second is the text.
		Dim lokResultaat As Boolean = lokForm.mtdShowDialog(parArgs(1), parArgs(2))
		Console.WriteLine("Result: " & lokResultaat)
		Console.WriteLine("Text: " & lokForm.prpBerichtTekst)
		For Each lokItem As torvoDex.clsAttachmentItem In lokForm.prpAttachmentItems
			Console.WriteLine("Attachment: ID=" & lokItem.prpAttachmentID & " File=" & lokItem.prpFileName & " Size=" & lokItem.prpFileSize & " Toegevoegd=" & lokItem.prpToegevoegd & " Verwijderd=" & lokItem.prpVerwijderd)
		Next
		Return If(lokResultaat, 0, 1)
	End Function

	''' <summary>The suite's part when the dialog opens a database attachment: the file is fetched to the path the dialog has for it.</summary>
	Private Sub mtdMailTekstBijlageOphalen(ByVal parAttachmetID As Integer, ByRef parAttachmentFile As String)
		' ID minus 1 indexes the list, and the path follows the same pattern used when the
		' attachment was added, so the file lands where the dialog expects it.
		Dim lokDoel As String = IO.Path.Combine(IO.Path.GetTempPath, "BackEnd-mailtekst", parAttachmetID & "-" & IO.Path.GetFileName(varMailTekstBestanden(parAttachmetID - 1)))
		' The folder is created when it is missing.
		IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(lokDoel))
		' An existing copy is overwritten, so opening the same attachment twice works.
		IO.File.Copy(varMailTekstBestanden(parAttachmetID - 1), lokDoel, True)
		' The path is handed back through the ByRef argument.
		parAttachmentFile = lokDoel
	End Sub

	''' <summary>BackEnd certificaat: frmCertificaatKeuze; the choice is handed on as the suite gets it (clsCertificaatKeuzeData).</summary>
	Private Function mtdCertificaat() As Integer
		Using lokForm As New torvoDex.frmCertificaatKeuze
			lokForm.ShowDialog()
			Dim lokKeuze As New torvoDex.clsCertificaatKeuzeData(lokForm.prpKeuze, lokForm.prpSerialNum)
			Console.WriteLine("Keuze: " & lokKeuze.prpNaam)
			Console.WriteLine("SerialNum: " & lokKeuze.prpSerieelNummer)
			' An empty serial number, meaning nothing was chosen, gives exit code 1.
			Return If(lokKeuze.prpSerieelNummer = "", 1, 0)
		End Using
	End Function

	''' <summary>BackEnd download &lt;url&gt; &lt;file&gt;: clsSimpleWebClient.getWebFile ("" or the error's message).</summary>
	Private Function mtdDownload(ByVal parArgs As String()) As Integer
		If parArgs.Length < 3 Then
			Console.Error.WriteLine("download <url> <file>")
			Return 2
		End If
		' An empty string means success; any other text is the error message.
		Dim lokFout As String = New torvoDex.clsSimpleWebClient().getWebFile(parArgs(1), parArgs(2))
		If lokFout <> "" Then
			Console.WriteLine("Error: " & lokFout)
			Return 1
		End If
		' The file's length is printed from the file written to disk.
		Console.WriteLine("Downloaded: " & parArgs(2) & " (" & FileLen(parArgs(2)) & " bytes)")
		Return 0
	End Function

#End Region

End Module
