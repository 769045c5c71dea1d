''' <summary>
''' Friesland Bank reader for comma-separated exports. It reads one account's rows into statements
''' grouped by booking date, or collects the other accounts' rows so the file can be rewritten
''' without that account. Only the CSV type is accepted, and anything else throws an
''' ArgumentException. Both paths skip the header and lines shorter than ten characters, and they
''' find fields through the enmCsvVeld positions.
''' </summary>
Friend Class clsFrieslandBank
    Inherits clsBank

    ''' <summary>
    ''' Naam te genereren omschrijvingsonderdelen bij Afschrift Mutaties
    ''' </summary>
    ''' <remarks></remarks>
    Friend Enum enmCsvVeld
        'naam van tekstbestandveld
        encBoekDatum = 0
        ''' <summary>
        ''' The values are zero-based column indexes into the split row, so changing a value changes
        ''' which field is read for it.
        ''' </summary>
        encValutaDatum = 1
        encRekNr = 2
        encMuntsoort = 3
        encBedrag = 4
        encAfBij = 5
        encTransactiesoort = 6
        encTegenRekNr = 7
        encNaam = 8
        encAdres = 9
        encPostcode = 10
        encBetalingskenmerk = 11
        encOmschrijving = 12
        encBIC = 13
        encOIC = 14
    End Enum

    Friend Overrides Function mtdAfschriftenRead(ByVal parRekeningnummer As Long, ByVal parFileStream As System.IO.FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType) As clsBankAfschriften
        Select Case parAfschriftBestandType
            Case clsBankRekening.enmAfschriftBestandType.encCSV
                Return mtdAfschriftenBankCsvRead(parRekeningnummer, parFileStream)
            Case Else
                Throw New ArgumentException(String.Format("Voor het inlezen van afschriften van Friesland Bank rekeningen wordt het formaat van het importbestand {0} niet ondersteund.", parFileStream.Name))
        End Select
    End Function
    Friend Overrides Sub mtdVerwijderRekeningUitAfschriftenBestand(ByVal parRekeningnummer As Long, ByVal parFileStream As System.IO.FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType)
        Select Case parAfschriftBestandType
            Case clsBankRekening.enmAfschriftBestandType.encCSV
                mtdVerwijderRekeningUitAfschriftenBestandCsv(parRekeningnummer, parFileStream)
            Case Else
                Throw New ArgumentException(String.Format("Voor het inlezen van afschriften van Friesland Bank rekeningen wordt het formaat van het importbestand {0} niet ondersteund.", parFileStream.Name))
        End Select
    End Sub

    ''' <summary>
    ''' Reads the whole stream line by line and skips rows of other accounts. A new statement is
    ''' opened whenever the booking date differs from the previous matching row, so rows of one date
    ''' must be consecutive to share a statement. For example, dates D1, D2, D1 give three
    ''' statements.
    ''' </summary>
    Private Shared Function mtdAfschriftenBankCsvRead(ByVal parRekeningNummer As Long, ByVal parFileStream As System.IO.FileStream) As clsBankAfschriften
        Dim varOmschrijving As String = ""
        Dim varAfschriftenFriesland As New clsBankAfschriften
        Dim varAfschrift As clsBankAfschrift = Nothing
        Dim varBoekDatum As Date = Date.MinValue
        Dim varPrevBoekDatum As Date = Date.MinValue
        Dim varBedrag As Decimal
        Dim varTextLine As String
        Dim varLineCounter As Integer
        Dim varRekeningNummer As Long
        Dim varStreamReader As IO.StreamReader = mtdStreamReader(parFileStream)
        While varStreamReader.Peek <> -1
            varTextLine = varStreamReader.ReadLine
            'headerline bestaat uit kolomnamen en data
            varLineCounter += 1
            ' The header row starts with the quoted column name BOEKDATUM, and lines under ten
            ' characters are treated as empty.
            If varTextLine.ToUpper.StartsWith("""BOEKDATUM""") OrElse varTextLine.Length < 10 Then Continue While
            Dim varCsvVelden() As String = mtdSplitCsv(varTextLine, ",")
            Dim varRekeningNummerAlleenNumeriek As String = mtdDelimitingQuotes(Replace(varCsvVelden(enmCsvVeld.encRekNr), ".", "").Trim())
            varRekeningNummer = fncCLng(varRekeningNummerAlleenNumeriek)
            ' An invalid account number aborts the file only on a row of the requested account.
            If varRekeningNummer = parRekeningNummer AndAlso Not mtdBanknummer(varRekeningNummer) Then Throw New clsExceptionBankieren(String.Format("Het rekeningnummer {0} in het importbestand {1} voldoet niet aan de elfproef of is op een andere manier onjuist", varRekeningNummer, parFileStream.Name))
            If varRekeningNummer = parRekeningNummer Then
                ' Only euro rows are accepted, and any other currency aborts the whole file with
                ' clsExceptionBankieren.
                If mtdDelimitingQuotes(varCsvVelden(enmCsvVeld.encMuntsoort)).Trim.ToUpper <> "EUR" Then Throw New clsExceptionBankieren(String.Format("Onverwachte muntsoort '{0}' aangetroffen in importbestand {1}.", mtdDelimitingQuotes(varCsvVelden(enmCsvVeld.encMuntsoort)).Trim(), parFileStream.Name))
                varBoekDatum = mtdDateFrom0d_0m_JJJJ(varCsvVelden(enmCsvVeld.encBoekDatum))
                ' varPrevBoekDatum starts at Date.MinValue, so the first matching row always opens
                ' a statement. With dates D1, D1, D2, the rows give two statements holding two and
                ' one mutations.
                If varPrevBoekDatum <> varBoekDatum Then
                    ' The statement is keyed by the booking date converted with mtdDateToInteger.
                    varAfschrift = varAfschriftenFriesland.mtdAddBankAfschrift(mtdDateToInteger(varBoekDatum))
                    varPrevBoekDatum = varBoekDatum
                End If
                'Mutatie
                Dim varMutatie As clsBankAfschriftMutatie = varAfschrift.mtdBankAfschriftMutatiesToevoegen
                varMutatie.prpBoekdatum = varBoekDatum
                Dim varTegenrekeningnummerAlleenNumeriek As String = mtdDelimitingQuotes(Replace(varCsvVelden(enmCsvVeld.encTegenRekNr), ".", "").Trim())
                varMutatie.prpTegenrekeningNummer = fncCLng(varTegenrekeningnummerAlleenNumeriek)
                varMutatie.prpNaamTegenrekeningHouder = mtdDelimitingQuotes(varCsvVelden(enmCsvVeld.encNaam)).Trim()
                ' The Af/Bij column is stored uppercased as the mutation code; "AF" makes the
                ' amount negative.
                varMutatie.prpMutatiecode = mtdDelimitingQuotes(varCsvVelden(enmCsvVeld.encAfBij)).Trim.ToUpper
                ' fncCDec receives "," as the decimal separator, so a field 12,50 becomes 12.50,
                ' and with code AF it is stored as -12.50.
                varBedrag = fncCDec(mtdDelimitingQuotes(varCsvVelden(enmCsvVeld.encBedrag)).Trim, ",")
                If varMutatie.prpMutatiecode = "AF" Then varBedrag = -varBedrag
                varMutatie.prpMutatieBedrag = varBedrag
                ' The description joins the counter-account number, the counter-account name and
                ' the description column through the shared helper for the Friesland Bank kind,
                ' with an empty second argument.
                varOmschrijving = mtdNummerNaamOmschrijvingSamenvoegen(clsBankRekening.enmBankSoort.encFrieslandBank, "", varMutatie.prpTegenrekeningNummer, varMutatie.prpNaamTegenrekeningHouder, mtdDelimitingQuotes(varCsvVelden(enmCsvVeld.encOmschrijving)).Trim())
                'Omschrijving
                varMutatie.mtdWijzigOmschrijving(varOmschrijving)
                varMutatie = Nothing
            End If
        End While
        Return varAfschriftenFriesland
    End Function

    ''' <summary>
    ''' Keeps every data row that belongs to another account and passes them, together with the
    ''' stream, to mtdSchrijfAndereRekeningenNaarAfschriftenBestandOfVerwijderBestand.
    ''' </summary>
    Private Shared Sub mtdVerwijderRekeningUitAfschriftenBestandCsv(ByVal parRekeningnummer As Long, ByVal parFileStream As System.IO.FileStream)
        Dim varTextLine As String
        Dim varAndereRekeningenStringBuilder As New System.Text.StringBuilder
        Dim varRekeningNummer As Long
        Dim varStreamReader As IO.StreamReader = mtdStreamReader(parFileStream)
        While varStreamReader.Peek <> -1
            varTextLine = varStreamReader.ReadLine
            'headerline bestaat uit kolomnamen en data
            If varTextLine.ToUpper.StartsWith("""BOEKDATUM""") OrElse varTextLine.Length < 10 Then Continue While
            Dim varCsvVelden() As String = mtdSplitCsv(varTextLine, ",")
            ' Quotes, surrounding spaces and dots are removed from the account column before the
            ' comparison, so a dotted number still matches parRekeningnummer.
            varRekeningNummer = fncCLng(Replace(mtdDelimitingQuotes(varCsvVelden(enmCsvVeld.encRekNr)).Trim(), ".", ""))
            ' Rows of the given account are left out, and all other rows are kept word for word,
            ' each followed by a line break.
            If varRekeningNummer <> parRekeningnummer AndAlso varTextLine <> "" Then varAndereRekeningenStringBuilder.AppendLine(varTextLine)
        End While
        mtdSchrijfAndereRekeningenNaarAfschriftenBestandOfVerwijderBestand(parFileStream, varAndereRekeningenStringBuilder)
    End Sub

End Class
