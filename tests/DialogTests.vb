Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' xUnit creates a new instance for each test, so every test gets its own folder from the
''' constructor, and Dispose deletes it afterwards.
''' </summary>
Public Class DialogTests
	Implements IDisposable

	Private ReadOnly varFolder As String = Path.Combine(Path.GetTempPath(), "DialogTests" & Guid.NewGuid.ToString("N"))

	Public Sub New()
		' Creating Sub also creates varFolder itself. a.mdb and b.txt give the extension filter
		' one file to keep and one to drop.
		Directory.CreateDirectory(Path.Combine(varFolder, "Sub"))
		File.WriteAllText(Path.Combine(varFolder, "a.mdb"), "a")
		File.WriteAllText(Path.Combine(varFolder, "b.txt"), "b")
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		Directory.Delete(varFolder, True)
	End Sub

	''' <summary>
	''' Dialog settings shared by the tests: the folder to open in, a registry name for the dialog
	''' and fresh login settings that the SQL test fills in.
	''' </summary>
	Private Function mtdDataNew(ByVal parType As clsDlgFolder.enmDlgDialogType) As clsDlgFolder.vtpDlgClsData
		Dim lokData As New clsDlgFolder.vtpDlgClsData
		lokData.vtvDlgClsDataDialogType = parType
		lokData.vtvDlgClsDataFolderName = varFolder
		lokData.vtvDlgClsDataFolderRegistry = "BackEndDialogTests"
		lokData.vtvDlgDbLoginSettings = New DorbeRel.ssDbToegang1000.clsDbLoginSettingsClass
		Return lokData
	End Function

	Private Shared Function mtdCtl(Of T As Control)(ByVal parForm As Form, ByVal parName As String) As T
		' Searches all nested controls and takes the first match; a missing name throws on the (0)
		' index, which fails the test.
		Return CType(parForm.Controls.Find(parName, True)(0), T)
	End Function

	''' <summary>
	''' Runs parAction on the first open form of type T once it shows, from inside the modal loop that
	''' parOpen starts; a form still open afterwards is closed. Xvfb has no window manager, so the test
	''' activates the form as the window manager would.
	''' </summary>
	Private Shared Sub mtdModalRun(Of T As Form)(ByVal parOpen As Action, ByVal parAction As Action(Of T))
		Dim lokError As Exception = Nothing
		' A Windows Forms timer ticks on the UI thread, so it keeps firing inside the message loop
		' of the modal dialog that parOpen shows.
		Dim lokTimer As New Timer With {.Interval = 100}
		AddHandler lokTimer.Tick, Sub()
			                          Dim lokForm As T = Application.OpenForms.OfType(Of T).FirstOrDefault
			                          ' Polls every 100 ms until the form exists and is visible.
			                          If lokForm Is Nothing OrElse Not lokForm.Visible Then Return
			                          ' Stopped before acting, so a nested dialog opened by
			                          ' parAction cannot start a second run on the same form.
			                          lokTimer.Stop()
			                          Try
				                          ' OnActivated is protected, so it is raised through
				                          ' reflection.
				                          GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lokForm, {EventArgs.Empty})
				                          parAction(lokForm)
			                          Catch ex As Exception
				                          ' An exception thrown inside a Tick would reach the
				                          ' dialog's message loop rather than the test, so it is
				                          ' kept here and rethrown once parOpen returns.
				                          lokError = ex
			                          End Try
			                          ' Closing ends the modal loop, so parOpen returns even when
			                          ' parAction left the form open.
			                          If Not lokForm.IsDisposed AndAlso lokForm.Visible Then lokForm.Close()
		                          End Sub
		lokTimer.Start()
		parOpen()
		lokTimer.Dispose()
		If lokError IsNot Nothing Then Throw New Exception("in the dialog", lokError)
	End Sub

	<Fact>
	Public Sub FolderPickedInTheTreeComesBackWithOk()
		Dim lokDialog As New clsDlgFolder
		lokDialog.prpDlgClsDataSet = mtdDataNew(clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFolderSelect)
		mtdModalRun(Of frmDlgFolder)(AddressOf lokDialog.mtdDlgFormOpen,
			Sub(f)
				' Expanding to Sub selects it in the tree, and that selection is what OK returns.
				Assert.NotNull(mtdCtl(Of usrTvwFolder)(f, "usrTvwFolder1").mtdTvwExpand(Path.Combine(varFolder, "Sub")))
				mtdCtl(Of Button)(f, "usrBtnFolderOk").PerformClick()
			End Sub)
		Assert.Equal(clsDlgFolder.enmDlgResult.encDlgResultOk, lokDialog.prpDlgClsDataExtraGet.vtvDlgClsDataExtraResult)
		' The trailing backslash is trimmed because the tree reports folders with one.
		Assert.Equal(Path.Combine(varFolder, "Sub"), lokDialog.prpDlgClsDataGet.vtvDlgClsDataFolderName.TrimEnd("\"c))
		Assert.Equal(usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder, lokDialog.prpDlgClsDataGet.vtvDlgClsDataFolderSelectedType)
	End Sub

	<Fact>
	Public Sub CancelGivesTheCancelResult()
		Dim lokDialog As New clsDlgFolder
		lokDialog.prpDlgClsDataSet = mtdDataNew(clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFolderSelect)
		mtdModalRun(Of frmDlgFolder)(AddressOf lokDialog.mtdDlgFormOpen, Sub(f) mtdCtl(Of Button)(f, "usrBtnFolderAnnuleren").PerformClick())
		Assert.Equal(clsDlgFolder.enmDlgResult.encDlgResultCancelled, lokDialog.prpDlgClsDataExtraGet.vtvDlgClsDataExtraResult)
	End Sub

	''' <summary>
	''' File open: the pattern limits the list to the .mdb, F2 renames it (frmLvwFileName) and the
	''' renamed file picked in the list comes back.
	''' </summary>
	<Fact>
	Public Sub PatternLimitsTheListAndF2RenamesTheMdb()
		Dim lokData As clsDlgFolder.vtpDlgClsData = mtdDataNew(clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileOpen)
		lokData.vtvDlgClsDataExtEnable = True
		lokData.vtvDlgClsDataExtRange = "Administraties (*.mdb)|*.mdb"
		Dim lokDialog As New clsDlgFolder
		lokDialog.prpDlgClsDataSet = lokData
		Dim lokListed As String() = Nothing
		mtdModalRun(Of frmDlgFolder)(AddressOf lokDialog.mtdDlgFormOpen,
			Sub(f)
				Dim lokList As ListView = mtdCtl(Of ListView)(f, "usrLvwFile1")
				' Joins the name with the second column. Getting only "a.mdb" shows that name and
				' extension sit in separate columns and that b.txt was filtered out.
				lokListed = lokList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & i.SubItems(1).Text).ToArray
				lokList.Items(0).Selected = True
				' F2 opens the rename dialog modally, so it gets its own nested run from inside
				' this one.
				mtdModalRun(Of frmLvwFileName)(
					Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lokList, {New KeyEventArgs(Keys.F2)}),
					Sub(r)
						' Only the name is typed; the extension is expected to be kept, giving
						' c.mdb on disk.
						mtdCtl(Of TextBox)(r, "usrTxtFileNaam").Text = "c"
						mtdCtl(Of Button)(r, "usrBtnOk").PerformClick()
					End Sub)
				' Single fails unless the list was refreshed to hold exactly one item named c.
				lokList.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "c").Selected = True
				mtdCtl(Of Button)(f, "usrBtnFolderOk").PerformClick()
			End Sub)
		Assert.Equal({"a.mdb"}, lokListed)
		Assert.True(File.Exists(Path.Combine(varFolder, "c.mdb")))
		Assert.Equal(clsDlgFolder.enmDlgResult.encDlgResultOk, lokDialog.prpDlgClsDataExtraGet.vtvDlgClsDataExtraResult)
		' The result carries the name and the extension together.
		Assert.Equal("c.mdb", lokDialog.prpDlgClsDataGet.vtvDlgClsDataFileExtName)
	End Sub

	''' <summary>File save: a name whose extension differs from the filter's only in case keeps it as typed.</summary>
	<Fact>
	Public Sub SaveKeepsTheExtensionInAnyCase()
		Dim lokData As clsDlgFolder.vtpDlgClsData = mtdDataNew(clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileSave)
		lokData.vtvDlgClsDataExtEnable = True
		lokData.vtvDlgClsDataExtRange = "Administraties (*.mdb)|*.mdb"
		lokData.vtvDlgClsDataFileExtName = "brief.MDB"
		Dim lokDialog As New clsDlgFolder
		lokDialog.prpDlgClsDataSet = lokData
		' Confirms the prefilled name without any other input.
		mtdModalRun(Of frmDlgFolder)(AddressOf lokDialog.mtdDlgFormOpen, Sub(f) mtdCtl(Of Button)(f, "usrBtnFolderOk").PerformClick())
		Assert.Equal(clsDlgFolder.enmDlgResult.encDlgResultOk, lokDialog.prpDlgClsDataExtraGet.vtvDlgClsDataExtraResult)
		' The name is kept as typed; the filter's lowercase extension is not added to it.
		Assert.Equal("brief.MDB", lokDialog.prpDlgClsDataGet.vtvDlgClsDataFileExtName)
	End Sub

	''' <summary>
	''' File open with SQL support: the SQL-servers button expands the tree to this machine's SQL server
	''' (MariaDB, .ci/run), whose login is asked in frmSqlLoginSettings; a database picked in the list comes
	''' back with its server and the SQL type.
	''' </summary>
	<Fact>
	Public Sub SqlDatabaseChosenInTheTreeComesBackWithItsServer()
		' The dialog is expected to report the server under the upper-cased machine name.
		Dim lokServer As String = UCase(Environment.MachineName)
		' Removing any stored login for this server makes the dialog ask for one. The False
		' argument keeps the call from throwing when the key is absent.
		Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\FendaVel\v7\SQL\" & lokServer, False)
		Using lokConnection As New MySqlConnector.MySqlConnection("Server=127.0.0.1;User ID=backend;Password=backend;SslMode=None")
			lokConnection.Open()
			' IF NOT EXISTS lets reruns reuse the database.
			Call New MySqlConnector.MySqlCommand("CREATE DATABASE IF NOT EXISTS backendtest_dialoog", lokConnection).ExecuteNonQuery()
		End Using
		Dim lokData As clsDlgFolder.vtpDlgClsData = mtdDataNew(clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileOpen)
		lokData.vtvDlgClsDataSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupport
		Dim lokDialog As New clsDlgFolder
		lokDialog.prpDlgClsDataSet = lokData
		mtdModalRun(Of frmDlgFolder)(AddressOf lokDialog.mtdDlgFormOpen,
			Sub(f)
				' The SQL-servers button opens the login dialog modally, so this nested run fills
				' it in before the list is searched for the database.
				mtdModalRun(Of frmSqlLoginSettings)(AddressOf mtdCtl(Of Button)(f, "usrBtnSqlServers").PerformClick,
					Sub(r)
						' Picks the own-account option before the user name and password are
						' filled in and saved with Button1.
						mtdCtl(Of RadioButton)(r, "optSqlDefineAccount").Checked = True
						mtdCtl(Of TextBox)(r, "txtGebruikersnaam").Text = "backend"
						mtdCtl(Of TextBox)(r, "txtWachtwoord").Text = "backend"
						mtdCtl(Of Button)(r, "Button1").PerformClick()
					End Sub)
				mtdCtl(Of ListView)(f, "usrLvwFile1").Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "backendtest_dialoog").Selected = True
				mtdCtl(Of Button)(f, "usrBtnFolderOk").PerformClick()
			End Sub)
		Assert.Equal(clsDlgFolder.enmDlgResult.encDlgResultOk, lokDialog.prpDlgClsDataExtraGet.vtvDlgClsDataExtraResult)
		' For a database, the result names the server as the folder and the database as the file.
		Assert.Equal(usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer, lokDialog.prpDlgClsDataGet.vtvDlgClsDataFolderSelectedType)
		Assert.Equal(lokServer, lokDialog.prpDlgClsDataGet.vtvDlgClsDataFolderName)
		Assert.Equal("backendtest_dialoog", lokDialog.prpDlgClsDataGet.vtvDlgClsDataFileExtName)
		Assert.Equal(DorbeRel.quavoRix.enmDbType.encDbTypeSQL, lokDialog.prpDlgClsDataGet.vtvDlgDbLoginSettings.prpDbTypeGet)
	End Sub

	''' <summary>
	''' A login of the MariaDB test server (.ci/run) saved in frmSqlLoginSettings is read back by
	''' clsDbLoginSettings.
	''' </summary>
	<Fact>
	Public Sub SqlLoginSettingsSavesTheLogin()
		' Server and port are separated by a comma; the whole string is what the settings must
		' read back as the server name.
		Dim lokServer As String = "127.0.0.1,3306"
		Dim lokForm As New frmSqlLoginSettings
		lokForm.prpServerAdresSet = lokServer
		' The form is shown without a modal loop, so the test can drive its controls directly.
		lokForm.Show()
		mtdCtl(Of RadioButton)(lokForm, "optSqlDefineAccount").Checked = True
		mtdCtl(Of TextBox)(lokForm, "txtGebruikersnaam").Text = "backend"
		mtdCtl(Of TextBox)(lokForm, "txtWachtwoord").Text = "backend"
		mtdCtl(Of Button)(lokForm, "Button1").PerformClick()
		Assert.True(lokForm.prpSettingsSavedGet)
		Dim lokSettings As New DorbeRel.ssDbToegang1000.clsDbLoginSettings
		Assert.True(lokSettings.mtdDbSQLLoginSettingsFromRegistryReadNET(lokServer))
		Assert.Equal(DorbeRel.quavoRix.enmDbType.encDbTypeSQL, lokSettings.prpDbTypeGet)
		Assert.Equal(lokServer, lokSettings.prpDbtSQLServerNameGet)
	End Sub

End Class
