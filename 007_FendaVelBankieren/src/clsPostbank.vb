' Reads Postbank statement export files into a clsBankAfschriften for one account, and removes
' that account's lines from such files. Both clsBank overrides dispatch on file type: fixed-width
' ASCII and CSV are handled here, and MT940 goes to clsInlezenMT940. For CSV, the Girotel reader
' runs first; if its layout check fails on the first usable line it returns Nothing, and the Mijn
' Postbank reader gets the same stream. Each reader skips other accounts and throws when the
' requested account fails mtdBanknummer. Each also opens a new afschrift whenever a kept line's
' booking date differs from the previous kept line's, so consecutive lines with one date share an
' afschrift.
Imports System.Text
Imports System.IO

Friend Class clsPostbank
    Inherits clsBank

    ''' <summary>
    ''' Picks the reader for the file type; the MT940 reader is told the bank is Postbank. Any other
    ''' type raises ArgumentException naming the file.
    ''' </summary>
    Friend Overrides Function mtdAfschriftenRead(ByVal parRekeningNummer As Long, ByVal parFileStream As FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType) As clsBankAfschriften

        Select Case parAfschriftBestandType
            Case clsBankRekening.enmAfschriftBestandType.encASCII
                Return mtdAfschriftenPostbankAsciiRead(parRekeningNummer, parFileStream)

            Case clsBankRekening.enmAfschriftBestandType.encCSV
                Return mtdAfschriftenPostbankCsvRead(parRekeningNummer, parFileStream)

            Case clsBankRekening.enmAfschriftBestandType.encMT940
                Dim objMT940 As New clsInlezenMT940
                Return objMT940.mtdAfschriftenMt940Read(parRekeningNummer, parFileStream, clsBankRekening.enmBankSoort.encPostBank)

            Case Else
                Throw New ArgumentException(String.Format("Voor het inlezen van afschriften van Postbank rekeningen wordt het formaat van het importbestand {0} niet ondersteund.", parFileStream.Name))
        End Select
    End Function

    ''' <summary>
    ''' Parses the fixed-width layout by 1-based column: account 1-10, booking date 11-18, mutation
    ''' code 19-21, counter account 25-34, counter name 35-66, amount 87-98 in cents, af/bij flag 99
    ''' and description from 101.
    ''' </summary>
    Private Shared Function mtdAfschriftenPostbankAsciiRead(ByVal parRekeningNummer As Long, ByVal parFileStream As FileStream) As clsBankAfschriften
        Dim objAfschriften As New clsBankAfschriften
        Dim objAfschrift As clsBankAfschrift = Nothing : Dim objMutatie As clsBankAfschriftMutatie
        Dim dtmFileRekeningAfschrift As Date = Nothing : Dim dtmRekeningAfschrift As Date = Nothing
        Dim decFileMutatieBedrag As Decimal
        Dim sbdFileOmschrijving As StringBuilder
        Dim strLine As String : Dim intLineNr As Integer
        Dim strRekeningNummer As String
        ' Fixed column starts and widths; the description maximum is four 32-character blocks, 128
        ' characters.
        Const intMutatieBedragVeld As Integer = 87
        Const intOmschrijvingVeld As Integer = 101
        Const intOmschrijvingVeldWidth As Integer = 32
        Const intOmschrijvingMaxWidth As Integer = intOmschrijvingVeldWidth * 4
        Dim strar As StreamReader = mtdStreamReader(parFileStream)

        Do While strar.Peek() <> -1
            strLine = strar.ReadLine()
            ' Counted before any skip, so error messages report the physical line in the file,
            ' empty and foreign lines included.
            intLineNr += 1

            ' Lines too short to hold the account number are dropped before Left is applied.
            If strLine.Length < 10 Then GoTo skip_line
            strRekeningNummer = Left(strLine, 10)
            ' Only the requested account's number is checked; other accounts are skipped below.
            If strRekeningNummer = Format$(parRekeningNummer, "0000000000") AndAlso Not mtdBanknummer(strRekeningNummer) Then
                Throw New clsExceptionBankieren(String.Format("Het rekeningnummer {0} in het importbestand {1} voldoet niet aan de elfproef of is op een andere manier onjuist", strRekeningNummer, parFileStream.Name))
            End If

            ' The file account is compared as text with the requested number zero-padded to ten
            ' digits, so account 1234567 must appear as 0001234567.
            If strRekeningNummer <> Format$(parRekeningNummer, "0000000000") Then Continue Do
            ' The tracked date starts at the Date default, so the first kept line opens an
            ' afschrift unless its date equals that default.
            dtmFileRekeningAfschrift = mtdDateFromJJJJMMDD(Mid$(strLine, 11, 8))

            ' Grouping works only on consecutive lines: if a date reappears after another date,
            ' mtdAddBankAfschrift is called again for it.
            If dtmRekeningAfschrift <> dtmFileRekeningAfschrift Then
                objAfschrift = objAfschriften.mtdAddBankAfschrift(mtdDateToInteger(dtmFileRekeningAfschrift))
                dtmRekeningAfschrift = dtmFileRekeningAfschrift
            End If

            '''''''''''''''''''''
            'Line will be used
            '''''''''''''''''''''

            objMutatie = objAfschrift.mtdBankAfschriftMutatiesToevoegen
            With objMutatie
                .prpBoekdatum = dtmFileRekeningAfschrift
                .prpMutatiecode = Mid$(strLine, 19, 3)
                .prpTegenrekeningNummer = fncCLng(Mid$(strLine, 25, 10))
                .prpNaamTegenrekeningHouder = Trim$(Mid$(strLine, 35, intOmschrijvingVeldWidth))
                ' The 12-character field holds whole cents, e.g. 000000012345 gives 123.45; the
                ' sign is applied next from column 99.
                decFileMutatieBedrag = CDec(fncCDec(Mid(strLine, intMutatieBedragVeld, 12), "") / 100)
                mtdBedragBijOfAf(Mid(strLine, 99, 1), parFileStream.Name, intLineNr, strLine, decFileMutatieBedrag)
                .prpMutatieBedrag = decFileMutatieBedrag

                sbdFileOmschrijving = New StringBuilder()
                Dim I As Integer
                For I = intOmschrijvingVeld To intOmschrijvingVeld + intOmschrijvingMaxWidth Step intOmschrijvingVeldWidth

                    If I < intOmschrijvingVeld + intOmschrijvingMaxWidth Then
                        sbdFileOmschrijving.AppendLine(Mid(strLine, I, intOmschrijvingVeldWidth))
                    Else
                        sbdFileOmschrijving.Append(Mid(strLine, I, intOmschrijvingVeldWidth))
                    End If

                Next

                ' Counter account, name and the assembled description are merged into the
                ' mutation's final description.
                .mtdWijzigOmschrijving(mtdNummerNaamOmschrijvingSamenvoegen(clsBankRekening.enmBankSoort.encPostBank, "", .prpTegenrekeningNummer, .prpNaamTegenrekeningHouder, sbdFileOmschrijving.ToString()))
            End With
skip_line:
        Loop

        Return objAfschriften
    End Function

    ''' <summary>
    ''' Mirrors mtdAfschriftenRead: the same type dispatch, but the chosen routine strips the
    ''' account's lines from the file instead of reading them.
    ''' </summary>
    Friend Overrides Sub mtdVerwijderRekeningUitAfschriftenBestand(ByVal parRekeningNummer As Long, ByVal parFileStream As FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType)

        Select Case parAfschriftBestandType
            Case clsBankRekening.enmAfschriftBestandType.encASCII
                mtdVerwijderRekeningUitAfschriftenBestandAscii(parRekeningNummer, parFileStream)

            Case clsBankRekening.enmAfschriftBestandType.encCSV
                mtdVerwijderRekeningUitAfschriftenBestandCsv(parRekeningNummer, parFileStream)

            Case clsBankRekening.enmAfschriftBestandType.encMT940
                Dim objMT940 As New clsInlezenMT940
                objMT940.mtdVerwijderRekeningUitAfschriftenBestand(parRekeningNummer, parFileStream, clsBankRekening.enmBankSoort.encPostBank)
                objMT940 = Nothing

            Case Else
                Throw New ArgumentException(String.Format("Voor het inlezen van afschriften van Postbank rekeningen wordt het formaat van het importbestand {0} niet ondersteund.", parFileStream.Name))
        End Select
    End Sub

    ''' <summary>
    ''' Collects every line of another account and hands the rest to the base routine, which
    ''' rewrites the file or removes it. Lines under ten characters are left out of the rewritten
    ''' file.
    ''' </summary>
    Private Shared Sub mtdVerwijderRekeningUitAfschriftenBestandAscii(ByVal parRekeningNummer As Long, ByVal parFileStream As FileStream)
        Dim strLine As String
        Dim sbdRestBestand As New StringBuilder
        Dim strFileRekeningNummer As String
        Dim strar As StreamReader = mtdStreamReader(parFileStream)

        Do While strar.Peek() <> -1
            strLine = strar.ReadLine()
            If strLine.Length < 10 Then
                Continue Do
            End If

            strFileRekeningNummer = Left(strLine, 10)
            ' Matching uses the same zero-padded ten-digit text as the ASCII reader.
            If strFileRekeningNummer <> Format$(parRekeningNummer, "0000000000") AndAlso strLine <> "" Then
                sbdRestBestand.AppendLine(strLine)
            End If
        Loop

        mtdSchrijfAndereRekeningenNaarAfschriftenBestandOfVerwijderBestand(parFileStream, sbdRestBestand)
    End Sub

    ''' <summary>
    ''' A Nothing result from the Girotel reader means its layout check failed; the Mijn Postbank
    ''' reader then reads the same FileStream.
    ''' </summary>
    Private Shared Function mtdAfschriftenPostbankCsvRead(ByVal parRekeningNummer As Long, ByVal parFileStream As FileStream) As clsBankAfschriften
        Dim objAfschriften As clsBankAfschriften = mtdGirotelCsvRead(parRekeningNummer, parFileStream)
        If objAfschriften Is Nothing Then
            objAfschriften = mtdMijnPostbankCsvRead(parRekeningNummer, parFileStream)
        End If
        Return objAfschriften
    End Function


    ''' <summary>
    ''' Zero-based Girotel column order: twelve fields, account number first. A row with upper bound
    ''' 11 is taken as Girotel when lines are removed.
    ''' </summary>
    Private Enum enmGirotelCsvVeld

        encRekNr = 0
        encMutatieBoekDatum
        encMutatieCode
        encVolgNr
        encTegenRekNr
        encNaamTegenrekeninghouder
        encKostenplaats
        encMutatieBedrag
        encAfBij
        encMutatieReservering
        encOmschrijving
        encValuta
    End Enum


    ''' <summary>
    ''' The layout is checked only on the first line of ten or more characters; once that passes,
    ''' later lines are not rechecked.
    ''' </summary>
    Private Shared Function mtdGirotelCsvRead(ByVal parRekeningNummer As Long, ByVal parFileStream As FileStream) As clsBankAfschriften
        Dim objAfschriften = New clsBankAfschriften()
        Dim objAfschrift As clsBankAfschrift = Nothing
        Dim blnCSVValid As Boolean = False
        Dim dtmRekeningAfschrift As Date = Nothing
        Dim dtmFileRekeningAfschrift As Date = Nothing : Dim decMutatieBedrag As Decimal
        Dim intLineNr As Integer
        Dim strLine As String : Dim strOmschrijving As String = ""
        Dim objMutatieCSVFields() As String : Dim FileRekNr As Long
        Dim strar As StreamReader = mtdStreamReader(parFileStream)

        Do While strar.Peek() <> -1
            strLine = strar.ReadLine()
            intLineNr += 1
            If strLine.Length < 10 Then GoTo skip_line

            objMutatieCSVFields = mtdSplitCsv(strLine)

            ' Returning Nothing here, before any mutation is built, is the signal for
            ' mtdAfschriftenPostbankCsvRead to try the Mijn Postbank layout.
            If Not blnCSVValid Then
                blnCSVValid = mtdGirotelCsvFormaatControle(strLine, objMutatieCSVFields(enmGirotelCsvVeld.encRekNr), objMutatieCSVFields(enmGirotelCsvVeld.encMutatieBoekDatum))
                If Not blnCSVValid Then
                    Return Nothing
                End If
            End If


            ' The Girotel account field is converted without stripping quotes, as in the layout
            ' check.
            FileRekNr = fncCLng(objMutatieCSVFields(enmGirotelCsvVeld.encRekNr))
            If FileRekNr = parRekeningNummer AndAlso Not mtdBanknummer(FileRekNr) Then
                Throw New clsExceptionBankieren(String.Format("Het rekeningnummer {0} in het importbestand {1} voldoet niet aan de elfproef of is op een andere manier onjuist", FileRekNr, parFileStream.Name))
            End If


            ' Lines of other accounts are ignored.
            If FileRekNr = parRekeningNummer Then
                dtmFileRekeningAfschrift = mtdDateFromJJJJMMDD(objMutatieCSVFields(enmGirotelCsvVeld.encMutatieBoekDatum))

                ' Same consecutive-date grouping as the ASCII reader.
                If dtmRekeningAfschrift <> dtmFileRekeningAfschrift Then
                    objAfschrift = objAfschriften.mtdAddBankAfschrift(mtdDateToInteger(dtmFileRekeningAfschrift))
                    dtmRekeningAfschrift = dtmFileRekeningAfschrift
                End If

                '''''''''''''''''''''
                'Line will be used
                '''''''''''''''''''''

                Dim objMutatie = objAfschrift.mtdBankAfschriftMutatiesToevoegen()
                With objMutatie
                    .prpBoekdatum = dtmFileRekeningAfschrift
                    .prpMutatiecode = mtdDelimitingQuotes(objMutatieCSVFields(enmGirotelCsvVeld.encMutatieCode))
                    .prpTegenrekeningNummer = fncCLng(objMutatieCSVFields(enmGirotelCsvVeld.encTegenRekNr))
                    .prpNaamTegenrekeningHouder = Trim$(mtdDelimitingQuotes(objMutatieCSVFields(enmGirotelCsvVeld.encNaamTegenrekeninghouder)))
                    ' Like the ASCII amount, this is whole cents divided by 100; the sign comes
                    ' from the unquoted af/bij field via mtdBedragBijOfAf.
                    decMutatieBedrag = fncCDec(objMutatieCSVFields(enmGirotelCsvVeld.encMutatieBedrag), "") / 100
                    mtdBedragBijOfAf(mtdDelimitingQuotes(objMutatieCSVFields(enmGirotelCsvVeld.encAfBij)), parFileStream.Name, intLineNr, strLine, decMutatieBedrag)
                    .prpMutatieBedrag = decMutatieBedrag
                    strOmschrijving = mtdNummerNaamOmschrijvingSamenvoegen(clsBankRekening.enmBankSoort.encPostBank, "", .prpTegenrekeningNummer, .prpNaamTegenrekeningHouder, mtdDelimitingQuotes(objMutatieCSVFields(enmGirotelCsvVeld.encOmschrijving)))
                    .mtdWijzigOmschrijving(strOmschrijving)
                End With
            End If

skip_line:
        Loop

        Return objAfschriften
    End Function

    ''' <summary>
    ''' Accepts the Girotel layout only when the line does not begin with the quoted Datum header
    ''' and the account field converts to a positive Long.
    ''' </summary>
    Private Shared Function mtdGirotelCsvFormaatControle(ByVal parRegel As String, ByVal parRekNr As String, ByVal parMutatieBoekDatum As String) As Boolean

        ' A line opening with "Datum" in quotes is a header; this comparison is case-sensitive,
        ' unlike the uppercase checks in the Mijn Postbank routines.
        If Left(parRegel, 7) = """Datum""" Then
            Return False
        End If

        ' The implicit String-to-Long conversion raises InvalidCastException for non-numeric text
        ' and OverflowException for numbers too large. Both are caught as "not Girotel", and zero
        ' or a negative number also fails.
        Try
            Dim lonRekNr As Long = parRekNr
            parMutatieBoekDatum = mtdDelimitingQuotes(parMutatieBoekDatum)
            Return lonRekNr > 0

        Catch excOverFlow As OverflowException
            Return False

        Catch excCast As InvalidCastException
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Removes the account's CSV lines, detecting the layout per line: twelve fields means Girotel
    ''' with the account in column 0, otherwise Mijn Postbank with a quoted account in column 2.
    ''' </summary>
    Private Shared Sub mtdVerwijderRekeningUitAfschriftenBestandCsv(ByVal parRekeningNummer As Long, ByVal parFileStream As FileStream)
        Dim strLine As String
        Dim sbdRestBestand As New StringBuilder
        Dim objCsvFields() As String : Dim lonRekeningnummer As Long
        Dim strar As StreamReader = mtdStreamReader(parFileStream)

        Do While strar.Peek() <> -1
            strLine = strar.ReadLine()
            ' Header lines starting with "DATUM" in quotes, in any case, are skipped and so are
            ' not kept in the rewritten file.
            If strLine.ToUpper.StartsWith(""""c & "DATUM" & """"c) Then
                Continue Do
            End If

            If strLine.Length < 10 Then
                Continue Do
            End If

            objCsvFields = mtdSplitCsv(strLine)
            If objCsvFields.GetUpperBound(0) = 11 Then
                ' Girotel
                lonRekeningnummer = fncCLng(objCsvFields(enmGirotelCsvVeld.encRekNr))
            Else
                ' Postbank / iDeal
                lonRekeningnummer = fncCLng(mtdDelimitingQuotes(objCsvFields(enmMijnPostbankCsvVeld.encRekNr)))
            End If

            ' Only lines of other accounts survive; short lines and headers are dropped.
            If lonRekeningnummer <> parRekeningNummer AndAlso strLine <> "" Then
                sbdRestBestand.AppendLine(strLine)
            End If
        Loop

        mtdSchrijfAndereRekeningenNaarAfschriftenBestandOfVerwijderBestand(parFileStream, sbdRestBestand)
    End Sub

    ''' <summary>
    ''' Zero-based Mijn Postbank column order, with the booking date first and the account number
    ''' third.
    ''' </summary>
    Friend Enum enmMijnPostbankCsvVeld

        encMutatieBoekDatum
        encNaamTegenrekeninghouder
        encRekNr
        encTegenRekNr
        encMutatieCode
        encAfBij
        encMutatieBedrag
        encMutatieSoort
        encOmschrijving
    End Enum

    ''' <summary>
    ''' Reads the Mijn Postbank CSV. Unlike Girotel, fields are quoted, the amount is not in cents,
    ''' and the sign is read here directly, so the interest keyword fallback of mtdBedragBijOfAf
    ''' does not apply.
    ''' </summary>
    Private Shared Function mtdMijnPostbankCsvRead(ByVal parRekeningNummer As Long, ByVal parFileStream As FileStream) As clsBankAfschriften
        Dim objAfschriften As New clsBankAfschriften
        Dim objAfschrift As clsBankAfschrift = Nothing
        Dim dtmFileRekeningAfschrift As Date = Nothing : Dim dtmRekeningAfschrift As Date = Nothing
        Dim objMutatieCSVFields() As String : Dim lonRekeningNummer As Long
        Dim intLineNr As Integer
        Dim strLine As String : Dim strOmschrijving As String = ""
        Dim strar As StreamReader = mtdStreamReader(parFileStream)

        Do While strar.Peek() <> -1
            strLine = strar.ReadLine()
            ' Counted before the header and short-line skips, so the line number in the corruption
            ' message is the line's position in the file.
            intLineNr += 1
            If strLine.ToUpper.StartsWith(""""c & "DATUM" & """"c) Then
                Continue Do
            End If

            If strLine.Length < 10 Then
                Continue Do
            End If

            '''''''''''''''''''''
            'Line will be used
            '''''''''''''''''''''

            objMutatieCSVFields = mtdSplitCsv(strLine)

            ' Spaces in the amount are turned into commas before it is parsed below with ","
            ' passed to fncCDec.
            objMutatieCSVFields(enmMijnPostbankCsvVeld.encMutatieBedrag) = Replace(objMutatieCSVFields(enmMijnPostbankCsvVeld.encMutatieBedrag), " ", ",")

            lonRekeningNummer = fncCLng(mtdDelimitingQuotes(objMutatieCSVFields(enmMijnPostbankCsvVeld.encRekNr)))

            ' As in the other readers, only a bad number of the requested account aborts the
            ' import.
            If lonRekeningNummer = parRekeningNummer AndAlso Not mtdBanknummer(lonRekeningNummer) Then
                Throw New clsExceptionBankieren(String.Format("Het rekeningnummer {0} in het importbestand {1} voldoet niet aan de elfproef of is op een andere manier onjuist", lonRekeningNummer, parFileStream.Name))
            End If

            If lonRekeningNummer <> parRekeningNummer Then
                Continue Do
            End If

            ' A date field of exactly ten characters, quotes included, goes to the JJJJMMDD
            ' parser; any other length goes to the day-month-year parser.
            If Len(objMutatieCSVFields(enmMijnPostbankCsvVeld.encMutatieBoekDatum)) = 10 Then
                dtmFileRekeningAfschrift = mtdDateFromJJJJMMDD(objMutatieCSVFields(enmMijnPostbankCsvVeld.encMutatieBoekDatum))
            Else
                dtmFileRekeningAfschrift = mtdDateFrom0d_0m_JJJJ(objMutatieCSVFields(enmMijnPostbankCsvVeld.encMutatieBoekDatum))
            End If

            If dtmRekeningAfschrift <> dtmFileRekeningAfschrift Then
                objAfschrift = objAfschriften.mtdAddBankAfschrift(mtdDateToInteger(dtmFileRekeningAfschrift))
                dtmRekeningAfschrift = dtmFileRekeningAfschrift
            End If

            With objAfschrift.mtdBankAfschriftMutatiesToevoegen
                .prpBoekdatum = dtmFileRekeningAfschrift
                .prpMutatiecode = mtdDelimitingQuotes(objMutatieCSVFields(enmMijnPostbankCsvVeld.encMutatieCode))
                ' A field that is just two quote characters, an empty quoted value, has no counter
                ' account, so the requested account itself is stored.
                If objMutatieCSVFields(enmMijnPostbankCsvVeld.encTegenRekNr) = ChrW(34) & ChrW(34) Then
                    .prpTegenrekeningNummer = parRekeningNummer
                Else
                    .prpTegenrekeningNummer = fncCLng(mtdDelimitingQuotes(objMutatieCSVFields(enmMijnPostbankCsvVeld.encTegenRekNr)))
                End If
                .prpNaamTegenrekeningHouder = Trim$(mtdDelimitingQuotes(objMutatieCSVFields(enmMijnPostbankCsvVeld.encNaamTegenrekeninghouder)))
                .prpMutatieBedrag = fncCDec(mtdDelimitingQuotes(objMutatieCSVFields(enmMijnPostbankCsvVeld.encMutatieBedrag)), ",")


                ' The af/bij field is trimmed and uppercased with its quotes kept: "AF" negates
                ' the amount, e.g. 25,00 becomes -25,00, "BIJ" leaves it positive, and anything
                ' else aborts the import.
                If objMutatieCSVFields(enmMijnPostbankCsvVeld.encAfBij).Trim.ToUpper = ChrW(34) & "AF" & ChrW(34) Then
                    .prpMutatieBedrag = Decimal.Negate(.prpMutatieBedrag)
                ElseIf objMutatieCSVFields(enmMijnPostbankCsvVeld.encAfBij).Trim.ToUpper = ChrW(34) & "BIJ" & ChrW(34) Then
                Else
                    Throw New clsExceptionBankieren("Bestand " & parFileStream.Name & " is verminkt op regel " & intLineNr.ToString)
                End If


                strOmschrijving = mtdNummerNaamOmschrijvingSamenvoegen(clsBankRekening.enmBankSoort.encPostBank, "", .prpTegenrekeningNummer, .prpNaamTegenrekeningHouder, mtdDelimitingQuotes(objMutatieCSVFields(enmMijnPostbankCsvVeld.encOmschrijving)))
                .mtdWijzigOmschrijving(strOmschrijving)
            End With
        Loop

        Return objAfschriften
    End Function

    ''' <summary>
    ''' Applies the debit/credit flag to the amount in place through ByRef.
    ''' parAfschriftenFolderFileExt, parLineNr and parLine serve only the error message and the
    ''' interest check.
    ''' </summary>
    Private Shared Sub mtdBedragBijOfAf(ByVal parBijOfAf As String, ByVal parAfschriftenFolderFileExt As String, ByVal parLineNr As Integer, ByVal parLine As String, ByRef parMutatieBedrag As Decimal)

        ' A blank flag on a line mentioning rente, in any case, is inferred from the text: betaald
        ' or debet give A, ontvangen or credit give B. A blank flag without these words still
        ' reaches the Case Else and throws.
        If Trim$(parBijOfAf) = "" And InStr(1, LCase$(parLine), "rente") > 0 Then
            If InStr(1, LCase$(parLine), "betaald") > 0 Or _
                InStr(1, LCase$(parLine), "debet") > 0 Then
                parBijOfAf = "A"


            ElseIf InStr(1, LCase$(parLine), "ontvangen") > 0 Or _
                    InStr(1, LCase$(parLine), "credit") > 0 Then
                parBijOfAf = "B"

            End If
        End If


        ' A negates the amount, e.g. 12.50 becomes -12.50; B keeps it; any other value, including
        ' an unresolved blank, throws with file name and line number.
        Select Case parBijOfAf
            Case "A" 'af
                parMutatieBedrag = Decimal.Zero - parMutatieBedrag

            Case "B" 'bij

            Case Else
                Throw New clsExceptionBankieren("Bestand " & parAfschriftenFolderFileExt & " is verminkt op regel " & parLineNr.ToString)
        End Select
    End Sub

End Class
