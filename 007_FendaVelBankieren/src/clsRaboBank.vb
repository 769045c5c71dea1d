' Reads Rabobank statement files for one chosen account and turns its lines into a
' clsBankAfschriften collection, or removes that account's lines from the file. Two overridden
' dispatchers choose the handling by file type: fixed-width ASCII, the MUTASC record format and
' CSV are parsed here, and MT940 goes to clsInlezenMT940. Each reader skips lines shorter than 10
' characters and checks the account number with mtdBanknummer only on lines of the chosen account.
' It starts a new statement whenever the booking date differs from that of the previous matching
' line, and stores signed amounts with debits made negative. The removal routines collect every
' other account's lines in a StringBuilder and hand it to
' mtdSchrijfAndereRekeningenNaarAfschriftenBestandOfVerwijderBestand. The MUTASC helpers share one
' StreamReader, and their ByRef parameters carry the current line, statement and dates back to the
' caller.
Imports brilariaMethods.modUtils
Imports FendaVel.Bankieren.clsBankRekening

Friend Class clsRaboBank
    Inherits clsBank

#Region " CONSTANTS "

    'Constanten t.a.v. het importeren van afschriften..
    Private Enum enmCvsVeld
        ''' <summary>
        ''' Zero-based positions in the field array that mtdSplitCsv returns for one CSV line; for
        ''' example encBoekdatum = 7 selects the eighth field, and the six description fields take
        ''' positions 10 to 15.
        ''' </summary>
        encRekNr = 0
        encValutacode = 1
        encRentedatum = 2
        encDebetCreditCode = 3
        encMutatieBedrag = 4
        encTegenRekNr = 5
        encNaamTegenrekeninghouder = 6
        encBoekdatum = 7
        encBoekcode = 8
        encBudgetcode = 9
        encOmschrijving1 = 10
        encOmschrijving2 = 11
        encOmschrijving3 = 12
        encOmschrijving4 = 13
        encOmschrijving5 = 14
        encOmschrijving6 = 15
    End Enum
#End Region


#Region " PUBLIC PROPERTIES & METHODS "

    ''' <summary>
    ''' Returns the statements of parRekeningNummer found in the file, using the parser that matches
    ''' parAfschriftBestandType; any other type raises ArgumentException with the file name.
    ''' </summary>
    Friend Overrides Function mtdAfschriftenRead(ByVal parRekeningNummer As Long, _
      ByVal parFileStream As System.IO.FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType) As clsBankAfschriften

        Select Case parAfschriftBestandType
            Case enmAfschriftBestandType.encASCII
                Return mtdAfschriftenRaboBankAsciiRead(parRekeningNummer, parFileStream)
            Case enmAfschriftBestandType.encMUTASC
                Return mtdAfschriftenRaboBankMutAscRead(parRekeningNummer, parFileStream)
            Case enmAfschriftBestandType.encCSV
                Return mtdAfschriftenRaboBankCsvRead(parRekeningNummer, parFileStream)
            Case enmAfschriftBestandType.encMT940
                ' A new MT940 reader is made for each call, and encRABO is passed so that it
                ' handles the file as a Rabobank file.
                Dim l_clsInlezenMT940 As New clsInlezenMT940
                Return l_clsInlezenMT940.mtdAfschriftenMt940Read(parRekeningNummer, parFileStream, enmBankSoort.encRABO)
            Case Else
                Throw New ArgumentException(String.Format("Voor het inlezen van afschriften van RABO rekeningen wordt het formaat van het importbestand {0} niet ondersteund.", parFileStream.Name))

        End Select

    End Function

    ''' <summary>
    ''' Rewrites the file without the lines of parRekeningNummer, choosing the routine by file type
    ''' in the same way as mtdAfschriftenRead; unsupported types raise ArgumentException.
    ''' </summary>
    Friend Overrides Sub mtdVerwijderRekeningUitAfschriftenBestand(ByVal parRekeningNummer As Long, _
        ByVal parFileStream As System.IO.FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType)

        Select Case parAfschriftBestandType
            Case enmAfschriftBestandType.encASCII
                mtdVerwijderRekeningUitAfschriftenAsciiRead(parRekeningNummer, parFileStream)
            Case enmAfschriftBestandType.encMUTASC
                mtdVerwijderRekeningUitAfschriftenBestandMutAsc(parRekeningNummer, parFileStream)
            Case enmAfschriftBestandType.encCSV
                mtdVerwijderRekeningUitAfschriftenBestandCsv(parRekeningNummer, parFileStream)
            Case enmAfschriftBestandType.encMT940
                Dim l_clsInlezenMT940 As New clsInlezenMT940
                l_clsInlezenMT940.mtdVerwijderRekeningUitAfschriftenBestand(parRekeningNummer, parFileStream, clsBankRekening.enmBankSoort.encRABO)
                l_clsInlezenMT940 = Nothing
            Case Else
                Throw New ArgumentException(String.Format("Voor het inlezen van afschriften van RABO rekeningen wordt het formaat van het importbestand {0} niet ondersteund.", parFileStream.Name))
        End Select

    End Sub

    ''' <summary>
    ''' Parses the fixed-width ASCII layout, with 1-based Mid$ columns: 1-10 account, 22
    ''' debit/credit code, 23-36 amount, 37-46 counter account, 47-70 name, 71-78 booking date as
    ''' yyyymmdd, and from 87 six description chunks of 32 characters each.
    ''' </summary>
    Private Shared Function mtdAfschriftenRaboBankAsciiRead(ByVal parRekeningNummer As Long, ByVal parFileStream As System.IO.FileStream) As clsBankAfschriften
        Dim l_clsBankAfschriften As New clsBankAfschriften
        Dim l_clsBankAfschrift As clsBankAfschrift = Nothing
        Dim l_clsBankAfschriftMutatie As clsBankAfschriftMutatie
        ' Date = Nothing is the default Date value, so the first matching line has a different
        ' date and starts the first statement.
        Dim l_boekdatum As Date = Nothing
        Dim l_boekdatumOud As Date = Nothing
        Dim l_streamReader As System.IO.StreamReader = mtdStreamReader(parFileStream)
        Dim l_kolom As Integer
        Dim l_regel As String
        Dim l_omschrijving As System.Text.StringBuilder
        Dim l_rekeningnummer As String
        Dim l_regelnummer As Integer

        ' Reads until Peek reports the end of the stream; each ReadLine counts one line so that an
        ' error can quote the line number.
        Do While l_streamReader.Peek <> -1
            l_regel = l_streamReader.ReadLine()
            l_regelnummer += 1
            ' Shorter lines, such as empty trailing lines, are ignored and produce no error.
            If l_regel.Length >= 10 Then
                l_rekeningnummer = Left$(l_regel, 10)
                ' Only the chosen account's number is validated; lines of other accounts are
                ' skipped below.
                If l_rekeningnummer = Format$(parRekeningNummer, "0000000000") AndAlso mtdBanknummer(l_rekeningnummer) = False Then
                    Throw New clsExceptionBankieren(String.Format("Het rekeningnummer {0} in het importbestand {1} voldoet niet aan de elfproef of is op een andere manier onjuist", l_rekeningnummer, parFileStream.Name))
                End If
                ' The account is compared as text, so the chosen number is padded to ten digits;
                ' for example 123456789 becomes "0123456789". Lines of other accounts are not read
                ' further.
                If l_rekeningnummer = Format$(parRekeningNummer, "0000000000") Then
                    l_boekdatum = mtdDateFromJJJJMMDD(Mid$(l_regel, 71, 8))
                    ' Consecutive lines with the same booking date share one statement. A date
                    ' that comes back after a different date triggers another mtdAddBankAfschrift
                    ' call.
                    If l_boekdatumOud <> l_boekdatum Then
                        l_clsBankAfschrift = l_clsBankAfschriften.mtdAddBankAfschrift(mtdDateToInteger(l_boekdatum))
                        l_boekdatumOud = l_boekdatum
                    End If
                    l_clsBankAfschriftMutatie = l_clsBankAfschrift.mtdBankAfschriftMutatiesToevoegen()
                    ' The 14 characters from column 23 are converted with fncCDec, given "." as
                    ' the separator argument. The sign comes only from column 22.
                    l_clsBankAfschriftMutatie.prpMutatieBedrag = fncCDec(Mid$(l_regel, 23, 14), ".")
                    ' "D" makes the amount negative (12.50 becomes -12.50), "C" keeps it positive,
                    ' and any other code throws with the line number, upper or lower case alike.
                    If Mid$(l_regel, 22, 1).ToUpper = "D" Then
                        l_clsBankAfschriftMutatie.prpMutatieBedrag = -l_clsBankAfschriftMutatie.prpMutatieBedrag
                    ElseIf Mid$(l_regel, 22, 1).ToUpper = "C" Then
                    Else
                        Throw New clsExceptionBankieren("Bestand " & parFileStream.Name & " is verminkt op regel " & l_regelnummer.ToString)
                    End If
                    ' The letter P is removed from the ten counter-account characters before
                    ' conversion; for example "P001234567" becomes "001234567".
                    l_clsBankAfschriftMutatie.prpTegenrekeningNummer = fncCLng(Replace(Mid$(l_regel, 37, 10), "P", ""))
                    l_clsBankAfschriftMutatie.prpNaamTegenrekeningHouder = Trim$(Mid$(l_regel, 47, 24))
                    l_clsBankAfschriftMutatie.prpBoekdatum = l_boekdatum
                    l_omschrijving = New System.Text.StringBuilder
                    ' l_kolom takes the values 87, 119, 151, 183, 215 and 247. The first five
                    ' chunks are appended with a line break even when empty, because Mid$ past the
                    ' end of a short line returns "". The sixth chunk is appended without a break
                    ' when it has text; otherwise the two line-break characters added after the
                    ' fifth chunk are cut off.
                    For l_kolom = 87 To 247 Step 32
                        If l_kolom < 247 Then
                            l_omschrijving.AppendLine(Mid$(l_regel, l_kolom, 32))
                        Else
                            If Mid$(l_regel, l_kolom, 32) <> "" Then
                                l_omschrijving.Append(Mid$(l_regel, l_kolom, 32))
                            Else
                                l_omschrijving.Length -= 2
                            End If
                        End If
                    Next l_kolom
                    ' The final description joins the counter-account number, the name and the
                    ' collected text through mtdNummerNaamOmschrijvingSamenvoegen for a Rabobank
                    ' account.
                    l_clsBankAfschriftMutatie.mtdWijzigOmschrijving(mtdNummerNaamOmschrijvingSamenvoegen(clsBankRekening.enmBankSoort.encRABO, "", l_clsBankAfschriftMutatie.prpTegenrekeningNummer, l_clsBankAfschriftMutatie.prpNaamTegenrekeningHouder, l_omschrijving.ToString))
                    l_clsBankAfschriftMutatie = Nothing
                End If
            End If
        Loop

        ' The collection is empty when no line carries the chosen account.
        Return l_clsBankAfschriften

    End Function

    ''' <summary>
    ''' Keeps each ASCII line whose first ten characters differ from the padded account number.
    ''' Lines shorter than 10 characters are dropped as well, because they are never appended.
    ''' </summary>
    Private Shared Sub mtdVerwijderRekeningUitAfschriftenAsciiRead(ByVal parRekeningNummer As Long, ByVal parFileStream As System.IO.FileStream)
        Dim l_streamReader As System.IO.StreamReader = mtdStreamReader(parFileStream)
        Dim l_stringBuilder As New System.Text.StringBuilder
        Dim l_regel As String
        Dim l_rekeningnummer As String

        Do While l_streamReader.Peek <> -1
            l_regel = l_streamReader.ReadLine()
            If l_regel.Length >= 10 Then
                l_rekeningnummer = Left$(l_regel, 10)
                If l_rekeningnummer <> Format$(parRekeningNummer, "0000000000") Then
                    l_stringBuilder.AppendLine(l_regel)
                End If
            End If
        Loop

        ' The collected lines of the other accounts are passed on together with the stream that
        ' was just read.
        mtdSchrijfAndereRekeningenNaarAfschriftenBestandOfVerwijderBestand(parFileStream, l_stringBuilder)

    End Sub

    ''' <summary>
    ''' Parses the CSV layout. Field positions come from enmCvsVeld, and fields from mtdSplitCsv
    ''' still hold their surrounding double quotes where present.
    ''' </summary>
    Private Shared Function mtdAfschriftenRaboBankCsvRead(ByVal parRekeningNummer As Long, ByVal parFileStream As System.IO.FileStream) As clsBankAfschriften
        Dim l_clsBankAfschriften As New clsBankAfschriften
        Dim l_clsBankAfschrift As clsBankAfschrift = Nothing
        Dim l_clsBankAfschriftMutatie As clsBankAfschriftMutatie
        Dim l_boekdatum As Date = Nothing
        Dim l_boekdatumOud As Date = Nothing
        Dim l_streamReader As System.IO.StreamReader = mtdStreamReader(parFileStream)
        Dim l_regel As String
        Dim l_omschrijving As System.Text.StringBuilder
        Dim l_omschrijvingHulpString As String
        Dim l_rekeningnummer As Long
        Dim l_regelnummer As Integer

        Do While l_streamReader.Peek <> -1
            l_regel = l_streamReader.ReadLine()
            l_regelnummer += 1
            If l_regel.Length >= 10 Then
                Dim r_velden() As String = mtdSplitCsv(l_regel)
                ' The account is converted to Long, so leading zeros and quotes do not affect the
                ' comparison with parRekeningNummer.
                l_rekeningnummer = fncCLng(mtdDelimitingQuotes(r_velden(enmCvsVeld.encRekNr)))
                If l_rekeningnummer = parRekeningNummer AndAlso mtdBanknummer(l_rekeningnummer) = False Then
                    Throw New clsExceptionBankieren(String.Format("Het rekeningnummer {0} in het importbestand {1} voldoet niet aan de elfproef of is op een andere manier onjuist", l_rekeningnummer, parFileStream.Name))
                End If
                If l_rekeningnummer = parRekeningNummer Then
                    l_boekdatum = mtdDateFromJJJJMMDD(r_velden(enmCvsVeld.encBoekdatum))
                    If l_boekdatumOud <> l_boekdatum Then
                        l_clsBankAfschrift = l_clsBankAfschriften.mtdAddBankAfschrift(mtdDateToInteger(l_boekdatum))
                        l_boekdatumOud = l_boekdatum
                    End If
                    l_clsBankAfschriftMutatie = l_clsBankAfschrift.mtdBankAfschriftMutatiesToevoegen()
                    l_clsBankAfschriftMutatie.prpMutatieBedrag = fncCDec(r_velden(enmCvsVeld.encMutatieBedrag), ".")
                    ' """D""" is the three-character text "D" with its quotes, so the code field
                    ' is compared with its quotes still in place. "D" negates, "C" keeps the sign,
                    ' and anything else throws with the line number.
                    If r_velden(enmCvsVeld.encDebetCreditCode).ToUpper = """D""" Then
                        l_clsBankAfschriftMutatie.prpMutatieBedrag = -l_clsBankAfschriftMutatie.prpMutatieBedrag
                    ElseIf r_velden(enmCvsVeld.encDebetCreditCode).ToUpper = """C""" Then
                    Else
                        Throw New clsExceptionBankieren("Bestand " & parFileStream.Name & " is verminkt op regel " & l_regelnummer.ToString)
                    End If
                    l_clsBankAfschriftMutatie.prpTegenrekeningNummer = fncCLng(Replace(mtdDelimitingQuotes(r_velden(enmCvsVeld.encTegenRekNr)), "P", ""))
                    l_clsBankAfschriftMutatie.prpNaamTegenrekeningHouder = Trim$(mtdDelimitingQuotes(r_velden(enmCvsVeld.encNaamTegenrekeninghouder)))
                    l_clsBankAfschriftMutatie.prpBoekdatum = l_boekdatum
                    l_omschrijving = New System.Text.StringBuilder
                    ' The first description field is always taken. Fields 2 to 6 are added only
                    ' when they are not exactly "" (two quote characters, an empty quoted field).
                    l_omschrijving.AppendLine(mtdDelimitingQuotes(r_velden(enmCvsVeld.encOmschrijving1)))
                    If r_velden(enmCvsVeld.encOmschrijving2) <> """""" Then
                        l_omschrijving.AppendLine(mtdDelimitingQuotes(r_velden(enmCvsVeld.encOmschrijving2)))
                    End If
                    If r_velden(enmCvsVeld.encOmschrijving3) <> """""" Then
                        l_omschrijving.AppendLine(mtdDelimitingQuotes(r_velden(enmCvsVeld.encOmschrijving3)))
                    End If
                    If r_velden(enmCvsVeld.encOmschrijving4) <> """""" Then
                        l_omschrijving.AppendLine(mtdDelimitingQuotes(r_velden(enmCvsVeld.encOmschrijving4)))
                    End If
                    If r_velden(enmCvsVeld.encOmschrijving5) <> """""" Then
                        l_omschrijving.AppendLine(mtdDelimitingQuotes(r_velden(enmCvsVeld.encOmschrijving5)))
                    End If
                    If r_velden(enmCvsVeld.encOmschrijving6) <> """""" Then
                        l_omschrijving.AppendLine(mtdDelimitingQuotes(r_velden(enmCvsVeld.encOmschrijving6)))
                    End If
                    l_omschrijvingHulpString = l_omschrijving.ToString
                    ' Removes the line break left by the last AppendLine; for example the fields
                    ' "A" and "B" give "A" & vbCrLf & "B" & vbCrLf, which becomes "A" & vbCrLf &
                    ' "B".
                    If Right$(l_omschrijvingHulpString, 2) = vbCrLf Then l_omschrijvingHulpString = Mid$(l_omschrijvingHulpString, 1, l_omschrijvingHulpString.Length - 2)
                    l_clsBankAfschriftMutatie.mtdWijzigOmschrijving(mtdNummerNaamOmschrijvingSamenvoegen(clsBankRekening.enmBankSoort.encRABO, "", l_clsBankAfschriftMutatie.prpTegenrekeningNummer, l_clsBankAfschriftMutatie.prpNaamTegenrekeningHouder, l_omschrijvingHulpString))
                    l_clsBankAfschriftMutatie = Nothing
                End If
            End If
        Loop

        Return l_clsBankAfschriften

    End Function

    ''' <summary>
    ''' Keeps each CSV line whose account field, converted to Long, differs from parRekeningNummer;
    ''' lines shorter than 10 characters are dropped.
    ''' </summary>
    Private Shared Sub mtdVerwijderRekeningUitAfschriftenBestandCsv(ByVal parRekeningNummer As Long, ByVal parFileStream As System.IO.FileStream)
        Dim l_streamReader As System.IO.StreamReader = mtdStreamReader(parFileStream)
        Dim l_stringBuilder As New System.Text.StringBuilder
        Dim l_regel As String
        Dim l_rekeningnummer As Long

        Do While l_streamReader.Peek <> -1
            l_regel = l_streamReader.ReadLine()
            If l_regel.Length >= 10 Then
                Dim r_velden() As String = mtdSplitCsv(l_regel)
                l_rekeningnummer = fncCLng(mtdDelimitingQuotes(r_velden(enmCvsVeld.encRekNr)))
                If l_rekeningnummer <> parRekeningNummer Then
                    l_stringBuilder.AppendLine(l_regel)
                End If
            End If
        Loop

        mtdSchrijfAndereRekeningenNaarAfschriftenBestandOfVerwijderBestand(parFileStream, l_stringBuilder)

    End Sub

    ''' <summary>
    ''' In a MUTASC file each transaction is a type-2 record, then a type-3 record, then as many
    ''' further records as the digit in column 121 of the type-3 record gives. Every record is 128
    ''' characters long, starts with the account and has its type at column 24. Each loop pass must
    ''' start on a type-2 record.
    ''' </summary>
    Private Shared Function mtdAfschriftenRaboBankMutAscRead(ByVal parRekeningNummer As Long, ByVal parFileStream As System.IO.FileStream) As clsBankAfschriften
        Dim l_clsBankAfschriften As New clsBankAfschriften
        Dim l_clsBankAfschrift As clsBankAfschrift = Nothing
        Dim l_boekdatum As Date = Nothing
        Dim l_boekdatumOud As Date = Nothing
        Dim l_streamReader As System.IO.StreamReader = mtdStreamReader(parFileStream)
        Dim l_regel As String
        Dim l_rekeningnummer As String

        Do While l_streamReader.Peek <> -1
            l_regel = l_streamReader.ReadLine()
            If l_regel.Length >= 10 Then
                ' Any top-level line that is not exactly 128 characters or is not of type 2 makes
                ' the whole file count as damaged.
                If Len(l_regel) <> 128 Or Mid$(l_regel, 24, 1) <> "2" Then
                    Throw New clsExceptionBankieren(String.Format("Het importbestand {0} is verminkt.", parFileStream.Name))
                End If
                l_rekeningnummer = Left$(l_regel, 10)
                If l_rekeningnummer = Format$(parRekeningNummer, "0000000000") AndAlso mtdBanknummer(l_rekeningnummer) = False Then
                    Throw New clsExceptionBankieren(String.Format("Het rekeningnummer {0} in het importbestand {1} voldoet niet aan de elfproef of is op een andere manier onjuist", l_rekeningnummer, parFileStream.Name))
                End If
                ' Another account's transaction is skipped: its type-3 record is checked for
                ' length, account and type, and the counted follow-up lines are then read and
                ' discarded without checks.
                If l_rekeningnummer <> Format$(parRekeningNummer, "0000000000") Then
                    'Dit rekeningnummer is (nog) niet gekozen bij het importeren. Controleren of het volgende record
                    'recordsoort 3 bevat. Zo niet dan....
                    If l_streamReader.Peek = -1 Then
                        Throw New clsExceptionBankieren("Recordsoort 2 ontbreekt")
                    End If
                    l_regel = l_streamReader.ReadLine()
                    ' A following line shorter than 10 characters is skipped silently, and the
                    ' loop then expects a type-2 record.
                    If l_regel.Length >= 10 Then
                        If Len(l_regel) = 128 Then
                            If Left$(l_regel, 10) = l_rekeningnummer Then
                                If Mid$(l_regel, 24, 1) = "3" Then
                                    ' The count is one digit, so from 0 to 9 follow-up lines are
                                    ' skipped.
                                    Dim l_aantalRecordSoort3 As Integer = CInt(Mid$(l_regel, 121, 1))
                                    Dim l_dummy As Integer
                                    For l_dummy = 1 To l_aantalRecordSoort3
                                        If l_streamReader.Peek = -1 Then
                                            Throw New clsExceptionBankieren(String.Format("Recordsoort 3 ontbreekt in importbestand {0}.", parFileStream.Name))
                                        End If
                                        l_regel = l_streamReader.ReadLine()
                                    Next l_dummy
                                Else
                                    'Fout, record type 03 verwacht.
                                    GoTo Fout
                                End If
                            Else
                                'Fout, het rekeningnummer moet gelijk blijven.
                                GoTo Fout
                            End If
                        Else
                            'Fout; Exact 128 characters verwacht.
                            GoTo Fout
                        End If
                    End If
                Else
                    ' The chosen account's transaction is parsed by the helper. It reads its own
                    ' follow-up records from the same reader and updates the current statement and
                    ' dates through ByRef.
                    mtdAfschriftenRaboBankMutAscReadSub(l_streamReader, parFileStream.Name, l_rekeningnummer, l_clsBankAfschriften, l_clsBankAfschrift, l_regel, l_boekdatum, l_boekdatumOud)
                End If
            End If
        Loop

        ' Returning here keeps normal flow from reaching the Fout label, which only the GoTo
        ' statements use.
        Return l_clsBankAfschriften

Fout:
        Throw New clsExceptionBankieren(String.Format("Het importbestand {0} is verminkt.", parFileStream.Name))

    End Function

    ''' <summary>
    ''' Builds one mutation from the type-2 record in parRegel and the records that follow it.
    ''' Columns: 11-13 currency, 39-48 counter account, 49-72 name, 74-86 amount in cents, 87
    ''' debit/credit code, 88-93 booking date as yymmdd. The statement and previous date are ByRef,
    ''' so grouping by date continues across calls.
    ''' </summary>
    Private Shared Sub mtdAfschriftenRaboBankMutAscReadSub(ByVal parStreamReader As System.IO.StreamReader, _
        ByVal parFileStreamName As String, ByVal parRekNr As String, ByRef parBankAfschriften As clsBankAfschriften, _
        ByRef parBankAfschrift As clsBankAfschrift, ByRef parRegel As String, ByRef parBoekDatum As Date, _
        ByRef parBoekDatumOud As Date)
        Dim l_clsBankAfschriftMutatie As clsBankAfschriftMutatie
        Dim l_omschrijving As System.Text.StringBuilder
        Dim l_hulpString As String

        ' Only two year digits are stored here, so the century comes from mtdDateFromJJMMDD.
        parBoekDatum = mtdDateFromJJMMDD(Mid$(parRegel, 88, 6))
        If parBoekDatumOud <> parBoekDatum Then
            parBankAfschrift = parBankAfschriften.mtdAddBankAfschrift(mtdDateToInteger(parBoekDatum))
            parBoekDatumOud = parBoekDatum
        End If
        l_clsBankAfschriftMutatie = parBankAfschrift.mtdBankAfschriftMutatiesToevoegen()
        ' Only euro amounts are accepted; any other currency code stops the import and names the
        ' code.
        If Mid$(parRegel, 11, 3) <> "EUR" Then
            Throw New clsExceptionBankieren(String.Format("Onbekende of niet geaccepteerde valuta code {0} aangetroffen.", Mid$(parRegel, 11, 3)))
        End If
        l_clsBankAfschriftMutatie.prpTegenrekeningNummer = fncCLng(Replace(Mid$(parRegel, 39, 10), "P", ""))
        l_clsBankAfschriftMutatie.prpNaamTegenrekeningHouder = Trim$(Mid$(parRegel, 49, 24))
        ' The amount has no separator and is divided by 100; for example "0000000012345" gives
        ' 123.45.
        l_clsBankAfschriftMutatie.prpMutatieBedrag = fncCDec(Mid$(parRegel, 74, 13), "") / 100
        If Mid$(parRegel, 87, 1).ToUpper = "D" Then
            l_clsBankAfschriftMutatie.prpMutatieBedrag = -l_clsBankAfschriftMutatie.prpMutatieBedrag
        ElseIf Mid$(parRegel, 87, 1).ToUpper = "C" Then
        Else
            Throw New clsExceptionBankieren(String.Format("Bestand {0} bevat onjuiste debet/credit-code {1}", parFileStreamName, Mid$(parRegel, 87, 1)))
        End If
        l_clsBankAfschriftMutatie.prpBoekdatum = parBoekDatum
        l_omschrijving = New System.Text.StringBuilder
        'Nu moet ook een omschrijving aanwezig zijn zodat recordsoort 3 moet volgen.
        If parStreamReader.Peek = -1 Then
            Throw New clsExceptionBankieren("Recordsoort 2 ontbreekt")
        End If
        ' The type-3 record replaces parRegel, so the caller's line variable moves forward with
        ' the reader.
        parRegel = parStreamReader.ReadLine()
        ' The record must be 128 characters long, belong to the same account and have type 3; a
        ' failure in any of these checks jumps to Fout.
        If Len(parRegel) = 128 Then
            If Left$(parRegel, 10) = parRekNr Then
                If Mid$(parRegel, 24, 1) = "3" Then
                    ' Columns 57-88 and 89-120 of the type-3 record are trimmed and added only
                    ' when not empty.
                    l_hulpString = Trim$(Mid$(parRegel, 57, 32))
                    If Len(l_hulpString) > 0 Then
                        l_omschrijving.AppendLine(l_hulpString)
                    End If
                    l_hulpString = Trim$(Mid$(parRegel, 89, 32))
                    If Len(l_hulpString) > 0 Then
                        l_omschrijving.AppendLine(l_hulpString)
                    End If
                    Dim l_aantalRecordSoort3 As Integer = CInt(Mid$(parRegel, 121, 1))
                    ' The StringBuilder is a reference, so the helper's appends land in
                    ' l_omschrijving. parRegel comes back holding the last line read, which is
                    ' still the type-3 record when the count is 0.
                    mtdAfschriftenRaboBankMutAscReadRecordsoort3Sub(parStreamReader, parFileStreamName, parRekNr, parRegel, l_omschrijving, l_hulpString, l_aantalRecordSoort3)
                    l_hulpString = l_omschrijving.ToString
                    ' Removes the last line break left by AppendLine before the text is combined
                    ' with number and name.
                    If Right$(l_hulpString, 2) = vbCrLf Then l_hulpString = Mid$(l_hulpString, 1, l_hulpString.Length - 2)
                    l_hulpString = mtdNummerNaamOmschrijvingSamenvoegen(clsBankRekening.enmBankSoort.encRABO, "", l_clsBankAfschriftMutatie.prpTegenrekeningNummer, l_clsBankAfschriftMutatie.prpNaamTegenrekeningHouder, l_hulpString)
                    ' If columns 109-124 of the last record read hold text that does not already
                    ' appear in the description (compared without regard to case), that text is
                    ' placed on a line of its own in front.
                    If Len(Trim$(Mid$(parRegel, 109, 16))) > 0 AndAlso InStr(l_hulpString, Trim$(Mid$(parRegel, 109, 16)), CompareMethod.Text) = 0 Then
                        l_hulpString = Trim$(Mid$(parRegel, 109, 16)) & vbCrLf & l_hulpString
                    End If
                    l_clsBankAfschriftMutatie.mtdWijzigOmschrijving(l_hulpString)
                Else
                    'Fout, record type 03 verwacht.
                    GoTo Fout
                End If
            Else
                'Fout, het rekeningnummer moet gelijk blijven.
                GoTo Fout
            End If
        Else
            'Fout; Exact 128 characters verwacht.
            GoTo Fout
        End If

        l_clsBankAfschriftMutatie = Nothing

        ' Exit Sub keeps the Fout label from running after a successful parse.
        Exit Sub

Fout:
        Throw New clsExceptionBankieren(String.Format("Het importbestand {0} is verminkt.", parFileStreamName))

    End Sub

    ''' <summary>
    ''' Reads mvrAantalRecordSoort3 follow-up lines. Each must be a 128-character type-4 record of
    ''' the same account; a line shorter than 10 characters is skipped but still counts toward the
    ''' number read.
    ''' </summary>
    Private Shared Sub mtdAfschriftenRaboBankMutAscReadRecordsoort3Sub(ByVal parStreamReader As System.IO.StreamReader, _
        ByVal parFileStreamName As String, ByVal parRekNr As String, ByRef parRegel As String, _
        ByVal mvrOmschrijving As System.Text.StringBuilder, ByVal mvrHulpString As String, _
        ByVal mvrAantalRecordSoort3 As Integer)

        Dim l_teller As Integer
        For l_teller = 1 To mvrAantalRecordSoort3
            If parStreamReader.Peek = -1 Then
                Throw New clsExceptionBankieren(String.Format("Recordsoort 3 ontbreekt in importbestand {0}.", parFileStreamName))
            End If
            parRegel = parStreamReader.ReadLine()
            If parRegel.Length >= 10 Then
                If Len(parRegel) = 128 Then
                    If Left$(parRegel, 10) = parRekNr Then
                        If Mid$(parRegel, 24, 1) = "4" Then
                            ' For a 128-character line each Mid$ here yields exactly 32
                            ' characters, so the pieces are appended untrimmed, padding included,
                            ' and the length checks always pass.
                            mvrHulpString = Mid$(parRegel, 25, 32)
                            If Len(mvrHulpString) > 0 Then
                                mvrOmschrijving.AppendLine(mvrHulpString)
                            End If
                            ' Only the first follow-up record also contributes columns 57-88 and
                            ' 89-120; later ones add only columns 25-56.
                            If l_teller = 1 Then
                                mvrHulpString = Mid$(parRegel, 57, 32)
                                If Len(mvrHulpString) > 0 Then
                                    mvrOmschrijving.AppendLine(mvrHulpString)
                                End If
                                mvrHulpString = Mid$(parRegel, 89, 32)
                                If Len(mvrHulpString) > 0 Then
                                    mvrOmschrijving.AppendLine(mvrHulpString)
                                End If
                            End If
                        Else
                            'Fout, record type 04 verwacht.
                            GoTo Fout
                        End If
                    Else
                        'Fout, het rekeningnummer moet gelijk blijven.
                        GoTo Fout
                    End If
                Else
                    'Fout; Exact 128 characters verwacht.
                    GoTo Fout
                End If
            End If
        Next l_teller

        ' Exit Sub keeps the Fout label from running when all records passed.
        Exit Sub

Fout:
        Throw New clsExceptionBankieren(String.Format("Het importbestand {0} is verminkt.", parFileStreamName))

    End Sub

    ''' <summary>
    ''' Copies every other account's MUTASC records, meaning the type-2 record, its type-3 record
    ''' and the counted follow-up lines, into the StringBuilder. The chosen account's records are
    ''' checked and consumed without being copied.
    ''' </summary>
    Private Shared Sub mtdVerwijderRekeningUitAfschriftenBestandMutAsc(ByVal parRekeningNummer As Long, ByVal parFileStream As System.IO.FileStream)
        Dim l_streamReader As System.IO.StreamReader = mtdStreamReader(parFileStream)
        Dim l_stringBuilder As New System.Text.StringBuilder
        Dim l_regel As String
        Dim l_rekeningnummer As String

        Do While l_streamReader.Peek <> -1
            l_regel = l_streamReader.ReadLine()
            If l_regel.Length >= 10 Then
                ' Each top-level line must be a 128-character type-2 record, as in the reader, or
                ' the file counts as damaged.
                If Len(l_regel) <> 128 Or Mid$(l_regel, 24, 1) <> "2" Then
                    Throw New clsExceptionBankieren(String.Format("Het importbestand {0} is verminkt.", parFileStream.Name))
                End If
                l_rekeningnummer = Left$(l_regel, 10)
                If l_rekeningnummer <> Format$(parRekeningNummer, "0000000000") Then
                    l_stringBuilder.AppendLine(l_regel)
                    'Controleer of het volgende record recordsoort 3 bevat. Zo niet dan....
                    If l_streamReader.Peek = -1 Then
                        Throw New clsExceptionBankieren("Recordsoort 2 ontbreekt")
                    End If
                    l_regel = l_streamReader.ReadLine()
                    If l_regel.Length >= 10 Then
                        If Len(l_regel) = 128 Then
                            If Left$(l_regel, 10) = l_rekeningnummer Then
                                If Mid$(l_regel, 24, 1) = "3" Then
                                    l_stringBuilder.AppendLine(l_regel)
                                    Dim l_aantalRecordSoort3 As Integer = CInt(Mid$(l_regel, 121, 1))
                                    Dim l_dummy As Integer
                                    For l_dummy = 1 To l_aantalRecordSoort3
                                        If l_streamReader.Peek = -1 Then
                                            Throw New clsExceptionBankieren(String.Format("Recordsoort 3 ontbreekt in importbestand {0}.", parFileStream.Name))
                                        End If
                                        l_regel = l_streamReader.ReadLine()
                                        ' Empty follow-up lines are still counted but are not
                                        ' copied.
                                        If l_regel <> "" Then
                                            l_stringBuilder.AppendLine(l_regel)
                                        End If
                                    Next l_dummy
                                Else
                                    'Fout, record type 03 verwacht.
                                    GoTo Fout
                                End If
                            Else
                                'Fout, het rekeningnummer moet gelijk blijven.
                                GoTo Fout
                            End If
                        Else
                            'Fout; Exact 128 characters verwacht.
                            GoTo Fout
                        End If
                    End If
                Else
                    ' Consumes the chosen account's type-3 and follow-up records so that the loop
                    ' resumes at the next type-2 record.
                    mtdVerwijderRekeningUitAfschriftenBestandMutAscSub(l_streamReader, parFileStream.Name, l_rekeningnummer, l_regel)
                End If
            End If
        Loop

        ' The remaining records are written back, or the file is handled by the shared routine
        ' when nothing is left.
        mtdSchrijfAndereRekeningenNaarAfschriftenBestandOfVerwijderBestand(parFileStream, l_stringBuilder)

        Exit Sub

Fout:
        Throw New clsExceptionBankieren(String.Format("Het importbestand {0} is verminkt.", parFileStream.Name))

    End Sub

    ''' <summary>
    ''' Reads the type-3 record and its counted type-4 records of the chosen account, checking each
    ''' for length, account and type. No lines are kept; parRegel ends on the last record read.
    ''' </summary>
    Private Shared Sub mtdVerwijderRekeningUitAfschriftenBestandMutAscSub(ByVal parStreamReader As System.IO.StreamReader, ByVal parFileStreamName As String, ByVal parRekNr As String, ByRef parRegel As String)

        'recordsoort 2
        If parStreamReader.Peek = -1 Then
            Throw New clsExceptionBankieren("Recordsoort 2 ontbreekt")
        End If
        parRegel = parStreamReader.ReadLine()
        If Len(parRegel) = 128 Then
            If Left$(parRegel, 10) = parRekNr Then
                'recordsoort 3
                If Mid$(parRegel, 24, 1) = "3" Then
                    Dim l_aantalRecordSoort3 As Integer = CInt(Mid$(parRegel, 121, 1))
                    Dim l_dummy As Integer
                    For l_dummy = 1 To l_aantalRecordSoort3
                        'recordsoort 3 t/m 9. minimaal nummer 4
                        If parStreamReader.Peek = -1 Then
                            Throw New clsExceptionBankieren(String.Format("Recordsoort 3 ontbreekt in importbestand {0}.", parFileStreamName))
                        End If
                        parRegel = parStreamReader.ReadLine()
                        'recordsoort 4
                        If Len(parRegel) = 128 Then
                            If Left$(parRegel, 10) = parRekNr Then
                                If Mid$(parRegel, 24, 1) = "4" Then
                                Else
                                    'Fout, record type 04 verwacht.
                                    GoTo Fout
                                End If
                            Else
                                'Fout, het rekeningnummer moet gelijk blijven.
                                GoTo Fout
                            End If
                        Else
                            'Fout; Exact 128 characters verwacht.
                            GoTo Fout
                        End If
                    Next l_dummy
                Else
                    'Fout, record type 03 verwacht.
                    GoTo Fout
                End If
            Else
                'Fout, het rekeningnummer moet gelijk blijven.
                GoTo Fout
            End If
        Else
            'Fout; Exact 128 characters verwacht.
            GoTo Fout
        End If

        ' Exit Sub keeps the Fout label from running after all records passed the checks.
        Exit Sub

Fout:
        Throw New clsExceptionBankieren(String.Format("Het importbestand {0} is verminkt.", parFileStreamName))

    End Sub

#End Region


End Class    'clsRaboBank
