Imports System.IO
Imports System.Linq
Imports System.Windows.Forms

''' <summary>
''' 011 period exchange: the client wizard through clsPrdObject and the accountant wizard frmPrdFormAccnt, each
''' clicked through on a timer as a user does it.
''' </summary>
Public Class PeriodTests

	''' <summary>
	''' Each test gets its own folder and deletes it as its last statement.
	''' </summary>
	Private Shared Function mtdFolderMake() As String
		Dim lokFolder As String = Path.Combine(Path.GetTempPath, "BackEndPeriod" & Guid.NewGuid.ToString("N"))
		Directory.CreateDirectory(lokFolder)
		Return lokFolder
	End Function

	Private Shared Function mtdDatabaseMake(ByVal parFileName As String) As Byte()
		' lokBytes(80000) holds 80001 bytes; the fixed seed and the returned array let a test
		' compare a restored database byte for byte.
		Dim lokBytes(80000) As Byte
		Call New Random(11).NextBytes(lokBytes)
		File.WriteAllBytes(parFileName, lokBytes)
		Return lokBytes
	End Function

	''' <summary>The visible and enabled control of that name on an open form, or Nothing.</summary>
	Private Shared Function mtdControl(Of T As Control)(ByVal parName As String) As T
		' The first match over all open forms, nested controls included; requiring Visible and
		' Enabled makes a step wait until the wizard shows that page and allows the action.
		For Each lokForm As Form In Application.OpenForms
			For Each lokControl As Control In lokForm.Controls.Find(parName, True)
				If TypeOf lokControl Is T AndAlso lokControl.Visible AndAlso lokControl.Enabled Then Return DirectCast(lokControl, T)
			Next
		Next
		Return Nothing
	End Function

	Private Shared Function mtdClick(ByVal parName As String) As Boolean
		Dim lokButton As Button = mtdControl(Of Button)(parName)
		' False makes mtdRun try the same step again on its next tick.
		If lokButton Is Nothing Then Return False
		lokButton.PerformClick()
		Return True
	End Function

	Private Shared Function mtdType(ByVal parName As String, ByVal parText As String) As Boolean
		Dim lokBox As TextBox = mtdControl(Of TextBox)(parName)
		If lokBox Is Nothing Then Return False
		lokBox.Text = parText
		Return True
	End Function

	''' <summary>Clicks option parIndex of the wizard's choice of action.</summary>
	Private Shared Function mtdOption(ByVal parIndex As Integer) As Boolean
		Dim lokSet As Control = mtdControl(Of Control)("optKeuze")
		If lokSet Is Nothing Then Return False
		' The index picks a child of the option container in the order of its Controls collection;
		' the cast throws if that child is not a RadioButton.
		DirectCast(lokSet.Controls(parIndex), RadioButton).PerformClick()
		Return True
	End Function

	''' <summary>Opens the wizard with parOpen and runs the steps on a timer, one after the other: a step returns True
	''' when it could act. A wizard that gets stuck is closed after 20 seconds.</summary>
	Private Shared Sub mtdRun(ByVal parOpen As Action, ByVal ParamArray parSteps() As Func(Of Boolean))
		' The timer has to start before parOpen, because parOpen blocks in a modal dialog; every
		' 100 ms a tick tries the current step and moves on only when it returns True. Once all
		' steps have run the ticks do nothing further until the wizard closes or the deadline
		' closes it.
		Dim lokStep As Integer = 0
		Dim lokEnd As Date = Now.AddSeconds(20)
		Using lokTimer As New Timer With {.Interval = 100}
			AddHandler lokTimer.Tick, Sub()
										  If lokStep < parSteps.Length AndAlso parSteps(lokStep)() Then lokStep += 1
										  If Now > lokEnd Then
											  ' The open forms are copied into a list first,
											  ' because closing a form changes
											  ' Application.OpenForms while it is being walked.
											  For Each lokForm As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
												  lokForm.Close()
											  Next
										  End If
									  End Sub
			lokTimer.Start()
			parOpen()
		End Using
		' A wizard closed at the deadline fails here, since lokStep then stays below the number of
		' steps.
		Assert.Equal(parSteps.Length, lokStep)
	End Sub

	''' <summary>
	''' The export code and id match those the accountant export writes, and the program version is
	''' above the minimum exchange version.
	''' </summary>
	Private Shared Function mtdClientData(ByVal parAction As clsPrdObject.enmPrdAction) As clsPrdObject.vtpPrdData
		Dim lokData As New clsPrdObject.vtpPrdData
		With lokData
			.vtvPrdDataAction = parAction
			.vtvPrdKlantHeeftBoek = True
			.vtvPrdDataProgrammaVersie = 21005003
			.vtvPrdDataMinVersieUitwisseling = 21005000
			.vtvPrdDataExportCode = "ABC123"
			.vtvPrdDataExportId = 7
			.vtvPrdDataExportDatum = #7/1/2026#
			.vtvPrdDataExportDatumTotEnMet = #6/30/2026#
			.vtvPrdDataExportDatumOpgeheven = #1/1/1900#
			.vtvPrdDataExportHandmatigeBlokkeerDatum = #1/1/1900#
			.vtvPrdDataImportDatum = #1/1/1900#
			.vtvPrdDataImportDatumTotEnMet = #1/1/1900#
			.vtvPrdDataImportFoutmelding = ""
		End With
		Return lokData
	End Function

	''' <summary>The accountant wizard as the suite opens it; gives back what evtFormClosed hands over.</summary>
	Private Shared Function mtdAccountantRun(ByVal parData As clsPrdObjectAccnt.vtpPrdDataAccnt, ByVal ParamArray parSteps() As Func(Of Boolean)) As Tuple(Of clsPrdObjectAccnt.vtpPrdDataAccnt, clsPrdObjectAccnt.vtpPrdDataExtraAccnt)
		Dim lokResult As Tuple(Of clsPrdObjectAccnt.vtpPrdDataAccnt, clsPrdObjectAccnt.vtpPrdDataExtraAccnt) = Nothing
		Using lokForm As New frmPrdFormAccnt
			' lokResult stays Nothing if the form never raises evtFormClosed, and callers then
			' fail on .Item1 or .Item2.
			AddHandler lokForm.evtFormClosed, Sub(parGet, parExtra) lokResult = Tuple.Create(parGet, parExtra)
			lokForm.prpPrdDataAccntSet = parData
			' The lambda discards ShowDialog's result so the call fits the Action that mtdRun
			' takes.
			mtdRun(Sub() lokForm.ShowDialog(), parSteps)
		End Using
		Return lokResult
	End Function

	''' <summary>The accountant writes the checked administration parAdmin into parFolder with a password.</summary>
	Private Shared Function mtdAccountantExport(ByVal parAdmin As String, ByVal parFolder As String) As Tuple(Of clsPrdObjectAccnt.vtpPrdDataAccnt, clsPrdObjectAccnt.vtpPrdDataExtraAccnt)
		' The folder goes into the registry before the wizard opens, since the wizard is opened,
		' driven and closed inside mtdRun.
		Call New clsPrdObject().mtdPrdDataWritePeriodeMapToRegistry(parFolder)
		Dim lokData As New clsPrdObjectAccnt.vtpPrdDataAccnt
		With lokData
			.vtvPrdDataAccntVorgAction = clsPrdObjectAccnt.enmPrdActionAccnt.encPrdActionAccntExport
			.vtvPrdDataAccntFolderFileExtName = parAdmin
			.vtvPrdDataAccntExportCode = "ABC123"
			.vtvPrdDataAccntExportId = 7
			.vtvPrdDataAccntExportDatum = #7/10/2026#
			.vtvPrdDataAccntExportDatumTotEnMet = #6/30/2026#
			.vtvPrdDataAccntMinVersieUitwisseling = 21005000
		End With
		' The password is typed twice, in the entry box and in the confirmation box as spelled in
		' the form, before moving on; the importing tests later enter "acc".
		Return mtdAccountantRun(lokData, Function() mtdType("usrTxtWachtwoord", "acc"), Function() mtdType("ustTxtBevestiging", "acc"),
								Function() mtdClick("usrBtnPrdWrite1ToWrite2"), Function() mtdClick("usrBtnWrite4Ok"))
	End Function

	<Fact>
	Public Sub ClientExportIsReadBackByTheAccountant()
		Dim lokFolder As String = mtdFolderMake()
		Dim lokExport As String = Directory.CreateDirectory(Path.Combine(lokFolder, "export")).FullName
		Dim lokAdmin As String = Directory.CreateDirectory(Path.Combine(lokFolder, "admin")).FullName
		Dim lokBytes As Byte() = mtdDatabaseMake(Path.Combine(lokFolder, "Bedrijf - Uitwisseling 7.mdb"))

		' Pass 2: the suite has prepared the temp database and gives the choices of pass 1.
		Dim lokData As clsPrdObject.vtpPrdData = mtdClientData(clsPrdObject.enmPrdAction.encPrdActionExportDeelB)
		lokData.vtvPrdDataExportBronTempFolderFileExtName = Path.Combine(lokFolder, "Bedrijf - Uitwisseling 7.mdb")
		lokData.vtvPrdDataExportDoelFolderName = lokExport
		lokData.vtvPrdDataExportZipWachtwoord = "geheim"
		Dim lokObject As New clsPrdObject
		lokObject.prpPrdDataSet = lokData
		' The result page relabels Voltooien as Sluiten.
		mtdRun(AddressOf lokObject.mtdPrdFormOpen, Function() mtdControl(Of Button)("btnVoltooien")?.Text = "&Sluiten" AndAlso mtdClick("btnVoltooien"))
		Assert.Equal(clsPrdObject.enmPrdResult.encPrdResultOk, lokObject.prpPrdDataExtraGet.vtvPrdDataExtraResult)
		Assert.True(File.Exists(Path.Combine(lokExport, "Bedrijf - Uitwisseling 7.ssc")))

		' The accountant reads it into the administration folder; the header the client wrote comes back split.
		lokObject.mtdPrdDataWritePeriodeMapToRegistry(lokExport)
		Dim lokAccnt As New clsPrdObjectAccnt.vtpPrdDataAccnt
		lokAccnt.vtvPrdDataAccntVorgAction = clsPrdObjectAccnt.enmPrdActionAccnt.encPrdActionAccntImport
		lokAccnt.vtvPrdDataAccntFolderAdmi = lokAdmin
		Dim lokResult = mtdAccountantRun(lokAccnt, Function() mtdType("usrTxtWachtwoord", "geheim"), Function() mtdClick("usrBtnPrdRead1ToRead2Of3"),
										 Function() mtdClick("usrBtnPrdRead2ToRead3"), Function() mtdClick("usrBtnRead4Ok"))
		Assert.Equal(clsPrdObjectAccnt.enmPrdResultAccnt.encPrdResultAccntOk, lokResult.Item2.vtvPrdDataExtraAccntResult)
		Dim lokRestored As String = Path.Combine(lokAdmin, "Bedrijf - Uitwisseling 7.mdb")
		' The returned path may hold backslashes, so it is normalised before comparing it with the
		' Path.Combine result.
		Assert.Equal(lokRestored, lokResult.Item1.vtvPrdDataAccntFolderFileExtName.Replace("\", "/"))
		Assert.Equal(lokBytes, File.ReadAllBytes(lokRestored))
		' These values come from the client's file header, not from lokAccnt, which sets none of
		' them.
		With lokResult.Item1
			Assert.Equal("ABC123", .vtvPrdDataAccntExportCode)
			Assert.Equal(7, .vtvPrdDataAccntExportId)
			Assert.Equal(#7/1/2026#, .vtvPrdDataAccntExportDatum)
			Assert.Equal(#6/30/2026#, .vtvPrdDataAccntExportDatumTotEnMet)
			Assert.Equal(21005000, .vtvPrdDataAccntMinVersieUitwisseling)
		End With
		Directory.Delete(lokFolder, True)
	End Sub

	<Fact>
	Public Sub ExportThatCannotBeCompressedShowsWhyAndEndsInError()
		Dim lokFolder As String = mtdFolderMake()
		Dim lokData As clsPrdObject.vtpPrdData = mtdClientData(clsPrdObject.enmPrdAction.encPrdActionExportDeelB)
		' The temporary source database is never written, so the compression step has nothing to
		' read.
		lokData.vtvPrdDataExportBronTempFolderFileExtName = Path.Combine(lokFolder, "Bedrijf - Uitwisseling 7.mdb")
		lokData.vtvPrdDataExportDoelFolderName = lokFolder
		Dim lokObject As New clsPrdObject
		lokObject.prpPrdDataSet = lokData
		Dim lokMelding As String = Nothing
		' The zip step reports the missing file in a message box first.
		mtdRun(AddressOf lokObject.mtdPrdFormOpen,
			   Function()
				   ' The message box is found by its form type's name, as that type is not
				   ' reachable here; closing it lets the wizard go on to its error page.
				   Dim lokBox As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(parForm) parForm.GetType.Name = "MessageBoxForm")
				   lokBox?.Close()
				   Return lokBox IsNot Nothing
			   End Function,
			   Function()
				   lokMelding = mtdControl(Of Control)("lblFoutmelding")?.Text
				   ' The label's text is kept before the click, so the asserts can compare it with
				   ' the error text the object hands back.
				   Return lokMelding IsNot Nothing AndAlso mtdClick("btnVoltooien")
			   End Function)
		Assert.Equal("Het comprimeren van de gegevens is niet gelukt", lokMelding)
		Assert.Equal(clsPrdObject.enmPrdResult.encPrdResultError, lokObject.prpPrdDataExtraGet.vtvPrdDataExtraResult)
		Assert.Equal(lokMelding, lokObject.prpPrdDataExtraGet.vtvPrdDataExtraErrMsg)
		' A failed compression must leave no output file behind in the target folder.
		Assert.Empty(Directory.GetFiles(lokFolder))
		Directory.Delete(lokFolder, True)
	End Sub

	<Fact>
	Public Sub AccountantExportIsImportedByTheClient()
		Dim lokFolder As String = mtdFolderMake()
		Dim lokBytes As Byte() = mtdDatabaseMake(Path.Combine(lokFolder, "Bedrijf - Uitwisseling 7.mdb"))
		Dim lokResult = mtdAccountantExport(Path.Combine(lokFolder, "Bedrijf - Uitwisseling 7.mdb"), lokFolder)
		Assert.Equal(clsPrdObjectAccnt.enmPrdResultAccnt.encPrdResultAccntOk, lokResult.Item2.vtvPrdDataExtraAccntResult)
		' For this source the output file is named "Bedrijf gecontroleerd.ssa", next to the source
		' database.
		Assert.True(File.Exists(Path.Combine(lokFolder, "Bedrijf gecontroleerd.ssa")))

		' Pass 1: the client chooses the import, the file and its password.
		Dim lokObject As New clsPrdObject
		lokObject.prpPrdDataSet = mtdClientData(clsPrdObject.enmPrdAction.encPrdActionGeen)
		mtdRun(AddressOf lokObject.mtdPrdFormOpen, Function() mtdOption(1), Function() mtdClick("btnVolgende"),
			   Function()
				   Dim lokList As ListView = mtdControl(Of ListView)("LvwDataSelect")
				   ' The list may still be empty when the page appears; returning False retries on
				   ' the next tick.
				   If lokList Is Nothing OrElse lokList.Items.Count = 0 Then Return False
				   lokList.Items(0).Checked = True
				   Return True
			   End Function,
			   Function() mtdType("edtWachtwoord", "acc"), Function() mtdClick("btnVolgende"), Function() mtdClick("btnVoltooien"))
		With lokObject.prpPrdDataGet
			Assert.Equal(clsPrdObject.enmPrdResult.encPrdResultOk, lokObject.prpPrdDataExtraGet.vtvPrdDataExtraResult)
			Assert.Equal(clsPrdObject.enmPrdAction.encPrdActionImport, .vtvPrdDataAction)
			Assert.Equal(lokBytes, File.ReadAllBytes(.vtvPrdDataImportFolderFileExtName))
			' The export date is taken over from the accountant's file and replaces the one the
			' client data started with.
			Assert.Equal(#7/10/2026#, .vtvPrdDataExportDatum)
			File.Delete(.vtvPrdDataImportFolderFileExtName)
		End With
		Directory.Delete(lokFolder, True)
	End Sub

	''' <summary>The last of two files checked, then a subfolder with one file chosen and that file checked: the
	''' import goes on with it.</summary>
	<Fact>
	Public Sub ImportFromAFolderWithFewerFilesThanTheFirst()
		Dim lokFolder As String = mtdFolderMake()
		Dim lokBytes As Byte() = mtdDatabaseMake(Path.Combine(lokFolder, "Bedrijf - Uitwisseling 7.mdb"))
		mtdAccountantExport(Path.Combine(lokFolder, "Bedrijf - Uitwisseling 7.mdb"), lokFolder)
		Dim lokSub As String = Directory.CreateDirectory(Path.Combine(lokFolder, "Ander")).FullName
		' One copy stays beside the original, so the main folder lists two files and the subfolder
		' only one.
		File.Copy(Path.Combine(lokFolder, "Bedrijf gecontroleerd.ssa"), Path.Combine(lokFolder, "Kopie gecontroleerd.ssa"))
		File.Copy(Path.Combine(lokFolder, "Bedrijf gecontroleerd.ssa"), Path.Combine(lokSub, "Bedrijf gecontroleerd.ssa"))

		Dim lokObject As New clsPrdObject
		lokObject.prpPrdDataSet = mtdClientData(clsPrdObject.enmPrdAction.encPrdActionGeen)
		mtdRun(AddressOf lokObject.mtdPrdFormOpen, Function() mtdOption(1), Function() mtdClick("btnVolgende"),
			   Function()
				   Dim lokList As ListView = mtdControl(Of ListView)("LvwDataSelect")
				   ' Two items are needed before the second can be checked; expanding to the
				   ' subfolder then makes the list show that folder's files.
				   If lokList Is Nothing OrElse lokList.Items.Count < 2 Then Return False
				   lokList.Items(1).Checked = True
				   mtdControl(Of usrTvwFolder)("tvwFolderSelect").mtdTvwExpand(lokSub)
				   Return True
			   End Function,
			   Function()
				   Dim lokList As ListView = mtdControl(Of ListView)("LvwDataSelect")
				   ' Waiting for exactly one item makes sure the list reloaded for the subfolder,
				   ' so checking item 0 cannot hit a stale entry from the first folder.
				   If lokList.Items.Count <> 1 Then Return False
				   lokList.Items(0).Checked = True
				   Return True
			   End Function,
			   Function() mtdType("edtWachtwoord", "acc"), Function() mtdClick("btnVolgende"), Function() mtdClick("btnVoltooien"))
		Assert.Equal(clsPrdObject.enmPrdResult.encPrdResultOk, lokObject.prpPrdDataExtraGet.vtvPrdDataExtraResult)
		Assert.Equal(lokBytes, File.ReadAllBytes(lokObject.prpPrdDataGet.vtvPrdDataImportFolderFileExtName))
		File.Delete(lokObject.prpPrdDataGet.vtvPrdDataImportFolderFileExtName)
		Directory.Delete(lokFolder, True)
	End Sub

	<Fact>
	Public Sub ImportRefusesAWrongPasswordAndATooOldProgram()
		Dim lokFolder As String = mtdFolderMake()
		mtdDatabaseMake(Path.Combine(lokFolder, "Bedrijf - Uitwisseling 7.mdb"))
		mtdAccountantExport(Path.Combine(lokFolder, "Bedrijf - Uitwisseling 7.mdb"), lokFolder)

		Dim lokSeen As New List(Of String)
		Dim lokCheck As Func(Of Boolean) = Function()
											   Dim lokLabel As Control = mtdControl(Of Control)("lblSelectieMelding")
											   If lokLabel Is Nothing Then Return False
											   ' The record is the message text plus whether a
											   ' visible, enabled Volgende button exists, written
											   ' as "True" or "False".
											   lokSeen.Add(lokLabel.Text & "|" & (mtdControl(Of Button)("btnVolgende") IsNot Nothing).ToString)
											   Return True
										   End Function
		Dim lokCheckItem As Func(Of Boolean) = Function()
												   Dim lokList As ListView = mtdControl(Of ListView)("LvwDataSelect")
												   If lokList Is Nothing OrElse lokList.Items.Count = 0 Then Return False
												   lokList.Items(0).Checked = True
												   Return True
											   End Function
		Dim lokData As clsPrdObject.vtpPrdData = mtdClientData(clsPrdObject.enmPrdAction.encPrdActionGeen)
		Dim lokObject As New clsPrdObject
		lokObject.prpPrdDataSet = lokData
		mtdRun(AddressOf lokObject.mtdPrdFormOpen, Function() mtdOption(1), Function() mtdClick("btnVolgende"), lokCheckItem,
			   Function() mtdType("edtWachtwoord", "fout"), lokCheck, Function() mtdClick("btnAnnuleren"))
		' The same object and data are reused with the program version lowered to 21004000, below
		' the 21005000 minimum the accountant export writes.
		lokData.vtvPrdDataProgrammaVersie = 21004000
		lokObject.prpPrdDataSet = lokData
		mtdRun(AddressOf lokObject.mtdPrdFormOpen, Function() mtdOption(1), Function() mtdClick("btnVolgende"), lokCheckItem,
			   Function() mtdType("edtWachtwoord", "acc"), lokCheck, Function() mtdClick("btnAnnuleren"))
		' Both runs must show their refusal with Volgende unavailable, so neither import can go
		' on.
		Assert.Equal({"Wachtwoord onjuist|False", "Om de gecontroleerde periode in te kunnen lezen dient u minimaal FendaVel v5.00 te installeren.|False"}, lokSeen.ToArray)
		' The object keeps the outcome of the last run, the cancelled second wizard.
		Assert.Equal(clsPrdObject.enmPrdResult.encPrdResultCancelled, lokObject.prpPrdDataExtraGet.vtvPrdDataExtraResult)
		Directory.Delete(lokFolder, True)
	End Sub

	<Fact>
	Public Sub PassOneGivesBackTheCancelledLastExportOnceTheWarningIsRead()
		Dim lokData As clsPrdObject.vtpPrdData = mtdClientData(clsPrdObject.enmPrdAction.encPrdActionGeen)
		lokData.vtvPrdIsHerExport = True
		Dim lokObject As New clsPrdObject
		lokObject.prpPrdDataSet = lokData
		Dim lokVoltooienBefore As Boolean = True
		mtdRun(AddressOf lokObject.mtdPrdFormOpen, Function() mtdOption(4), Function() mtdClick("btnVolgende"),
			   Function()
				   Dim lokCheck As CheckBox = mtdControl(Of CheckBox)("chkWaarschuwingGelezen")
				   If lokCheck Is Nothing Then Return False
				   ' Whether Voltooien is available is recorded before the warning box is ticked;
				   ' the test expects it unavailable until then.
				   lokVoltooienBefore = mtdControl(Of Button)("btnVoltooien") IsNot Nothing
				   lokCheck.Checked = True
				   Return True
			   End Function,
			   Function() mtdClick("btnVoltooien"))
		Assert.False(lokVoltooienBefore)
		' With the re-export flag set, option 4 makes the action come back as
		' encPrdExportOpheffen.
		Assert.Equal(clsPrdObject.enmPrdAction.encPrdExportOpheffen, lokObject.prpPrdDataGet.vtvPrdDataAction)
		Assert.Equal(clsPrdObject.enmPrdResult.encPrdResultOk, lokObject.prpPrdDataExtraGet.vtvPrdDataExtraResult)
	End Sub

End Class
