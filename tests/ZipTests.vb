Imports System.IO
Imports System.Linq
Imports System.Windows.Forms

Public Class ZipTests
	Implements IDisposable

	''' <summary>
	''' Each test instance gets its own folder. The constructor creates it, and Dispose, which xUnit
	''' calls after each test, deletes it with its contents.
	''' </summary>
	Private varFolder As String = Path.Combine(Path.GetTempPath, "ZipTests" & Guid.NewGuid.ToString("N"))
	''' <summary>
	''' Holds the texts of the boxes closed by mtdMsgBoxAnswer, in the order they appeared.
	''' </summary>
	Private varMessages As New List(Of String)

	Public Sub New()
		Directory.CreateDirectory(varFolder)
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		Directory.Delete(varFolder, True)
	End Sub

	Private Function mtdFileMake(ByVal parName As String, ByVal parLines As Integer) As String
		Dim lokFile As String = Path.Combine(varFolder, parName)
		' Writes lines regel 1 to regel N. 20000 lines make a file big enough for several progress
		' events and a real size gain.
		File.WriteAllLines(lokFile, Enumerable.Range(1, parLines).Select(Function(parIndex) "regel " & parIndex))
		Return lokFile
	End Function

	''' <summary>Answers clsZipFile's message boxes as a user would, keeping their text.</summary>
	Private Sub mtdMsgBoxAnswer(ByVal sender As Object, ByVal e As EventArgs)
		' Only the first modal form is handled per tick. Its text is read from the non-public
		' field msgbox_text by reflection before the box is closed.
		For Each lokForm As Form In Application.OpenForms
			If lokForm.Modal Then
				varMessages.Add(CStr(lokForm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(lokForm)))
				lokForm.Close()
				Exit For
			End If
		Next
	End Sub

	<Fact>
	Public Sub ZipWithPasswordAndCommentUnzipsUnderNewName()
		Dim lokFile As String = mtdFileMake("jan.txt", 20000)
		Dim lokZipFile As New clsZipFile
		Dim lokMinor As Integer = 0
		' Counts each evtZipMinorStatus event. parCancel is left untouched, so zipping carries on.
		AddHandler lokZipFile.evtZipMinorStatus, Sub(parName As String, parPercentage As Integer, ByRef parCancel As Boolean) lokMinor += 1
		Dim lokZipped() As String = Nothing
		' The ByRef lokZipped receives one archive per file, named after the file with the given
		' extension: jan.txt becomes jan.ssy in varFolder.
		Assert.True(lokZipFile.mtdZipFiles({lokFile}, "geheim", "Back-up januari", "Test", clsZipFile.enmZipThreadControl.encZipThreadControlDyna, clsZipFile.enmZipOverwrite.encZipOverwriteNot, varFolder, ".ssy", lokZipped))
		' Backslashes become slashes before comparing, so paths built either way match on Unix.
		Assert.Equal({Path.Combine(varFolder, "jan.ssy")}, lokZipped.Select(Function(parName) parName.Replace("\", "/")).ToArray)
		Assert.True(lokMinor > 2)
		Assert.Equal("Back-up januari", lokZipFile.mtdZupCommentGet(lokZipped(0), clsZipFile.enmZipThreadControl.encZipThreadControlOwner))

		Dim lokUnzipped() As String = Nothing
		' The name list renames the restored file and .bak sets its extension, so jan.ssy comes
		' back as februari.bak. Silent overwrite raises no question.
		Assert.True(lokZipFile.mtdZupFiles(lokZipped, "geheim", "Test", clsZipFile.enmZipThreadControl.encZipThreadControlDyna, clsZipFile.enmZipOverwrite.encZipOverwriteSilent, varFolder, {"februari"}, ".bak", lokUnzipped))
		Assert.Equal(File.ReadAllBytes(lokFile), File.ReadAllBytes(Path.Combine(varFolder, "februari.bak")))
	End Sub

	<Fact>
	Public Sub ListGivesEachItemWithDateAndSizes()
		Dim lokFile As String = mtdFileMake("feb.dat", 3000)
		Dim lokZipFile As New clsZipFile
		Dim lokZipped() As String = Nothing
		Assert.True(lokZipFile.mtdZipFiles({lokFile}, "", "", "Test", clsZipFile.enmZipThreadControl.encZipThreadControlOwner, clsZipFile.enmZipOverwrite.encZipOverwriteNot, varFolder, ".zip", lokZipped))
		Assert.Equal(1, lokZipFile.mtdZupFileCountGet(lokZipped(0), clsZipFile.enmZipThreadControl.encZipThreadControlDyna))
		' Returns one row per archive entry, with columns picked by enmZupFileInfoIndex.
		Dim lokInfo(,) As String = lokZipFile.mtdZupFileInfoGet(lokZipped(0), clsZipFile.enmZipThreadControl.encZipThreadControlOwner)
		Assert.Equal("feb.dat", lokInfo(0, clsZipFile.enmZupFileInfoIndex.encZupFileInfoFileExt))
		' Only the first ten characters, the date as dd/MM/yyyy, are compared.
		Assert.Equal(File.GetLastWriteTime(lokFile).ToString("dd/MM/yyyy"), lokInfo(0, clsZipFile.enmZupFileInfoIndex.encZupFileInfoDateTime).Substring(0, 10))
		' SizeZup is the original size with group separators (N0). SizeZip is the packed size,
		' expected to be smaller.
		Assert.Equal(New FileInfo(lokFile).Length.ToString("N0"), lokInfo(0, clsZipFile.enmZupFileInfoIndex.encZupFileInfoSizeZup))
		Assert.True(CLng(lokInfo(0, clsZipFile.enmZupFileInfoIndex.encZupFileInfoSizeZip)) < New FileInfo(lokFile).Length)
	End Sub

	<Fact>
	Public Sub ListKeepsTheAttributesOfAnArchiveMadeOnUnix()
		' made by zip on Linux from a chmod 444 and a chmod 644 file: the file mode fills the high 16 bits
		Dim lokData As String = AppDomain.CurrentDomain.BaseDirectory
		' Walks up from the test binaries' folder until a data/zip folder appears beneath it.
		Do Until Directory.Exists(Path.Combine(lokData, "data", "zip"))
			lokData = Path.GetDirectoryName(lokData.TrimEnd("/"c, "\"c))
		Loop
		Dim lokInfo(,) As String = New clsZipFile().mtdZupFileInfoGet(Path.Combine(lokData, "data", "zip", "alleenlezen.zip"), clsZipFile.enmZipThreadControl.encZipThreadControlOwner)
		' Expected attributes: 1 for the read-only file (mode 444), 0 for the writable one (644).
		Assert.Equal({"alleenlezen.txt", "1", "schrijven.txt", "0"}, {lokInfo(0, clsZipFile.enmZupFileInfoIndex.encZupFileInfoFileExt), lokInfo(0, clsZipFile.enmZupFileInfoIndex.encZupFileInfoAttributes),
					 lokInfo(1, clsZipFile.enmZupFileInfoIndex.encZupFileInfoFileExt), lokInfo(1, clsZipFile.enmZupFileInfoIndex.encZupFileInfoAttributes)})
	End Sub

	<Fact>
	Public Sub WrongPasswordRestoresNothingAndSaysSo()
		Dim lokZipFile As New clsZipFile
		Dim lokZipped() As String = Nothing
		Assert.True(lokZipFile.mtdZipFiles({mtdFileMake("mrt.txt", 100)}, "geheim", "", "Test", clsZipFile.enmZipThreadControl.encZipThreadControlOwner, clsZipFile.enmZipOverwrite.encZipOverwriteNot, varFolder, ".zip", lokZipped))
		' The timer closes the message box the failed unzip shows, which would otherwise keep the
		' call waiting.
		Dim lokTimer As New Timer With {.Interval = 100}
		AddHandler lokTimer.Tick, AddressOf mtdMsgBoxAnswer
		lokTimer.Start()
		Dim lokUnzipped() As String = Nothing
		Assert.False(lokZipFile.mtdZupFiles(lokZipped, "fout", "Test", clsZipFile.enmZipThreadControl.encZipThreadControlDyna, clsZipFile.enmZipOverwrite.encZipOverwriteSilent, varFolder, {"terug"}, ".txt", lokUnzipped))
		lokTimer.Dispose()
		' A wrong password leaves lokUnzipped Nothing and writes no terug.txt. Exactly one message
		' is shown, and it mentions wachtwoord.
		Assert.Null(lokUnzipped)
		Assert.False(File.Exists(Path.Combine(varFolder, "terug.txt")))
		Assert.Contains("wachtwoord", Assert.Single(varMessages))
	End Sub

	<Fact>
	Public Sub ByteArrayRoundTripsInMemory()
		' Commas and the numbers 1 to 30000 are repetitive enough that the packed array must come
		' out shorter.
		Dim lokData() As Byte = Text.Encoding.ASCII.GetBytes(String.Join(",", Enumerable.Range(1, 30000)))
		Dim lokZipped() As Byte = Nothing
		Dim lokUnzipped() As Byte = Nothing
		Dim lokByteArray As New clsZipByteArray
		Assert.True(lokByteArray.mtdZipByteArray(lokData, lokZipped))
		Assert.True(lokZipped.Length < lokData.Length)
		Assert.True(lokByteArray.mtdZupByteArray(lokZipped, lokUnzipped))
		' The round trip has to give back every byte in the same order.
		Assert.Equal(lokData, lokUnzipped)
	End Sub

End Class
