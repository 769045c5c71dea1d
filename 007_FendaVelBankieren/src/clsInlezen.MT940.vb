' Reads a SWIFT MT940 bank statement file as a line-driven state machine, either to build
' clsBankAfschriften for one account or to rewrite the file without that account's messages. Both
' Friend entry points run the same dispatch loop: each state handler inspects the current line
' (varRegel and its extracted varTag), sets varNewState, and reads the next line only while the
' state is unchanged. The line that caused a transition therefore stays current and is handled
' first by the next state. All parsing state lives in instance fields that the handlers share, so
' one instance should serve one call at a time. mtdReadLineSub also collects every line per :20:
' message block, which the delete path uses to decide what to keep.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text

Friend Class clsInlezenMT940
    ''' <summary>
    ''' Tags keep their colons because they are compared with varTag exactly as mtdReadLineSub cuts
    ''' it from the line; "23" is the two-character fallback tag for lines with no colon in position
    ''' 4 or 5.
    ''' </summary>
    Friend Const conTAG_Std940Header = ":940:"
    Friend Const conTAG_20_TransactieReferentieNummer = ":20:"
    Friend Const conTAG_21_GerelateerdeReferentie = ":21:"
    Friend Const conTAG_25_Rekeningidentificatie = ":25:"
    Friend Const conTAG_28_Afschriftnummer = ":28:"
    Friend Const conTAG_28C_Afschriftnummer = ":28C:"
    Friend Const conTAG_60F_BeginSaldo = ":60F:"
    Friend Const conTAG_60M_BeginSaldo = ":60M:"
    Friend Const conTAG_61_Afschriftregel = ":61:"
    Friend Const conTAG_62F_EindSaldo = ":62F:"
    Friend Const conTAG_62M_EindSaldo = ":62M:"
    Friend Const conTAG_64_BeschikbaarEindsaldo = ":64:"
    Friend Const conTAG_65_ToekomstigBeschikbaarSaldo = ":65:"
    Friend Const conTAG_86_InformatieVoorRrekeninghouder = ":86:"
    Friend Const conTAG_NS_MulticashTag = ":NS:"
    Friend Const conTAG_23_MulticashTag = "23"
    ''' <summary>
    ''' Switched to encTrioDos by mtdTag25 when the :25: line mentions TRIODOS; nothing shown resets
    ''' it, so it stays set for later statements read by this instance.
    ''' </summary>
    Private varBankTypeVolgnesFile As enmBankTypeVolgnesFile = enmBankTypeVolgnesFile.encObekend
    Private varRegel As String = ""
    ''' <summary>
    ''' Text of message blocks kept when deleting an account: blocks whose account differs from the
    ''' one being removed are appended here.
    ''' </summary>
    Private varRegels As New StringBuilder
    ''' <summary>
    ''' The message block being collected; every line read is appended, and in delete mode it is
    ''' flushed to varRegels or dropped at each :20: line and once more at the end.
    ''' </summary>
    Private varRegelsHulp As New StringBuilder
    ''' <summary>
    ''' Account of the block in varRegelsHulp, set from the :25: line; -1 means no account was
    ''' recognised yet for this block.
    ''' </summary>
    Private varRegelsHulpRekNr As Long = -1
    ''' <summary>
    ''' varState is the state being handled and varNewState the state a handler requests; the
    ''' dispatch loop copies the new one over after each handler returns.
    ''' </summary>
    Private varState As enmSwiftMT940ImportStates
    Private varNewState As enmSwiftMT940ImportStates
    ''' <summary>
    ''' Latest booking date seen in the current statement, seeded from the opening balance date;
    ''' used as the closing date when no :62: balance was read.
    ''' </summary>
    Private varMutatieBoekDatumMax As Date
    Private varMutatieRegelNr As Integer
    Private varLineBufCount As Integer
    Private varTag As String = ""
    Private varLineNr As Integer
    ''' <summary>
    ''' One-based buffer of the lines read so far; varLineBufCount is the last used index and is
    ''' rewound in the statement trailer.
    ''' </summary>
    Private varLineBuf() As String
    Private varFilePosition As Integer
    Private varStreamReader As StreamReader
    Private varNieuwSaldo As Decimal?
    Private varNieuwSaldoBoekDatum As Date
    ''' <summary>
    ''' Running sum of the signed mutation amounts of the current statement, checked against the
    ''' closing balance.
    ''' </summary>
    Private varAfschriftMutatieTotaal As Decimal
    Private varRekNr As Long = -1
    Private varRekeningNummerTeVerwerken As Long = -1
    Private varVorigSaldo As Decimal
    ''' <summary>
    ''' Set as soon as any :25: account differs from the one requested; the delete path uses it to
    ''' decide whether anything must be written back.
    ''' </summary>
    Private varAnderRekeningnummerGevonden As Boolean
    ''' <summary>
    ''' Nullable and kept across :61: lines, so a line without its own entry date inherits the
    ''' previous booking date.
    ''' </summary>
    Private varMutatieBoekDatum As Date?
    Private varMutatieBedrag As Decimal
    Private varTag20Found As Boolean
    Private varBankAfschriften As clsBankAfschriften
    Private varBankAfschrift As clsBankAfschrift
    Private varActie As enmActieLezenOfVerwijderen
    Private varBetalingsKenmerkRABO As String
    Private varInlezen As Boolean

    ''' <summary>
    ''' Returns the statements found for parRekeningNummer; statements of other accounts are walked
    ''' through the same states but not stored. Throws clsExceptionBankieren when the file is
    ''' malformed or contains no :20: line at all.
    ''' </summary>
    Friend Function mtdAfschriftenMt940Read(ByVal parRekeningNummer As Long _
                                            , ByVal parFileStream As FileStream _
                                            , ByVal parBankSoort As clsBankRekening.enmBankSoort _
                                            ) As clsBankAfschriften
        Dim mvrSkipCustomerStatementMessage As Boolean
        Dim mvrMutatieLineNr As Integer
        Dim mvrMutatieCode As String = ""
        Dim mvrMutatieTekenrekeningnummer As Long?
        ' Indexed directly by the two-digit Multicash subfield codes (9 to 34), hence the 0..35
        ' bounds.
        Dim mvrCodes(35) As Object
        Dim mvrLineBufCountAtHeader As Integer

        varRekeningNummerTeVerwerken = parRekeningNummer
        varActie = enmActieLezenOfVerwijderen.encLezen
        varInlezen = False
        varBankAfschriften = New clsBankAfschriften
        varStreamReader = mtdStreamReader(parFileStream)
        ' Peek returns -1 on an empty stream, which goes straight to encEofReached and therefore
        ' to the invalid-file exception below.
        If varStreamReader.Peek <> -1 Then
            varRegel = mtdReadLine(varStreamReader, varFilePosition, varLineNr, varTag, varLineBuf, varLineBufCount)
            varState = enmSwiftMT940ImportStates.encMessageHeader
        Else
            varState = enmSwiftMT940ImportStates.encEofReached
            mvrLineBufCountAtHeader = 0
        End If
        ' Each pass resets varNewState to the current state, lets one handler run until it changes
        ' it, then adopts the new state; the loop ends only in encEofReached or by an exception.
        Do
            varNewState = varState
            Select Case varState
                Case enmSwiftMT940ImportStates.encMessageHeader
                    mtdAfschriftenMt940ImportStatesMessageHeader()
                Case enmSwiftMT940ImportStates.encStatementHeader
                    mtdAfschriftenMt940ImportStatesStatementHeader(parRekeningNummer, parFileStream.Name, mvrSkipCustomerStatementMessage)
                Case enmSwiftMT940ImportStates.encTransactionData
                    mtdAfschriftenMt940ImportStatesTransactionData(parBankSoort, mvrMutatieCode)
                Case enmSwiftMT940ImportStates.encTransactionDataFurtherInfo
                    mtdAfschriftenMt940ImportStatesTransactionDataFurtherInfo()
                Case enmSwiftMT940ImportStates.encTransactionDescription
                    mtdAfschriftenMt940ImportStatesTransactionDescription(parBankSoort, mvrSkipCustomerStatementMessage, mvrMutatieLineNr, mvrMutatieCode, mvrMutatieTekenrekeningnummer, mvrCodes)
                Case enmSwiftMT940ImportStates.encStatementTrailer
                    mtdAfschriftenMt940ImportStatesStatementTrailer(parBankSoort, mvrLineBufCountAtHeader, mvrSkipCustomerStatementMessage)
                Case enmSwiftMT940ImportStates.encStatementTrailerDescription
                    mtdAfschriftenMt940ImportStatesStatementTrailerDescription()
                Case enmSwiftMT940ImportStates.encMessageTrailer
                    mtdAfschriftenMt940ImportStatesMessageTrailer(mvrLineBufCountAtHeader)
                Case enmSwiftMT940ImportStates.encEofReached
                    ' Reaching the end is only valid when at least one :20: transaction reference
                    ' line was seen; otherwise the file is rejected as not MT940.
                    If varTag20Found Then
                        Exit Do
                    End If
                    Throw New clsExceptionBankieren(parFileStream.Name & " is geen geldig swiftMT940 bestand.")
            End Select
            varState = varNewState
        Loop

        Return varBankAfschriften
    End Function

    ''' <summary>
    ''' Runs the same state machine in delete mode, so no statements are built, while mtdReadLineSub
    ''' sorts the lines into message blocks per account. Blocks of the given account are dropped and
    ''' the remainder is handed to
    ''' mtdSchrijfAndereRekeningenNaarAfschriftenBestandOfVerwijderBestand.
    ''' </summary>
    Friend Sub mtdVerwijderRekeningUitAfschriftenBestand(ByVal parRekeningNummer As Long _
                                                         , ByVal parFileStream As FileStream _
                                                         , ByVal parBankSoort As clsBankRekening.enmBankSoort _
                                                         )
        Dim mvrSkipCustomerStatementMessage As Boolean
        Dim mvrMutatieLineNr As Integer
        Dim mvrMutatieCode As String = ""
        Dim mvrMutatieTekenrekeningnummer As Long?
        Dim mvrCodes(35) As Object
        Dim mvrLineBufCountAtHeader As Integer

        varRekeningNummerTeVerwerken = parRekeningNummer
        varActie = enmActieLezenOfVerwijderen.encVerwijderen
        varInlezen = False
        varStreamReader = mtdStreamReader(parFileStream)
        If varStreamReader.Peek <> -1 Then
            varRegel = mtdReadLine(varStreamReader, varFilePosition, varLineNr, varTag, varLineBuf, varLineBufCount)
            varState = enmSwiftMT940ImportStates.encMessageHeader
        Else
            varState = enmSwiftMT940ImportStates.encEofReached
            mvrLineBufCountAtHeader = 0
        End If
        Do
            varNewState = varState
            Select Case varState
                Case enmSwiftMT940ImportStates.encMessageHeader
                    mtdAfschriftenMt940ImportStatesMessageHeader()
                Case enmSwiftMT940ImportStates.encStatementHeader
                    mtdAfschriftenMt940ImportStatesStatementHeader(parRekeningNummer, parFileStream.Name, mvrSkipCustomerStatementMessage)
                Case enmSwiftMT940ImportStates.encTransactionData
                    mtdAfschriftenMt940ImportStatesTransactionData(parBankSoort, mvrMutatieCode)
                Case enmSwiftMT940ImportStates.encTransactionDataFurtherInfo
                    mtdAfschriftenMt940ImportStatesTransactionDataFurtherInfo()
                Case enmSwiftMT940ImportStates.encTransactionDescription
                    mtdAfschriftenMt940ImportStatesTransactionDescription(parBankSoort, mvrSkipCustomerStatementMessage, mvrMutatieLineNr, mvrMutatieCode, mvrMutatieTekenrekeningnummer, mvrCodes)
                Case enmSwiftMT940ImportStates.encStatementTrailer
                    mtdAfschriftenMt940ImportStatesStatementTrailer(parBankSoort, mvrLineBufCountAtHeader, mvrSkipCustomerStatementMessage)
                Case enmSwiftMT940ImportStates.encStatementTrailerDescription
                    mtdAfschriftenMt940ImportStatesStatementTrailerDescription()
                Case enmSwiftMT940ImportStates.encMessageTrailer
                    mtdAfschriftenMt940ImportStatesMessageTrailer(mvrLineBufCountAtHeader)
                Case enmSwiftMT940ImportStates.encEofReached
                    If varTag20Found Then
                        Exit Do
                    End If
                    Throw New clsExceptionBankieren(parFileStream.Name & " is geen geldig swiftMT940 bestand.")
            End Select
            varState = varNewState
        Loop
        ' The last block is never followed by a :20: line, so it has to be kept or dropped here
        ' with the same rule mtdReadLineSub applies.
        If varRegelsHulp.Length > 0 And varRegelsHulpRekNr <> parRekeningNummer Then
            varRegels.Append(varRegelsHulp)
        End If
        varRegelsHulp = New StringBuilder
        varRegelsHulpRekNr = -1
        ' When every account in the file was the one being removed, the kept text is cleared so
        ' the writer receives an empty builder; otherwise a closing "-" line is added unless the
        ' kept text already ends with one.
        If varRegels.Length > 0 Then
            If varAnderRekeningnummerGevonden Then
                If Not mtdRegelsBevatSluitrecord(varRegels) Then
                    varRegels.AppendLine("-")
                End If
            Else
                varRegels = New StringBuilder
            End If
        End If
        mtdSchrijfAndereRekeningenNaarAfschriftenBestandOfVerwijderBestand(parFileStream, varRegels)
    End Sub

    ''' <summary>
    ''' Wraps mtdReadLineSub so that one empty line directly after a :60M: intermediate opening
    ''' balance is read past instead of being returned as the current line.
    ''' </summary>
    Private Function mtdReadLine(ByVal parStreamReader As StreamReader _
                                 , ByRef parFilePosition As Integer _
                                 , ByRef parLineNr As Integer _
                                 , ByRef parTag As String _
                                 , ByRef parLineBuf() As String _
                                 , ByRef parLineBufCount As Integer _
                                 ) As String

        Dim mvrTagBeforeReadLine As String
        Dim mvrLine As String

        mvrTagBeforeReadLine = parTag

        mvrLine = mtdReadLineSub(parStreamReader, parFilePosition, parLineNr, parTag, parLineBuf, parLineBufCount)

        ' The tag from before the read is compared because mtdReadLineSub has already replaced
        ' parTag with the empty line.
        If mvrLine.Length = 0 AndAlso mvrTagBeforeReadLine = conTAG_60M_BeginSaldo Then
            mvrLine = mtdReadLineSub(parStreamReader, parFilePosition, parLineNr, parTag, parLineBuf, parLineBufCount)
        End If

        Return mvrLine
    End Function

    ''' <summary>
    ''' Reads one line, advances the position and line counters, derives the tag, stores the line in
    ''' the buffer and, in delete mode, manages the per-message blocks.
    ''' </summary>
    Private Function mtdReadLineSub(ByVal parStreamReader As StreamReader _
                                 , ByRef parFilePosition As Integer _
                                 , ByRef parLineNr As Integer _
                                 , ByRef parTag As String _
                                 , ByRef parLineBuf() As String _
                                 , ByRef parLineBufCount As Integer _
                                 ) As String

        Dim mvrLine As String

        mvrLine = parStreamReader.ReadLine
        ' Adds two to the line length for the line terminator, so the position assumes
        ' two-character line endings.
        parFilePosition = parFilePosition + 2 + Len(mvrLine)
        parLineNr = parLineNr + 1
        ' Tag length is found from where the closing colon sits: ":20:ABC" gives ":20:",
        ' ":60F:C..." gives ":60F:", and a line without such a colon gives its first two
        ' characters, e.g. "23" or "-}".
        If mvrLine.Length >= 4 AndAlso mvrLine.Substring(3, 1) = ":" Then
            parTag = mvrLine.Substring(0, 4)
        ElseIf mvrLine.Length >= 5 AndAlso mvrLine.Substring(4, 1) = ":" Then
            parTag = mvrLine.Substring(0, 5)
        ElseIf mvrLine.Length >= 2 Then
            parTag = mvrLine.Substring(0, 2)
        Else
            parTag = mvrLine
        End If
        ' The count is incremented before storing, so index 0 of the buffer is never written and
        ' the array grows by 20 slots whenever the count passes its upper bound.
        parLineBufCount = parLineBufCount + 1
        Dim mvrUBound As Integer
        If parLineBuf Is Nothing Then mvrUBound = 0 Else mvrUBound = UBound(parLineBuf)
        If mvrUBound < parLineBufCount Then
            ReDim Preserve parLineBuf(mvrUBound + 20)
        End If
        ' A :20: line starts a new message: the finished block is kept if it belongs to another
        ' account, otherwise it is discarded, and the new block starts with this :20: line.
        If varActie = enmActieLezenOfVerwijderen.encVerwijderen AndAlso parTag = conTAG_20_TransactieReferentieNummer Then
            If varRegelsHulp.Length > 0 And varRegelsHulpRekNr <> varRekeningNummerTeVerwerken Then
                varRegels.Append(varRegelsHulp)
            End If
            varRegelsHulp = New StringBuilder
            varRegelsHulpRekNr = -1
        End If
        varRegelsHulp.AppendLine(mvrLine)
        parLineBuf(parLineBufCount) = mvrLine

        Return mvrLine
    End Function

    ''' <summary>
    ''' Skips lines until a :20: transaction reference line is current, then hands over to the
    ''' statement header with that line still current; running out of lines ends in encEofReached.
    ''' </summary>
    Private Sub mtdAfschriftenMt940ImportStatesMessageHeader()
        Do
            If varTag = conTAG_20_TransactieReferentieNummer Then
                varTag20Found = True
                varNewState = enmSwiftMT940ImportStates.encStatementHeader
            End If
            If varNewState = varState Then
                If varStreamReader.Peek <> -1 Then
                    varRegel = mtdReadLine(varStreamReader, varFilePosition, varLineNr, varTag, varLineBuf, varLineBufCount)
                    Select Case varTag
                        Case conTAG_Std940Header
                            varNewState = enmSwiftMT940ImportStates.encMessageHeader
                    End Select
                Else
                    varNewState = enmSwiftMT940ImportStates.encEofReached
                End If
            End If
        Loop Until varState <> varNewState
    End Sub

    ''' <summary>
    ''' Resets the per-statement values, then processes header lines (:25:, :28:, :60:) until the
    ''' first :61: mutation or :62: closing balance moves on. An unknown tag or the end of the file
    ''' inside the header throws.
    ''' </summary>
    Private Sub mtdAfschriftenMt940ImportStatesStatementHeader(ByVal parRekeningNummer As Long _
                                                               , ByVal parAfschriftenFolderFileExt As String _
                                                               , ByRef parSkipCustomerStatementMessage As Boolean _
                                                               )
        Dim mvrVorigSaldoBoekDatum As Date?

        varRekNr = -1
        mvrVorigSaldoBoekDatum = Nothing
        varMutatieRegelNr = 0
        varNieuwSaldo = Nothing
        varAfschriftMutatieTotaal = 0
        parSkipCustomerStatementMessage = False
        ' varInlezen stays False until a :25: line names the requested account, so a statement
        ' without a :25: line is not stored.
        varInlezen = False
        Do
            Select Case varTag
                Case conTAG_25_Rekeningidentificatie
                    mtdTag25(parAfschriftenFolderFileExt, parRekeningNummer, parSkipCustomerStatementMessage)
                Case conTAG_28_Afschriftnummer, conTAG_28C_Afschriftnummer
                    'niets doen, moet opgevuld worden op het laatste record.
                Case conTAG_60F_BeginSaldo, conTAG_60M_BeginSaldo
                    mtdTag60(mvrVorigSaldoBoekDatum, parSkipCustomerStatementMessage)
                ' A :61: or :62: line ends the header; mtdTag61Of62Header validates what was read
                ' and picks the next state.
                Case conTAG_61_Afschriftregel, conTAG_62F_EindSaldo, conTAG_62M_EindSaldo
                    mtdTag61Of62Header(mvrVorigSaldoBoekDatum)
                Case conTAG_62F_EindSaldo, conTAG_62M_EindSaldo
                    varNewState = enmSwiftMT940ImportStates.encStatementTrailer
                Case conTAG_20_TransactieReferentieNummer, conTAG_21_GerelateerdeReferentie
                    'Niets opnemen (vervalt voor de gebruiker)
                Case conTAG_NS_MulticashTag, conTAG_23_MulticashTag
                    'Niets opnemen (vervalt voor de gebruiker)
                Case Else
                    Throw New clsExceptionBankieren(mtdErrStrVerminkt(varLineNr, varRegel))
            End Select
            If varState = varNewState Then
                If varStreamReader.Peek <> -1 Then
                    varRegel = mtdReadLine(varStreamReader, varFilePosition, varLineNr, varTag, varLineBuf, varLineBufCount)
                Else
                    Throw New clsExceptionBankieren(mtdErrStrVerminktAanEindeBestand())
                End If
            End If
        Loop Until varState <> varNewState
    End Sub

    ''' <summary>
    ''' Extracts the account from the :25: line and decides whether this statement is the one to
    ''' process. The number is taken after the last "/" or after the four-character tag, and up to
    ''' three trailing non-digits are cut off: ":25:NL12ABCD0123456789EUR" leaves
    ''' "NL12ABCD0123456789" for mtdVanIbanNaarRekeningnummer.
    ''' </summary>
    Private Sub mtdTag25(ByVal parAfschriftenFolderFileExt As String _
                         , ByVal parRekeningNummer As Long _
                         , ByRef parSkipCustomerStatementMessage As Boolean _
                         )
        Dim mvrSchuinStreepjePos As Integer

        mvrSchuinStreepjePos = InStrRev(varRegel, "/")
        If InStr(varRegel, "TRIODOS") > 3 Then varBankTypeVolgnesFile = enmBankTypeVolgnesFile.encTrioDos
        ' Without a slash the value starts at character 5, just after the ":25:" tag.
        If mvrSchuinStreepjePos = 0 Then mvrSchuinStreepjePos = 4
        varRegel = Mid(Trim(varRegel), mvrSchuinStreepjePos + 1)

        ' Strips at most three trailing non-digit characters, enough for a currency suffix such as
        ' "EUR".
        For i As Integer = 1 To 3
            If 48 <= Asc(Right(varRegel, 1)) AndAlso Asc(Right(varRegel, 1)) <= 57 Then
                Exit For
            Else
                varRegel = Mid(varRegel, 1, varRegel.Length - 1)
            End If
        Next i

        ' An account text that cannot be converted to a Long is treated as unknown (-1) and so as
        ' a different account.
        Try
            varRekNr = mtdVanIbanNaarRekeningnummer(varRegel)
            ' Records the account on the current message block so the delete path can decide
            ' whether to keep it.
            varRegelsHulpRekNr = varRekNr
        Catch ex As OverflowException
            varRekNr = -1
        Catch ex2 As InvalidCastException
            varRekNr = -1
        End Try
        ' The elfproef check is applied only to the requested account; other accounts are skipped
        ' without validation.
        If varRekNr = parRekeningNummer AndAlso Not mtdBanknummer(varRekNr) Then
            Throw New clsExceptionBankieren(String.Format("Het rekeningnummer {0} in het importbestand {1} voldoet niet aan de elfproef of is op een andere manier onjuist", varRekNr, parAfschriftenFolderFileExt))
        End If
        If varRekNr <> parRekeningNummer Then
            varInlezen = False
            varAnderRekeningnummerGevonden = True
            parSkipCustomerStatementMessage = True
        Else
            varInlezen = True
        End If
    End Sub

    ''' <summary>
    ''' Starts a new statement for the requested account and reads its opening balance. Layout after
    ''' the five-character tag: position 6 is the C/D mark, 7-12 the date, 13-15 the currency, 16
    ''' onward the amount, so ":60F:D230131EUR1.234,56" gives a balance of -1234.56 on that date.
    ''' </summary>
    Private Sub mtdTag60(ByRef parVorigSaldoBoekDatum As Date?, ByRef parSkipCustomerStatementMessage As Boolean)
        If varActie = enmActieLezenOfVerwijderen.encLezen And varInlezen Then
            varBankAfschrift = varBankAfschriften.mtdAddBankAfschrift(0)
            parVorigSaldoBoekDatum = mtdDateFromJJMMDD(Mid(varRegel, 7, 6))
            varMutatieBoekDatumMax = parVorigSaldoBoekDatum
            ' Only euro statements are accepted; another currency throws unless the statement is
            ' being skipped.
            If Mid(varRegel, 13, 3) = "EUR" Then
                'Ok
            ElseIf parSkipCustomerStatementMessage = False Then
                Throw New clsExceptionBankieren("Onbekende of niet geaccepteerde valuta code aangetroffen: " & Mid(varRegel, 13, 3) & ", record=" & varRegel)
            End If
            ' A dot is turned into a comma before fncCDec is called with "," as the decimal
            ' separator, so both "12.50" and "12,50" are read as the same amount.
            varVorigSaldo = fncCDec(Replace(Mid(varRegel, 16), ".", ","), ",")
            If Mid(varRegel, 6, 1).ToUpper = "D" Then
                varVorigSaldo = -varVorigSaldo
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called for the line that ends the header; when reading the requested account it requires
    ''' that :25: and :60: were both seen, and it copies the opening balance to the statement only
    ''' once.
    ''' </summary>
    Private Sub mtdTag61Of62Header(ByRef parVorigSaldoBoekDatum As Date?)
        If varActie = enmActieLezenOfVerwijderen.encLezen And varInlezen Then
            If varRekNr = -1 Then
                Throw New clsExceptionBankieren("Het (eigen)rekeningnummer ontbreekt, regelnr=" & varLineNr)
            End If
            If parVorigSaldoBoekDatum Is Nothing Then
                Throw New clsExceptionBankieren("Het beginsaldo ontbreekt, regelnr=" & varLineNr)
            End If
            With varBankAfschrift
                If .prpVorigSaldo Is Nothing Then
                    If parVorigSaldoBoekDatum IsNot Nothing Then .prpVorigSaldoBoekDatum = parVorigSaldoBoekDatum
                    .prpVorigSaldo = varVorigSaldo
                End If
            End With
        End If
        ' The state change happens in every mode, so skipped accounts and delete mode walk the
        ' same path as stored statements.
        If varTag = conTAG_61_Afschriftregel Then
            varNewState = enmSwiftMT940ImportStates.encTransactionData
        Else
            varNewState = enmSwiftMT940ImportStates.encStatementTrailer
        End If
    End Sub

    ''' <summary>
    ''' Cleans a Rabobank payment reference: a leading "P" followed by a digit is dropped, then all
    ''' leading zeros, so "P0012345" gives "12345" and "000" gives an empty string.
    ''' </summary>
    Private Shared Function mtdLetterPenVoorloopNullenVerwijderen(ByVal parRegel As String) As String
        If (UCase(Left$(parRegel, 1)) = "P") And (Mid$(parRegel, 2, 1) >= "0") And (Mid$(parRegel, 2, 1) <= "9") Then
            parRegel = Mid$(parRegel, 2)
        End If
        Do While Left$(parRegel, 1) = "0"
            parRegel = Mid$(parRegel, 2)
        Loop
        Return parRegel
    End Function

    ''' <summary>
    ''' Parses one :61: statement line into booking date, signed amount, four-character mutation
    ''' code and, for Rabobank, the payment reference, then always reads the next line. Example
    ''' ":61:2301150116D12,50NTRFNONREF": value date 230115, entry date 01-16, debit 12,50 gives
    ''' -12.50, code "NTRF", and for Rabobank an empty reference because nothing follows NONREF.
    ''' </summary>
    Private Sub mtdAfschriftenMt940ImportStatesTransactionData(ByVal parBankSoort As clsBankRekening.enmBankSoort, ByRef parMutatieCode As String)

        Dim mvrMutatieDatum As Date
        Dim mvrYear As Integer
        Dim mvrMonth As Integer
        Dim mvrDay As Integer
        Dim mvrWasGeenGeldigeDatum As Boolean
        Dim mvrMutatieBijAf As Boolean
        Dim mvrChar As Integer

        If varTag = conTAG_61_Afschriftregel Then
            If varActie = enmActieLezenOfVerwijderen.encLezen And varInlezen Then
                varRegel = Mid(varRegel, 5)
                ' A value date written as "null" takes the previous booking date, or today if
                ' there is none, and forces the amount to 0 and the reference to empty further
                ' down.
                If Left(varRegel, 4) = "null" Then
                    mvrWasGeenGeldigeDatum = True
                    If varMutatieBoekDatum Is Nothing Then mvrMutatieDatum = Date.Now.Date Else mvrMutatieDatum = CDate(varMutatieBoekDatum)
                    varRegel = Mid(varRegel, 5)
                Else
                    mvrWasGeenGeldigeDatum = False
                    mvrMutatieDatum = mtdDateFromJJMMDD(Left$(varRegel, 6))
                    ' For Postbank and Triodos files the value date serves as booking date unless
                    ' an entry date follows.
                    If parBankSoort = clsBankRekening.enmBankSoort.encPostBank OrElse varBankTypeVolgnesFile = enmBankTypeVolgnesFile.encTrioDos Then
                        varMutatieBoekDatum = mvrMutatieDatum
                    End If
                    varRegel = Mid(varRegel, 7)
                End If
                ' A digit here means the optional MMDD entry date is present; its year is taken
                ' from the value date and moved one year when the months are more than six apart.
                ' Value date 2023-12-30 with entry "0102" gives 1 - 12 = -11 < -6, so 2024-01-02;
                ' value date 2024-01-02 with "1231" gives 2023-12-31.
                If Left$(varRegel, 1) >= "0" And Left$(varRegel, 1) <= "9" Then
                    mvrDay = CInt(Mid$(varRegel, 3, 2))
                    mvrMonth = CInt(Left$(varRegel, 2))
                    mvrYear = Year(mvrMutatieDatum)
                    varRegel = Mid(varRegel, 5)
                    If mvrMonth - Month(mvrMutatieDatum) > 6 Then
                        mvrYear = mvrYear - 1
                    ElseIf mvrMonth - Month(mvrMutatieDatum) < -6 Then
                        mvrYear = mvrYear + 1
                    End If
                    varMutatieBoekDatum = DateSerial(mvrYear, mvrMonth, mvrDay)
                ElseIf parBankSoort = clsBankRekening.enmBankSoort.encBizner Then
                    varMutatieBoekDatum = mvrMutatieDatum
                End If

                If varMutatieBoekDatum IsNot Nothing Then
                    If varMutatieBoekDatum > varMutatieBoekDatumMax Then varMutatieBoekDatumMax = varMutatieBoekDatum
                End If

                ' A credit mark ("C", "RD", "C ") keeps the amount positive. A debit mark ("D",
                ' "RC", "D ") makes it negative.
                If Left$(varRegel, 2).ToUpper = "RC" Or Left$(varRegel, 2).ToUpper = "D " Then
                    ' Two-character marks are tested before single letters so that "RC" and "RD"
                    ' are not mistaken for a plain "C" or "D"; an unrecognised mark throws.
                    mvrMutatieBijAf = False
                    varRegel = Mid(varRegel, 3)
                ElseIf Left$(varRegel, 2).ToUpper = "RD" Or Left$(varRegel, 2).ToUpper = "C " Then
                    mvrMutatieBijAf = True
                    varRegel = Mid(varRegel, 3)
                ElseIf Left$(varRegel, 1).ToUpper = "C" Then
                    mvrMutatieBijAf = True
                    varRegel = Mid(varRegel, 2)
                ElseIf Left$(varRegel, 1).ToUpper = "D" Then
                    mvrMutatieBijAf = False
                    varRegel = Mid(varRegel, 2)
                Else
                    Throw New clsExceptionBankieren(mtdErrStrVerminkt(varLineNr, varRegel))
                End If
                ' Drops one non-digit between the mark and the amount, e.g. the "R" left from
                ' "CR100,00" after the "C" was taken.
                If Left$(varRegel, 1) < "0" Or Left$(varRegel, 1) > "9" Then
                    'Skip eventuele overbodige karakters
                    varRegel = Mid(varRegel, 2)
                End If

                ' Advances over digits and decimal separators; mvrChar ends one past the last
                ' character of the amount.
                mvrChar = 1
                Do While (Mid$(varRegel, mvrChar, 1) >= "0" And Mid$(varRegel, mvrChar, 1) <= "9") Or Replace(Mid$(varRegel, mvrChar, 1), ".", ",") = ","
                    mvrChar = mvrChar + 1
                Loop
                If mvrWasGeenGeldigeDatum Then
                    varMutatieBedrag = 0
                Else
                    varMutatieBedrag = fncCDec(Replace(Left$(varRegel, mvrChar - 1), ".", ","), ",")
                End If
                ' Debit marks leave mvrMutatieBijAf False, which makes the amount negative.
                If mvrMutatieBijAf = False Then
                    varMutatieBedrag = -varMutatieBedrag
                End If

                ' The four-character transaction type after the amount, e.g. "NTRF", is the mutation code.
                parMutatieCode = Left(Mid(varRegel, mvrChar), 4)
                If mvrWasGeenGeldigeDatum Then
                    varBetalingsKenmerkRABO = ""
                Else
                    ' Moves past the amount and the four-character mutation code so that only the
                    ' reference part remains.
                    varRegel = Mid(varRegel, mvrChar)
                    varRegel = Mid(varRegel, 5)
                    If parBankSoort = clsBankRekening.enmBankSoort.encRABO Then
                        ' For Rabobank the text after NONREF (case-insensitive) is used, then
                        ' cleaned into the payment reference.
                        If InStr(varRegel, "NONREF", CompareMethod.Text) > 0 Then
                            varRegel = Trim(Mid(varRegel, InStr(varRegel, "NONREF", CompareMethod.Text) + 6))
                        End If

                        varRegel = mtdLetterPenVoorloopNullenVerwijderen(varRegel)
                        varBetalingsKenmerkRABO = varRegel
                    Else
                        varBetalingsKenmerkRABO = ""
                    End If
                End If
            End If
            ' After a :61: line the state goes to the optional supplementary-details line; a :62:
            ' line here means the statement had no further mutations.
            varNewState = enmSwiftMT940ImportStates.encTransactionDataFurtherInfo
        ElseIf varTag = conTAG_62M_EindSaldo OrElse varTag = conTAG_62F_EindSaldo Then
            varNewState = enmSwiftMT940ImportStates.encStatementTrailer
        Else
            Throw New clsExceptionBankieren(mtdErrStrVerminkt(varLineNr, varRegel))
        End If
        ' The next line is read in every case, so the line that triggered the transition is not
        ' seen again by the next state.
        If varStreamReader.Peek <> -1 Then
            varRegel = mtdReadLine(varStreamReader, varFilePosition, varLineNr, varTag, varLineBuf, varLineBufCount)
        Else
            Throw New clsExceptionBankieren(mtdErrStrVerminktAanEindeBestand())
        End If
    End Sub

    ''' <summary>
    ''' Handles the line after a :61: line. A :86: line, or a :61:/:62: line when no description
    ''' followed, goes to the description state with the line still current; an untagged line of at
    ''' most 35 characters is the supplementary-details subfield and is consumed first. Anything
    ''' longer throws.
    ''' </summary>
    Private Sub mtdAfschriftenMt940ImportStatesTransactionDataFurtherInfo()
        If varTag = conTAG_86_InformatieVoorRrekeninghouder Then
            varNewState = enmSwiftMT940ImportStates.encTransactionDescription
        ElseIf varTag = conTAG_61_Afschriftregel Then
            'Bestandscorruptie
            varNewState = enmSwiftMT940ImportStates.encTransactionDescription
        ElseIf varTag = conTAG_62M_EindSaldo OrElse varTag = conTAG_62F_EindSaldo Then
            'Bestandscorruptie
            varNewState = enmSwiftMT940ImportStates.encTransactionDescription
        ElseIf Len(varRegel) <= 35 Then
            If varStreamReader.Peek <> -1 Then
                varRegel = mtdReadLine(varStreamReader, varFilePosition, varLineNr, varTag, varLineBuf, varLineBufCount)
            Else
                Throw New clsExceptionBankieren(mtdErrStrVerminktAanEindeBestand())
            End If
            varNewState = enmSwiftMT940ImportStates.encTransactionDescription
        Else
            Throw New clsExceptionBankieren(mtdErrStrVerminkt(varLineNr, varRegel))
        End If
    End Sub

    ''' <summary>
    ''' Collects the description of one mutation from its :86: line and continuation lines, and
    ''' stores the mutation when the next :61: or :62: line appears. For Multicash the continuation
    ''' lines are split into subfields through mtdCodes; other banks keep continuation lines up to
    ''' the sixth line.
    ''' </summary>
    Private Sub mtdAfschriftenMt940ImportStatesTransactionDescription(ByVal parBankSoort As clsBankRekening.enmBankSoort _
                                                                      , ByVal parSkipCustomerStatementMessage As Boolean _
                                                                      , ByRef parMutatieLineNr As Integer _
                                                                      , ByVal parMutatieCode As String _
                                                                      , ByRef parMutatieTekenrekeningnummer As Long? _
                                                                      , ByVal parCodes() As Object
                                                                      )

        Dim mvrMutatieOmschrijving As New StringBuilder
        Dim mvrMutatieNaamTegenrekeninghouder As String = ""
        Dim mvrChar As Integer

        '
        'Afschrift mutatie toevoegen is afhankelijk van <MT> code.
        'maar.... de enige manier om alle <MT> code velden te vinden is
        'door de hele omschrijving te lezen dus dat wordt eerst gedaan,
        'dan gebeuren de velden "toevoegen records" afhankelijk van omschrijving
        'en dan gebeuren de overige velden toevoegen.
        '
        For mvrChar = LBound(parCodes) To UBound(parCodes)
            parCodes(mvrChar) = Nothing
        Next mvrChar
        parMutatieLineNr = 1
        parMutatieTekenrekeningnummer = Nothing
        Do
            ' Only the first line of the block goes through mtdTag86; a later :86: line is handled
            ' below as a continuation with its tag stripped.
            If varTag = conTAG_86_InformatieVoorRrekeninghouder And parMutatieLineNr = 1 Then
                mtdTag86(parBankSoort, mvrMutatieOmschrijving, parMutatieTekenrekeningnummer, mvrMutatieNaamTegenrekeninghouder)
                parMutatieLineNr = parMutatieLineNr + 1
            ElseIf varTag = conTAG_61_Afschriftregel OrElse varTag = conTAG_62F_EindSaldo OrElse varTag = conTAG_62M_EindSaldo Then
                mtdTag61Of62Description(parBankSoort, parSkipCustomerStatementMessage, mvrMutatieOmschrijving, parMutatieCode, parMutatieTekenrekeningnummer, mvrMutatieNaamTegenrekeninghouder, parCodes)
            ElseIf parBankSoort <> clsBankRekening.enmBankSoort.encMultiCash Then
                If varActie = enmActieLezenOfVerwijderen.encLezen And varInlezen Then
                    ' A continuation before any :86: line, for a non-Multicash bank, is treated as
                    ' a corrupt file.
                    If parMutatieLineNr >= 2 Then
                        If varTag = conTAG_86_InformatieVoorRrekeninghouder Then varRegel = Mid(varRegel, 5)
                        If parMutatieLineNr <= 6 Then
                            'Betere na/vooraf weergave
                            mvrMutatieOmschrijving.AppendLine(varRegel)
                        End If
                    Else
                        Throw New clsExceptionBankieren(mtdErrStrVerminkt(varLineNr, varRegel))
                    End If
                End If
                parMutatieLineNr = parMutatieLineNr + 1
            Else
                If varActie = enmActieLezenOfVerwijderen.encLezen And varInlezen Then
                    'MT940 - Verstrekker
                    'invloed op
                    '      - NAW tegenrekeninghouder
                    '      - IBAN - Rekeningnummer tegenrekeninghouder
                    '      - Alle resterende velden apart zetten en in omschrijving, grotere omschrijving wordt nu leesbaarder
                    '
                    mtdCodes(parMutatieLineNr, parCodes)
                End If
                parMutatieLineNr = parMutatieLineNr + 1
            End If
            If varState = varNewState Then
                If varStreamReader.Peek <> -1 Then
                    varRegel = mtdReadLine(varStreamReader, varFilePosition, varLineNr, varTag, varLineBuf, varLineBufCount)
                Else
                    Throw New clsExceptionBankieren(mtdErrStrVerminktAanEindeBestand())
                End If
            End If
        Loop Until varNewState <> varState
    End Sub

    ''' <summary>
    ''' Takes the first :86: line of a mutation, without its tag, as description text; for Rabobank
    ''' it also extracts the counter account and its holder's name. Example "123456789 VOORBEELD BV"
    ''' gives account 123456789 and name "VOORBEELD BV" when mtdBanknummer accepts the number.
    ''' </summary>
    Private Sub mtdTag86(ByVal parBankSoort As clsBankRekening.enmBankSoort _
                         , ByRef parMutatieOmschrijving As StringBuilder _
                         , ByRef parMutatieTekenrekeningnummer As Long? _
                         , ByRef parMutatieNaamTegenrekeninghouder As String _
                         )

        Dim mvrMutatieIsGiro As Boolean
        Dim mvrPos As Integer

        If varActie = enmActieLezenOfVerwijderen.encLezen And varInlezen Then
            varRegel = Mid(varRegel, 5)

            Select Case parBankSoort
                Case clsBankRekening.enmBankSoort.encRABO
                    '
                    'record RABObank
                    'Omschrijving (35 bytes)
                    'Reknr tegenrekeningnummer  (10 bytes)
                    'Naam tegenrekeninghouder (21 bytes)
                    'Details (px bytes)
                    '
                    parMutatieOmschrijving.AppendLine(varRegel)

                    'Standaard stuk tekst in 'Omschrijving' dat weg kan:
                    If varRegel.ToUpper().StartsWith("IDEAL BETALINGEN") Then
                        varRegel = varRegel.Substring("IDEAL BETALINGEN".Length).Trim()
                    ElseIf varRegel.ToUpper().StartsWith("BGC OPDRACHTEN") Then
                        varRegel = varRegel.Substring("BGC OPDRACHTEN".Length).Trim()
                    End If

                    ' A "GIRO" prefix marks the account as giro, which exempts it from the
                    ' nine-digit length rule below.
                    If UCase(Left$(varRegel, 4)) = "GIRO" Then
                        varRegel = Mid(varRegel, 5)
                        mvrMutatieIsGiro = True
                    End If
                    varRegel = varRegel.Trim()

                    Dim mvrTekenrek As String
                    If varRegel.IndexOf(" ") >= 0 Then
                        mvrTekenrek = varRegel.Substring(0, varRegel.IndexOf(" "))
                    Else
                        mvrTekenrek = varRegel
                    End If
                    ' Val on the first word with dots removed yields the number; it is dropped
                    ' when mtdBanknummer rejects it or when a non-giro number does not have
                    ' exactly nine digits.
                    parMutatieTekenrekeningnummer = Val(Replace(mvrTekenrek, ".", ""))
                    If mtdBanknummer(parMutatieTekenrekeningnummer) = False Then
                        parMutatieTekenrekeningnummer = Nothing
                    ElseIf mvrMutatieIsGiro = False And Len(parMutatieTekenrekeningnummer.ToString) <> 9 Then
                        parMutatieTekenrekeningnummer = Nothing
                    End If

                    varRegel = Trim$(varRegel)

                    'RABO:
                    'Aangezien RABO dataveld Tegenrekeningnummer en Tegenrekeninghouder toevoegd wordt de rest van de regels
                    'tot en met de eerste spatie weggegooid.
                    'Deze zal naar verwachting een geldig rekeningnummer bevatten.
                    mvrPos = InStr(varRegel, " ")
                    ' The holder's name is taken only when a valid account was found, as the text
                    ' after the first space.
                    If parMutatieTekenrekeningnummer Is Nothing = False And mvrPos > 0 Then
                        parMutatieNaamTegenrekeninghouder = Trim$(Mid$(varRegel, mvrPos + 1))
                    Else
                        parMutatieNaamTegenrekeninghouder = ""
                    End If
                Case clsBankRekening.enmBankSoort.encABNAMRO
                    '
                    'record ABN*AMRO
                    'Omschrijving (56 bytes)
                    'Naam tegenrekeninghouder (21 bytes)
                    'Details (px bytes)
                    '
                    parMutatieOmschrijving.AppendLine(varRegel)
                Case clsBankRekening.enmBankSoort.encTriodos
                    '
                    'Triodos is vrij.

                    'Omschrijving (33 bytes)
                    'Reknr tegenrekeningnummer  (17 bytes)
                    'Details (px bytes)

                    parMutatieOmschrijving.AppendLine(Mid(varRegel, 7, 27))
                    parMutatieOmschrijving.Append(Mid(varRegel, 43, 16))
                Case Else
                    parMutatieOmschrijving.AppendLine(varRegel)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Stores the mutation collected so far in the current statement when reading the requested
    ''' account, then selects the next state from the current tag. Row number and running total are
    ''' updated even when the mutation itself is not stored.
    ''' </summary>
    Private Sub mtdTag61Of62Description(ByVal parBankSoort As clsBankRekening.enmBankSoort _
                                        , ByVal parSkipCustomerStatementMessage As Boolean _
                                        , ByRef parMutatieOmschrijving As StringBuilder _
                                        , ByVal parMutatieCode As String _
                                        , ByRef parMutatieTekenrekeningnummer As Long? _
                                        , ByRef parMutatieNaamTegenrekeninghouder As String _
                                        , ByVal parCodes() As Object _
                                        )
        If varActie = enmActieLezenOfVerwijderen.encLezen And varInlezen Then
            If parSkipCustomerStatementMessage = False Then
                Dim mvrChar As Integer
                ' Multicash subfields are mapped here: 20-27 become description lines, 31 the
                ' counter account (dots removed), and 32 the holder's name, used only when
                ' subfield 31 gave a number.
                If parBankSoort = clsBankRekening.enmBankSoort.encMultiCash Then
                    For mvrChar = LBound(parCodes) To UBound(parCodes)
                        If Not IsNothing(parCodes(mvrChar)) Then
                            If mvrChar >= 20 And mvrChar <= 27 Then
                                parMutatieOmschrijving.AppendLine(Trim(CStr(parCodes(mvrChar))))
                            ElseIf mvrChar = 31 Then
                                Try
                                    parMutatieTekenrekeningnummer = CLng(Replace(CStr(parCodes(mvrChar)), ".", ""))
                                Catch ex As OverflowException
                                    parMutatieTekenrekeningnummer = Nothing
                                Catch ex2 As InvalidCastException
                                    parMutatieTekenrekeningnummer = Nothing
                                End Try
                            ElseIf mvrChar = 32 Then
                                If parMutatieTekenrekeningnummer IsNot Nothing Then parMutatieNaamTegenrekeninghouder = parCodes(mvrChar)
                            End If
                        End If
                    Next mvrChar
                End If
                ' The With block fills the mutation object returned by
                ' mtdBankAfschriftMutatiesToevoegen; mutations without a booking date are dated in
                ' the statement trailer.
                With varBankAfschrift.mtdBankAfschriftMutatiesToevoegen()
                    .prpRegelnummer = varMutatieRegelNr + 1
                    If varMutatieBoekDatum IsNot Nothing Then .prpBoekdatum = CDate(varMutatieBoekDatum)
                    .prpMutatieBedrag = varMutatieBedrag
                    ' The mutation code is cut to at most 10 characters.
                    .prpMutatiecode = Left(parMutatieCode, 10)
                    If parMutatieTekenrekeningnummer IsNot Nothing Then
                        .prpTegenrekeningNummer = CLng(parMutatieTekenrekeningnummer)
                    End If
                    .prpNaamTegenrekeningHouder = parMutatieNaamTegenrekeninghouder
                    ' The final description combines reference, counter account, name and
                    ' collected text through mtdNummerNaamOmschrijvingSamenvoegen, using the
                    ' values just set on the mutation.
                    .mtdWijzigOmschrijving(mtdNummerNaamOmschrijvingSamenvoegen(parBankSoort, varBetalingsKenmerkRABO, .prpTegenrekeningNummer, .prpNaamTegenrekeningHouder, parMutatieOmschrijving.ToString))
                End With
            End If
            varMutatieRegelNr = varMutatieRegelNr + 1
            varAfschriftMutatieTotaal = varAfschriftMutatieTotaal + varMutatieBedrag
        End If
        ' A :61: line goes back to mutation parsing with that line still current; a :62: line goes
        ' to the statement trailer.
        varNewState = IIf(varTag = conTAG_61_Afschriftregel, enmSwiftMT940ImportStates.encTransactionData, enmSwiftMT940ImportStates.encStatementTrailer)
    End Sub

    ''' <summary>
    ''' Splits Multicash continuation lines into subfields marked "&gt;" plus a two-digit code.
    ''' "&gt;20PAYMENT&gt;21INVOICE 12" stores "PAYMENT" in parCodes(20) and "INVOICE 12" in
    ''' parCodes(21); a following line "MORE&gt;22X" appends "MORE" to parCodes(21) and stores "X"
    ''' in parCodes(22).
    ''' </summary>
    Private Sub mtdCodes(ByRef parMutatieLineNr As Integer, ByVal parCodes() As Object)
        ' Static so that the last subfield code of one line survives into the next call, allowing
        ' text at the start of a line to continue that subfield.
        Static mvrPrevSupplementalCounter As Integer
        Dim mvrNewSupplementalCounter As Integer
        Dim mvrNextSupplementalCounter As Integer
        Dim mvrStartPos As Integer
        Dim mvrI As Integer
        ' The second description line is the first one passed here, so the codes and the
        ' carried-over code are reset; text before the first ">" on that line is not stored.
        If parMutatieLineNr = 2 Then
            For mvrI = LBound(parCodes) To UBound(parCodes)
                parCodes(mvrI) = Nothing
            Next mvrI
            mvrPrevSupplementalCounter = 0
            mvrNewSupplementalCounter = 0
        End If

        mvrStartPos = 0
        Do
            mvrNextSupplementalCounter = InStr(mvrStartPos + 1, varRegel, ">")
            If mvrNextSupplementalCounter > 0 Then
                Try
                    ' Code "00" or a non-numeric code is counted as 9; any code outside 9, 10,
                    ' 20-27 and 30-34 throws as corrupt.
                    mvrNewSupplementalCounter = CInt(Mid$(varRegel, mvrNextSupplementalCounter + 1, 2))
                    If mvrNewSupplementalCounter = 0 Then mvrNewSupplementalCounter = 9
                Catch ex As OverflowException
                    mvrNewSupplementalCounter = 9
                Catch ex2 As InvalidCastException
                    mvrNewSupplementalCounter = 9
                End Try
                If mvrNewSupplementalCounter = 9 Or mvrNewSupplementalCounter = 10 Or (mvrNewSupplementalCounter >= 20 And mvrNewSupplementalCounter <= 27) Or (mvrNewSupplementalCounter >= 30 And mvrNewSupplementalCounter <= 34) Then
                    'Ok
                Else
                    Throw New clsExceptionBankieren(mtdErrStrVerminkt(varLineNr, varRegel))
                End If
            End If

            ' Only on the first pass of a line: text before the first ">" (or the whole line if it
            ' has none) belongs to the previous line's last subfield and is stored or appended.
            If (mvrNextSupplementalCounter > 1 Or mvrNextSupplementalCounter = 0) And mvrStartPos = 0 And mvrPrevSupplementalCounter > 0 Then
                If IsNothing(parCodes(mvrPrevSupplementalCounter)) Then
                    If mvrNextSupplementalCounter > 0 Then
                        parCodes(mvrPrevSupplementalCounter) = Left(varRegel, mvrNextSupplementalCounter - 1)
                    Else
                        parCodes(mvrPrevSupplementalCounter) = varRegel
                    End If
                Else
                    If mvrNextSupplementalCounter > 0 Then
                        parCodes(mvrPrevSupplementalCounter) = CStr(parCodes(mvrPrevSupplementalCounter)) & Left(varRegel, mvrNextSupplementalCounter - 1)
                    Else
                        parCodes(mvrPrevSupplementalCounter) = CStr(parCodes(mvrPrevSupplementalCounter)) & varRegel
                    End If
                End If
            End If

            ' From the second marker on, the text after the three characters ">nn" up to the next
            ' marker, or to the end of the line, becomes the value of the previous code.
            If mvrStartPos > 0 Then
                If mvrNextSupplementalCounter = 0 Then
                    parCodes(mvrPrevSupplementalCounter) = Mid(varRegel, mvrStartPos + 3)
                Else
                    parCodes(mvrPrevSupplementalCounter) = Mid(varRegel, mvrStartPos + 3, Math.Max(mvrNextSupplementalCounter - mvrStartPos - 3, 0))
                End If
            End If

            If mvrNextSupplementalCounter = 0 Then Exit Do

            mvrStartPos = mvrNextSupplementalCounter
            mvrPrevSupplementalCounter = mvrNewSupplementalCounter
        Loop
    End Sub

    ''' <summary>
    ''' Handles the closing part of a statement: :62: gives the closing balance, :64: and :65: are
    ''' ignored, :86: goes to the trailer description. The statement ends on a line without data, or
    ''' for Rabobank on the next :20: line, where the balance is checked and the statement
    ''' completed.
    ''' </summary>
    Private Sub mtdAfschriftenMt940ImportStatesStatementTrailer(ByVal parBankSoort As clsBankRekening.enmBankSoort _
                                                                , ByVal parLineBufCountAtHeader As Integer _
                                                                , ByVal parSkipCustomerStatementMessage As Boolean _
                                                                )
        Dim mvrBankAfschriftMutatie As clsBankAfschriftMutatie

        Do
            If varTag = conTAG_62F_EindSaldo OrElse varTag = conTAG_62M_EindSaldo Then
                If varActie = enmActieLezenOfVerwijderen.encLezen And varInlezen Then
                    varNieuwSaldoBoekDatum = mtdDateFromJJMMDD(Mid(varRegel, 7, 6))
                    ' Same layout as the opening balance: C/D at position 6, date at 7-12, amount
                    ' from 16.
                    varNieuwSaldo = fncCDec(Replace(Mid(varRegel, 16), ".", ","), ",")
                    If Mid(varRegel, 6, 1).ToUpper = "D" Then
                        varNieuwSaldo = -varNieuwSaldo
                    End If
                End If
            ElseIf varTag = conTAG_64_BeschikbaarEindsaldo Then
                'Niets doen, overslaan
            ElseIf varTag = conTAG_86_InformatieVoorRrekeninghouder Then
                varNewState = enmSwiftMT940ImportStates.encStatementTrailerDescription
            ElseIf Not mtdMT940RegelBevatData() OrElse (parBankSoort = clsBankRekening.enmBankSoort.encRABO And varTag = conTAG_20_TransactieReferentieNummer) Then
                If varActie = enmActieLezenOfVerwijderen.encLezen And varInlezen And parSkipCustomerStatementMessage = False Then

                    If varNieuwSaldo IsNot Nothing Then
                        ' The opening balance plus the mutations must equal the closing balance,
                        ' e.g. 100.00 + (-12.50) must give 87.50; for Rabobank a statement whose
                        ' opening balance and total are both zero is accepted with any closing
                        ' balance.
                        If varVorigSaldo + varAfschriftMutatieTotaal <> varNieuwSaldo Then
                            If parBankSoort = clsBankRekening.enmBankSoort.encRABO _
                                And varVorigSaldo = 0 _
                                And varAfschriftMutatieTotaal = 0 _
                                Then
                                'Niets doen
                            Else
                                Throw New clsExceptionBankieren(String.Format("het nieuwe saldo {0} is ongelijk aan de som van het vorige saldo {1} en het totaal van de mutaties {2}.", varNieuwSaldo, varVorigSaldo, varAfschriftMutatieTotaal))
                            End If
                        End If
                        With varBankAfschrift
                            .prpNieuwSaldoBoekDatum = varNieuwSaldoBoekDatum
                            If .prpBankAfschriftMutaties IsNot Nothing Then
                                For Each mvrBankAfschriftMutatie In .prpBankAfschriftMutaties
                                    ' Mutations still holding the default Date get the closing
                                    ' balance date as booking date.
                                    If mvrBankAfschriftMutatie.prpBoekdatum = Nothing Then
                                        mvrBankAfschriftMutatie.prpBoekdatum = varNieuwSaldoBoekDatum
                                    End If
                                Next
                            End If
                            .prpNieuwSaldo = CDec(varNieuwSaldo)
                        End With

                    Else
                        ' Without a :62: line the closing balance is computed and dated with the
                        ' latest booking date seen.
                        With varBankAfschrift
                            .prpNieuwSaldoBoekDatum = varMutatieBoekDatumMax
                            .prpNieuwSaldo = varVorigSaldo + varAfschriftMutatieTotaal
                        End With
                    End If
                    ' The statement number is derived from the closing balance date by
                    ' mtdDateToInteger.
                    varBankAfschrift.prpAfschriftNummer = mtdDateToInteger(varBankAfschrift.prpNieuwSaldoBoekDatum)
                End If
                varNewState = enmSwiftMT940ImportStates.encMessageTrailer
            ElseIf varTag = conTAG_65_ToekomstigBeschikbaarSaldo Then
                'Niets doen,
            ElseIf varStreamReader.Peek = -1 Then
                varNewState = enmSwiftMT940ImportStates.encEofReached
            Else
                Throw New clsExceptionBankieren(mtdErrStrVerminkt(varLineNr, varRegel))
            End If
            If varState = varNewState Then
                If varStreamReader.Peek <> -1 Then
                    varRegel = mtdReadLine(varStreamReader, varFilePosition, varLineNr, varTag, varLineBuf, varLineBufCount)
                Else
                    Throw New clsExceptionBankieren(mtdErrStrVerminktAanEindeBestand())
                End If
            Else
                ' Leaving the trailer while reading the requested account rewinds the buffer count
                ' to the value recorded at the message trailer, so later lines reuse those buffer
                ' slots.
                If varInlezen Then varLineBufCount = parLineBufCountAtHeader
            End If

        Loop Until varNewState <> varState
    End Sub

    ''' <summary>
    ''' Skips the lines of a trailer :86: description until a line without data appears, then
    ''' returns to the trailer, which treats that line as the end of the statement.
    ''' </summary>
    Private Sub mtdAfschriftenMt940ImportStatesStatementTrailerDescription()
        Do
            If Not mtdMT940RegelBevatData() Then
                varNewState = enmSwiftMT940ImportStates.encStatementTrailer
            End If
            If varState = varNewState Then
                If varStreamReader.Peek <> -1 Then
                    varRegel = mtdReadLine(varStreamReader, varFilePosition, varLineNr, varTag, varLineBuf, varLineBufCount)
                Else
                    Throw New clsExceptionBankieren(mtdErrStrVerminktAanEindeBestand())
                End If
            End If
        Loop Until varNewState <> varState
    End Sub

    ''' <summary>
    ''' Skips separator and blank lines after a statement until the next line with data, then
    ''' records the buffer count and returns to the message header with that line still current.
    ''' </summary>
    Private Sub mtdAfschriftenMt940ImportStatesMessageTrailer(ByRef mvrLineBufCountAtHeader As Integer)
        Do
            If mtdMT940RegelBevatData() Then
                mvrLineBufCountAtHeader = varLineBufCount - 1
                If mvrLineBufCountAtHeader < 0 Then mvrLineBufCountAtHeader = 0
                varNewState = enmSwiftMT940ImportStates.encMessageHeader
            End If
            If varState = varNewState Then
                If varStreamReader.Peek <> -1 Then
                    varRegel = mtdReadLine(varStreamReader, varFilePosition, varLineNr, varTag, varLineBuf, varLineBufCount)
                Else
                    ' At the end of the file a current line without data means the file ended
                    ' cleanly after the last message.
                    If mtdMT940RegelBevatData() = False Then
                        varNewState = enmSwiftMT940ImportStates.encEofReached
                    Else
                        Throw New clsExceptionBankieren(mtdErrStrVerminktAanEindeBestand())
                    End If
                End If
            End If
        Loop Until varState <> varNewState
    End Sub

    ''' <summary>
    ''' A line counts as empty when it starts with "-", starts with Ctrl-Z (character 26), is blank
    ''' after trimming, or is a :65: line that is the last line of the file.
    ''' </summary>
    Private Function mtdMT940RegelBevatData() As Boolean
        If varRegel.StartsWith("-") Then Return False
        If varRegel.StartsWith(ChrW(26)) Then Return False
        If varTag = conTAG_65_ToekomstigBeschikbaarSaldo And varStreamReader.Peek = -1 Then Return False
        If varRegel.Trim.Length = 0 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Same test for a given string, without the :65: end-of-file case, for use on text that has
    ''' already been collected.
    ''' </summary>
    Private Shared Function mtdMT940RegelBevatData(ByVal parRegel As String) As Boolean
        If parRegel.StartsWith("-") Then Return False
        If parRegel.StartsWith(ChrW(26)) Then Return False
        If parRegel.Trim.Length = 0 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Returns True when the last non-empty line of the collected text has no data, e.g. "-"; a
    ''' data line there gives False. Empty strings from line breaks at the end are skipped by the
    ''' length check.
    ''' </summary>
    Private Shared Function mtdRegelsBevatSluitrecord(ByVal parRegels As StringBuilder) As Boolean

        Dim mvrRegels() As String
        Dim mvrI As Integer

        mvrRegels = Split(parRegels.ToString, vbCrLf)
        For mvrI = mvrRegels.GetUpperBound(0) To 0 Step -1
            If mtdMT940RegelBevatData(mvrRegels(mvrI)) Then
                Exit For
            ElseIf mvrRegels(mvrI).Length > 0 Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Message for a corrupt line, quoting the line number and the line's current, possibly already
    ''' shortened, text.
    ''' </summary>
    Private Shared Function mtdErrStrVerminkt(ByVal parLineNr As Integer _
                                              , ByVal parRegel As String _
                                              ) As String
        Return "Het swiftmt940 importbestand bevat onjuiste code op regel " & parLineNr & ", record='" & parRegel & "'"
    End Function

    Private Shared Function mtdErrStrVerminktAanEindeBestand() As String
        Return "Er ontbreken regels aan het einde van het swiftmt940 importbestand."
    End Function

    ''' <summary>
    ''' States of the import loop, in the order of an MT940 message: message header, statement
    ''' header, mutation line, optional details line, description, statement trailer with its
    ''' description, message trailer, end of file.
    ''' </summary>
    Friend Enum enmSwiftMT940ImportStates
        encMessageHeader
        encStatementHeader
        encTransactionData
        encTransactionDataFurtherInfo
        encTransactionDescription
        encStatementTrailer
        encStatementTrailerDescription
        encMessageTrailer
        encEofReached
    End Enum

    ''' <summary>
    ''' Extra bank detected from the file itself, independent of the bank type passed by the caller.
    ''' </summary>
    Private Enum enmBankTypeVolgnesFile
        encObekend
        encTrioDos
    End Enum

    ''' <summary>
    ''' Selects whether a run builds statements or collects the lines of other accounts so one
    ''' account can be removed from the file.
    ''' </summary>
    Private Enum enmActieLezenOfVerwijderen
        encLezen
        encVerwijderen
    End Enum
End Class
