Imports System.IO
Imports System.Reflection

''' <summary>
''' xUnit creates a new instance for every test, so each test gets its own temporary folder with
''' freshly written a.zip and b.zip, and Dispose removes that folder with everything the test wrote
''' in it.
''' </summary>
Public Class FrkTests
	Implements IDisposable

	''' <summary>
	''' The folder name ends in "/", so every other path here is built by plain concatenation such
	''' as varFolder &amp; "a.zip"; the Guid keeps instances from sharing a folder.
	''' </summary>
	Private ReadOnly varFolder As String = Path.Combine(Path.GetTempPath, "FrkTests " & Guid.NewGuid.ToString("N")) & "/"
	Private ReadOnly varHeader() As Byte = {7, 8, 9}

	Public Sub New()
		Directory.CreateDirectory(varFolder & "uit")
		' The two sizes add up to 143000 bytes, the payload figure the split test subtracts and
		' splits on.
		mtdFileMake("a.zip", 3000, 1)
		mtdFileMake("b.zip", 140000, 2)
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		Directory.Delete(varFolder, True)
	End Sub

	Private Sub mtdFileMake(ByVal parName As String, ByVal parLength As Integer, ByVal parSeed As Integer)
		Dim lokData(parLength - 1) As Byte
		' A fixed seed per file gives the same bytes on every run, and the different seeds keep
		' a.zip and b.zip from being equal.
		Call New Random(parSeed).NextBytes(lokData)
		File.WriteAllBytes(varFolder & parName, lokData)
	End Sub

	''' <summary>Writes a.zip and b.zip into c.ssb; a per-target limit above 0 splits it as a removable disk would.</summary>
	Private Function mtdWrite(ByVal parPassword As String, Optional ByVal parTrgSizeMax As Long = 0) As clsFrkWrite
		Dim lokWrite As New clsFrkWrite
		Assert.True(lokWrite.mtdFrkSrcFileInfoSet(parPassword, varHeader, Nothing, {varFolder & "a.zip", varFolder & "b.zip"}, clsFrkSupport.enmFrkFileType.encFrkFileTypeKlantExportAccess, 2))
		Assert.Equal(1, CInt(lokWrite.mtdFrkTrgFileInfoSet(varFolder & "c.ssb", Nothing, "Test")))
		If parTrgSizeMax > 0 Then
			Dim lokFlags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
			' These private members are reached by name through reflection: renaming one makes
			' GetField or GetMethod return Nothing and the test fails with a
			' NullReferenceException. The allocation is invoked only after the limit is stored, so
			' it runs on a writer that already holds the new limit.
			GetType(clsFrkWrite).GetField("varTrgFileSizeMax", lokFlags).SetValue(lokWrite, parTrgSizeMax)
			GetType(clsFrkWrite).GetField("varTrgNrOfFiles", lokFlags).SetValue(lokWrite, GetType(clsFrkWrite).GetMethod("mtdFrkSrcFileAllocate", lokFlags).Invoke(lokWrite, Nothing))
		End If
		Assert.Equal(clsFrkWrite.enmFrkWriteInfo.encFrkWriteInfoErrorFileFitNot, lokWrite.mtdFrkTrgFileWrite())
		Return lokWrite
	End Function

	Private Sub mtdReadBack(ByVal parFolderFileExt As String, ByVal parPassword As String)
		Dim lokRead As New clsFrkRead
		Dim lokWritten() As String = Nothing
		Assert.Equal(clsFrkRead.enmFrkFileResult.encFrkFileResultOk, lokRead.mtdFrkTrgFileInfoSet(parFolderFileExt, parPassword))
		Assert.Equal("a.zip", lokRead(clsFrkRead.enmFrkFile.encFrkFileBronZipDb).prpFrkFileExtNameGet)
		Assert.Equal(2, CInt(lokRead.mtdFrkSrcFileRead(varFolder & "uit", {"a.zip", "b.zip"}, clsFrkRead.enmFrkTrgFileExtUsage.encFrkTrgFileExtUse, "Test", lokWritten, Nothing)))
		For Each lokName As String In {"a.zip", "b.zip"}
			Assert.Equal(File.ReadAllBytes(varFolder & lokName), File.ReadAllBytes(varFolder & "uit/" & lokName))
		Next
	End Sub

	<Fact>
	Public Sub TwoFilesWithHeaderAndPasswordReadBackByteForByte()
		mtdWrite("geheim")
		mtdReadBack(varFolder & "c.ssb", "geheim")
	End Sub

	<Fact>
	Public Sub SplitOverTwoTargetsReadsBackAlsoOverOlderLongerFiles()
		Dim lokPart2 As String = varFolder & "c Bestand 2 van 2.ssb"
		' New Byte(200000) holds 200001 bytes, more than part 2 or b.zip will end up with, so the
		' length and content asserts only pass if writing and reading replace these files instead
		' of leaving old bytes at their ends.
		File.WriteAllBytes(lokPart2, New Byte(200000) {})
		File.WriteAllBytes(varFolder & "uit/b.zip", New Byte(200000) {})
		Dim lokWrite As clsFrkWrite = mtdWrite("", 100000)
		' Worked through with a header of h bytes: part 1 is cut at 100000 and carries 100000 − h
		' payload bytes, leaving 43000 + h for part 2, whose file is then h + 43000 + h long.
		Dim lokHeaderSize As Long = lokWrite.prpFrkTrgFileSizeGet - 143000
		Assert.Equal(100000, New FileInfo(varFolder & "c Bestand 1 van 2.ssb").Length)
		Assert.Equal(2 * lokHeaderSize + 43000, New FileInfo(lokPart2).Length)
		' Reading starts from the first part, and the empty password must match the one the split
		' write used.
		mtdReadBack(varFolder & "c Bestand 1 van 2.ssb", "")
	End Sub

	<Fact>
	Public Sub WrongPasswordIsRefused()
		mtdWrite("geheim")
		Dim lokRead As New clsFrkRead
		Assert.Equal(clsFrkRead.enmFrkFileResult.encFrkFileResultErrorWrongPassword, lokRead.mtdFrkTrgFileInfoSet(varFolder & "c.ssb", "fout"))
		' The refused password leaves the reader without target information, so the later read
		' reports exactly that instead of extracting anything.
		Assert.Equal(clsFrkRead.enmFrkReadResult.encFrkReadResultErrorTrgFileInfoMissing, lokRead.mtdFrkSrcFileRead(varFolder & "uit", {"a.zip"}, clsFrkRead.enmFrkTrgFileExtUsage.encFrkTrgFileExtUse, "Test", Nothing, Nothing))
	End Sub

	<Fact>
	Public Sub HeaderReadGivesTypeIdCountHeaderAndVersion()
		mtdWrite("geheim")
		Dim lokType As clsFrkSupport.enmFrkFileType
		Dim lokId As Guid
		Dim lokCount As Integer
		Dim lokHeader() As Byte = Nothing
		Dim lokVersion As Byte
		Assert.Equal(clsFrkRead.enmFrkFileResult.encFrkFileResultOk, New clsFrkRead().mtdFrkSrcFileInfoRead(varFolder & "c.ssb", "geheim", lokType, lokId, lokCount, lokHeader, lokVersion))
		Assert.Equal(clsFrkSupport.enmFrkFileType.encFrkFileTypeKlantExportAccess, lokType)
		' The id is generated by the writer; the test only checks that one was set.
		Assert.NotEqual(Guid.Empty, lokId)
		Assert.Equal(2, lokCount)
		Assert.Equal(varHeader, lokHeader)
		Assert.Equal(CByte(2), lokVersion)
	End Sub

End Class
