' Holds one bank account (number, holder name, bank kind, owning collection) and works out whether
' a statement file contains this account's transactions, and in which layout.
' mtdAfschriftBestandTypeBepalen reads the file line by line. It tries mtdBestandTypeText (CSV,
' tab or fixed-width ASCII) on each line, and mtdBestandTypeMT940 (":25:" lines) once that check
' returns encGeen. It stops at the first line that names this account. The resulting type steers
' mtdAfschriftenRead and mtdVerwijderRekeningUitAfschriftenBestand, which both pass the work to
' the clsBank that clsBankFactory returns for this account's bank kind.
Option Strict On
<ComClass(clsBankRekening.ClassId, clsBankRekening.InterfaceId, clsBankRekening.EventsId)> _
Public Class clsBankRekening
    Implements IDisposable

    ''' <summary>
    ''' These three identifiers feed the ComClass attribute above and form the class's COM identity,
    ''' so changing them changes what COM clients must register against.
    ''' </summary>
    Public Const ClassId As String = "6F219265-380A-4D39-8E87-F22FBEA77396"
    Public Const InterfaceId As String = "938D15C7-B0D7-4724-B509-7B58C289B77F"
    Public Const EventsId As String = "4790939E-A5CE-4A80-98D1-736B8950CB2B"

    ''' <summary>
    ''' Chosen per account and passed to clsBankFactory.mtdBankGet, so it decides which clsBank
    ''' parses and edits the statement files.
    ''' </summary>
    Public Enum enmBankSoort
        encOnbekend
        encING
        encPostBank
        encRABO
        encABNAMRO
        encSNS
        encMultiCash
        encStandaardMT940
        encBizner
        encFrieslandBank
        encTriodos
    End Enum

    ''' <summary>
    ''' Detection results. encGeen and encCVSOnbepaald mean no match yet, and the two
    ''' encOnbekendRekeningNummer values mean a line held a number that mtdBanknummer accepts but
    ''' that is not this account's. Only the remaining values lead to processing.
    ''' </summary>
    Public Enum enmAfschriftBestandType
        encGeen
        encCSV
        encASCII
        encMUTASC
        encMT940
        encTxtTab
        encOnbekendRekeningNummerMT940
        encOnbekendRekeningNummerTxt
        encCVSOnbepaald
    End Enum

    ''' <summary>
    ''' Held as a Long, so leading zeros are lost; the detection code pads it back to ten digits
    ''' with Format "0000000000" wherever a file writes the number with a leading zero.
    ''' </summary>
    Private varRekeningNummer As Long
    Private varNaamRekeningHouder As String
    Private varBankSoort As enmBankSoort
    Private varParent As clsBankRekeningen

    '---------------------------------------------------------------------------------------
    ' Method    : New
    ' DateTime  : 5-5-05 23:15
    ' Purpose   : class constructor
    '---------------------------------------------------------------------------------------
    '
    Public Sub New()
        ' Public parameterless constructor needed for COM creation; it leaves the account number 0
        ' and varParent Nothing, and mtdAfschriftenRead needs varParent set, which only the Friend
        ' constructor below does.
        MyBase.New()
    End Sub

    Friend Sub New(ByVal parRekeningNummer As Long, _
            ByVal parNaamRekeningHouder As String, _
            ByVal parBankSoort As enmBankSoort, _
            ByVal parParent As clsBankRekeningen)

        varRekeningNummer = parRekeningNummer
        varNaamRekeningHouder = parNaamRekeningHouder
        varBankSoort = parBankSoort
        varParent = parParent

    End Sub

    '---------------------------------------------------------------------------------------
    ' Property  : prpRekeningNummerString
    ' DateTime  : 5-5-05 23:31
    '---------------------------------------------------------------------------------------
    '
    Public ReadOnly Property prpRekeningNummerString() As String
        Get
            ' Digits only, without leading zeros, e.g. 0123456789 is returned as "123456789".
            Return varRekeningNummer.ToString
        End Get
    End Property

    '---------------------------------------------------------------------------------------
    ' Property  : prpRekeningNummer
    ' DateTime  : 27-6-06 22:49
    '---------------------------------------------------------------------------------------
    '
    <System.Runtime.InteropServices.ComVisibleAttribute(False)> _
    Public ReadOnly Property prpRekeningNummer() As Long
        Get
            ' Hidden from COM by the attribute above, so COM clients read the number through
            ' prpRekeningNummerString instead.
            Return varRekeningNummer
        End Get
    End Property

    '---------------------------------------------------------------------------------------
    ' Property  : prpNaamRekeningHouder
    ' DateTime  : 7-5-05 16:03
    '---------------------------------------------------------------------------------------
    '
    Public ReadOnly Property prpNaamRekeningHouder() As String
        Get
            Return varNaamRekeningHouder
        End Get
    End Property

    '---------------------------------------------------------------------------------------
    ' Property  : prpBankSoort
    ' DateTime  : 7-5-05 16:03
    '---------------------------------------------------------------------------------------
    '
    Public ReadOnly Property prpBankSoort() As enmBankSoort
        Get
            Return varBankSoort
        End Get
    End Property

    '---------------------------------------------------------------------------------------
    ' Class       : clsBankRekening
    ' Procedure   : mtdAfschriftBestandTypeBepalen
    ' Created on  : 04-04-2011 09:23:25
    ' Comments    : In een bestand kunnen meerdere rekeningen voorkomen;
    '               Afhankelijk van het bestandstype kunnen we constateren of het lijntje met onze mutaties, welk bestandstype we te verwerken hebben
    '---------------------------------------------------------------------------------------
    '
    Friend Function mtdAfschriftBestandTypeBepalen(ByVal parFileStream As IO.FileStream) As enmAfschriftBestandType
        'bestands - type bepalen
        Dim varAfschriftBestandType As enmAfschriftBestandType = enmAfschriftBestandType.encCVSOnbepaald
        ' Detection starts as encCVSOnbepaald so that the first usable line always gets the text
        ' check at the If below.
        Dim varBankregel As String
        Dim varStream As System.IO.StreamReader
        Try
            varStream = mtdStreamReader(parFileStream)
            ' Peek returns -1 at end of stream; if no line matches, the loop runs through the
            ' whole file.
            Do While varStream.Peek <> -1
                varBankregel = varStream.ReadLine
                ' Upper-casing makes the quoted "Datum"/"Boekdatum" header check case-insensitive,
                ' but the quotes must be present; lines shorter than 10 characters are then
                ' ignored as well.
                If Not varBankregel.ToUpper.StartsWith("""DATUM""") AndAlso
                Not varBankregel.ToUpper.StartsWith("""BOEKDATUM""") Then
                    'ondeskeidbaar
                    If varBankregel.Length >= 10 Then
                        ' The text check runs while the state is encCVSOnbepaald or
                        ' encOnbekendRekeningNummerTxt. Once a line leaves the state at encGeen or
                        ' encOnbekendRekeningNummerMT940, every later line gets only the MT940
                        ' check.
                        If Not varAfschriftBestandType = enmAfschriftBestandType.encGeen And
                        Not varAfschriftBestandType = enmAfschriftBestandType.encOnbekendRekeningNummerMT940 Then
                            ' bestandstype is ergens in het bestand al bepaald
                            varAfschriftBestandType = mtdBestandTypeText(varBankregel)
                            Select Case varAfschriftBestandType
                                Case enmAfschriftBestandType.encGeen
                                    ' Geen RekeningNummer gevonden
                                Case enmAfschriftBestandType.encCVSOnbepaald
                                    ' kop regel
                                    Continue Do
                                ' Another account's number was found; the file may hold several
                                ' accounts, so reading goes on.
                                Case enmAfschriftBestandType.encOnbekendRekeningNummerTxt
                                    ' onbekend bestandstype gevonden in reeds gehad had drager MigrateSeries04.txt
                                    Continue Do
                                Case Else
                                    ' gevonden
                                    Exit Do
                            End Select
                        End If
                        If Not varAfschriftBestandType = enmAfschriftBestandType.encOnbekendRekeningNummerTxt Then
                            ' The MT940 check keeps the state passed in unless the line starts
                            ' with ":25:", so ordinary lines leave encGeen or
                            ' encOnbekendRekeningNummerMT940 unchanged.
                            varAfschriftBestandType = mtdBestandTypeMT940(varBankregel, varAfschriftBestandType)
                            Select Case varAfschriftBestandType
                                ' Another account's MT940 block; keep looking for this account's
                                ' ":25:" line.
                                Case enmAfschriftBestandType.encOnbekendRekeningNummerMT940
                                    Continue Do
                                Case enmAfschriftBestandType.encGeen
                                    ' geen encCSV en geen rekeningNummer gevonden doorgaan
                                Case Else
                                    Exit Do
                            End Select
                        End If
                    End If
                End If
            Loop
        Catch
            ' Any exception while reading or parsing ends detection as encGeen.
            Return enmAfschriftBestandType.encGeen
        End Try
        ' Without a match the last state is returned (encCVSOnbepaald, encGeen or an
        ' encOnbekendRekeningNummer value), all of which mtdVerwijderRekeningUitAfschriftenBestand
        ' treats as nothing to do.
        Return varAfschriftBestandType

    End Function

    '---------------------------------------------------------------------------------------
    ' Class       : clsBankRekening
    ' Procedure   : mtdBestandTypeText
    ' Comments    : bestandstype bepalen van een tekstregel (CSV, ASCII of tab)
    '---------------------------------------------------------------------------------------
    '
    Private Function mtdBestandTypeText(ByVal parRegel As String) As enmAfschriftBestandType
        Dim varAfschriftBestandTypeText As enmAfschriftBestandType
        Dim parRekeningNummeTXT As String
        Dim varRekeningNummeTXTAanwezig As Integer
        Dim varKommaAanwezig As Integer
        Dim varPuntkommaAanwezig As Integer
        Dim varTabAanwezig As Integer
        Dim varRekeningNummerString As String = ""
        varKommaAanwezig = 0 : varPuntkommaAanwezig = 0 : varTabAanwezig = 0

        ' Only the first 20 characters are searched for a separator; InStr gives its 1-based
        ' position, or 0 if absent.
        varKommaAanwezig = InStr(Microsoft.VisualBasic.Left(parRegel, 20), ",") 'token ","
        varPuntkommaAanwezig = InStr(Microsoft.VisualBasic.Left(parRegel, 20), ";") 'token ";"
        varTabAanwezig = InStr(Microsoft.VisualBasic.Left(parRegel, 20), vbTab) 'token tab
        If varKommaAanwezig = 0 And varPuntkommaAanwezig = 0 And varTabAanwezig = 0 Then
            'ASCII
            varRekeningNummeTXTAanwezig = 0
        ElseIf varTabAanwezig <> 0 Then
            ' A tab wins over commas and semicolons, since either may occur inside tab-separated
            ' fields.
            varRekeningNummeTXTAanwezig = varTabAanwezig
        ElseIf varKommaAanwezig <> 0 And varPuntkommaAanwezig <> 0 Then
            ' With both present the earlier one is the field separator, e.g. comma at 12 and
            ' semicolon at 15 gives 12.
            varRekeningNummeTXTAanwezig = System.Math.Min(varKommaAanwezig, varPuntkommaAanwezig)
        Else
            ' Only one of the two is non-zero here, so Max picks that position.
            varRekeningNummeTXTAanwezig = System.Math.Max(varKommaAanwezig, varPuntkommaAanwezig)
        End If

        If varRekeningNummeTXTAanwezig > 0 Then

            'kijken of Rabo Bulking
            If varTabAanwezig <> 0 Then
                varRekeningNummerString = varRekeningNummer.ToString
                ' For tab files the first field, passed through mtdDelimitingQuotes, is compared
                ' with the unpadded account number.
                parRekeningNummeTXT = mtdDelimitingQuotes(Split(parRegel, vbTab)(0))
                varAfschriftBestandTypeText = enmAfschriftBestandType.encTxtTab
            Else
                ' This check is case-sensitive, unlike the upper-cased header check in
                ' mtdAfschriftBestandTypeBepalen.
                If Microsoft.VisualBasic.Left(parRegel, 7) = """Datum""" Then
                    'regel met header
                    Return enmAfschriftBestandType.encCVSOnbepaald
                End If

                ' A quoted number with a leading zero is compared against the ten-digit padded
                ' form, e.g. account 123456789 becomes "0123456789".
                If Microsoft.VisualBasic.Left(parRegel, 2) = """0" Then
                    varRekeningNummerString = Format(varRekeningNummer, "0000000000")
                Else
                    varRekeningNummerString = varRekeningNummer.ToString
                End If
                ' Takes everything before the separator, removes dots, then quotes, then spaces.
                ' For example, "123.456.789,..." has its comma at 12, giving "123.456.789" and
                ' then "123456789".
                parRekeningNummeTXT = Trim(mtdDelimitingQuotes(Replace(Mid(parRegel, 1, varRekeningNummeTXTAanwezig - 1), ".", "")))
                varAfschriftBestandTypeText = enmAfschriftBestandType.encCSV
            End If
        ElseIf InStr(Microsoft.VisualBasic.Left(parRegel, 10), ".") <> 0 Then
            'afwijkende boekingshuizen
            varRekeningNummeTXTAanwezig = 14
            ' No separator but a dot within the first 10 characters: the account is read from the
            ' first 13 characters with dots removed, and compared unpadded.
            varRekeningNummerString = CStr(varRekeningNummer)
            parRekeningNummeTXT = Trim(mtdDelimitingQuotes(Replace(Mid(parRegel, 1, varRekeningNummeTXTAanwezig - 1), ".", "")))
            varAfschriftBestandTypeText = enmAfschriftBestandType.encASCII
        Else
            'CSV , zonder velddefinities (bv Rabo)
            varRekeningNummeTXTAanwezig = 11
            ' No separator and no dot: a fixed-width line whose first 10 characters must equal the
            ' ten-digit padded account number.
            varRekeningNummerString = Format(varRekeningNummer, "0000000000")
            parRekeningNummeTXT = Trim(mtdDelimitingQuotes(Replace(Mid(parRegel, 1, varRekeningNummeTXTAanwezig - 1), ".", "")))
            varAfschriftBestandTypeText = enmAfschriftBestandType.encASCII
        End If
        ' A direct match on the first field decides the type.
        If parRekeningNummeTXT = varRekeningNummerString Then
            'Rabo-bulking
            If varAfschriftBestandTypeText = enmAfschriftBestandType.encASCII AndAlso
            varBankSoort = enmBankSoort.encRABO AndAlso
            Len(parRegel) <= 130 Then
                Return enmAfschriftBestandType.encMUTASC
            End If
            Return varAfschriftBestandTypeText 'wel mijn rekeningnummer!! verwerkbaar
        Else
            ' The first field names some other account, so this line belongs to someone else; the
            ' caller reads on.
            If mtdBanknummer(parRekeningNummeTXT) Then
                'banknummer?
                Return enmAfschriftBestandType.encOnbekendRekeningNummerTxt
            End If
            If varAfschriftBestandTypeText = enmAfschriftBestandType.encCSV Then
                Dim parArray() As String
                ' The first field did not match, so layouts that carry the account in the third
                ' field are checked.
                parArray = mtdSplitCsv(parRegel)  'enmBankSoort.encABNAMRO met nieuwe layout
                ' A line with fewer than three fields is skipped like a header line.
                If parArray.GetUpperBound(0) < 2 Then
                    ' A line with fewer than three fields cannot be judged and is skipped like a
                    ' header.
                    Return enmAfschriftBestandType.encCVSOnbepaald
                End If
                parRekeningNummeTXT = mtdDelimitingQuotes(parArray(2))
                ' Nine fields (upper bound 8): the third field is compared with the unpadded
                ' number.
                If parArray.GetUpperBound(0) = 8 Then  'enmBankSoort.encABNAMRO met oude layout
                    If parRekeningNummeTXT = varRekeningNummer.ToString Then 'wel mijn rekeningnummer!! verwerkbaar
                        Return enmAfschriftBestandType.encCSV
                    Else
                        If mtdBanknummer(parRekeningNummeTXT) Then
                            'banknummer?
                            Return enmAfschriftBestandType.encOnbekendRekeningNummerTxt
                        End If
                    End If
                End If

                ' ABN AMRO Business Online 
                parRekeningNummeTXT = mtdDelimitingQuotes(parArray(2)).Trim
                ' Fifteen fields (upper bound 14): same comparison, with spaces trimmed from the
                ' field.
                If parArray.GetUpperBound(0) = 14 Then
                    If parRekeningNummeTXT = varRekeningNummer.ToString Then 'wel mijn rekeningnummer!! verwerkbaar
                        Return enmAfschriftBestandType.encCSV
                    Else
                        If mtdBanknummer(parRekeningNummeTXT) Then
                            'banknummer?
                            Return enmAfschriftBestandType.encOnbekendRekeningNummerTxt
                        End If
                    End If
                End If
            End If
            ' Neither this account nor a recognised other one; the caller then runs the MT940
            ' check on this line.
            Return enmAfschriftBestandType.encGeen 'geen verwerkbaar ander rekeningnummer?
        End If
    End Function

    '---------------------------------------------------------------------------------------
    ' Class       : clsBankRekening
    ' Procedure   : mtdBestandTypeMT940
    ' Created on  : 18-p-11 16:17:14
    ' Comments    : 
    ' Revisions   : 
    '      Date     Reason
    ' 7-4-12     rekeningnummers niet altijd geheel
    ' 4-6-18     IBAN
    '---------------------------------------------------------------------------------------
    '
    Private Function mtdBestandTypeMT940(ByVal parRegel As String,
                                             ByVal parReedsGevondenAfschriftType As enmAfschriftBestandType) As enmAfschriftBestandType
        ' Starts from the caller's state so that a line which is not a ":25:" line changes
        ' nothing.
        Dim varAfschriftBestandTypeMT940 As enmAfschriftBestandType = parReedsGevondenAfschriftType  'bestandstype

        ' Waarde verkregen uit lijn 25 in een MT940 bestand
        Dim varWaarde25 As String
        If Mid(parRegel, 1, 4) = ":25:" Then
            ' The account is taken after the last "/"; without one, varPos 4 takes everything
            ' after ":25:".
            Dim varPos As Integer = InStrRev(parRegel, "/") 'posotie laatste "/"
            If varPos = 0 Then
                varPos = 4
            End If
            varWaarde25 = Mid(Trim(parRegel), varPos + 1)  ' laatste deel na ":25:" of "/"
            ' Strips up to three trailing non-digits such as a currency code, e.g.
            ' ":25:0123456789EUR" gives "0123456789EUR", then "0123456789".
            For i As Integer = 1 To 3
                If Asc(Microsoft.VisualBasic.Right$(varWaarde25, 1)) >= 48 AndAlso Asc(Microsoft.VisualBasic.Right$(varWaarde25, 1)) <= 57 Then
                    Exit For
                Else
                    varWaarde25 = Mid(varWaarde25, 1, varWaarde25.Length - 1)
                End If
            Next

            ' MT940 writes the number with leading zeros, so it is compared against the ten-digit
            ' padded account.
            If varWaarde25 = Format(varRekeningNummer, "0000000000") Then
                varAfschriftBestandTypeMT940 = enmAfschriftBestandType.encMT940
            Else
                'IBAN
                Try
                    ' Otherwise the value is treated as an IBAN and converted to a Long account
                    ' number; an overflow or cast failure in that conversion leaves the state
                    ' unchanged.
                    If mtdRekeningNummerConverterenNaarLong(mtdVanIbanNaarRekeningnummer(varWaarde25)) = varRekeningNummer Then
                        varAfschriftBestandTypeMT940 = enmAfschriftBestandType.encMT940
                    Else
                        ' A valid number for a different account is marked so the caller skips to
                        ' further ":25:" lines.
                        If mtdBanknummer(varWaarde25) Then
                            varAfschriftBestandTypeMT940 = enmAfschriftBestandType.encOnbekendRekeningNummerMT940
                        End If
                    End If
                Catch ex As System.OverflowException
                Catch ex As System.InvalidCastException
                    ' do nothing
                End Try
            End If
        End If
        Return varAfschriftBestandTypeMT940
    End Function

    '---------------------------------------------------------------------------------------
    ' Method    : mtdAfschriftenRead
    ' DateTime  : 5-5-05 23:18
    '---------------------------------------------------------------------------------------
    '
    Friend Sub mtdAfschriftenRead(ByVal parFileStream As IO.FileStream,
                                  ByVal parAfschriftBestandType As enmAfschriftBestandType)
        Dim varAfschriften As clsBankAfschriften = Nothing

        Dim varError As String = ""
        Try

            ' The parser is chosen by bank kind; the file type from detection tells it which
            ' layout to expect.
            Dim varBank As clsBank = clsBankFactory.mtdBankGet(varBankSoort)

            ' Returns the statements for this account only, since the account number is passed
            ' along with the file.
            varAfschriften = varBank.mtdAfschriftenRead(varRekeningNummer, parFileStream, parAfschriftBestandType)

            'alle mutaties nalopen en varAantalVoorkomens onderzoeken

            If varAfschriften IsNot Nothing Then

                For Each varAfschrift As clsBankAfschrift In varAfschriften
                    ' Occurrence counting runs only on statements that actually hold mutations.
                    If varAfschrift.prpAantalMutaties > 0 Then
                        varAfschrift.mtdAantalVoorkomensBepaling()
                    End If
                Next
            End If
        Catch ex As System.Exception
            ' Errors are not rethrown; the message travels to the parent together with whatever
            ' was read.
            varError = ex.Message
        Finally
            ' Runs on success and failure alike, so the parent is told about every file. On
            ' failure varAfschriften may be Nothing, and varError is empty when nothing failed.
            varParent.mtdAfschriftenBestandIngelezen(Me, varAfschriften, varError, parFileStream)
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    ' Class       : clsBankRekening
    ' Procedure   : mtdVerwijderRekeningUitAfschriftenBestand
    ' Created on  : 31-03-2011 00:17:15
    ' Comments    : Verwijderen van afschriften
    '---------------------------------------------------------------------------------------
    '
    Public Sub mtdVerwijderRekeningUitAfschriftenBestand(ByVal parFileStream As IO.FileStream)

        Dim varBank As clsBank = clsBankFactory.mtdBankGet(varBankSoort)
        ' Detection reads from the same stream that is handed to the bank below.
        Dim varAfschriftbestandType As enmAfschriftBestandType = Me.mtdAfschriftBestandTypeBepalen(parFileStream)
        Select Case varAfschriftbestandType
            ' Removal happens only for a type that matched this account; no match and other
            ' accounts' numbers leave the file untouched.
            Case clsBankRekening.enmAfschriftBestandType.encGeen,
                 enmAfschriftBestandType.encCVSOnbepaald,
                 enmAfschriftBestandType.encOnbekendRekeningNummerMT940,
                 enmAfschriftBestandType.encOnbekendRekeningNummerTxt
                'doe niets
            Case Else
                ' The bank that parsed the file also removes this account's lines, using the
                ' detected layout.
                varBank.mtdVerwijderRekeningUitAfschriftenBestand(varRekeningNummer, parFileStream, varAfschriftbestandType)
        End Select
    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Guards Dispose so that the references are cleared only once.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only the holder name and parent link are released; the number and bank kind stay
        ' readable after Dispose.
        If Not Me.disposedValue Then
            If disposing Then
                varNaamRekeningHouder = Nothing
                varParent = Nothing
            End If
        End If
        ' Set even when called with disposing False, so a later call with True will not clear the
        ' references.
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Dispose(True) has already done the cleanup.
        GC.SuppressFinalize(Me)
    End Sub


#End Region

End Class
