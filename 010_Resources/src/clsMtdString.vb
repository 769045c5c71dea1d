''' <summary>
''' Shared string helpers for trimming and padding, replacing repeated fragments, reshaping date and
''' time text, quoting, building lists, checking character sets, checking e-mail and GUID shapes and
''' creating random strings. Every member is a stateless Shared function that works only on its
''' arguments, so calls need no order. Several helpers build on each other. The char-remove helpers
''' hand off to the recursive leading and trailing word deleters. The e-mail check runs
''' mtdStringCharsDelete with the allowed-character constants, and anything left over marks a
''' character outside those sets.
''' </summary>
Public Class clsMtdString

	Public Const conStringAlfabetUpper As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
	Public Const conStringAlfabetLower As String = "abcdefghijklmnopqrstuvwxyz"
	Public Const conStringDigits As String = "0123456789"
	Public Const conStringQoute As String = """"
	Public Const conStringHyphens As String = "-_"
	Public Const conStringRndChars As String = "bcdfghjkmnprstvwxzBCDFGHJKMNPRSTVWXZ23456789" ' geen klinkers
	''' <summary>
	''' mtdStringIsEMailAdres uses this as a whitelist: deleting these characters from the local
	''' part must leave nothing.
	''' </summary>
	Public Const conStringEMailLocalPartCharsAllowed As String = "!#$%&*+/=?^`{}|~.ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789" & conStringHyphens 'afk. fsgk. voor email adressen geldige non-quoted tekens in lcl
	''' <summary>
	''' This plays the same role for the domain part. "@" is not in it, so any second "@" makes the
	''' address fail.
	''' </summary>
	Public Const conStringDomainNameCharsAllowed As String = ".ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789" & conStringHyphens 'zie afkomstig fsgk. voor email adressen alleen ascii letters, digits en min teken toegestaan 

	Public Enum enmDateTimeFormat
		encDateTimeFormatYMD 'FS
		encDateTimeFormatDMY 'FS
		encDateTimeFormatHMSDblPnt 'FS
		encDateTimeFormatHMSEnkPnt 'FS
		encDateTimeFormatYMDHMSDblPnt 'FS
		encDateTimeFormatYMDHMSEnkPnt 'FS
	End Enum

	Public Enum enmDateShuffleFormat
		encDataShuffleFormatYMD
		encDataShuffleFormatYDM
		encDataShuffleFormatMDY
		encDataShuffleFormatDMY
	End Enum

	Public Enum enmGuidContole
		encGuidContoleMetAccoladen
		encGuidContoleZonderAccoladen
	End Enum

	Public Enum enmCharsType
		encCharsToegestaan
		encCharsVerboden
	End Enum

	Public Enum enmDoNumberOfTimes
		encDoOnce
		encDoRepeat
	End Enum

	''' <summary>
	''' Appends parChar unless the string already ends with it. Only the final single character is
	''' compared, and an empty string stays empty instead of becoming parChar.
	''' </summary>
	Public Shared Function mtdStringCharEndWith(ByVal parString As String, ByVal parChar As String) As String

		If parString = "" Then Return ""

		Return IIf(Mid(parString, Len(parString)) = parChar, parString, parString & parChar).ToString()
	End Function

	''' <summary>
	''' Removes every trailing repetition, not just one, because the deleter recurses; e.g. "a//"
	''' with "/" gives "a".
	''' </summary>
	Public Shared Function mtdStringCharEndRemove(ByVal parString As String, ByVal parChar As String) As String

		If parString = "" Then Return ""

		Return mtdStringWordsDeleteTrailing(parString, parChar)
	End Function

	''' <summary>
	''' Mirrors mtdStringCharEndWith at the front: only the first character is compared, and empty
	''' input stays empty.
	''' </summary>
	Public Shared Function mtdStringCharBeginWith(ByVal parString As String, ByVal parChar As String) As String

		If parString = "" Then Return ""

		Return IIf(Mid(parString, 1, 1) = parChar, parString, parChar & parString).ToString()
	End Function

	''' <summary>
	''' Strips all leading repetitions; e.g. "--x" with "-" gives "x".
	''' </summary>
	Public Shared Function mtdStringCharBeginRemove(ByVal parString As String, ByVal parChar As String) As String

		If parString = "" Then Return ""

		Return mtdStringWordsDeleteLeading(parString, parChar)
	End Function

	''' <summary>
	''' Each character of parChars is removed everywhere in parString, with one Replace per
	''' character. If either argument is empty, the input comes back unchanged. Whatever survives is
	''' text outside parChars, and the e-mail check relies on that.
	''' </summary>
	Public Shared Function mtdStringCharsDelete(ByVal parString As String, ByVal parChars As String) As String

		If parString <> "" And parChars <> "" Then
			Dim i As Integer
			Dim charSingleChar As String

			For i = 1 To Len(parChars)
				charSingleChar = Mid(parChars, i, 1)
				parString = Replace(parString, charSingleChar, "")
			Next
		End If

		Return parString
	End Function

	''' <summary>
	''' encDoOnce makes a single Replace pass. encDoRepeat keeps making passes until the word no
	''' longer occurs. E.g. "aaaa" with "aa" replaced by "a" gives "aa" once and "a" when repeated.
	''' </summary>
	Public Shared Function mtdStringWordsReplace(ByVal parString As String, ByVal parReplaceWord As String, ByVal parWithWord As String, ByVal parNumberOfTimes As enmDoNumberOfTimes) As String

		If parString <> "" And parReplaceWord <> "" Then
			' A replacement that contains the searched word would make the repeat loop run
			' forever, so in repeat mode such input is returned unchanged.
			If InStr(parWithWord, parReplaceWord, CompareMethod.Binary) > 0 And parNumberOfTimes = enmDoNumberOfTimes.encDoRepeat Then Return parString 'FS-1614 5-8-2013 geen repeat indien 'with word' bevat 'replace word' (leidt tot uitbarsting lengte 'string' en/of nooit exit van de repeat-loop
			Do
				parString = Replace(parString, parReplaceWord, parWithWord)
			Loop While InStr(parString, parReplaceWord) > 0 And parNumberOfTimes = enmDoNumberOfTimes.encDoRepeat
		End If

		Return parString
	End Function

	''' <summary>
	''' Recurses, cutting one leading copy of parWord per call. It stops when the start no longer
	''' matches or the string is shorter than the word. An empty string or empty word returns the
	''' input.
	''' </summary>
	Public Shared Function mtdStringWordsDeleteLeading(ByVal parString As String, ByVal parWord As String) As String

		If parString = "" Or parWord = "" Then Return parString

		Dim intStringLen As Integer
		Dim intWordLen As Integer

		intStringLen = Len(parString)
		intWordLen = Len(parWord)

		If intStringLen < intWordLen Then Return parString

		If Mid(parString, 1, intWordLen) = parWord Then
			Return mtdStringWordsDeleteLeading(Mid(parString, intWordLen + 1), parWord)
		Else
			Return parString
		End If
	End Function

	''' <summary>
	''' Uses the same recursion from the end, comparing and cutting the last Len(parWord)
	''' characters; e.g. "x.." with "." gives "x" after two cuts.
	''' </summary>
	Public Shared Function mtdStringWordsDeleteTrailing(ByVal parString As String, ByVal parWord As String) As String

		If parString = "" Or parWord = "" Then Return parString

		Dim intStringLen As Integer
		Dim intWordLen As Integer

		intStringLen = Len(parString)
		intWordLen = Len(parWord)

		If intStringLen < intWordLen Then Return parString

		If Mid(parString, intStringLen - intWordLen + 1, intWordLen) = parWord Then
			Return mtdStringWordsDeleteTrailing(Mid(parString, 1, intStringLen - intWordLen), parWord)
		Else
			Return parString
		End If
	End Function

	''' <summary>
	''' Each format choice maps to a fixed pattern with 24-hour hours. The EnkPnt variants separate
	''' the time with dots instead of colons.
	''' </summary>
	Public Shared Function mtdStringDateTime(ByVal parDateTime As DateTime, ByVal parNowFormat As enmDateTimeFormat) As String

		Select Case parNowFormat

			Case enmDateTimeFormat.encDateTimeFormatYMD
				Return Format(parDateTime, "yyyy-MM-dd")

			Case enmDateTimeFormat.encDateTimeFormatDMY
				Return Format(parDateTime, "dd-MM-yyyy")

			Case enmDateTimeFormat.encDateTimeFormatHMSDblPnt
				Return Format(parDateTime, "HH:mm:ss")

			Case enmDateTimeFormat.encDateTimeFormatHMSEnkPnt
				Return Format(parDateTime, "HH.mm.ss")

			Case enmDateTimeFormat.encDateTimeFormatYMDHMSDblPnt
				Return Format(parDateTime, "yyyy-MM-dd HH:mm:ss")

			Case enmDateTimeFormat.encDateTimeFormatYMDHMSEnkPnt
				Return Format(parDateTime, "yyyy-MM-dd HH.mm.ss") '2008-12-31 08.30.00

		End Select

	End Function

	''' <summary>
	''' Wraps each item in double quotes and joins the items with single spaces, so the items a and
	''' b give "a" "b". Embedded quotes are not escaped.
	''' </summary>
	Public Shared Function mtdStringItemsToString(ByVal parItemArray() As String) As String

		If parItemArray Is Nothing Then Return ""

		Dim i As Integer
		Dim strItems As String

		For i = 0 To UBound(parItemArray)
			strItems = strItems & """" & parItemArray(i) & """ " 'items aan elkaar plakken met quote(d) per item en spatie als delimiter
		Next

		' With an empty array the loop never runs and strItems stays Nothing, which VB compares
		' equal to "", so "" is returned.
		If strItems = "" Or strItems = " " Then Return ""

		' Every item adds a trailing space, so only the last one needs cutting.
		If Mid(strItems, Len(strItems), 1) = " " Then
			strItems = Mid(strItems, 1, Len(strItems) - 1) 'laatste spatie verwijderen
		End If
		Return strItems
	End Function

	Public Shared Function mtdStringQuotesAdd(ByVal parString As String) As String

		Return """" & parString & """"
	End Function

	''' <summary>
	''' Splits on parCharSplit and picks year, month and day according to the input order. It then
	''' rejoins them in the output order with the same separator; e.g. "d-m-y" read as DMY and
	''' written as YMD gives "y-m-d".
	''' </summary>
	Public Shared Function mtdStringDateShuffle(ByVal parStringDate As String, ByVal parCharSplit As String, ByVal parDateFormatIn As enmDateShuffleFormat, ByVal parDateFormatOut As enmDateShuffleFormat) As String

		Dim strDate As String
		Dim strDateYear As String, strDateMonth As String, strDateDay As String 'niet als integer maar als string afhandelen
		Dim strDateArray() As String

		Try
			strDateArray = Split(parStringDate, parCharSplit)
			Select Case parDateFormatIn
				Case enmDateShuffleFormat.encDataShuffleFormatYMD
					strDateYear = strDateArray(0)
					strDateMonth = strDateArray(1)
					strDateDay = strDateArray(2)

				Case enmDateShuffleFormat.encDataShuffleFormatYDM
					strDateYear = strDateArray(0)
					strDateMonth = strDateArray(2)
					strDateDay = strDateArray(1)

				Case enmDateShuffleFormat.encDataShuffleFormatDMY
					strDateYear = strDateArray(2)
					strDateMonth = strDateArray(1)
					strDateDay = strDateArray(0)

				Case enmDateShuffleFormat.encDataShuffleFormatMDY
					strDateYear = strDateArray(2)
					strDateMonth = strDateArray(0)
					strDateDay = strDateArray(1)

			End Select
			Select Case parDateFormatOut
				Case enmDateShuffleFormat.encDataShuffleFormatYMD
					strDate = strDateYear & parCharSplit & strDateMonth & parCharSplit & strDateDay
				Case enmDateShuffleFormat.encDataShuffleFormatYDM
					strDate = strDateYear & parCharSplit & strDateDay & parCharSplit & strDateMonth
				Case enmDateShuffleFormat.encDataShuffleFormatMDY
					strDate = strDateMonth & parCharSplit & strDateDay & parCharSplit & strDateYear
				Case enmDateShuffleFormat.encDataShuffleFormatDMY
					strDate = strDateDay & parCharSplit & strDateMonth & parCharSplit & strDateYear
			End Select
		Catch
			' Fewer than three parts makes an index fail, and the input is then returned
			' unchanged. Any parts beyond the third are dropped without error.
			strDate = parStringDate
		End Try

		Return strDate

	End Function

	''' <summary>
	''' The date part is the text before the first space of the trimmed input, and the time part is
	''' the text after the last space, so any middle words are skipped. Without a space, Substring
	''' gets length -1 and throws, and both outputs become "".
	''' </summary>
	Public Shared Sub mtdStringDateTimeSplit(ByVal parStringDateTime As String, Optional ByRef parStringDate As String = "", Optional ByRef parStringTime As String = "")

		Try
			Dim strStringDateTime As String = Trim(parStringDateTime)
			parStringDate = strStringDateTime.Substring(0, InStr(strStringDateTime, " ") - 1)
			' InStrRev gives the 1-based position of the space, which as a 0-based Substring start
			' points just past it.
			parStringTime = strStringDateTime.Substring(InStrRev(strStringDateTime, " "))
		Catch
			parStringDate = ""
			parStringTime = ""
		End Try

	End Sub

	''' <summary>
	''' Keeps at most parLengthMax characters from the start, and Nothing or shorter strings come
	''' back unchanged. parLengthMax must not be negative, otherwise Remove throws.
	''' </summary>
	Public Shared Function mtdStringChopTrailing(ByVal parString As String, ByVal parLengthMax As Integer) As String

		If parString Is Nothing Then Return parString
		If parString.Length <= parLengthMax Then Return parString

		Return parString.Remove(parLengthMax, parString.Length - parLengthMax)
	End Function

	''' <summary>
	''' The last three digits become the minor part, shown with at least two digits. The thousands
	''' minus 21000 become the major part, so 21001005 gives 5 and 21001 - 21000 = 1, which reads
	''' "v1.05" after the fixed prefix.
	''' </summary>
	Public Shared Function mtdStringVersieNummer(ByVal parVersie As Integer) As String

		Dim strVersie As String
		Dim longVersie As Long
		Dim intVersieNieuw As Long

		intVersieNieuw = parVersie Mod 1000
		longVersie = (parVersie - intVersieNieuw) \ 1000 - 21000

		strVersie = "FendaVel v" & longVersie & "." & Format(intVersieNieuw, "00")

		Return strVersie
	End Function

	''' <summary>
	''' Removes parWordLength characters starting at the 1-based position parWordBegin. Both values
	''' are first limited to the range given at each call so that Remove stays inside the string;
	''' e.g. "abcdef" from 3 with length 10 is limited to length 4 and gives "ab".
	''' </summary>
	Public Shared Function mtdStringWordRemove(ByVal parString As String, ByVal parWordBegin As Integer, ByVal parWordLength As Integer) As String

		If parString = "" Then Return ""

		parWordBegin = clsMtdMath.mtdMathNumberLimitLowHigh(1, parWordBegin, Len(parString) + 1)
		parWordLength = clsMtdMath.mtdMathNumberLimitLowHigh(0, parWordLength, Len(parString) - parWordBegin + 1)

		Return parString.Remove(parWordBegin - 1, parWordLength)
	End Function

	''' <summary>
	''' Wraps the text in double quotes and doubles any embedded quote, so a"b becomes "a""b", the
	''' same escaping VB string literals use.
	''' </summary>
	Public Shared Function mtdStringQuoteFormat(ByVal parString As String) As String
		Dim str As String

		str = """"

		Return str & Replace(parString, str, str & str) & str
	End Function

	''' <summary>
	''' Joins the single characters of the string, not words, into a list: the last follows " en "
	''' and the others follow ", "; "abcd" gives "a, b, c en d" and "ab" gives "a en b". The result
	''' is built backwards from the last character, and the first is prepended at the end.
	''' </summary>
	Public Shared Function mtdStringABCFormatAkommaBenC(ByVal parString As String) As String
		Dim strResult As String
		Dim i As Integer

		Dim intLen As Integer
		intLen = parString.Length
		If intLen <= 1 Then Return parString

		For i = intLen To 2 Step -1
			If i = intLen Then
				strResult = " en " & Mid(parString, i, 1)
			Else
				strResult = ", " & Mid(parString, i, 1) & strResult
			End If
		Next

		strResult = Mid(parString, 1, 1) & strResult

		Return strResult
	End Function

	''' <summary>
	''' Returns each offending character once, in order of first appearance; e.g. "a1a!" with the
	''' allowed set "a" gives "1!". With encCharsVerboden a character offends when it is in
	''' parStringChars, with encCharsToegestaan when it is not, and the comparison is
	''' case-sensitive.
	''' </summary>
	Public Shared Function mtdStringCharsVerbodenGet( _
	ByVal parString As String, _
	ByVal parStringChars As String, _
	ByVal parCharsType As enmCharsType) As String

		Dim blnIsVerboden As Boolean
		Dim strVerbodenCharResult As String
		Dim strChar As Char

		strVerbodenCharResult = ""

		For Each strChar In parString
			If parCharsType = enmCharsType.encCharsVerboden Then
				blnIsVerboden = (InStr(parStringChars, strChar.ToString, CompareMethod.Binary) > 0)
			Else
				blnIsVerboden = (InStr(parStringChars, strChar.ToString, CompareMethod.Binary) = 0)
			End If

			If blnIsVerboden Then
				'controle op al eerder aangeduide verboden karakter
				If InStr(strVerbodenCharResult, strChar.ToString, CompareMethod.Binary) = 0 Then
					strVerbodenCharResult &= strChar.ToString 'indien nog niet als verboden gemarkeerd dan char toevoegen aan verboden string
				End If
			End If
		Next

		Return strVerbodenCharResult
	End Function

	''' <summary>
	''' Splits at the first "@" and checks each side for length and character set. A second "@"
	''' lands in the domain part and fails that part's character check.
	''' </summary>
	Public Shared Function mtdStringIsEMailAdres(ByVal parString As String) As Boolean

		Dim intPosAt As Integer = InStr(parString, "@")
		If intPosAt = 0 Then Return False 'sanity

		Dim strLocalPart As String = Mid(parString, 1, intPosAt - 1)
		Dim strDomainPart As String = Mid(parString, intPosAt + 1)

		'10-10-2018 cfr. rfc2821.4.1.2 quoted local part is niet geldig

		Dim intLen As Integer

		'controlle local part
		intLen = Len(strLocalPart)
		If intLen < 1 OrElse intLen > 64 Then Return False 'tov fsgk. letterlijk toegestaan <1 maar wij eisen een deel van het email adres, max 64 afkomstig fsgk.
		If Len(mtdStringCharsDelete(strLocalPart, conStringEMailLocalPartCharsAllowed)) > 0 Then Return False 'geen niet toegestane tekens aanwezig

		'controlle domain part
		intLen = Len(strDomainPart)
		If intLen < 4 OrElse intLen > 255 Then Return False 'tov fsgk. letterlijk toegestaan <1 maar wij eisen afkomstig fsgk. kleinst mogelijke adres "a.to"
		'tld heft punt(x1)
		'elk label num/let char(?x1) min 
		intPosAt = InStr(strDomainPart, ".")
		' The first dot must exist and must not be the first character, so ".to" fails.
		If intPosAt = 0 OrElse intPosAt = 1 Then Return False 'alleen tld(.to) is geen adres, wij eisen het eerste punt mag niet op de eerste letter start
		If InStr(strDomainPart, "..") > 0 Then Return False 'geen dubbele punten 
		If Len(mtdStringCharsDelete(strDomainPart, conStringDomainNameCharsAllowed)) > 0 Then Return False
		'fsgk. https://en.wikipedia.org/wiki/Email_address op domein deel geldig relaxed unicode voor 2 len hele globe 
		intPosAt = InStrRev(strDomainPart, ".")
		' The last dot needs at least two characters after it. In "a.to" it sits at position 2 of
		' 4 and passes, while "ab.c" puts it at 3, which is more than 2, and fails.
		If intPosAt > Len(strDomainPart) - 2 Then Return False 'wij eisen laatste punt niet vlak voor de laatse letter 
		If intPosAt < 1 Then Return False
		'fsgk. https://www.iana.org/domains/root/db laatse deel len tussen 2 en 63 extra funky tlds met punten toegestaan


		Return True

	End Function

	''' <summary>
	''' Uses the vowel-free default alphabet.
	''' </summary>
	Public Shared Function mtdStringRandomCreate(ByVal parLength As Integer) As String

		Return mtdStringRandomCreate(conStringRndChars, parLength)

	End Function

	''' <summary>
	''' Each output character takes four new cryptographic random bytes and reads them as an
	''' unsigned 32-bit value. The remainder by the alphabet length is a 0-based index, hence the +1
	''' for Mid. parString must not be empty, or the Mod divides by zero. With parLength zero or
	''' less the loop never runs and Nothing is returned.
	''' </summary>
	Public Shared Function mtdStringRandomCreate(ByVal parString As String, ByVal parLength As Integer) As String

		Dim i As Integer
		Dim strRandomResult As String
		Dim bytRandom(3) As Byte

		Using objRandomize As New System.Security.Cryptography.RNGCryptoServiceProvider
			For i = 1 To parLength
				objRandomize.GetBytes(bytRandom)
				strRandomResult &= Mid(parString, CInt(BitConverter.ToUInt32(bytRandom, 0) Mod CUInt(parString.Length)) + 1, 1)
			Next
		End Using

		Return strRandomResult
	End Function

	Public Shared Function mtdStringIsGuid(ByVal parString As String, ByVal parGuidControle As enmGuidContole) As Boolean

		' Adding the braces first means both modes check the same 38-character form, with hex
		' groups of 8-4-4-4-12 between the braces.
		If parGuidControle = enmGuidContole.encGuidContoleZonderAccoladen Then parString = "{" & parString & "}" 'type switch

		If Len(parString) <> 38 Then Return False '{9f8f2c0c-9aa8-11d3-b8ad-00c04f8ee8c3}
		If Mid(parString, 1, 1) <> "{" Then Return False
		If Mid(parString, 38, 1) <> "}" Then Return False
		' Lowercasing lets uppercase hex digits pass the lowercase-only digit test below.
		parString = LCase(parString) 'alle caracters voor alle zekerheid in kleine letters

		Dim i As Integer
		For i = 2 To 37
			Select Case i
				Case 10, 15, 20, 25
					If Mid(parString, i, 1) <> "-" Then Return False 'hyphen H op posities 10, 15, 20 en 25
				Case Else
					If InStr(1, "0123456789abcdef", Mid(parString, i, 1), vbBinaryCompare) = 0 Then Return False 'hex D
			End Select
		Next

		Return True
	End Function

End Class
