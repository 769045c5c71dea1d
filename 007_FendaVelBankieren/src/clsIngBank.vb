''' <summary>
''' Reads ING statement export files for one account into a clsBankAfschriften collection, and
''' removes that account's lines from such files. Both Friend overrides switch on the file type.
''' Fixed-width ASCII and semicolon-separated CSV go to the private shared helpers here, MT940 goes
''' to clsInlezenMT940 with the ING bank kind, and any other type raises ArgumentException. The
''' readers skip lines shorter than 10 characters and lines of other accounts, and start a new
''' statement whenever the booking date differs from the previous matching line. The removal helpers
''' collect the lines of other accounts and pass them, with the stream, to a modUtils routine.
''' </summary>
Friend Class clsIngBank : Inherits clsBank

    ''' <summary>
    ''' Returns the statements of parRekeningNummer found in parFileStream, choosing the parser from
    ''' the declared file type rather than from the file contents.
    ''' </summary>
    Friend Overrides Function mtdAfschriftenRead(ByVal parRekeningNummer As Long, _
        ByVal parFileStream As System.IO.FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType) As clsBankAfschriften

        Select Case parAfschriftBestandType
            Case clsBankRekening.enmAfschriftBestandType.encASCII
                Return mtdAfschriftenIngBankAsciiRead(parRekeningNummer, parFileStream)
            Case clsBankRekening.enmAfschriftBestandType.encCSV
                Return mtdAfschriftenIngBankCsvRead(parRekeningNummer, parFileStream)
            Case clsBankRekening.enmAfschriftBestandType.encMT940
                Dim InlezenMT940 As New clsInlezenMT940
                Return InlezenMT940.mtdAfschriftenMt940Read(parRekeningNummer, parFileStream, clsBankRekening.enmBankSoort.encING)
            ' The error names the file, because parAfschriftBestandType itself is not shown in the
            ' message.
            Case Else
                Throw New System.ArgumentException(String.Format _
                ("Voor het inlezen van afschriften van ING rekeningen wordt het formaat van het importbestand {0} niet ondersteund.", _
                parFileStream.Name))
        End Select
    End Function

    ''' <summary>
    ''' Mirrors mtdAfschriftenRead's dispatch, so every file type that can be read can also have an
    ''' account stripped from it, and unsupported types fail with the same message.
    ''' </summary>
    Friend Overrides Sub mtdVerwijderRekeningUitAfschriftenBestand _
        (ByVal parRekeningNummer As Long, ByVal parFileStream As System.IO.FileStream, _
        ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType)

        Select Case parAfschriftBestandType
            Case clsBankRekening.enmAfschriftBestandType.encASCII
                mtdVerwijderRekeningUitAfschriftenBestandAscii(parRekeningNummer, parFileStream)
            Case clsBankRekening.enmAfschriftBestandType.encCSV
                mtdVerwijderRekeningUitAfschriftenBestandCsv(parRekeningNummer, parFileStream)
            Case clsBankRekening.enmAfschriftBestandType.encMT940
                Dim InlezenMT940 As New clsInlezenMT940
                InlezenMT940.mtdVerwijderRekeningUitAfschriftenBestand(parRekeningNummer, parFileStream, clsBankRekening.enmBankSoort.encING)
                InlezenMT940 = Nothing
            Case Else
                Throw New System.ArgumentException(String.Format _
                ("Voor het inlezen van afschriften van ING rekeningen wordt het formaat van het importbestand {0} niet ondersteund.", _
                parFileStream.Name))
        End Select
    End Sub

    ''' <summary>
    ''' Parses fixed-width lines. Columns are 1-based for Mid: account 1–13, booking date 14–23,
    ''' description 24–270, counter account 271–283, Af/Bij 284–286 and amount 287–307. A line
    ''' shorter than a column yields a short or empty field rather than an error from Mid.
    ''' </summary>
    Private Shared Function mtdAfschriftenIngBankAsciiRead(ByVal parRekeningNummer As Long, ByVal parFileStream As System.IO.FileStream) As clsBankAfschriften

        Dim Afschriften As New clsBankAfschriften
        Dim Afschrift As clsBankAfschrift = Nothing

        Dim MutatieBoekDatum As Date = Nothing
        Dim MutatieBoekDatumOpgeslagen As Date = Nothing
        Dim MutatieBedrag As Decimal
        Dim RegelIngelezen As String

        Dim RegelTeller As Integer

        Dim reader As System.IO.StreamReader = modUtils.mtdStreamReader(ParFileStream)
        With reader
            Do While .Peek <> -1
                RegelIngelezen = .ReadLine
                RegelTeller += 1

                ' Lines under 10 characters, such as blank or trailing lines, are ignored entirely
                ' and never reach the account check.
                If RegelIngelezen.Length >= 10 Then

                    Dim IngRekeningNummer As Long = modUtils.fncCLng(Replace(Mid(RegelIngelezen, 1, 13), ".", ""))
                    'Als bankrekeningnummer leeg is of Ing bank elfproef niet voldoet dan rekening nog niet gebruikt, waarschijnlijk proefrekening 
                    If IngRekeningNummer = parRekeningNummer AndAlso Not modUtils.mtdBanknummer(IngRekeningNummer) Then
                        ' This check runs only for lines of the requested account; lines of other
                        ' accounts are skipped below.
                        Throw New clsExceptionBankieren(String.Format _
                         ("Het rekeningnummer {0} in het importbestand {1} voldoet niet aan de elfproef of is op een andere manier onjuist", _
                         IngRekeningNummer, parFileStream.Name))
                    End If

                    If IngRekeningNummer = parRekeningNummer Then

                        MutatieBoekDatum = modUtils.mtdDateFrom0d_0m_JJJJ(Mid(RegelIngelezen, 14, 10))

                        ' MutatieBoekDatumOpgeslagen starts at the default Date, so the first
                        ' matching line opens a statement. After that, consecutive lines with the
                        ' same date share one statement. A date change, even back to an earlier
                        ' date, calls mtdAddBankAfschrift again.
                        If MutatieBoekDatumOpgeslagen <> MutatieBoekDatum Then
                            Afschrift = Afschriften.mtdAddBankAfschrift _
                                        (modUtils.mtdDateToInteger(MutatieBoekDatum))
                            MutatieBoekDatumOpgeslagen = MutatieBoekDatum
                        End If

                        With Afschrift.mtdBankAfschriftMutatiesToevoegen
                            .prpBoekdatum = MutatieBoekDatum
                            'Tegenrekeningnummer
                            If Trim(Mid(RegelIngelezen, 271, 13)) = "-" Then
                                ' A dash in the counter-account column means there is no counter
                                ' account, so 0 is stored instead of attempting a numeric
                                ' conversion.
                                .prpTegenrekeningNummer = 0
                            Else

                                .prpTegenrekeningNummer = _
                                    modUtils.fncCLng(Replace(Mid(RegelIngelezen, 271, 13), ".", ""))
                            End If

                            'Mutatiebedrag
                            MutatieBedrag = modUtils.fncCDec(Mid(RegelIngelezen, 287, 21), ",")
                            ' The amount column carries no sign; "AF" (debit) negates it. A line
                            ' with amount 12,50 and AF is stored as -12.50, while "BIJ" or
                            ' anything else keeps it positive.
                            If Mid(RegelIngelezen, 284, 3).Trim.ToUpper = "AF" Then
                                MutatieBedrag = -MutatieBedrag
                            End If
                            .prpMutatieBedrag = MutatieBedrag
                           
                            ' The description is built from the fixed-width columns 24 to 270,
                            ' together with the counter account and name already set on the
                            ' mutation, and is then applied through mtdWijzigOmschrijving.
                            Dim AfschriftMutatieFendavelOmschrijving As String

                            'Omschrijving
                            AfschriftMutatieFendavelOmschrijving = _
                                modUtils.mtdNummerNaamOmschrijvingSamenvoegen(clsBankRekening.enmBankSoort.encING, _
                                                                              "", .prpTegenrekeningNummer, .prpNaamTegenrekeningHouder, Mid(RegelIngelezen, 24, 247))
                            .mtdWijzigOmschrijving(AfschriftMutatieFendavelOmschrijving)

                        End With

                    End If
                End If
            Loop
        End With

        ' If no line matches the account, an empty collection is returned rather than Nothing.
        Return Afschriften

    End Function

    ''' <summary>
    ''' Collects every line of another account, then passes the kept text and the stream to modUtils
    ''' for writing.
    ''' </summary>
    Private Shared Sub mtdVerwijderRekeningUitAfschriftenBestandAscii _
        (ByVal parRekeningNummer As Long, ByVal parFileStream As System.IO.FileStream)

        Dim Regel As String
        Dim Vasteregel As New System.Text.StringBuilder
        Dim IngRekeningNummer As Long

        Dim reader As System.IO.StreamReader = modUtils.mtdStreamReader(ParFileStream)
        With reader
            Do While .Peek <> -1
                Regel = .ReadLine

                ' Lines shorter than 10 characters are not appended, so they do not survive the
                ' rewrite.
                If Regel.Length >= 10 Then
                    IngRekeningNummer = modUtils.fncCLng(Replace(Mid(Regel, 1, 13), ".", ""))
                    If IngRekeningNummer <> parRekeningNummer Then
                        If Regel <> "" Then
                            Vasteregel.AppendLine(Regel)
                        End If
                    End If
                End If
            Loop
        End With

        ' This is called only after the whole stream has been read, because Vasteregel must hold
        ' every kept line first.
        modUtils.mtdSchrijfAndereRekeningenNaarAfschriftenBestandOfVerwijderBestand _
        (parFileStream, Vasteregel)

    End Sub

    ''' <summary>
    ''' Same flow as the fixed-width reader, but each line is split on semicolons and fields are
    ''' picked by enmCsvVeld. Quoted values are stripped of their quotes before conversion, except
    ''' for the counter-account dash test.
    ''' </summary>
    Private Shared Function mtdAfschriftenIngBankCsvRead(ByVal parRekeningNummer As Long, ByVal parFileStream As System.IO.FileStream) As clsBankAfschriften

        Dim Omschrijving As String = ""

        Dim Afschriften As New clsBankAfschriften
        Dim Afschrift As clsBankAfschrift = Nothing

        Dim MutatieBoekDatum As Date = Nothing
        Dim MutatieBoekDatumOpgeslagen As Date = Nothing
        Dim MutatieBedrag As Decimal
        Dim RegelIngelezen As String

        Dim RegelTeller As Integer
        Dim IngRekeningNummer As Long

        Dim reader As System.IO.StreamReader = modUtils.mtdStreamReader(ParFileStream)
        With reader
            Do While .Peek <> -1
                RegelIngelezen = .ReadLine
                RegelTeller += 1

                If RegelIngelezen.Length >= 10 Then
                    ' The split is done by mtdSplitCsv rather than String.Split, with fields then
                    ' indexed by the enmCsvVeld positions.
                    Dim Regel() As String = modUtils.mtdSplitCsv(RegelIngelezen, ";")
                    ' Dots are replaced first, then quotes removed. A field such as "12.34"
                    ' becomes 1234.
                    IngRekeningNummer = modUtils.fncCLng(modUtils.mtdDelimitingQuotes(Replace(Regel(enmCsvVeld.encRekNr), ".", "")))

                    'Als bankrekeningnummer leeg is of Ing bank elfproef niet voldoet dan rekening nog niet gebruikt, waarschijnlijk proefrekening 
                    If IngRekeningNummer = parRekeningNummer AndAlso Not modUtils.mtdBanknummer(IngRekeningNummer) Then
                        ' As in the fixed-width reader, only an invalid account number on lines of
                        ' the requested account aborts the read.
                        Throw New clsExceptionBankieren(String.Format _
                         ("Het rekeningnummer {0} in het importbestand {1} voldoet niet aan de elfproef of is op een andere manier onjuist", _
                         IngRekeningNummer, parFileStream.Name))
                    End If


                    If IngRekeningNummer = parRekeningNummer Then
                        ' The date field is passed to mtdDateFrom0d_0m_JJJJ as it is, without
                        ' mtdDelimitingQuotes.
                        MutatieBoekDatum = modUtils.mtdDateFrom0d_0m_JJJJ(Regel(enmCsvVeld.encMutatieBoekDatum))

                        ' As in the ASCII reader, a statement is added only when the booking date
                        ' changes from the last matching line.
                        If MutatieBoekDatumOpgeslagen <> MutatieBoekDatum Then
                            Afschrift = Afschriften.mtdAddBankAfschrift _
                                        (modUtils.mtdDateToInteger(MutatieBoekDatum))
                            MutatieBoekDatumOpgeslagen = MutatieBoekDatum
                        End If
                        With Afschrift.mtdBankAfschriftMutatiesToevoegen

                            .prpBoekdatum = MutatieBoekDatum

                            'Tegenrekeningnummer
                            If Regel(enmCsvVeld.encTegenRekNr) = """-""" Then
                                ' The comparison is against the raw field, including its quotes,
                                ' so only a quoted dash ("-") counts as no counter account. It is
                                ' stored as 0.
                                .prpTegenrekeningNummer = 0
                            Else
                                .prpTegenrekeningNummer = _
                                    modUtils.fncCLng(modUtils.mtdDelimitingQuotes(Replace(Regel(enmCsvVeld.encTegenRekNr), ".", "")))
                            End If

                            'Debet/Credit, "Af"/"Bij"
                            'Mutatiebedrag
                            MutatieBedrag = modUtils.fncCDec(modUtils.mtdDelimitingQuotes(Regel(enmCsvVeld.encMutatieBedrag)), ",")
                            ' Quotes are stripped and case is ignored, so "Af" or "af" both turn
                            ' the amount into a debit. For example, 7,25 becomes -7.25.
                            If modUtils.mtdDelimitingQuotes(Regel(enmCsvVeld.encAfBij)).Trim.ToUpper = "AF" Then
                                MutatieBedrag = -MutatieBedrag
                            End If
                            .prpMutatieBedrag = MutatieBedrag

                            Dim AfschriftMutatieFendavelOmschrijving As String

                            'Omschrijving
                            'NOTE: .prpTegenrekeningNummer is geen Naam
                            Omschrijving = modUtils.mtdNummerNaamOmschrijvingSamenvoegen _
                                        (clsBankRekening.enmBankSoort.encING, _
                                         "", .prpTegenrekeningNummer, .prpNaamTegenrekeningHouder, _
                                         modUtils.mtdDelimitingQuotes(Regel(enmCsvVeld.encOmschrijving)))
                            ' The combined text goes through a local copy before
                            ' mtdWijzigOmschrijving replaces the mutation's description.
                            AfschriftMutatieFendavelOmschrijving = Omschrijving

                            .mtdWijzigOmschrijving(AfschriftMutatieFendavelOmschrijving)
                        End With

                    End If
                End If
            Loop
        End With
        ' An empty collection is returned when no CSV line matches the account.
        Return Afschriften
    End Function

    ''' <summary>
    ''' CSV counterpart of mtdVerwijderRekeningUitAfschriftenBestandAscii. The account is read from
    ''' field encRekNr, and each kept line is appended whole, in its original quoted form.
    ''' </summary>
    Private Shared Sub mtdVerwijderRekeningUitAfschriftenBestandCsv _
    (ByVal parRekeningNummer As Long, ByVal parFileStream As System.IO.FileStream)

        Dim Regel As String
        Dim Vasteregel As New System.Text.StringBuilder
        Dim IngRekeningNummer As Long

        Dim reader As System.IO.StreamReader = modUtils.mtdStreamReader(ParFileStream)
        With reader
            Do While .Peek <> -1
                Regel = .ReadLine

                If Regel.Length >= 10 Then
                    Dim Velden() As String = modUtils.mtdSplitCsv(Regel, ";")
                    ' Here quotes are stripped before dots are removed, the reverse of the order
                    ' used in mtdAfschriftenIngBankCsvRead.
                    IngRekeningNummer = modUtils.fncCLng(Replace(modUtils.mtdDelimitingQuotes(Velden(enmCsvVeld.encRekNr)), ".", ""))

                    If IngRekeningNummer <> parRekeningNummer Then
                        If Regel <> "" Then
                            Vasteregel.AppendLine(Regel)
                        End If
                    End If
                End If
            Loop
        End With

        ' The whole file is read before the kept lines are handed over for writing.
        modUtils.mtdSchrijfAndereRekeningenNaarAfschriftenBestandOfVerwijderBestand _
        (parFileStream, Vasteregel)

    End Sub

    ''' <summary>
    ''' Zero-based positions of the six fields used from a split CSV line. For example,
    ''' Regel(enmCsvVeld.encMutatieBedrag) is Regel(3), the fourth field.
    ''' </summary>
    Private Enum enmCsvVeld
        encRekNr = 0
        encMutatieBoekDatum = 1
        encAfBij = 2
        encMutatieBedrag = 3
        encTegenRekNr = 4
        encOmschrijving = 5
    End Enum

End Class
