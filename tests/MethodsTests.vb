Imports System.IO
Imports Microsoft.Win32

Public Class MethodsTests

	<Fact>
	Public Sub StringHelpersFollowTheirRules()
		' A trailing character is added only when it is missing, so applying it twice gives the
		' same text.
		Assert.Equal("a\", clsMtdString.mtdStringCharEndWith("a", "\"))
		Assert.Equal("a\", clsMtdString.mtdStringCharEndWith("a\", "\"))
		' Every trailing repeat of the character is removed, not just one.
		Assert.Equal("a", clsMtdString.mtdStringCharEndRemove("a//", "/"))
		' The second argument is a set of single characters, each of which is deleted wherever it
		' occurs.
		Assert.Equal("ac", clsMtdString.mtdStringCharsDelete("a-b.c", "-.b"))
		' Here the replacement contains the search word, and the repeating mode leaves "xxaa"
		' unchanged rather than growing it without end.
		Assert.Equal("xxaa", clsMtdString.mtdStringWordsReplace("xxaa", "a", "aa", clsMtdString.enmDoNumberOfTimes.encDoRepeat))
		' One pass replaces both non-overlapping "aa" pairs of "aaaa" and does not rescan the
		' result, giving "aa" and not "a".
		Assert.Equal("aa", clsMtdString.mtdStringWordsReplace("aaaa", "aa", "a", clsMtdString.enmDoNumberOfTimes.encDoOnce))
	End Sub

	<Fact>
	Public Sub FileNameAndExtensionChecks()
		Dim lokFile As String = Path.Combine(Path.GetTempPath, "BackEndTest boek Bestand1.mdb")
		File.WriteAllText(lokFile, "x")
		Assert.Equal(clsMtdFile.enmFileExtName.encFileExtNameExists, clsMtdFile.mtdFileExtNameCheck(lokFile))
		File.Delete(lokFile)
		Assert.Equal(clsMtdFile.enmFileExtName.encFileExtNameExistsNot, clsMtdFile.mtdFileExtNameCheck(lokFile))
		Assert.Equal(clsMtdFile.enmFileExtName.encFileExtNameMissing, clsMtdFile.mtdFileExtNameCheck(""))
		' " Bestand1" is stripped from the end of the name, leaving the folder and the extension
		' in place.
		Assert.Equal("BackEndTest boek", Path.GetFileName(clsMtdFile.mtdFileNamePostFixDelete(lokFile, " Bestand1")).Replace(".mdb", ""))
		Assert.Equal("BackEndTest boek Bestand1", clsMtdFile.mtdFileFileNameGet(lokFile))
		Assert.Equal(".mdb", clsMtdFile.mtdFileExtNameGet(lokFile))
		' A name without an extension gives "." and not an empty string.
		Assert.Equal(".", clsMtdFile.mtdFileExtNameGet("boek"))
	End Sub

	<Fact>
	Public Sub RegistryReadGivesValueOrDefault()
		' SetValue creates the missing key path itself, so the read below finds the value.
		Registry.SetValue("HKEY_CURRENT_USER\Software\BackEndTest\Map", "Folder", "/tmp/admin")
		Assert.Equal("/tmp/admin", clsMtdRegistry.mtdRegistryValueGet(clsMtdRegistry.enmBaseRegistryKey.encCUR_USER, "Software\BackEndTest\", "Map", "Folder", "x"))
		Assert.Equal("x", clsMtdRegistry.mtdRegistryValueGet(clsMtdRegistry.enmBaseRegistryKey.encCUR_USER, "Software\BackEndTest\", "Map", "Missing", "x"))
		' A missing subkey falls back to the default just as a missing value does.
		Assert.Equal("x", clsMtdRegistry.mtdRegistryValueGet(clsMtdRegistry.enmBaseRegistryKey.encCUR_USER, "Software\BackEndTest\", "Nowhere", "Folder", "x"))
	End Sub

	<Fact>
	Public Sub SizeTextAndIconConvert()
		' "N0" adds the current culture's group separators, which the conversion must strip to get
		' the number back.
		Assert.Equal(1234567L, clsMtdConv.mtdConvToLong((1234567L).ToString("N0")))
		Assert.Equal(0L, clsMtdConv.mtdConvToLong(Nothing))
		Assert.NotNull(clsMtdConstants.prpFendavelIcon)
	End Sub

End Class
