Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports DorbeRel.ssDbToegang1000
Imports MySqlConnector

''' <summary>
''' The backup wizard as the suite starts it: clsBupObject.vtpBupData filled, mtdBupFormOpen, and every page
''' advanced by the wizard's own buttons from a timer inside its modal loop; message boxes are answered Yes.
''' </summary>
Public Class BackupTests
	Implements IDisposable

	''' <summary>
	''' Each test instance gets its own temp root, named with a fresh GUID, so repeated or parallel
	''' runs never share files; Dispose deletes the whole tree.
	''' </summary>
	Private ReadOnly varFolder As String = Path.Combine(Path.GetTempPath(), "BackupTests" & Guid.NewGuid.ToString("N"))
	''' <summary>
	''' Source administrations live in adm, backups are written to bup (the folder stored in the
	''' registry by the constructor), and restores land in rest, the JET folder set in
	''' mtdAccessData.
	''' </summary>
	Private ReadOnly varAdmFolder As String = Path.Combine(varFolder, "adm")
	Private ReadOnly varBupFolder As String = Path.Combine(varFolder, "bup")
	Private ReadOnly varRestFolder As String = Path.Combine(varFolder, "rest")
	''' <summary>
	''' Texts of every message box the timer answers, collected over all wizard runs of one test;
	''' assertions append them to failure messages and one test searches them.
	''' </summary>
	Private ReadOnly varMessages As New List(Of String)

	Public Sub New()
		For Each lokFolder As String In {varAdmFolder, varBupFolder, varRestFolder}
			Directory.CreateDirectory(lokFolder)
		Next
		' A fixed seed gives the same random bytes on every run; the files are not real databases,
		' only content that a byte-for-byte comparison after restore can check.
		Dim lokRandom As New Random(6)
		For Each lokName As String In {"Admin1", "Admin2"}
			' A VB array bound is inclusive, so each file is 150001 bytes.
			Dim lokBytes(150000) As Byte
			lokRandom.NextBytes(lokBytes)
			File.WriteAllBytes(Path.Combine(varAdmFolder, lokName & ".mdb"), lokBytes)
		Next
		' Left behind by a wizard that did not close (its Closed event empties it).
		If Directory.Exists(Path.Combine(Path.GetTempPath(), "FendaVelBackup")) Then Directory.Delete(Path.Combine(Path.GetTempPath(), "FendaVelBackup"), True)
		' The backup folder the suite remembers from the last backup.
		clsMtdRegistry.mtdRegistryValueSet(clsMtdRegistry.enmBaseRegistryKey.encCUR_USER, "Software\FendaVel\v7\", "Folder\BackupBup\", "Folder", varBupFolder & "\")
	End Sub

	''' <summary>
	''' Recursive delete of the per-test root, including the backups and restored files the wizard
	''' wrote there.
	''' </summary>
	Public Sub Dispose() Implements IDisposable.Dispose
		Directory.Delete(varFolder, True)
	End Sub

#Region "Driving the wizard"

	''' <summary>
	''' Builds the wizard input for a folder of Access administrations; the JET folder of the login
	''' settings is varRestFolder, which is where mtdRestored later looks for restored files.
	''' </summary>
	Private Function mtdAccessData(ByVal parStartFase As String, ByVal parFolder As String, ByVal parName As String) As clsBupObject.vtpBupData
		Dim lokData As New clsBupObject.vtpBupData
		lokData.vtvBupDataFolderAdmi = parFolder & "\"
		lokData.vtvBupDataAdministratieNaam = parName
		lokData.vtvBupDataStartFase = parStartFase
		lokData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder
		lokData.vtvBupDbLoginSettings = New clsDbLoginSettings
		lokData.vtvBupDbLoginSettings.prpJETFolderSet = varRestFolder & "\"
		Return lokData
	End Function

	''' <summary>Opens the wizard; each tick runs the first step whose page shows, until it returns True.</summary>
	Private Function mtdWizardRun(ByVal parData As clsBupObject.vtpBupData, ByVal ParamArray parSteps() As Func(Of Form, Boolean)) As clsBupObject
		' The object gets its data before the form opens; mtdBupFormOpen returns only when the
		' wizard closes, so the result is read afterwards from this same object.
		Dim lokBupObject As New clsBupObject
		lokBupObject.mtdBupDataLetCom(parData)
		' Only the head of the queue is tried, and it is dequeued only when it returns True, so a
		' step whose page is not shown yet, or whose list is not filled yet, is retried on the
		' next tick.
		Dim lokSteps As New Queue(Of Func(Of Form, Boolean))(parSteps)
		' Past this 90-second deadline the tick closes the wizard, so mtdBupFormOpen returns and
		' the step-count assertion fails with the messages instead of the test hanging.
		Dim lokEnd As Date = Now.AddSeconds(90)
		' A Windows Forms timer ticks on the UI thread through the wizard's own message loop, so
		' the handler can touch controls directly.
		Dim lokTimer As New Timer With {.Interval = 150}
		AddHandler lokTimer.Tick, Sub()
			                          ' A message box is recognized by the runtime type name of an
			                          ' open form and handled before any step, because while it is
			                          ' open the wizard cannot go on.
			                          Dim lokMsgBox As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "MessageBoxForm")
			                          If lokMsgBox IsNot Nothing Then
				                          ' The text comes by reflection from a non-public
				                          ' instance field; GetField returns Nothing when no such
				                          ' field exists, and GetValue then throws.
				                          varMessages.Add(CStr(lokMsgBox.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(lokMsgBox)))
				                          ' Yes is preferred and OK accepted; a box with neither
				                          ' button is closed instead.
				                          Dim lokYes As Button = lokMsgBox.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes OrElse b.DialogResult = DialogResult.OK)
				                          If lokYes Is Nothing Then lokMsgBox.Close() Else lokYes.PerformClick()
				                          ' At most one box is answered per tick, and no step runs
				                          ' in that tick.
				                          Return
			                          End If
			                          ' Only a frmBackup counts as the wizard; before it shows,
			                          ' the tick does nothing.
			                          Dim lokWizard As Form = Application.OpenForms.OfType(Of frmBackup).FirstOrDefault
			                          If lokWizard Is Nothing Then Return
			                          If Now > lokEnd Then lokWizard.Close() : Return
			                          If lokSteps.Count > 0 AndAlso lokSteps.Peek()(lokWizard) Then lokSteps.Dequeue()
		                          End Sub
		' The timer must start before mtdBupFormOpen, because that call does not return until the
		' wizard is closed.
		lokTimer.Start()
		lokBupObject.mtdBupFormOpen()
		lokTimer.Dispose()
		' Fails when the wizard closed with steps left, for example after ending on an unexpected
		' page or at the deadline; the text gives the count left and every collected message.
		Assert.True(lokSteps.Count = 0, lokSteps.Count & " steps left; messages: " & String.Join(" | ", varMessages))
		Return lokBupObject
	End Function

	''' <summary>A step on the page of type T: parAction gets the page and returns True when done.</summary>
	Private Shared Function mtdOn(Of T As Control)(ByVal parAction As Func(Of Form, T, Boolean)) As Func(Of Form, Boolean)
		' Pages are looked up by type among the wizard's direct children only; while page T is not
		' one of them the step returns False and waits.
		Return Function(parWizard)
			       Dim lokPage As T = parWizard.Controls.OfType(Of T).FirstOrDefault
			       Return lokPage IsNot Nothing AndAlso parAction(parWizard, lokPage)
		       End Function
	End Function

	''' <summary>Clicks a wizard button when it is visible and enabled, after this tick (a message box it shows
	''' then runs its own loop, in which the next ticks answer it).</summary>
	Private Shared Function mtdClick(ByVal parForm As Control, ByVal parName As String) As Boolean
		' Find with True searches the whole control tree; indexing (0) throws when no control has
		' that name.
		Dim lokButton As Button = CType(parForm.Controls.Find(parName, True)(0), Button)
		If Not (lokButton.Visible AndAlso lokButton.Enabled) Then Return False
		' The click is posted with BeginInvoke so the tick handler returns first; a message box
		' raised by the click then runs its own loop, where later ticks answer it. True means
		' done, although the click has not run yet.
		parForm.BeginInvoke(New Action(AddressOf lokButton.PerformClick))
		Return True
	End Function

	''' <summary>
	''' Returns Object so callers can set Text or CheckedIndex by late binding without a cast, which
	''' the language allows only with Option Strict Off.
	''' </summary>
	Private Shared Function mtdFind(ByVal parParent As Control, ByVal parName As String) As Object
		Return parParent.Controls.Find(parName, True)(0)
	End Function

	Private Shared Function mtdNext(Of T As Control)() As Func(Of Form, Boolean)
		Return mtdOn(Of T)(Function(w, p) mtdClick(w, "btnVolgende"))
	End Function

	''' <summary>
	''' Used for the overview and result pages; after the result-page step the queue is empty and no
	''' further step closes the wizard.
	''' </summary>
	Private Shared Function mtdFinish(Of T As Control)() As Func(Of Form, Boolean)
		Return mtdOn(Of T)(Function(w, p) mtdClick(w, "btnVoltooien"))
	End Function

	''' <summary>Make a backup of the checked items of the source list, into the remembered backup folder.</summary>
	Private Function mtdBackupSteps(ByVal parPassword As String, ByVal parItems As Integer, ByVal ParamArray parAfterCompress() As Func(Of Form, Boolean)) As Func(Of Form, Boolean)()
		' Order of pages for a backup: the first page with its default choice, the source list,
		' the target folder with an optional password, the overview, then parAfterCompress, then
		' the result page.
		Dim lokSteps As New List(Of Func(Of Form, Boolean)) From {
			mtdNext(Of usrBupF0MakenOfTerugZetten)(),
			mtdOn(Of usrBupSelecteerBronBestand)(Function(w, p)
				                                     Dim lokList As ListView = CType(mtdFind(p, "LvwDataSelect"), ListView)
				                                     ' The list may fill after the page appears; waiting
				                                     ' for parItems rows avoids ticking a partial list,
				                                     ' e.g. 2 for the adm folder with Admin1 and Admin2.
				                                     If lokList.Items.Count < parItems Then Return False
				                                     For Each lokItem As ListViewItem In lokList.Items
					                                     lokItem.Checked = True
				                                     Next
				                                     Return mtdClick(w, "btnVolgende")
			                                     End Function),
			mtdOn(Of usrBupSelecteerDoelMap)(Function(w, p)
				                                 ' An empty password means no password, and the extra
				                                 ' options stay closed.
				                                 If parPassword <> "" Then
					                                 ' A direct PerformClick rather than mtdClick, since
					                                 ' the password fields it shows must exist before
					                                 ' their Text is set in this same tick.
					                                 CType(mtdFind(p, "btnExtraOpties"), Button).PerformClick()
					                                 mtdFind(p, "edtWachtwoord").Text = parPassword
					                                 mtdFind(p, "edtWachtwoordBevestig").Text = parPassword
				                                 End If
				                                 Return mtdClick(w, "btnVolgende")
			                                 End Function),
			mtdFinish(Of usrBupOverzicht)()}
		lokSteps.AddRange(parAfterCompress)
		lokSteps.Add(mtdFinish(Of usrBupResultaat)())
		Return lokSteps.ToArray
	End Function

	''' <summary>
	''' Reads the result stored in the object after the wizard closed; on failure the text shows the
	''' result, its error message and all message-box texts.
	''' </summary>
	Private Sub mtdAssertOk(ByVal parBupObject As clsBupObject)
		With parBupObject.prpBupDataExtraGet
			Assert.True(.vtvBupDataExtraResult = clsBupObject.enmBupResult.encBupResultOk, .vtvBupDataExtraResult.ToString & ": " & .vtvBupDataExtraErrMsg & " | " & String.Join(" | ", varMessages))
		End With
	End Sub

	Private Function mtdRestored(ByVal parName As String) As String
		' Single throws on zero or several matches, so each administration must be restored
		' exactly once per test.
		Return Directory.GetFiles(varRestFolder, parName & " - teruggezet *.mdb").Single
	End Function

#End Region

	''' <summary>
	''' Two administrations backed up with a password into one .ssb; restored from the
	''' choice page, where an unreadable backup and the wrong password keep Volgende disabled and the right
	''' one enables it; both come back byte for byte in the JET folder.
	''' </summary>
	<Fact>
	Public Sub AccessBackupWithPasswordRestoresIntoAnotherFolder()
		Dim lokMade As clsBupObject = mtdWizardRun(mtdAccessData("BACKUP", varAdmFolder, "Admin1.mdb"), mtdBackupSteps("geheim", 2))
		mtdAssertOk(lokMade)
		Dim lokBackup As String = Directory.GetFiles(varBupFolder, "*.ssb").Single

		' A zero-filled file of 1001 bytes with the .ssb extension, listed beside the real backup
		' as one that cannot be read.
		File.WriteAllBytes(Path.Combine(varBupFolder, "Kapot.ssb"), New Byte(1000) {})
		Dim lokWrongDisabled As Boolean = False
		Dim lokBrokenDisabled As Boolean = False
		Dim lokRestored As clsBupObject = mtdWizardRun(mtdAccessData("BACKUP", varAdmFolder, "Admin1.mdb"),
			mtdOn(Of usrBupF0MakenOfTerugZetten)(Function(w, p)
				                                     ' Option index 1 takes the wizard onto the restore
				                                     ' path; the backup steps keep the default.
				                                     mtdFind(p, "optBupMaken").CheckedIndex = 1
				                                     Return mtdClick(w, "btnVolgende")
			                                     End Function),
			mtdOn(Of usrBupSelecteerBronBestand)(Function(w, p)
				                                     Dim lokList As ListView = CType(mtdFind(p, "LvwDataSelect"), ListView)
				                                     ' The real backup is the .ssb item (second column)
				                                     ' that is not Kapot.
				                                     Dim lokItem As ListViewItem = lokList.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.SubItems(1).Text = ".ssb" AndAlso i.Text <> "Kapot")
				                                     Dim lokBroken As ListViewItem = lokList.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = "Kapot")
				                                     ' Both items must be listed before anything is
				                                     ' ticked, otherwise the step retries.
				                                     If lokItem Is Nothing OrElse lokBroken Is Nothing Then Return False
				                                     ' Order matters: with only the broken file ticked
				                                     ' the button state is recorded, then the wrong
				                                     ' password is typed with the real backup ticked, and
				                                     ' the right password last, so mtdClick finds
				                                     ' Volgende enabled.
				                                     lokBroken.Checked = True
				                                     ' Enabled is read right after the change in the same
				                                     ' tick; the captured flags are asserted only after
				                                     ' the wizard has closed.
				                                     lokBrokenDisabled = Not CType(mtdFind(w, "btnVolgende"), Button).Enabled
				                                     lokItem.Checked = True
				                                     mtdFind(p, "edtWachtwoord").Text = "fout"
				                                     lokWrongDisabled = Not CType(mtdFind(w, "btnVolgende"), Button).Enabled
				                                     mtdFind(p, "edtWachtwoord").Text = "geheim"
				                                     Return mtdClick(w, "btnVolgende")
			                                     End Function),
			mtdNext(Of usrBupF12AdminsInBackupSelect)(),
			mtdNext(Of usrBupSelecteerDoelMap)(),
			mtdFinish(Of usrBupOverzicht)(),
			mtdFinish(Of usrBupResultaat)())
		Assert.True(lokWrongDisabled)
		Assert.True(lokBrokenDisabled)
		mtdAssertOk(lokRestored)
		For Each lokName As String In {"Admin1", "Admin2"}
			' Each restored copy must equal its source byte for byte.
			Assert.Equal(File.ReadAllBytes(Path.Combine(varAdmFolder, lokName & ".mdb")), File.ReadAllBytes(mtdRestored(lokName)))
		Next
	End Sub

	''' <summary>
	''' Started at a backup of two administrations (DOEL), the wizard goes to the
	''' administrations; the one left unticked is not restored.
	''' </summary>
	<Fact>
	Public Sub DoelStartRestoresTheChosenAdministrationOfTwo()
		' No result assertion here; the Single on the next line fails unless exactly one .ssb was
		' written.
		mtdWizardRun(mtdAccessData("BACKUP", varAdmFolder, "Admin1.mdb"), mtdBackupSteps("", 2))
		Dim lokBackup As String = Path.GetFileName(Directory.GetFiles(varBupFolder, "*.ssb").Single)

		' A DOEL start gets the backup's folder and file name, and its first step waits on the
		' page listing the administrations in the backup.
		Dim lokRestored As clsBupObject = mtdWizardRun(mtdAccessData("DOEL", varBupFolder, lokBackup),
			mtdOn(Of usrBupF12AdminsInBackupSelect)(Function(w, p)
				                                        Dim lokList As ListView = CType(mtdFind(p, "LvwFrkAdmisSelect"), ListView)
				                                        If lokList.Items.Count < 2 Then Return False
				                                        ' Single throws unless exactly one listed name
				                                        ' starts with Admin2.
				                                        lokList.Items.Cast(Of ListViewItem).Single(Function(i) i.Text.StartsWith("Admin2")).Checked = False
				                                        Return mtdClick(w, "btnVolgende")
			                                        End Function),
			mtdNext(Of usrBupSelecteerDoelMap)(),
			mtdFinish(Of usrBupOverzicht)(),
			mtdFinish(Of usrBupResultaat)())
		mtdAssertOk(lokRestored)
		Assert.Equal(File.ReadAllBytes(Path.Combine(varAdmFolder, "Admin1.mdb")), File.ReadAllBytes(mtdRestored("Admin1")))
		Assert.Empty(Directory.GetFiles(varRestFolder, "Admin2*"))
	End Sub

	''' <summary>
	''' An older backup in the target folder brings the delete page; the chosen one is deleted
	''' (after the wizard's question) while the new backup is written.
	''' </summary>
	<Fact>
	Public Sub OldBackupChosenOnTheDeletePageIsDeleted()
		Dim lokOld As String = Path.Combine(varBupFolder, "Oud.ssb")
		' An older .ssb placed before the run, so the wizard shows the delete page.
		File.WriteAllBytes(lokOld, New Byte(1000) {})
		' The delete-page step is passed as parAfterCompress, so it runs between the overview and
		' result pages.
		Dim lokMade As clsBupObject = mtdWizardRun(mtdAccessData("BACKUP", varAdmFolder, "Admin1.mdb"), mtdBackupSteps("", 2,
			mtdOn(Of usrBupF6VerwijderenOudeBups)(Function(w, p)
				                                      Dim lokList As ListView = CType(mtdFind(p, "LvwBupDel"), ListView)
				                                      Dim lokItem As ListViewItem = lokList.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = "Oud")
				                                      If lokItem Is Nothing Then Return False
				                                      lokItem.Checked = True
				                                      Return mtdClick(w, "btnVolgende")
			                                      End Function)))
		mtdAssertOk(lokMade)
		Assert.False(File.Exists(lokOld))
		Assert.Single(Directory.GetFiles(varBupFolder, "*.ssb"))
		' The question before deleting is recognized by a word in its text, collected by the
		' timer.
		Assert.Contains(varMessages, Function(m) m.Contains("wissen"))
	End Sub

	''' <summary>
	''' A compress step that fails (an administration held open by another user) ends on the result page with
	''' its error, before the delete page: the older backup stays.
	''' </summary>
	<Fact>
	Public Sub FailedCompressEndsOnTheResultPageAndKeepsTheOldBackup()
		Dim lokOld As String = Path.Combine(varBupFolder, "Oud.ssb")
		File.WriteAllBytes(lokOld, New Byte(1000) {})
		Dim lokMade As clsBupObject
		' An exclusive handle on Admin2.mdb, held for the whole run and released after the wizard
		' closes, makes compressing that administration fail.
		Using New FileStream(Path.Combine(varAdmFolder, "Admin2.mdb"), FileMode.Open, FileAccess.ReadWrite, FileShare.None)
			lokMade = mtdWizardRun(mtdAccessData("BACKUP", varAdmFolder, "Admin1.mdb"), mtdBackupSteps("", 2))
		End Using
		With lokMade.prpBupDataExtraGet
			Assert.Equal(clsBupObject.enmBupResult.encBupResultError, .vtvBupDataExtraResult)
			' The exact error text is compared, leading dash included.
			Assert.Equal("- Het comprimeren van de gegevens is niet gelukt.", .vtvBupDataExtraErrMsg)
		End With
		Assert.True(File.Exists(lokOld))
	End Sub

	''' <summary>
	''' A database of the MariaDB test server (.ci/run) backed up into an .ssb, dropped, and
	''' restored from it under the same name with its rows.
	''' </summary>
	<Fact>
	Public Sub SqlDatabaseBackupRestoresUnderTheSameName()
		' The upper-cased machine name serves as the server node, both in the login settings and
		' as the source folder.
		Dim lokServer As String = UCase(Environment.MachineName)
		Dim lokDatabase As String = "bup006_" & Guid.NewGuid.ToString("N").Substring(0, 8)
		Dim lokLogin As New clsDbLoginSettings
		lokLogin.mtdDbSQLLoginSettingsSetAndWriteNET("backend", "backend", lokServer)
		Dim lokConnection As String = "Server=127.0.0.1;User ID=backend;Password=backend;SslMode=None"
		' An 8-character GUID suffix keeps databases of parallel runs apart; the table gets two
		' rows to check after the restore.
		mtdSql(lokConnection, "CREATE DATABASE " & lokDatabase, "CREATE TABLE " & lokDatabase & ".klant (nr INT, naam VARCHAR(20))", "INSERT INTO " & lokDatabase & ".klant VALUES (1, 'Jansen'), (2, 'De Vries')")
		Try
			Dim lokData As New clsBupObject.vtpBupData
			lokData.vtvBupDataFolderAdmi = lokServer
			lokData.vtvBupDataStartFase = "BACKUP"
			lokData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer
			lokData.vtvBupDataSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupport
			lokData.vtvBupDbLoginSettings = lokLogin
			' The standard steps are reused, but index 1, the source-list step, is replaced so
			' that only this test's database is ticked instead of every listed database.
			Dim lokSteps() As Func(Of Form, Boolean) = mtdBackupSteps("", 1)
			lokSteps(1) = mtdOn(Of usrBupSelecteerBronBestand)(Function(w, p)
				                                                   Dim lokItem As ListViewItem = CType(mtdFind(p, "LvwDataSelect"), ListView).Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = lokDatabase)
				                                                   If lokItem Is Nothing Then Return False
				                                                   lokItem.Checked = True
				                                                   Return mtdClick(w, "btnVolgende")
			                                                   End Function)
			Dim lokMade As clsBupObject = mtdWizardRun(lokData, lokSteps)
			mtdAssertOk(lokMade)
			mtdSql(lokConnection, "DROP DATABASE " & lokDatabase)

			' The same data object is switched to a restore: a DOEL start with the bup folder and
			' the file name of the single new .ssb.
			lokData.vtvBupDataFolderAdmi = varBupFolder & "\"
			lokData.vtvBupDataAdministratieNaam = Path.GetFileName(Directory.GetFiles(varBupFolder, "*.ssb").Single)
			lokData.vtvBupDataStartFase = "DOEL"
			Dim lokRestored As clsBupObject = mtdWizardRun(lokData, mtdNext(Of usrBupSelecteerDoelMap)(), mtdFinish(Of usrBupOverzicht)(), mtdFinish(Of usrBupResultaat)())
			mtdAssertOk(lokRestored)
			Using lokReader As New MySqlConnection(lokConnection)
				lokReader.Open()
				' GROUP_CONCAT ordered by nr turns both rows into one string, in a fixed order, to
				' compare.
				Using lokCommand As New MySqlCommand("SELECT GROUP_CONCAT(naam ORDER BY nr) FROM " & lokDatabase & ".klant", lokReader)
					Assert.Equal("Jansen,De Vries", CStr(lokCommand.ExecuteScalar()))
				End Using
			End Using
		Finally
			' Runs even when a step or assertion fails; IF EXISTS because the database is already
			' dropped whenever the restore did not run.
			mtdSql(lokConnection, "DROP DATABASE IF EXISTS " & lokDatabase)
		End Try
	End Sub

	''' <summary>
	''' One connection for all statements, run in the order given; an exception stops the rest.
	''' </summary>
	Private Shared Sub mtdSql(ByVal parConnection As String, ByVal ParamArray parStatements() As String)
		Using lokConnection As New MySqlConnection(parConnection)
			lokConnection.Open()
			For Each lokStatement As String In parStatements
				Using lokCommand As New MySqlCommand(lokStatement, lokConnection)
					lokCommand.ExecuteNonQuery()
				End Using
			Next
		End Using
	End Sub

End Class
