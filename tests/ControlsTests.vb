Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports DorbeRel.ssDbToegang1000
Imports DorbeRel.ssNetwerk1000
Imports MySqlConnector

Public Class ControlsTests

	''' <summary>
	''' Each test gets its own temp folder and deletes it at its end.
	''' </summary>
	Private Shared Function mtdFolderMake() As String
		Dim lokFolder As String = Path.Combine(Path.GetTempPath, "BackEndControls" & Guid.NewGuid.ToString("N"))
		Directory.CreateDirectory(lokFolder)
		Return lokFolder
	End Function

	''' <summary>
	''' Returns the item texts in display order, which is how the sorting asserts read the list.
	''' </summary>
	Private Shared Function mtdNamesGet(ByVal parList As ListView) As String()
		Return parList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
	End Function

	<Fact>
	Public Sub FileListSortsEachColumnByValue()
		Dim lokFolder As String = mtdFolderMake()
		' Sizes and dates chosen so that their text sorts otherwise than their value.
		For Each lokFile As Tuple(Of String, Integer, Date) In {Tuple.Create("b", 9, #1/2/2020#), Tuple.Create("a", 1000, #2/1/2021 10:00:00 AM#), Tuple.Create("c", 10, #2/1/2021 9:00:00 AM#)}
			Dim lokName As String = Path.Combine(lokFolder, lokFile.Item1 & ".mdb")
			' Writes a file of Item2 bytes. The sizes 9, 1000 and 10 sort as text "10", "1000",
			' "9", but by value as 9, 10, 1000.
			File.WriteAllBytes(lokName, New Byte(lokFile.Item2 - 1) {})
			File.SetLastWriteTime(lokName, lokFile.Item3)
		Next
		' A file that fails the "*.mdb" pattern, so only the "*.*" call at the end should list it.
		File.WriteAllText(Path.Combine(lokFolder, "d.txt"), "")
		Using lokForm As New Form, lokList As New usrLvwFile
			lokForm.Controls.Add(lokList)
			lokForm.Show()
			' Ascending by file name gives a, b, c.
			lokList.mtdLvwFileDataSet(lokFolder, "*.mdb", usrLvwFile.enmLvwFileAttHide.encLvwFileAttHideNone, clsLvwFileSort.enmLvwFileSorteerMethode.encLvwFileSorteerOplopend, clsLvwFileSort.enmLvwFileKolom.encLvwFileKolomFileNaam)
			Assert.Equal({"a", "b", "c"}, mtdNamesGet(lokList))
			' Sorting on column 2 expects b, c, a, which is the value order of both the sizes and
			' the dates here. A second call on the same column flips it to descending, giving a,
			' c, b.
			lokList.mtdLvwSorteerKolom(2)
			Assert.Equal({"b", "c", "a"}, mtdNamesGet(lokList))
			lokList.mtdLvwSorteerKolom(2)
			Assert.Equal(clsLvwFileSort.enmLvwFileSorteerMethode.encLvwFileSorteerAflopend, lokList.prpLvwFileSorteerMethodeGet)
			Assert.Equal({"a", "c", "b"}, mtdNamesGet(lokList))
			lokList.mtdLvwFileDataSet(clsLvwFileSort.enmLvwFileSorteerMethode.encLvwFileSorteerOplopend, clsLvwFileSort.enmLvwFileKolom.encLvwFileKolomFileDateCreated)
			Assert.Equal({"b", "c", "a"}, mtdNamesGet(lokList))
			For Each lokItem As ListViewItem In lokList.Items
				lokItem.Selected = True
			Next
			' Selecting all three items sums their sizes: 9 + 1000 + 10 = 1019.
			Assert.Equal(1019L, lokList.prpLvwFileSelectedSizeGet)
			' b.mdb is first in the current order. The Replace makes the comparison independent of
			' the separator the control returns.
			Assert.Equal(Path.Combine(lokFolder, "b.mdb"), lokList.prpLvwFileSelectedArrayGet(0).Replace("\", "/"))
			lokList.mtdLvwFileDataSet("*.*")
			' With "*.*", d.txt joins the three .mdb files, giving four items.
			Assert.Equal(4, lokList.Items.Count)
		End Using
		Directory.Delete(lokFolder, True)
	End Sub

	<Fact>
	Public Sub FolderTreeExpandsToAFolderAndListsItsSubfolders()
		Dim lokFolder As String = mtdFolderMake()
		Directory.CreateDirectory(Path.Combine(lokFolder, "Beta"))
		Directory.CreateDirectory(Path.Combine(lokFolder, "Alfa", "Diep"))
		' A dot-named folder that the hidden-attribute setting is expected to leave out of the
		' listing.
		Directory.CreateDirectory(Path.Combine(lokFolder, ".verborgen"))
		Dim lokSelected As String = ""
		Using lokForm As New Form, lokTree As New usrTvwFolder
			lokForm.Controls.Add(lokTree)
			lokForm.Show()
			' Records the folder the tree reports; expanding to a folder is expected to select it
			' and raise this event.
			AddHandler lokTree.evtTvwFolderSelected, Sub(parFolder, parType) lokSelected = parFolder
			lokTree.mtdTvwFolderDataSet(usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupportNot, usrTvwFolder.enmTvwFolderAttHide.encTvwFolderAttHideHidden, usrTvwFolder.enmTvwSqlSupportAttach.encTvwSqlSupportAttachNot, Nothing)
			' The path is passed with a trailing backslash, and the node of its last folder is
			' expected back.
			Dim lokNode As TreeNode = lokTree.mtdTvwExpand(lokFolder & "\")
			Assert.NotNull(lokNode)
			Assert.Equal(Path.GetFileName(lokFolder), lokNode.Text)
			' The names are sorted before comparing, so the test does not depend on node order.
			' Diep is a grandchild and is not expected among them.
			Assert.Equal({"Alfa", "Beta"}, lokNode.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(t) t).ToArray)
			Assert.Equal(lokFolder & "\", lokSelected)
			Assert.True(lokTree.mtdTvwFolderExists(lokFolder))
		End Using
		' The type comes from the string alone: a plain path is a folder, a path after a server
		' prefix is an SQL folder, and a bare name is an SQL server.
		Assert.Equal(usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder, usrTvwFolder.mtdTvwFolderTypeGet("C:\Data"))
		Assert.Equal(usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlFolder, usrTvwFolder.mtdTvwFolderTypeGet("SRV\C:\Data"))
		Assert.Equal(usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer, usrTvwFolder.mtdTvwFolderTypeGet("SRV"))
		Directory.Delete(lokFolder, True)
	End Sub

	<Fact>
	Public Sub LoginSettingsAndRecentListGoThroughTheRegistry()
		Dim lokWritten As New clsDbLoginSettingsClass
		' The settings are written under a made-up server name, so the read-back below can
		' recognise them.
		lokWritten.mtdDbSQLLoginSettingsSetAndWriteNET("gebruiker", "geheim", "BACKENDTEST\SQL")
		Dim lokRead As New clsDbLoginSettings
		' A server with no stored settings reads back as False.
		Assert.False(lokRead.mtdDbSQLLoginSettingsFromRegistryReadNET("BACKENDTEST\NIETS"))
		' Passing Nothing is expected to read back the settings just written, with their server
		' name and the SQL type.
		Assert.True(lokRead.mtdDbSQLLoginSettingsFromRegistryRead(Nothing))
		Assert.Equal("BACKENDTEST\SQL", lokRead.prpDbtSQLServerNameGet)
		Assert.Equal(DorbeRel.quavoRix.enmDbType.encDbTypeSQL, lokRead.prpDbTypeGet)

		Using lokCmb As New usrCmbRecent
			' A unique key per run keeps lists from earlier runs out of the result. With 2 as the
			' third argument, two entries are expected back.
			lokCmb.mtdCmbRecentDataSet("BackEndTest" & Guid.NewGuid.ToString("N"), "Recent", 2, "", 1)
			For Each lokFolder As String In {"/a", "/b", "/A", "/c"}
				lokCmb.mtdCmbRecentStore(lokFolder)
			Next
			lokCmb.mtdCmbRecentFill()
			' The expected list is newest first, holds two entries and has /A in place of /a, so
			' entries that differ only in case count as one.
			Assert.Equal({"/c", "/A"}, lokCmb.Items.Cast(Of String).ToArray)
		End Using
	End Sub

	<Fact>
	Public Sub DatabaseBackupRestoresIntoAnotherDatabaseWithItsPassword()
		Dim lokLogin As New clsDbLoginSettingsClass
		Dim lokServer As String = New clsDbUtils().mtdSqlServerNameLocalGet()
		Assert.NotEqual("", lokServer)
		' Stores a login for the local server; the backup, restore and list calls below read it
		' through lokLogin.
		lokLogin.mtdDbSQLLoginSettingsSetAndWriteNET("backend", "backend", lokServer)
		Using lokConnection As New MySqlConnection("Server=127.0.0.1;User ID=backend;Password=backend;SslMode=None")
			lokConnection.Open()
			' Both databases are dropped first, so a rerun starts from the same state.
			For Each lokSql As String In {"DROP DATABASE IF EXISTS backendtest_bron", "DROP DATABASE IF EXISTS backendtest_doel", "CREATE DATABASE backendtest_bron",
										  "CREATE TABLE backendtest_bron.klant (naam VARCHAR(20))", "INSERT INTO backendtest_bron.klant VALUES ('Jansen')"}
				Call New MySqlCommand(lokSql, lokConnection).ExecuteNonQuery()
			Next
			Dim lokFile As String = Path.GetTempFileName
			Dim lokNet As clsNetMethods = New clsNetMethodsClass
			' The asserts treat an empty result as success and any text as an error message. The
			' backup is protected with a password that the restore must repeat.
			Assert.Equal("", lokNet.mtdNetSqlDatabaseBackup(lokLogin, "backendtest_bron", lokFile, "wacht"))
			' A restore with a different password must report an error.
			Assert.NotEqual("", lokNet.mtdNetSqlDatabaseRestore(lokLogin, lokFile, "backendtest_doel", "fout", "", ""))
			Assert.Equal("", lokNet.mtdNetSqlDatabaseRestore(lokLogin, lokFile, "backendtest_doel", "wacht", "", ""))
			' The row inserted into the source shows that the restore copied the table's data.
			Assert.Equal("Jansen", New MySqlCommand("SELECT naam FROM backendtest_doel.klant", lokConnection).ExecuteScalar())
			' Backing up a database that does not exist must report an error.
			Assert.NotEqual("", lokNet.mtdNetSqlDatabaseBackup(lokLogin, "backendtest_geen", lokFile, ""))
			File.Delete(lokFile)
		End Using

		' The list of the SQL server view and the name check of the rename dialog.
		Using lokForm As New Form, lokList As New usrLvwFile
			lokForm.Controls.Add(lokList)
			lokForm.Show()
			lokList.mtdLvwSqlDatabaseDataSet(lokServer, lokLogin)
			Assert.Contains("backendtest_doel", mtdNamesGet(lokList))
			' The server's own system database is expected to stay out of the list.
			Assert.DoesNotContain("mysql", mtdNamesGet(lokList))
			' Existing names match regardless of case, mysql counts as reserved, and an empty name
			' counts as missing.
			Assert.Equal(usrLvwFile.enmDatabaseName.encDatabaseNameExists, lokList.mtdLvwSQLDatabaseNameCheck("BACKENDTEST_DOEL"))
			Assert.Equal(usrLvwFile.enmDatabaseName.encDatabaseNameExistsNot, lokList.mtdLvwSQLDatabaseNameCheck("backendtest_nieuw"))
			Assert.Equal(usrLvwFile.enmDatabaseName.encDatabaseNameReserved, lokList.mtdLvwSQLDatabaseNameCheck("mysql"))
			Assert.Equal(usrLvwFile.enmDatabaseName.encDatabaseNameMissing, lokList.mtdLvwSQLDatabaseNameCheck(""))
		End Using
	End Sub

End Class
