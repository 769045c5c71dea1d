Option Strict On
Imports System.IO
Imports System.Text

Friend Module modUtils

    ''' <summary>
    ''' Each extension is written with its leading dot, and mtdCheckFile looks up the lower-case
    ''' extension followed by a dot, so only whole entries match.
    ''' </summary>
    Public Const conBadExtensionsList As String = ".exe.dll.ocx.pdf.doc.docx.bmp.jpg.jpeg.png.hlp.chm.gif.zip.bz2.tar.arj.rar.lzh.mdb.ldb.mdw.mde.bak.sys.lnk.mp3.wav."
    Public Enum enmFileCheckResults
        FileIsIn = 0     'File can be copyed and encrypted
        FileIsToBig      'File Too big
        FileHasBadExtension 'Filetype not allowed 
    End Enum

    ''' <summary>
    ''' Expects JJJJMMDD, with or without enclosing double quotes. Any conversion error becomes an
    ''' ArgumentException, but DateSerial rolls over out-of-range parts, so month 13 moves into the
    ''' next year instead of failing.
    ''' </summary>
    Friend Function mtdDateFromJJJJMMDD(ByVal parDateJJJJMMDD As String) As Date

        parDateJJJJMMDD = mtdDelimitingQuotes(parDateJJJJMMDD)

        Try
            Return DateSerial(CInt(Strings.Left(parDateJJJJMMDD, 4)), CInt(Mid(parDateJJJJMMDD, 5, 2)), CInt(Strings.Right(parDateJJJJMMDD, 2)))

        Catch ex As Exception

            Throw New ArgumentException("Ongeldige datum aangetroffen. Waarschijnlijk is het formaat van het afschriftbestand onjuist.")
        End Try
    End Function

    Friend Function mtdDateFromJJMMDD(ByVal parDateJJMMDD As String) As Date

        parDateJJMMDD = mtdDelimitingQuotes(parDateJJMMDD)

        Try
            ' The two-digit year is mapped to a century by DateSerial according to the system's
            ' two-digit-year setting.
            Return DateSerial(CInt(Strings.Left(parDateJJMMDD, 2)), CInt(Mid(parDateJJMMDD, 3, 2)), CInt(Strings.Right(parDateJJMMDD, 2)))

        Catch ex As Exception

            Throw New ArgumentException("Ongeldige datum aangetroffen. Waarschijnlijk is het formaat van het afschriftbestand onjuist.")
        End Try
    End Function

    Friend Function mtdDateFrom0d_0m_JJJJ(ByVal par0d_0m_JJJJ As String) As Date

        par0d_0m_JJJJ = mtdDelimitingQuotes(par0d_0m_JJJJ)

        Try
            ' Expects dd-mm-jjjj: day from the first two characters, month from positions 4 and 5,
            ' and year from the last four. The separators are never checked.
            Return DateSerial(CInt(Strings.Right(par0d_0m_JJJJ, 4)), CInt(Mid(par0d_0m_JJJJ, 4, 2)), CInt(Strings.Left(par0d_0m_JJJJ, 2)))

        Catch ex As Exception

            Throw New ArgumentException("Ongeldige datum aangetroffen. Waarschijnlijk is het formaat van het afschriftbestand onjuist.")
        End Try
    End Function

    ''' <summary>
    ''' True for numbers of at most seven significant digits, or for numbers that pass the eleven
    ''' test. An IBAN is first reduced to its account number. Only overflow and cast failures map to
    ''' False; other exceptions propagate.
    ''' </summary>
    Friend Function mtdBanknummer(ByVal parRekeningnummer As Object) As Boolean
        Dim lclBank As String

        Try
            lclBank = Format(mtdRekeningNummerConverterenNaarLong(mtdVanIbanNaarRekeningnummer(parRekeningnummer.ToString)), "0000000000")
        Catch ex As OverflowException
            Return False
        Catch ex2 As InvalidCastException
            Return False
        End Try
        Return (Val(lclBank) >= 1 And Val(lclBank) <= 9999999) OrElse mtdElfProef(lclBank)
    End Function

    Friend Function mtdRekeningNummerConverterenNaarLong(ByVal parRekeningnummer As Object) As Long
        If System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "." Then
            Return CLng(mtdVanIbanNaarRekeningnummer(parRekeningnummer.ToString()).Replace(".", ","))
        Else
            Return CLng(mtdVanIbanNaarRekeningnummer(parRekeningnummer.ToString()))
        End If
    End Function

    ''' <summary>
    ''' Input of ten characters or fewer after formatting is taken as a plain account number. Longer
    ''' input is treated as an IBAN: spaces are dropped and the first eight characters are cut off
    ''' (country code, check digits and bank code), which leaves the account part.
    ''' </summary>
    Friend Function mtdVanIbanNaarRekeningnummer(ByVal parRekeningNummer As String) As String
        parRekeningNummer = mtdFormatRekeningNummer(parRekeningNummer)
        If Len(parRekeningNummer) <= 10 Then Return parRekeningNummer
        Return parRekeningNummer.Replace(" ", "").Substring(8)
    End Function

    ''' <summary>
    ''' Eleven test: the number is padded to ten digits and digit i is weighted 11 - i. The weighted
    ''' sum must divide by 11. Example: 1000000001 gives 10*1 + 1*1 = 11, so it passes.
    ''' </summary>
    Friend Function mtdElfProef(ByVal Rekeningnummer As Object) As Boolean
        Dim lclRekeningnummer As String
        Dim lclTotaal As Double
        Dim lclIndex As Integer

        Try
            lclRekeningnummer = Format(CLng(Rekeningnummer), "0000000000")
        Catch ex As OverflowException
            Return False
        Catch ex2 As InvalidCastException
            Return False
        End Try

        For lclIndex = 1 To Len(lclRekeningnummer)
            lclTotaal = lclTotaal + (11 - lclIndex) * Val(Mid(lclRekeningnummer, lclIndex, 1))
        Next

        ' A leading "00" means at most eight significant digits, so such numbers and zero always
        ' fail.
        Return ((lclTotaal Mod 11) = 0) And (Left(lclRekeningnummer, 2) <> "00") And (Val(lclRekeningnummer) > 0)
    End Function

    ''' <summary>
    ''' With remaining lines, the file is emptied and rewritten in place with only those lines. With
    ''' none, the file is closed and deleted. In both branches parFileStream is closed afterwards.
    ''' </summary>
    Friend Sub mtdSchrijfAndereRekeningenNaarAfschriftenBestandOfVerwijderBestand(ByVal parFileStream As FileStream, ByVal parRegels As Text.StringBuilder)
        If parRegels.Length > 0 Then
            'Het resterende deel X is naar het ingevoerde afschriftenbestand schrijven.
            parFileStream.Position = 0
            ' Truncating first keeps bytes of a longer original from surviving past the new text.
            parFileStream.SetLength(0)
            ' Disposing the writer flushes it and also closes parFileStream.
            Using lclStreamWriter As StreamWriter = New StreamWriter(parFileStream)
                lclStreamWriter.Write(parRegels)
            End Using
        Else
            'Alle posten zijn verwerkt.
            'Sluit en verwijder het importbestand.
            parFileStream.Close()
            ' Name is still readable after Close, so the path is known for the delete.
            File.Delete(parFileStream.Name)
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing, never an exception, for read-only, hidden, system or directory paths and on
    ''' any error. FileShare.None locks the file against other processes until the stream is closed.
    ''' </summary>
    Friend Function mtdOpenFile(ByVal parFolderFileExt As String) As FileStream

        Try
            If (File.GetAttributes(parFolderFileExt) And (FileAttributes.ReadOnly Or _
                            FileAttributes.Hidden Or _
                            FileAttributes.System Or _
                            FileAttributes.Directory)) <> 0 Then

                Return Nothing
            End If
            Return New FileStream(parFolderFileExt, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
        Catch ex As DirectoryNotFoundException
            Return Nothing
        Catch ex2 As FileNotFoundException
            Return Nothing
        Catch exIO As IOException
            Return Nothing
        Catch
            Return Nothing
        End Try
    End Function

    Friend Function mtdStreamReader(ByVal parFileStream As FileStream) As StreamReader
        ' Rewinds so that reading always starts at the beginning of the file, whatever was read
        ' before.
        parFileStream.Position = 0
        Return New StreamReader(parFileStream)
    End Function

    ''' <summary>
    ''' Returns the 1-based position of the search string outside double-quoted sections, or 0 when
    ''' it is absent. A start of 0 is treated as 1, and the comparison ignores case. An unclosed
    ''' quote before the first hit gives 0.
    ''' </summary>
    Private Function mtdFindOutsideQuotes(ByRef parStringOmInTeZoekken As String, ByRef parStringOmNaarTeZoekken As String, ByVal parZoekVanaf As Integer) As Integer
        If parZoekVanaf = 0 Then
            parZoekVanaf = 1
        End If
        If Len(parStringOmInTeZoekken) <> 0 Then
            Dim lclFoundQuotes As Integer = InStr(parZoekVanaf, parStringOmInTeZoekken, """", CompareMethod.Text)
            Dim lclFoundZoekString As Integer = InStr(parZoekVanaf, parStringOmInTeZoekken, parStringOmNaarTeZoekken, CompareMethod.Text)

            If lclFoundQuotes = 0 Or lclFoundZoekString = 0 Then
                Return lclFoundZoekString
            ElseIf lclFoundZoekString < lclFoundQuotes Then
                Return lclFoundZoekString
            Else
                ' The hit lies inside a quoted section, so the search restarts just after the
                ' closing quote, once per quoted section.
                lclFoundQuotes = InStr(lclFoundQuotes + 1, parStringOmInTeZoekken, """", CompareMethod.Text)
                If lclFoundQuotes <> 0 Then
                    Return mtdFindOutsideQuotes(parStringOmInTeZoekken, parStringOmNaarTeZoekken, lclFoundQuotes + 1)
                Else
                    Return 0
                End If
            End If
        Else
            Return 0
        End If
    End Function

    Friend Function mtdSplitCsv(ByVal parCSVString As String) As String()
        Return mtdSplitCsv(parCSVString, ",")
    End Function

    ''' <summary>
    ''' Separators inside double quotes are ignored, and the quotes stay in the fields. Assumes a
    ''' one-character separator, because the next field starts one character after the match.
    ''' Example: a,"b,c",d gives a / "b,c" / d. An empty string gives one empty field.
    ''' </summary>
    Friend Function mtdSplitCsv(ByVal parCSVString As String, ByVal parSplitOn As String) As String()
        Dim lclSplitFrom As Integer
        Dim lclSplitTill As Integer = mtdFindOutsideQuotes(parCSVString, parSplitOn, 0)
        Dim lclOut() As String

        Dim lclIndex As Integer
        While lclSplitTill <> 0
            ReDim Preserve lclOut(lclIndex)
            If lclSplitTill <> 0 Then
                lclOut(lclIndex) = parCSVString.Substring(lclSplitFrom, lclSplitTill - lclSplitFrom - 1)
                lclSplitFrom = lclSplitTill
                lclSplitTill = mtdFindOutsideQuotes(parCSVString, parSplitOn, lclSplitTill + 1)
                lclIndex = lclIndex + 1
            End If
        End While
        ReDim Preserve lclOut(lclIndex)
        lclOut(lclIndex) = parCSVString.Substring(lclSplitFrom)
        mtdSplitCsv = lclOut
    End Function

    ''' <summary>
    ''' A lone double-quote character is returned unchanged because of the length check. Quotes
    ''' inside the string are never touched.
    ''' </summary>
    Friend Function mtdDelimitingQuotes(ByVal parString As String) As String
        'Alleen dubbele aanhalingstekens verwijderen indien beide beschikabaar zijn.
        '** Commentaar
        'In de TIBCO-procedure worden meerdere velden gekopieerd naar het kruiscodeblok. Bij code 31 wordt dit bijvoorbeeld F60 en F61
        'gescheiden door spaties maar beide beginnen met de 3 stellige vulcode. Voorafgaand aan het kopieren wordt eventueel aan de rechterkant 1 spatie toegevoegd
        'als tov. deze string de string niet eindigt op komma of punt. 
        'Hierdoor gedraagt de kopieeractie zich eigenlijk niet conform de VBCS (en SDD) standaard
        'Maar dit is als gegeven te accepteren.
        If Strings.Left(parString, 1) = """" AndAlso Strings.Right(parString, 1) = """" AndAlso parString.Length >= 2 Then
            Return (Mid(parString, 2, parString.Length - 2))
        Else
            Return parString
        End If
    End Function

    Friend Function mtdDateToInteger(ByVal parDatum As Date) As Integer
        ' Year*10000 + month*100 + day, so integer order equals date order. Example: 2024, 3, 5
        ' gives 20240305.
        Return (Year(parDatum) * 10000 + Month(parDatum) * 100 + Day(parDatum))
    End Function

    Friend Function fncCLng(ByVal parString As String) As Long
        'Deze functie wijkt af van het gedrag van onderliggende VBCS CLng Functie op de volgende punten:
        'Lege strings (spaties) of lege strings worden geconverteerd naar 0
        'Bij converteren van waarden die niet geconverteerd kunnen worden of buiten het bereik van Long vallen wordt 0 gereturneerd
        If Trim(parString) = "" Then
            Return 0
        Else
            ' Failures leave the Try without a Return, so the Function's default value 0 is
            ' returned.
            Try
                Return CLng(parString)
            Catch exInv As InvalidCastException
            Catch exOver As OverflowException
            End Try
        End If
    End Function

    Friend Function fncCDec(ByVal parString As String, ByVal InputDecimalSeperator As String) As Decimal
        If Trim(parString) = "" Then
            Return 0D
        Else
            Try
                ' An empty separator means plain CDec in the current culture. For "." or ",", the
                ' other character is first dropped as a thousands separator. Example: "1.234,56"
                ' with "," becomes 1234.56. Conversion failures return 0 through the default
                ' value.
                If InputDecimalSeperator.Length = 0 Then Return CDec(parString)
                If InputDecimalSeperator = "." Then
                    parString = parString.Replace(",", "")
                ElseIf InputDecimalSeperator = "," Then
                    parString = parString.Replace(".", "")
                End If
                Return CDec(parString.Replace(InputDecimalSeperator, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator))
            Catch exInv As InvalidCastException
            Catch exOver As OverflowException
            End Try
        End If
    End Function


    ''' <summary>
    ''' Checks the file extentin for bad file extentions
    ''' </summary>
    ''' <param name="parFileInfo">File information</param>
    ''' <returns>Enum value that give the result of the check</returns>
    Public Function mtdCheckFile(ByVal parFileInfo As FileInfo) As enmFileCheckResults
        'no extention, so dont  check it
        If parFileInfo.Extension.Length <= 1 Then Return enmFileCheckResults.FileIsIn
        'check bad extentions
        If conBadExtensionsList.Contains(parFileInfo.Extension.ToLowerInvariant() & ".") Then
            Return enmFileCheckResults.FileHasBadExtension
        End If
        Return enmFileCheckResults.FileIsIn
    End Function

#Region "Mutatieveld44B"

    'Waarde in parWoorden toevoegen aan voorzijde parOmschrijving
    'Knip de tekst eventueel af na 31 ANSI karakters
    ''' <summary>
    ''' Waarde in parWoorden toevoegen aan voorzijde parOmschrijving
    ''' Knip de tekst eventueel af na 31 ANSI karakters
    ''' </summary>
    Private Function mtdWoordenToevoegenAanOmschrijving(ByVal parBanksoort As clsBankRekening.enmBankSoort, ByVal parWoorden As String, ByVal parOmschrijving As String) As String
        If (parWoorden Is Nothing OrElse parWoorden.Trim.Length = 0) Then
            Return parOmschrijving

        ElseIf (parOmschrijving Is Nothing OrElse parOmschrijving.Trim.Length = 0) Then
            Return parWoorden

        Else
            parWoorden = parWoorden.Trim

            'Woorden vooraan toevoegen.
            Dim lclResult As StringBuilder = New StringBuilder
            ' For RABO the words are always prefixed, without a duplicate check.
            If parBanksoort = clsBankRekening.enmBankSoort.encRABO Then
                'Zoeken en Vervangen is niet toegestaan voor RABO vanwege de lengte van de header van MT940 in het hoofdlettertype.
                'In Rabo gebeurt niet veel met namen vnl. commentaarvelden worden gevuld met "UW OMSCHRIJVING" zowel DB als CR
                If lclResult.Length > 0 Then lclResult.Append(" ") 'Je kan groepsnaam van tegenpartij niet zien, en als deze naam er wel instaat, de tegenrekening ook, omdat dit dubbel in de omschrijving staat. In RABO is de groepsnaam naar tegenpartijnaamveld verhuisd. 
                lclResult.Append(parWoorden)
            Else
                'Voorkomen dat tegenrekeningnummer dubbel in omschrijving staat
                'Daardoor moet tekst in parOmschrijving worden vervangen
                'Soms is rekeningnummer geformateerd en in veld86 genoemd en in veld61 ongeformateerd
                Dim lclRekeningnummer As String = mtdFormatRekeningNummer(parWoorden)
                ' For other banks the words are skipped when the description, normalised the same
                ' way, already starts with them, or contains them ignoring case.
                If Strings.Left(mtdFormatRekeningNummer(parOmschrijving), lclRekeningnummer.Length) <> lclRekeningnummer And InStr(Strings.UCase(parOmschrijving), Strings.UCase(parWoorden)) = 0 Then
                    'Voorkomen dat samengestelde naam dubbel in omschrijving komt
                    If lclResult.Length > 0 Then lclResult.Append(" ")
                    lclResult.Append(parWoorden)
                End If
            End If

            If lclResult.Length > 0 Then
                Return lclResult.ToString & " " & parOmschrijving
            Else
                Return parOmschrijving
            End If
        End If
    End Function

    'Samenvoegen van de volgende velden (na verwijdering van dubbele informatie):
    '- Reference account owner (veld 86, ?00 jar)
    '- Tegenrekeningnummer (indien aanwezig; veld 61, ?31 x)
    '- Naam Tegenpartij (indien aanwezig; veld 86, ?32 t/m ?34)
    '- Omschrijving (indien aanwezig; veld 86, ?20 t/m ?29)
    ''' <summary>
    ''' mtdNummerNaamOmschrijvingSamenvoegen
    ''' </summary>
    ''' <param name="parBanksoort">enmBankSoort</param>
    ''' <param name="parBetalingsKenmerkRABO">Multicash Referencie (veld 86, ?00 jar)</param>
    ''' <param name="parTegenRekeningNummer">Tegenrekeningnummer (indien aanwezig; veld 61, ?31 x)</param>
    ''' <param name="parNaamTegenrekeningHouder">Naam tegenrekening</param>
    ''' <param name="parOmschrijving">Omschrijving (indien aanwezig; veld 86, ?20 t/m ?29)</param>
    Friend Function mtdNummerNaamOmschrijvingSamenvoegen(ByVal parBanksoort As clsBankRekening.enmBankSoort, _
                                                         ByVal parBetalingsKenmerkRABO As String, _
                                                         ByVal parTegenRekeningNummer As Long, _
                                                         ByVal parNaamTegenrekeningHouder As String, _
                                                         ByVal parOmschrijving As String) As String
        ' The order of steps fixes the result: first the RABO reference plus the description, then
        ' the name in front, then the counter account in front. The result reads number, name,
        ' reference, description.
        Dim lclWaarde As String

        If Not (parBetalingsKenmerkRABO Is Nothing OrElse parBetalingsKenmerkRABO.Trim.Length = 0) Then
            lclWaarde = parBetalingsKenmerkRABO

            If Not (parOmschrijving Is Nothing OrElse parOmschrijving.Trim.Length = 0) Then
                lclWaarde &= " " & parOmschrijving
            End If
        Else
            lclWaarde = parOmschrijving
        End If

        'Toevoegen tegenpartijnaam
        lclWaarde = mtdWoordenToevoegenAanOmschrijving(parBanksoort, parNaamTegenrekeningHouder, lclWaarde)

        'Toevoegen tegenrekeningnummer
        If Not parTegenRekeningNummer = 0 Then
            ' A Long has no leading zeros, and mtdFormatRekeningNummer strips them as well, so the
            ' duplicate check compares like with like. An account of 0 means none and adds
            ' nothing.
            lclWaarde = mtdWoordenToevoegenAanOmschrijving(parBanksoort, parTegenRekeningNummer.ToString, lclWaarde)
        End If

        Return lclWaarde
    End Function

#End Region

    ''' <summary>
    ''' Remove all dots, comma's, spaces, uppercase
    ''' Remove all leading zero's, first 2 chars when 1st char = 'P'.
    ''' </summary>
    Friend Function mtdFormatRekeningNummer(ByVal parRekeningNummer As String) As String
        ' "GIRO" is removed before "P" is checked. Example: "P0012345" becomes "12345".
        Dim lclRek As String = parRekeningNummer.Trim.Replace(".", "").Replace(",", "").ToUpper()
        If lclRek.StartsWith("GIRO") Then lclRek = Strings.Mid(lclRek, 5).Trim
        If lclRek.StartsWith("P") Then lclRek = Strings.Mid(lclRek, 2)
        ' The loop bound is the starting length, so every leading zero can be stripped. An
        ' all-zero number ends up as an empty string.
        For i As Integer = 1 To lclRek.Length
            If Not lclRek.StartsWith("0") Then Exit For
            lclRek = Strings.Mid(lclRek, 2)
        Next
        Return lclRek
    End Function


End Module
