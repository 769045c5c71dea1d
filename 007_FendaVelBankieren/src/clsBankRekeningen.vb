<Microsoft.VisualBasic.ComClass("C546C1D4-23F5-4367-A0D8-98285968D7D8", "275977F0-7905-43AF-8720-7C73AE7C466D", "F3868747-5B07-40C2-9E4E-CF01C2878071")> _
Public Class clsBankRekeningen
    Implements IEnumerable(Of clsBankRekening)
    Implements IDisposable

    ''' <summary>
    ''' Wordt 'getriggerd' bij het inlezen van een afschriftenbestand, bevat een verwijzing naar de verwerkte rekening, de afschriften, een eventuele foutboodschap en een verwijzing naar het stream-object (meestal een tekstfile).
    ''' </summary>
    ''' <param name="parBankRekening"></param>
    ''' <param name="parBankAfschriften"></param>
    ''' <param name="parErrMessage"></param>
    ''' <param name="parFileStream">Vlak voor dit event wordt rond het datraeferen van een afschriftenbestand, wordt het verwezen bestand geopend voor uitsluitende gebruik. o.a. omdat tijdens het inlezen het document niet mag worden gewijzigd middels andere processen. Met ingang van versie 10.2 kunnen de verwerkte afschriftenbestanden b.v. naar een andere submap van de afschriftenfolder overhevelen, zodat dezelfde bestanden niet voor een tweede keer worden ingeknipt. In dat geval moet de eigen aangepaste code bij de afhandeling van dit event na het verplaatsen van het bestand, het filestream-object sluiten. In geval van gevonden problemen moet in de code de eigen errmessage worden opgenomen. Bestanden waar problemen mee zijn worden automatisch verplaatst naar een submap genaamd OnverwerkteBestanden binnen de afschriftenfolder. Als geen problemen zijn, dan kan het filestream-object voor dit bestand door de afnemer opnieuw voor hetzelfde document worden geopend.
    ''' </param>
    ''' <remarks>In eerste instantie dient het event hoofdzakelijk met als doel te tonen op het beeldscherm of een wachtcursor of progressbaar actief is. Verder kan het event zo mogelijk worden benut voor het mogelijk afmelden van de folderwatcher, welke vervolgens sneller/vaker nieuwe afschriftenbestanden detecteert en inleest. In dat geval wordt geadviseerd bij het evt opnieuw aanmelden aan Fendavel de meest recente bankafschriftendatum te checken, zodat deze geen dubbel worden ingenomen.
    ''' </remarks>
    Event evtAfschriftenBestandIngelezen(ByVal parBankRekening As clsBankRekening, ByVal parBankAfschriften As clsBankAfschriften, ByVal parErrMessage As String, ByVal parFileStream As Object)

    Private varBankRekeningen As Dictionary(Of Long, clsBankRekening)
    Private varFolderWatchers As Dictionary(Of String, clsFolderWatcher)
    ''' <summary>
    ''' Door de folder watcher wordt bij elke aanmaak of wijziging van een bestand de eventhandler 
    '''voor detecteren van een rekeningnummer in de file-inhoud geactiveerd. Dit kost redelijk wat systeemtijd.
    ''' </summary>
    ''' <remarks>Na een eerste mislukte poging wordt het bestand dan ook opgenomen in deze collectie, waarna 
    ''' het voor alle volgende detecties wordt overgeslagen. Een unieke sleutel voor elk bestand wordt toegekend
    ''' joor samenvoeging van FileName en LastWriteTime.</remarks>
    Private Shared varNegeerFileLijst As List(Of typFileInfo)
    Private varFileInfoType As typFileInfo

    'toegevoegd 20090106
    Private disposedValue As Boolean ' To detect redundant calls

    ''' <summary>
    ''' These three GUIDs must stay identical to the ones in the ComClass attribute above. They fix
    ''' the COM identity of the class, its interface and its events, so changing them breaks COM
    ''' clients already registered against them.
    ''' </summary>
    Public Const ClassId As String = "C546C1D4-23F5-4367-A0D8-98285968D7D8"
    Public Const InterfaceId As String = "275977F0-7905-43AF-8720-7C73AE7C466D"
    Public Const EventsId As String = "F3868747-5B07-40C2-9E4E-CF01C2878071"

    ''' <summary>
    ''' Runs once per instance. It creates the empty dictionaries first, then changes the number
    ''' format of the whole application thread.
    ''' </summary>
    Public Sub New() 'Interface Tijdens ontwerp (vóór runtime-) -fase met VB6 via Toevoegen-Project verwoeren
        mtdCreateOrClearReferences()
        Dim myCultureInfo As System.Globalization.CultureInfo
        ' The culture is cloned so that its NumberFormat can be changed. The new separators then
        ' apply to all parsing and formatting on this thread, e.g. "1.234,56" reads as 1234.56.
        myCultureInfo = CType(Windows.Forms.Application.CurrentCulture.Clone(), System.Globalization.CultureInfo)
        myCultureInfo.NumberFormat.PercentDecimalSeparator = ","
        myCultureInfo.NumberFormat.NumberDecimalSeparator = ","
        myCultureInfo.NumberFormat.CurrencyDecimalSeparator = ","
        myCultureInfo.NumberFormat.PercentGroupSeparator = "."
        myCultureInfo.NumberFormat.NumberGroupSeparator = "."
        myCultureInfo.NumberFormat.CurrencyGroupSeparator = "."
        Windows.Forms.Application.CurrentCulture = myCultureInfo 'met scheidingstekens Punt en Komma
        ' The ignore list is Shared, so it is created only by the first instance. Later instances
        ' keep the files already ignored.
        If varNegeerFileLijst Is Nothing Then varNegeerFileLijst = New List(Of typFileInfo)
    End Sub

    ''' <summary>
    ''' The folder key is lowercased and always ends in a backslash, so "C:\Bank" and "c:\bank\"
    ''' share one watcher. A folder that is already registered is left as it is.
    ''' The watcher itself gets the folder as written, since paths can be case-sensitive.
    ''' </summary>
    Public Sub mtdAfschriftenFolderToevoegen(parAfschriftenFolder As String)
        'bij toevoegen AfschriftenFolder, de onderliggende bankrekeningen van currenct Financieel Jaar met sub-afschriftenfolder separaat registreren
        'en kijken of begin en eindsaldo bij begin en einddatum overeenkomen, de begin en eindsaldo's alleen meenemen Periode-saldo, -> een parameter toevoegen parMaandalf
        'wijzigen saldo's via methoden bij Trx.

        '20220223 toegevoegd aanmelden folderwatcher per afschriftenfolder
        Dim varAfschriftenFolderFileExt As String = parAfschriftenFolder.ToLower
        If Not varAfschriftenFolderFileExt.EndsWith("\") Then varAfschriftenFolderFileExt &= "\"

        If Not varFolderWatchers.ContainsKey(varAfschriftenFolderFileExt) Then
            varFolderWatchers.Add(varAfschriftenFolderFileExt, New clsFolderWatcher(parAfschriftenFolder, Me))
        End If

    End Sub

    ''' <summary>
    ''' Bankrekening toevoegen en meteen alle afschriftenfiles aan die rekeningnummer detecteren en inlezen
    ''' </summary>
    ''' <param name="parRekeningNummer">Rekeningnummer gestript voor tekens</param>
    ''' <param name="parNaamRekeningHouder">Naam Bank of van rekeninghouder</param>
    ''' <param name="parBankSoort">ING, ABN, Rabo, Postbank, SNS of Robeco</param>
    ''' <returns type="clsBankRekening">Bankrekening-object</returns>
    ''' <remarks></remarks>
    <Runtime.InteropServices.ComVisible(False)> Public Function mtdBankRekeningToevoegen(ByVal parRekeningNummer As String, ByVal parNaamRekeningHouder As String, ByVal parBankSoort As clsBankRekening.enmBankSoort) As clsBankRekening
        ' The account number is kept as Long, so leading zeros are lost: "0123456789" becomes
        ' 123456789. Non-numeric input throws ArgumentException.
        Dim varBankRekening As clsBankRekening = Nothing
        Dim varBankRekeningNummer As Long = 0
        If IsNumeric(parRekeningNummer) Then
            varBankRekeningNummer = CLng(parRekeningNummer)
        Else
            Throw New System.ArgumentException(String.Format("Het rekeningnummer '{0}' is niet numeriek.", parRekeningNummer))
        End If
        ' A number that is already registered returns the existing account unchanged. The new name
        ' and bank type are ignored and no folder is scanned again.
        If Not varBankRekeningen.TryGetValue(varBankRekeningNummer, varBankRekening) Then
            varBankRekening = New clsBankRekening(varBankRekeningNummer, parNaamRekeningHouder, parBankSoort, Me)
            varBankRekeningen.Add(varBankRekeningNummer, varBankRekening)

            'hier aanroep tbv controle op bestanden in de folder(s)
            Dim varDirectoryInfo As System.IO.DirectoryInfo
            ' Scans every registered folder, but only for the account just added. Files for other
            ' accounts are left alone.
            For Each kvp In varFolderWatchers
                varDirectoryInfo = New IO.DirectoryInfo(kvp.Value.prpFolder)
                Dim varFiles() As IO.FileInfo = varDirectoryInfo.GetFiles()
                For Each varFileInfo As System.IO.FileInfo In varFiles
                    Select Case mtdCheckFile(varFileInfo)
                        Case modUtils.enmFileCheckResults.FileIsIn
                            ' Files are identified by full path plus LastWriteTime, so a rewritten
                            ' file is no longer matched by the ignore list and is checked again.
                            varFileInfoType.FileName = varFileInfo.FullName
                            varFileInfoType.FileDateTime = varFileInfo.LastWriteTime
                            If Not varNegeerFileLijst.Exists(AddressOf mtdCompareFileInfo) Then
                                Dim varFileStream As System.IO.FileStream ' System.IO.BufferedStream
                                ' If the file cannot be opened, it is skipped without being
                                ' ignored, so it is tried again for the next account added.
                                varFileStream = mtdOpenFile(varFileInfo.FullName)
                                If Not varFileStream Is Nothing Then
                                    Using varFileStream
                                        Dim varAfschriftBestandType As clsBankRekening.enmAfschriftBestandType
                                        varAfschriftBestandType = varBankRekening.mtdAfschriftBestandTypeBepalen(varFileStream)
                                        Select Case varAfschriftBestandType
                                            ' A file with none of this account's data is ignored
                                            ' for all later scans in this method, including scans
                                            ' for other accounts.
                                            Case clsBankRekening.enmAfschriftBestandType.encGeen
                                                varNegeerFileLijst.Add(varFileInfoType)
                                            ' These files are neither read nor ignored, so they
                                            ' are checked again when the next account is added.
                                            Case clsBankRekening.enmAfschriftBestandType.encCVSOnbepaald, clsBankRekening.enmAfschriftBestandType.encOnbekendRekeningNummerMT940, clsBankRekening.enmAfschriftBestandType.encOnbekendRekeningNummerTxt
                                            Case Else
                                                ' The Using block closes the stream after reading,
                                                ' also when reading throws.
                                                varBankRekening.mtdAfschriftenRead(varFileStream, varAfschriftBestandType)
                                        End Select
                                    End Using
                                End If
                            End If
                        Case Else
                    End Select
                Next
            Next kvp
        End If
        Return varBankRekening
    End Function

    ''' <summary>
    ''' List.Exists takes a one-argument predicate, so the value to compare against lives in
    ''' varFileInfoType. That field must be set just before each Exists call.
    ''' </summary>
    Private Function mtdCompareFileInfo(ByVal e As typFileInfo) As Boolean
        If e.FileName = varFileInfoType.FileName AndAlso e.FileDateTime = varFileInfoType.FileDateTime Then Return True
        Return False
    End Function

    ''' <summary>
    ''' The folder is registered before the account. The scan in the other overload then includes
    ''' this folder.
    ''' </summary>
    Public Function mtdBankRekeningToevoegen(ByVal parRekeningNummer As String, ByVal parNaamRekeningHouder As String, ByVal parBankSoort As clsBankRekening.enmBankSoort, ByVal parAfschriftenFolder As String) As clsBankRekening
        mtdAfschriftenFolderToevoegen(parAfschriftenFolder)
        ' An ING number shorter than 9 characters after trimming is registered as Postbank, e.g.
        ' "1234567".
        If parBankSoort = clsBankRekening.enmBankSoort.encING AndAlso parRekeningNummer.Trim.Length < 9 Then parBankSoort = clsBankRekening.enmBankSoort.encPostBank
        Return mtdBankRekeningToevoegen(parRekeningNummer, parNaamRekeningHouder, parBankSoort)
    End Function

    ''' <summary>
    ''' On an error the file is moved into OnverwerkteBestanden next to it, and the new location is
    ''' added to the message. The event is raised in both cases.
    ''' </summary>
    Friend Sub mtdAfschriftenBestandIngelezen(ByVal parBankRekening As clsBankRekening, ByVal parBankAfschriften As clsBankAfschriften, ByVal parErrMessage As String, ByVal parFileStream As System.IO.FileStream)
        '20220805 bij error laatste logging bestand wegdrukken naar aparte folder in afschriftenmap: OnverwerkteBestanden
        If parErrMessage <> String.Empty Then
            Try
                ' The stream is closed before the move because the file is still open through it.
                ' Handlers of the error event therefore receive a closed stream.
                parFileStream.Close()
                ' For example, "C:\Bank\a.sta" gives the folder "C:\Bank\OnverwerkteBestanden" and
                ' the title "a.sta".
                Dim varPos As Integer = parFileStream.Name.LastIndexOfAny({"\"c, "/"c})
                Dim varFolder As String = String.Format("{0}\OnverwerkteBestanden", parFileStream.Name.Substring(0, varPos))
                Dim varTitle As String = parFileStream.Name.Substring(varPos + 1)
                If Not IO.Directory.Exists(varFolder) Then IO.Directory.CreateDirectory(varFolder)
                If IO.Directory.Exists(varFolder) Then
                    Dim varDestination As String = String.Format("{0}\OnverwerkteBestanden\{1}", parFileStream.Name.Substring(0, varPos), varTitle)
                    Dim varCounter As Integer
                    ' On a name clash, a title that already holds "Kopie (n)" gets its number
                    ' replaced. Anything before "Kopie (" is dropped. Other titles become "Kopie
                    ' (1) - a.sta", "Kopie (2) - a.sta" and so on.
                    If IO.File.Exists(varDestination) Then
                        varCounter = 1
                        Dim varPosStart As Integer = varTitle.IndexOf("Kopie (")
                        Dim varPosEnd As Integer = -1
                        If varPosStart > -1 Then
                            varPosEnd = varTitle.IndexOf(")", varPosStart)
                        End If
                        Do
                            If varPosEnd > -1 Then
                                varDestination = String.Format("{0}\OnverwerkteBestanden\Kopie ({1}{2}", parFileStream.Name.Substring(0, varPos), varCounter, varTitle.Substring(varPosEnd))
                            Else
                                varDestination = String.Format("{0}\OnverwerkteBestanden\Kopie ({1}) - {2}", parFileStream.Name.Substring(0, varPos), varCounter, varTitle)
                            End If
                            varCounter += 1
                            ' The counter is raised before this check, so only the numbers 1 to 98
                            ' are tested. After that the file stays in place and the message gets
                            ' no destination.
                            If varCounter = 100 Then Exit Try
                        Loop Until Not System.IO.File.Exists(varDestination)
                    End If
                    System.IO.Directory.Move(parFileStream.Name, varDestination)
                    ' Any failure while moving is swallowed. The file then stays where it was and
                    ' the original message is raised unchanged.
                    parErrMessage = String.Format("{0}{1}{2}Het bestand is verplaatst naar {3}", parErrMessage, vbNewLine, vbNewLine, varDestination)
                End If
            Catch ex As Exception
            End Try
        End If
        ' Raised for every file read, with or without an error. On success the stream is still the
        ' one the caller opened.
        RaiseEvent evtAfschriftenBestandIngelezen(parBankRekening, parBankAfschriften, parErrMessage, parFileStream)
    End Sub

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator 'dan oude sleutelnummer(s) van alle geregistreerde bankrekeningen opvragen
        ' Enumerates the registered accounts in dictionary order. The folder watchers try accounts
        ' in this order.
        Return varBankRekeningen.Values.GetEnumerator
    End Function

    Public Function GetEnumerator1() As System.Collections.Generic.IEnumerator(Of clsBankRekening) Implements System.Collections.Generic.IEnumerable(Of clsBankRekening).GetEnumerator
        Return varBankRekeningen.Values.GetEnumerator
    End Function

    ''' <summary>
    ''' Disposes every account and watcher, then starts with empty dictionaries. The Shared ignore
    ''' list is not cleared.
    ''' </summary>
    Public Sub mtdCreateOrClearReferences()
        mtdClearDictionaries()
        varBankRekeningen = New Dictionary(Of Long, clsBankRekening)
        varFolderWatchers = New Dictionary(Of String, clsFolderWatcher)
    End Sub

    Private Sub mtdClearDictionaries()
        If Not varBankRekeningen Is Nothing Then
            Dim varBankRekening As KeyValuePair(Of Long, clsBankRekening)
            For Each varBankRekening In varBankRekeningen
                varBankRekening.Value.Dispose()
            Next
        End If
        If Not varFolderWatchers Is Nothing Then
            Dim varFolderWatcher As KeyValuePair(Of String, clsFolderWatcher)
            For Each varFolderWatcher In varFolderWatchers
                varFolderWatcher.Value.Dispose()
            Next
        End If
    End Sub

    Public Function mtdItemGet(ByVal parBankRekeningNummer As Long) As clsBankRekening
        ' The dictionary indexer throws KeyNotFoundException for a number that is not registered.
        Return CType(varBankRekeningen(parBankRekeningNummer), clsBankRekening)
    End Function

    Public Function mtdOmschrijvingDeleteSpecialChars(ByVal parOmschrijving As String) As String
        'ter aanvulling op onderstaande functie -> Translate van alle koppeltekens naar spatie
        Return mtdOmschrijvingDeleteSpecialCharsShared(parOmschrijving)
    End Function

    Friend Shared Function mtdOmschrijvingDeleteSpecialCharsShared(ByVal parOmschrijving As String) As String
        'ter aanvulling op onderstaande functie -> Translate van alle koppeltekens naar spatie
        Dim varOmschrijving As String = Replace(parOmschrijving, vbNewLine, " ")
        varOmschrijving = UCase(varOmschrijving)
        'vervang enkele speciale tekens en maak ze weer scheidend
        'toegevoegd: \/;:'<>,.?"
        varOmschrijving = clsMtdString.mtdStringCharsDelete(varOmschrijving, " `~@#$%^&*()_=+;:[]{}\|;:'<>,./?""")
        Return varOmschrijving
    End Function

#Region "CLASS TERMINATE"
    'toegevoegd 20090106
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The cleanup runs only on the first call. disposedValue is set even when disposing is
        ' False.
        If Not Me.disposedValue Then
            If disposing Then
                mtdClearDictionaries()
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' A structure, so List.Add stores a copy. Later changes to varFileInfoType do not alter
    ''' entries already in the ignore list.
    ''' </summary>
    Private Structure typFileInfo
        Public FileName As String
        Public FileDateTime As DateTime
    End Structure

End Class
