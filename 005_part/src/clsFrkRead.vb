Imports clsFrkSupport
Imports clsMtdDrive
Imports clsMtdFile
Imports clsMtdMath
Imports clsMtdString
Imports System.IO

Partial Public Class clsFrkRead
    Implements IEnumerable

    '******************************************************************************************************
    '* BESCHRIJVING                                                                                       *
    '*                                                                                                    *
    '* Met deze class kunnen bestanden worden ingelezen.                                                  *
    '*                                                                                                    *
    '******************************************************************************************************

    '* ENUMERATIES WERKBESTANDEN **************************************************************************

    '* Enum 10 - Waarden voor fout bij het lezen van het bestand.

    Public Enum enmFrkFileResult As Integer
        ''' <summary>
        ''' Negative members are failures and zero is success. mtdFrkDiskControlRead gives each
        ''' negative value its own message and returns "", and it treats any other value, including
        ''' encFrkFileResultOk, as a readable header whose file id still has to be checked.
        ''' </summary>
        encFrkFileResultErrorUnknown = -7               '* Onbekende fout opgetreden bij het lezen. Fout: SNR-7.
        encFrkFileResultErrorPrgVersion = -6            '* Foutief versienummer. Fout: SNR-6.
        encFrkFileResultErrorNoFiles = -5               '* Geen bestanden. Fout: SNR-5.
        encFrkFileResultErrorWrongPassword = -4         '* Onjuist wachtwoord. Fout: SNR-4.
        encFrkFileResultErrorUnknownType = -3           '* Onbekend bestandstype. Fout: SNR-3.
        encFrkFileResultErrorRead = -2                  '* Read fout. Fout: SNR-2.
        encFrkFileResultErrorNoSrcFileName = -1         '* Bestandsnaam is leeg. Fout: SNR-1.
        encFrkFileResultOk = 0                          '* Alles is goed gegaan.
    End Enum

    '* Enum 20 - Waarden voor de resultaten bij het lezen van een bestand.

    Public Enum enmFrkReadResult As Integer
        ''' <summary>
        ''' The enum has only negative members. On success mtdFrkSrcFileRead casts the count of
        ''' files written to disk into this type, so a value of zero or more is a count, not a named
        ''' member.
        ''' </summary>
        encFrkReadResultErrorUnknown = -8                   '* Fout: RRS-8.
        encFrkReadResultCancelledByUser = -7                '* Gebruiker afgebroken.
        encFrkReadResultErrorWrongNrOfBytesWritten = -6     '* Verkeerd aantal bytes geschreven. Fout: RRS-6.
        encFrkReadResultErrorWrongNrOfBytesRead = -5        '* Verkeerd aantal bytes gelezen. Fout: RRS-5.
        encFrkReadResultErrorTrgFileInfoMissing = -4        '* Doelbestandinformatie ontbreekt. Fout: RRS-4.
        encFrkReadResultErrorNoTrgFileNames = -3            '* Geen doelbestand(en) opgegeven. Fout: RRS-3.
        encFrkReadResultErrorDisk = -2                      '* Fout in disk. Fout: RRS-2.
        encFrkReadResultErrorNoData = -1                    '* Geen data beschikbaar. Fout: RRS-1.
    End Enum

    '* Enum 50 - Instructie voor de wijze van uitvoer.

    Public Enum enmFrkTrgFileExtUsage As Integer
        ''' <summary>
        ''' With encFrkTrgFileExtIgnore, mtdFrkSrcFileRead and mtdFrkFileSizeTotal strip the
        ''' extension from both sides with Path.GetFileNameWithoutExtension before comparing.
        ''' "Admin.mdb" and "Admin.bak" then both become "Admin" and match.
        ''' </summary>
        encFrkTrgFileExtUse = 0                             '* Extensie gebruiken bij het vergelijken.
        encFrkTrgFileExtIgnore = 1                          '* Extensie negeren bij het vergelijken.
    End Enum

    '* Enum 60 - Fasen bij het controleren van de disk.

    Private Enum enmFrkDiskPhase As Integer
        ''' <summary>
        ''' These are the states of the loop in mtdFrkDiskControlRead. Fixed drives go
        ''' ReadDriveInfo, CheckFixedDisk, CheckFixedDiskFileId, and every failure there is final.
        ''' Removable drives go ReadDriveInfo, CheckRemovableDisk, CheckFileExists,
        ''' CheckRemovableDiskFileType, CheckRemovableDiskFileId. Any failure on a removable drive
        ''' leads to AskRemovableDisk and then back to ReadDriveInfo, until the user cancels.
        ''' </summary>
        encFrkDiskPhaseReadDriveInfo = 1
        encFrkDiskPhaseCheckFixedDisk = 2
        encFrkDiskPhaseCheckFixedDiskFileId = 3
        encFrkDiskPhaseCheckRemovableDisk = 4
        encFrkDiskPhaseAskRemovableDisk = 5
        encFrkDiskPhaseCheckFileExists = 6
        encFrkDiskPhaseCheckRemovableDiskFileType = 7
        encFrkDiskPhaseCheckRemovableDiskFileId = 8
    End Enum

    '* DECLARATIES WERKBESTANDEN **************************************************************************

    '* Declaraties - Ingevulde waarden.

    Private varSrcFolderFileExt As String
    ''' <summary>
    ''' This value picks the warning text when names of a version 1 source are rewritten, and only
    ''' for the back-up and export types.
    ''' </summary>
    Private varSrcFileType As enmFrkFileType
    ''' <summary>
    ''' This is the id every source file must carry. mtdFrkDiskControlRead compares it with the id
    ''' read from each disk file's header, so files from another set are rejected.
    ''' </summary>
    Private varSrcFileId As Guid
    ''' <summary>
    ''' Holds the clsFrkFile entries that describe each stored file: name, disk range, byte range
    ''' and length. GetEnumerator and the default property forward to it, and mtdFrkSrcFileRead
    ''' returns encFrkReadResultErrorTrgFileInfoMissing when it is Nothing.
    ''' </summary>
    Private varTrgFileCollection As Collection
    ''' <summary>
    ''' This is the caption for every message box in the class. mtdFrkSrcFileRead overwrites it from
    ''' its parameter before any other work, so the disk prompts use the caller's title.
    ''' </summary>
    Private varMsgBoxTitle As String

    '* Declaraties aanvullende bestandsinformatie
    Private varSrcPassword As String

    '* Declaraties - Werkvariabelen.

    Private varSrcBinaryReader As BinaryReader
    ''' <summary>
    ''' Each open flag is paired with its reader or writer. mtdFrkBothFilesClose closes a stream
    ''' only while its flag is True, and every direct Close in the read loop clears the flag so the
    ''' stream is not closed a second time.
    ''' </summary>
    Private varSrcBinaryReaderOpen As Boolean
    Private varTrgBinaryWriter As BinaryWriter
    Private varTrgBinaryWriterOpen As Boolean
    ''' <summary>
    ''' When this equals 1, the read loop replaces "?" with "x" in both the stored and the requested
    ''' names before comparing them.
    ''' </summary>
    Private varSrcPrgVersionNumber As Byte
    ''' <summary>
    ''' mtdFrkSrcFolderFileExtGet uses this when the source name lacks the " Bestand " or " van "
    ''' marker. One disk returns the name unchanged, and more than one disk counts as an error.
    ''' </summary>
    Private varSrcNrOfDisks As Integer

    '* EVENT WERKBESTANDEN ********************************************************************************

    Public Event evtFrkReadProgress(ByVal parFrkSrcFolderFileExtName As String, ByVal parFrkTrgFolderFileExtName As String, ByVal parFrkPercentageMajor As Integer, ByVal parFrkPercentageMinor As Integer, ByRef parFrkReadCancel As Boolean)

    '* ENUMERATOR *****************************************************************************************

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        ' Forwards enumeration to the collection, so a For Each over this object yields clsFrkFile
        ' entries. It fails with a null reference while the collection is Nothing.
        GetEnumerator = varTrgFileCollection.GetEnumerator()
    End Function

    '* PROPERTIES *****************************************************************************************

    Default Public ReadOnly Property prpFrkFileGet(ByVal parIndex As Integer) As clsFrkFile
        Get
            ' The Visual Basic Collection is 1-based, so index 1 returns the first entry. The item
            ' is returned as a clsFrkFile.
            prpFrkFileGet = varTrgFileCollection(parIndex)
        End Get
    End Property

    '* PUBLIC METHODES ************************************************************************************

    Public Function mtdFrkSrcFileRead(ByVal parTrgFolder As String, ByVal parTrgFileExtArr() As String, ByVal parTrgFileExtUsage As enmFrkTrgFileExtUsage, ByVal parMsgBoxTitle As String, ByRef parTrgFolderFileExtArr() As String, ByRef parTrgFakeFileData() As Byte) As enmFrkReadResult

        '******************************************************************************************************
        '* Deze methode leest een bestand in.                                                                 *
        '*                                                                                                    *
        '* Geretourneerd:                                                                                     *
        '* - Waarde groter dan of gelijk aan 0 Succesvol gelezen, aantal geschreven bestanden.                *
        '* - Waarde kleiner is dan 0 Fout, overeenkomstig enum read result.                                   *
        '******************************************************************************************************
        '* Declaraties & initialisaties.                                                                      *
        '* Variabele parTrgFolderFileExtArr is een array die aangeeft welke bestanden feitelijk geschreven    *
        '* zijn.                                                                                              *
        '******************************************************************************************************

        Dim varSrcDriveFolderFileExtName As String
        ' This holds the full target path of the entry being written, or "" for the in-memory
        ' FakeFile.Dat entry. It is passed to every progress event.
        Dim varTrgDriveFolderFileExtName As String
        Dim varSrcLength As Long
        Dim varSrcNumberOfBytesRead As Long
        Dim varSrcPosition As Long
        Dim varSrcOffset As Int32
        ' The buffer has indexes 0 to 131071, which is exactly the 131072-byte chunk size used by
        ' the read loop, so a full chunk fits in one call.
        Dim varTrgBufferByte(131071) As Byte
        Dim varTrgFolderFileExt As String
        ' This counts entries written to disk and checked for length. It is also the next free
        ' index in parTrgFolderFileExtArr and the function's return value on success.
        Dim varTrgFileExtCollectionIndex As Integer = 0
        Dim varTrgFileExtArrLength As Integer
        ' Makes sure the old-version warning is shown at most once per call, even when several
        ' names contain "?".
        Dim varTrgFileExtUsage As Boolean = False
        Dim varTrgNumberOfBytesCollected As Long
        ' Byte limits disk numbers to 0 to 255. Active starts at 0, which no entry uses as a start
        ' disk here, so the first segment always goes through mtdFrkDiskControlRead. Later
        ' segments on the disk already checked skip the check and the prompts.
        Dim varSrcFileNrCurrent As Byte = 0
        Dim varSrcFileNrActive As Byte = 0
        ' Used only to transform the bytes collected for FakeFile.Dat once that entry has been
        ' read completely.
        Dim varWrkDataTransform As New clsFrkTransform
        Dim varSrcFileLengthTotal As Long
        Dim varTrgFileLengthTotal As Long
        Dim varReadCancel As Boolean
        Dim wrkMemoryStream As MemoryStream

        ' Any exception below is caught at the end, which shows a message, closes both streams and
        ' returns encFrkReadResultErrorUnknown.
        Try
            '* Check if file information and file names are available.
            If varTrgFileCollection Is Nothing Then
                ' The collection is checked before the requested names, so with both missing the
                ' caller gets encFrkReadResultErrorTrgFileInfoMissing.
                mtdFrkSrcFileRead = enmFrkReadResult.encFrkReadResultErrorTrgFileInfoMissing
                Exit Function
            End If
            If parTrgFileExtArr Is Nothing Then
                mtdFrkSrcFileRead = enmFrkReadResult.encFrkReadResultErrorNoTrgFileNames
                Exit Function
            End If

            ' The number of requested names is kept so the outer loop can stop as soon as that
            ' many files have been written.
            varTrgFileExtArrLength = parTrgFileExtArr.GetLength(0)      '* Save length of variable until Exit Function.
            varMsgBoxTitle = parMsgBoxTitle
            ' Both ByRef outputs start as Nothing. An early return or failure therefore leaves
            ' them empty unless the loop had already filled them.
            parTrgFolderFileExtArr = Nothing
            parTrgFakeFileData = Nothing

            ' Forcing a trailing backslash lets the later concatenation parTrgFolder & name build
            ' a path inside the folder. For example "C:\Out" becomes "C:\Out\".
            parTrgFolder = mtdStringCharEndWith(parTrgFolder, "\")

            ' The total is the denominator of the overall percentage in every progress event.
            ' Zero, which is also what mtdFrkFileSizeTotal returns after an exception, ends the
            ' call with encFrkReadResultErrorNoData.
            varSrcFileLengthTotal = mtdFrkFileSizeTotal(parTrgFileExtArr, parTrgFileExtUsage, varTrgFileCollection)
            If varSrcFileLengthTotal = 0 Then
                mtdFrkSrcFileRead = enmFrkReadResult.encFrkReadResultErrorNoData
                Exit Function
            End If
            varTrgFileLengthTotal = 0

            ' Entries are handled in collection order. For each one the inner loop looks for a
            ' requested name that matches, and only a match, or the FakeFile.Dat entry, causes
            ' bytes to be read and written.
            For Each varObjFrkFileSrc As clsFrkFile In varTrgFileCollection

                '*  Determine if current file is next file to write.
                With varObjFrkFileSrc
                    ' varTrgFileExt is the loop variable itself. The "?" rewrite and the extension
                    ' stripping below change it only for the current pass.
                    For Each varTrgFileExt As String In parTrgFileExtArr

                        '* Adjust extension of files for old versions of administration.
                        If varSrcPrgVersionNumber = 1 Then
                            varTrgFolderFileExt = .prpFrkFileExtNameGet
                            If InStr(varTrgFolderFileExt, "?") > 0 Then
                                varTrgFolderFileExt = mtdStringWordsReplace(varTrgFolderFileExt, "?", "x", enmDoNumberOfTimes.encDoRepeat)
                                varTrgFileExt = mtdStringWordsReplace(varTrgFileExt, "?", "x", enmDoNumberOfTimes.encDoRepeat)
                                ' The flag is set before the Select, so even a source type without
                                ' a message uses up the single warning.
                                If varTrgFileExtUsage = False Then
                                    varTrgFileExtUsage = True
                                    Select Case varSrcFileType
                                        Case enmFrkFileType.encFrkFileTypeBackUpAccess, enmFrkFileType.encFrkFileTypeBackUpSql
                                            MsgBox("LET OP: De back-up is met een voorgaande versie van FendaVel gemaakt." & vbNewLine & vbNewLine &
                                                   "Het is daardoor mogelijk dat de teruggezette administratie een afwijkende naam heeft tov de oorspronkelijke administratie." & vbNewLine &
                                                   "Speciale karakters zijn daarbij veranderd in de letter 'x'.", vbExclamation, " FendaVel Back-up")
                                        Case enmFrkFileType.encFrkFileTypeKlantExportAccess
                                            MsgBox("LET OP: De periode uitwisseling is met een voorgaande versie van FendaVel gemaakt." & vbNewLine & vbNewLine &
                                                   "Het is daardoor mogelijk dat de door u ingelezen periode een afwijkende naam heeft tov de oorspronkelijke administratie." & vbNewLine &
                                                   "Speciale karakters zijn daarbij veranderd in de letter 'x'.", vbExclamation, " FendaVel Back-up")
                                    End Select
                                End If
                                ' The rewritten name is written back to the entry. The target file
                                ' is then created as "AxB.mdb", and later comparisons see the new
                                ' name.
                                .prpFrkFileExtNameSet = varTrgFolderFileExt
                            End If
                        End If

                        ' Example: with Ignore, entry "Admin.mdb" and request "Admin.bak" both
                        ' reduce to "Admin" and match. With Use, only exact, case-sensitive equal
                        ' strings match.
                        If parTrgFileExtUsage = enmFrkTrgFileExtUsage.encFrkTrgFileExtIgnore Then
                            varTrgFolderFileExt = Path.GetFileNameWithoutExtension(.prpFrkFileExtNameGet)
                            varTrgFileExt = Path.GetFileNameWithoutExtension(varTrgFileExt)
                        Else
                            varTrgFolderFileExt = .prpFrkFileExtNameGet
                        End If

                        ' The FakeFile.Dat entry is processed whatever names were requested. It is
                        ' collected in memory and returned through parTrgFakeFileData, never
                        ' written to the target folder.
                        If .prpFrkFileExtNameGet = "FakeFile.Dat" Or varTrgFolderFileExt = varTrgFileExt Then

                            If .prpFrkFileExtNameGet = "FakeFile.Dat" Then
                                ' The MemoryStream gathers the bytes so they can be copied into
                                ' parTrgFakeFileData and transformed after the last disk segment.
                                varTrgDriveFolderFileExtName = ""
                                wrkMemoryStream = New MemoryStream
                                varTrgBinaryWriter = New BinaryWriter(wrkMemoryStream)
                                varTrgBinaryWriterOpen = True
                            Else
                                varTrgDriveFolderFileExtName = parTrgFolder & .prpFrkFileExtNameGet
                                ' The resolved target must lie inside the target folder. An entry
                                ' named "..\x.dll" with folder "C:\Out\" resolves to "C:\x.dll"
                                ' and stops the whole read before any file is created.
                                If mtdFrkTrgPathInFolder(parTrgFolder, varTrgDriveFolderFileExtName) = False Then
                                    mtdFrkBothFilesClose()
                                    mtdFrkSrcFileRead = enmFrkReadResult.encFrkReadResultErrorTrgFileInfoMissing
                                    Exit Function
                                End If
                                ' File.Create replaces an existing file of the same name, so an
                                ' earlier copy in the target folder is truncated.
                                varTrgBinaryWriter = New BinaryWriter(File.Create(varTrgDriveFolderFileExtName))
                                varTrgBinaryWriterOpen = True
                            End If
                            '* Perform event for read progress.
                            RaiseEvent evtFrkReadProgress(varSrcDriveFolderFileExtName, varTrgDriveFolderFileExtName, mtdMathPercentage(varTrgFileLengthTotal, varSrcFileLengthTotal), 0, varReadCancel)
                            ' DoEvents lets the form process pending input, such as a cancel
                            ' click, between events.
                            System.Windows.Forms.Application.DoEvents()

                            '* Check if user wants to cancel read.
                            If varReadCancel Then
                                mtdFrkBothFilesClose()
                                If .prpFrkFileExtNameGet = "FakeFile.Dat" Then
                                    parTrgFakeFileData = Nothing
                                ElseIf varTrgFolderFileExt = varTrgFileExt Then
                                    mtdFileDelete(parTrgFolder & .prpFrkFileExtNameGet)
                                End If
                                mtdFrkSrcFileRead = enmFrkReadResult.encFrkReadResultCancelledByUser
                                Exit Function
                            End If

                            ' The per-entry byte count drives the minor percentage, measured
                            ' against the entry's stored length.
                            varTrgNumberOfBytesCollected = 0
                            ' An entry can span several disk files, from FileNrStart to
                            ' FileNrEinde. Each number in that range contributes one segment.
                            For varSrcFileNrCurrent = .prpFrkFileNrStartGet To .prpFrkFileNrEindeGet
                                If varSrcFileNrCurrent <> varSrcFileNrActive Then
                                    ' mtdFrkDiskControlRead may show prompts and returns the
                                    ' checked path, or "" when the file could not be found or the
                                    ' user cancelled.
                                    varSrcDriveFolderFileExtName = mtdFrkDiskControlRead(varSrcFileNrCurrent)
                                    varSrcFileNrActive = varSrcFileNrCurrent
                                End If
                                '* Check if source drive connection is available.
                                If varSrcDriveFolderFileExtName = "" Then
                                    varTrgBinaryWriter.Close()
                                    varTrgBinaryWriterOpen = False
                                    If .prpFrkFileExtNameGet = "FakeFile.Dat" Then
                                        parTrgFakeFileData = Nothing
                                    ElseIf varTrgFolderFileExt = varTrgFileExt Then
                                        mtdFileDelete(parTrgFolder & .prpFrkFileExtNameGet)
                                    End If
                                    mtdFrkSrcFileRead = enmFrkReadResult.encFrkReadResultErrorDisk
                                    Exit Function
                                End If

                                ' Each segment opens the source file anew, and it is closed again
                                ' after its bytes are copied.
                                varSrcBinaryReader = New BinaryReader(File.OpenRead(varSrcDriveFolderFileExtName))
                                varSrcBinaryReaderOpen = True

                                '* Adjust start and length of every file to be uploaded for single or multiple disks.
                                If varSrcFileNrCurrent = .prpFrkFileNrStartGet And varSrcFileNrCurrent = .prpFrkFileNrEindeGet Then
                                    varSrcPosition = .prpFrkByteNrStartGet - 1
                                    varSrcLength = .prpFrkByteNrEindeGet - .prpFrkByteNrStartGet + 1
                                ElseIf varSrcFileNrCurrent = .prpFrkFileNrStartGet And varSrcFileNrCurrent < .prpFrkFileNrEindeGet Then
                                    varSrcPosition = .prpFrkByteNrStartGet - 1
                                    varSrcLength = mtdFileSizeGet(varSrcDriveFolderFileExtName) - .prpFrkByteNrStartGet + 1
                                ElseIf varSrcFileNrCurrent > .prpFrkFileNrStartGet And varSrcFileNrCurrent = .prpFrkFileNrEindeGet Then
                                    varSrcOffset = varSrcBinaryReader.ReadInt32
                                    varSrcPosition = varSrcOffset
                                    varSrcLength = .prpFrkByteNrEindeGet - varSrcOffset
                                Else
                                    varSrcOffset = varSrcBinaryReader.ReadInt32
                                    varSrcPosition = varSrcOffset
                                    varSrcLength = mtdFileSizeGet(varSrcDriveFolderFileExtName) - varSrcOffset
                                End If
                                ' The position is set explicitly because ReadInt32 has already
                                ' moved the stream past the offset field. In the start-disk cases
                                ' nothing has been read yet.
                                varSrcBinaryReader.BaseStream.Position = varSrcPosition

                                '* Read source file to upload.
                                Do
                                    ' Example: a 300000-byte segment is copied as 131072, 131072
                                    ' and 37856 bytes, and the last chunk takes the Else branch.
                                    If varSrcLength > 131072 Then
                                        '* More than 128 Kbyte left.
                                        varSrcNumberOfBytesRead = varSrcBinaryReader.Read(varTrgBufferByte, 0, 131072)
                                        ' A short read means the source is shorter than its entry
                                        ' claims. The partial target is removed and the call
                                        ' returns encFrkReadResultErrorWrongNrOfBytesRead.
                                        If varSrcNumberOfBytesRead <> 131072 Then
                                            mtdFrkBothFilesClose()
                                            If .prpFrkFileExtNameGet = "FakeFile.Dat" Then
                                                parTrgFakeFileData = Nothing
                                            ElseIf varTrgFolderFileExt = varTrgFileExt Then
                                                mtdFileDelete(parTrgFolder & .prpFrkFileExtNameGet)
                                            End If
                                            mtdFrkSrcFileRead = enmFrkReadResult.encFrkReadResultErrorWrongNrOfBytesRead
                                            Exit Function
                                        End If
                                        varSrcLength = varSrcLength - varSrcNumberOfBytesRead
                                    Else
                                        '* Less than 128 Kbyte left.
                                        varSrcNumberOfBytesRead = varSrcBinaryReader.Read(varTrgBufferByte, 0, varSrcLength)
                                        If varSrcNumberOfBytesRead <> varSrcLength Then
                                            mtdFrkBothFilesClose()
                                            If .prpFrkFileExtNameGet = "FakeFile.Dat" Then
                                                parTrgFakeFileData = Nothing
                                            ElseIf varTrgFolderFileExt = varTrgFileExt Then
                                                mtdFileDelete(parTrgFolder & .prpFrkFileExtNameGet)
                                            End If
                                            mtdFrkSrcFileRead = enmFrkReadResult.encFrkReadResultErrorWrongNrOfBytesRead
                                            Exit Function
                                        End If
                                        ' Zero ends the Do loop, because the whole remaining
                                        ' length was requested and received in this chunk.
                                        varSrcLength = 0
                                    End If
                                    '* Write collected data into write buffer.
                                    varTrgBinaryWriter.Write(varTrgBufferByte, 0, varSrcNumberOfBytesRead)
                                    ' Both counters grow by the same amount: the per-entry one for
                                    ' the minor percentage and the overall one for the major
                                    ' percentage.
                                    varTrgNumberOfBytesCollected = varTrgNumberOfBytesCollected + varSrcNumberOfBytesRead
                                    '* Perform event for read progress.
                                    varTrgFileLengthTotal = varTrgFileLengthTotal + varSrcNumberOfBytesRead
                                    ' Progress is reported after every chunk. Major is overall
                                    ' bytes against the total from mtdFrkFileSizeTotal, and minor
                                    ' is this entry's bytes against its length.
                                    RaiseEvent evtFrkReadProgress(varSrcDriveFolderFileExtName, varTrgDriveFolderFileExtName, mtdMathPercentage(varTrgFileLengthTotal, varSrcFileLengthTotal), mtdMathPercentage(varTrgNumberOfBytesCollected, .prpFrkFileLengthGet), varReadCancel)
                                    System.Windows.Forms.Application.DoEvents()
                                    '* Check if user wants to cancel read.
                                    If varReadCancel Then
                                        mtdFrkBothFilesClose()
                                        If .prpFrkFileExtNameGet = "FakeFile.Dat" Then
                                            parTrgFakeFileData = Nothing
                                        ElseIf varTrgFolderFileExt = varTrgFileExt Then
                                            mtdFileDelete(parTrgFolder & .prpFrkFileExtNameGet)
                                        End If
                                        mtdFrkSrcFileRead = enmFrkReadResult.encFrkReadResultCancelledByUser
                                        Exit Function
                                    End If
                                Loop Until varSrcLength = 0
                                ' The reader is closed after each segment, so the next disk can be
                                ' opened, or a removable disk swapped, before the next iteration.
                                varSrcBinaryReader.Close()
                                varSrcBinaryReaderOpen = False
                            Next

                            '* Check if extra adjustment has to be done for backup file.
                            If .prpFrkFileExtNameGet = "FakeFile.Dat" Then
                                ' The writer is flushed so the MemoryStream holds every byte
                                ' before ToArray copies it. The array is then transformed in place
                                ' with the given constants.
                                varTrgBinaryWriter.Flush()
                                ReDim parTrgFakeFileData(wrkMemoryStream.Length - 1)
                                parTrgFakeFileData = wrkMemoryStream.ToArray()
                                varWrkDataTransform.mtdTrfTransform(parTrgFakeFileData, 23, 50, 1)
                            End If

                            '* Control if right number of bytes have been written.
                            varTrgBinaryWriter.Close()
                            varTrgBinaryWriterOpen = False
                            If .prpFrkFileExtNameGet = "FakeFile.Dat" Then
                                ' The fake data is accepted only when its length equals the stored
                                ' length. It is neither counted nor added to
                                ' parTrgFolderFileExtArr. Exit For only leaves the loop over
                                ' requested names.
                                If parTrgFakeFileData.GetLength(0) = .prpFrkFileLengthGet Then
                                    Exit For
                                Else
                                    parTrgFakeFileData = Nothing
                                    mtdFrkBothFilesClose()
                                    mtdFrkSrcFileRead = enmFrkReadResult.encFrkReadResultErrorWrongNrOfBytesWritten
                                    Exit Function
                                End If
                            ElseIf varTrgFolderFileExt = varTrgFileExt Then
                                ' A written file counts only when its size on disk equals the
                                ' entry length. Otherwise it is deleted and the call fails with
                                ' encFrkReadResultErrorWrongNrOfBytesWritten.
                                If mtdFileSizeGet(parTrgFolder & .prpFrkFileExtNameGet) = .prpFrkFileLengthGet Then
                                    '* Increase length of file array that shows which files are actually written to.
                                    ReDim Preserve parTrgFolderFileExtArr(varTrgFileExtCollectionIndex)
                                    ' The array grows by one element per accepted file. After two
                                    ' files it holds indexes 0 and 1, and the function returns 2.
                                    parTrgFolderFileExtArr(varTrgFileExtCollectionIndex) = parTrgFolder & .prpFrkFileExtNameGet
                                    varTrgFileExtCollectionIndex = varTrgFileExtCollectionIndex + 1
                                Else
                                    mtdFileDelete(parTrgFolder & .prpFrkFileExtNameGet)
                                    mtdFrkBothFilesClose()
                                    mtdFrkSrcFileRead = enmFrkReadResult.encFrkReadResultErrorWrongNrOfBytesWritten
                                    Exit Function
                                End If
                            End If
                            ' After the first matching requested name the loop stops, so each
                            ' entry is written at most once even when several requested names
                            ' match it.
                            Exit For
                        End If
                    Next
                End With
                '* Check if all files are uploaded.
                If varTrgFileExtArrLength = varTrgFileExtCollectionIndex Then Exit For
            Next
            '* Perform event for read progress.
            RaiseEvent evtFrkReadProgress(varSrcDriveFolderFileExtName, varTrgDriveFolderFileExtName, mtdMathPercentage(varTrgFileLengthTotal, varSrcFileLengthTotal), mtdMathPercentage(varTrgNumberOfBytesCollected, varTrgNumberOfBytesCollected), varReadCancel)
            ' This final event follows the loop. A cancel set by its handler is no longer checked,
            ' and the count of written files is still returned.
            System.Windows.Forms.Application.DoEvents()

            '* Set function to adjusted value.
            mtdFrkSrcFileRead = CType(varTrgFileExtCollectionIndex, enmFrkReadResult)
        Catch varException As Exception
            ' The catch clears only the fake data. parTrgFolderFileExtArr keeps the names gathered
            ' before the exception, and the caller receives encFrkReadResultErrorUnknown.
            MsgBox("brilariaFileReeks, clsFrkRead, mtdFrkSrcFileRead, de volgende fout is opgetreden: " & vbNewLine & varException.Message, MsgBoxStyle.Information, varMsgBoxTitle)
            parTrgFakeFileData = Nothing
            mtdFrkBothFilesClose()
            mtdFrkSrcFileRead = enmFrkReadResult.encFrkReadResultErrorUnknown
        End Try
    End Function

    '* PRIVATE METHODES **********************************************************************************

    Private Function mtdFrkDiskControlRead(ByVal parSrcDiskNr As Byte) As String

        '******************************************************************************************************
        '* Deze methode controleert of het juiste bestand op de juiste disk staat.                            *
        '*                                                                                                    *
        '* Geretourneerd:                                                                                     *
        '* - Drivefolderfilextname = Bestand aanwezig op juiste disk.                                         *
        '* - "" = Fout tijdens de verwerking.                                                                 *
        '******************************************************************************************************
        '* Declaraties                                                                                        *
        '* Bij een disknr groter dan 1 wordt direct om plaatsing van de disk gevraagd. Daarvoor dient de      *
        '* variabele varDirectDiskonderdeel.                                                                  *
        '******************************************************************************************************

        Dim varDriveRemovable As Boolean
        ' These flags come from mtdDriveInfoGet. Removable chooses the fixed or removable branch,
        ' and Exists tells whether the drive is ready.
        Dim varDriveExists As Boolean
        Dim varDriveLetter As String
        Dim varSrcDriveFolderFileExt As String
        Dim varSourceFileType As enmFrkFileType
        Dim varSourceFileId As Guid
        Dim varSourceFileLength As Integer
        Dim varSourceFileDiskStart As Byte
        ' For disk numbers above 1 the first visit to CheckRemovableDisk goes straight to the
        ' prompt, because the previous disk is probably still in the drive. The flag is cleared
        ' there, so later passes check the disk that was put in.
        Dim varDirectDiskonderdeel As Boolean
        Dim varDiskPhase As enmFrkDiskPhase
        Dim varResult As Boolean

        ' Any exception shows a message and returns "", which the read loop treats as a disk
        ' error.
        Try
            varDirectDiskonderdeel = (parSrcDiskNr > 1)
            ' Each pass of the Do loop runs one phase. Phases only set the next phase, and a phase
            ' leaves the function when it returns a path or "".
            varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseReadDriveInfo
            Do

                Select Case varDiskPhase

                    Case enmFrkDiskPhase.encFrkDiskPhaseReadDriveInfo
                        '* Verkrijg gegevens van drive.
                        varSrcDriveFolderFileExt = mtdFrkSrcFolderFileExtGet(parSrcDiskNr)
                        ' An empty name means mtdFrkSrcFolderFileExtGet could not build the disk's
                        ' file name from the stored name.
                        If varSrcDriveFolderFileExt = "" Then
                            MsgBox("De naam van het back-up bestand is niet correct. Deze is mogelijkerwijs handmatig door u gewijzigd.", MsgBoxStyle.Information, varMsgBoxTitle)
                            mtdFrkDiskControlRead = ""
                            Exit Function
                        End If

                        ' Aanroepen routine mtdDriveInfoGet met parameters
                        Dim varParSrcFolderFileExt As String = varSrcDriveFolderFileExt
                        Dim varParDriveType As clsMtdDrive.enmDriveType = Nothing
                        Dim varParDriveNumberOfBytesAvailable As Long = 0
                        Dim varParDriveNumberOfBytesTotal As Long = 0

                        ' Informatie verkrijgen over de bestandsdrive

                        varResult = mtdDriveInfoGet(varParSrcFolderFileExt, varDriveLetter, varParDriveType, varDriveRemovable, varDriveExists, varParDriveNumberOfBytesAvailable, varParDriveNumberOfBytesTotal)

                        ' When the drive query fails, the method gives up without prompting,
                        ' whatever the drive type.
                        If varResult = False Then
                            MsgBox("De drive " & varDriveLetter & " functioneert niet correct.", MsgBoxStyle.Information, varMsgBoxTitle)
                            mtdFrkDiskControlRead = ""
                            Exit Function
                        Else
                            ' Fixed drives get a single pass of checks. Removable drives enter the
                            ' prompt cycle.
                            If varDriveRemovable = False Then
                                '* Controleer op fix disk.
                                varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseCheckFixedDisk
                            Else
                                '* Controleer op verwijderbare disk.
                                varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseCheckRemovableDisk
                            End If
                        End If

                    ' On a fixed drive no prompt is offered. A drive that is not ready, or a
                    ' missing file, ends with "".
                    Case enmFrkDiskPhase.encFrkDiskPhaseCheckFixedDisk
                        If varDriveExists = False Then
                            MsgBox("Drive " & varDriveLetter & " is niet gereed.", MsgBoxStyle.Information, varMsgBoxTitle)
                            mtdFrkDiskControlRead = ""
                            Exit Function
                        Else
                            ' Only encFileExtNameExists counts as present. Any other result from
                            ' mtdFileExtNameCheck ends the check.
                            If mtdFileExtNameCheck(varSrcDriveFolderFileExt) <> clsMtdFile.enmFileExtName.encFileExtNameExists Then
                                MsgBox("Het bestand " & varSrcDriveFolderFileExt & " staat niet in de map " & varSrcDriveFolderFileExt & ".", MsgBoxStyle.Information, varMsgBoxTitle)
                                mtdFrkDiskControlRead = ""
                                Exit Function
                            Else
                                varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseCheckFixedDiskFileId
                            End If
                        End If

                    Case enmFrkDiskPhase.encFrkDiskPhaseCheckFixedDiskFileId
                        ' The header is read with the stored password, and one argument is passed
                        ' as Nothing. The id it yields is compared below only when the result is
                        ' none of the listed errors.
                        Select Case mtdFrkSrcFileInfoRead(varSrcDriveFolderFileExt, varSrcPassword, varSourceFileType, varSourceFileId, varSourceFileLength, Nothing, varSourceFileDiskStart)
                            Case enmFrkFileResult.encFrkFileResultErrorNoFiles
                                MsgBox("Het bestand " & varSrcDriveFolderFileExt & " bevat geen data.", MsgBoxStyle.Information, varMsgBoxTitle)
                                mtdFrkDiskControlRead = ""
                                Exit Function
                            Case enmFrkFileResult.encFrkFileResultErrorNoSrcFileName
                                MsgBox("Er is geen bestandsnaam opgegeven.", MsgBoxStyle.Information, varMsgBoxTitle)
                                mtdFrkDiskControlRead = ""
                                Exit Function
                            Case enmFrkFileResult.encFrkFileResultErrorRead
                                MsgBox("Het bestand " & varSrcDriveFolderFileExt & " kan niet gelezen worden.", MsgBoxStyle.Information, varMsgBoxTitle)
                                mtdFrkDiskControlRead = ""
                                Exit Function
                            Case enmFrkFileResult.encFrkFileResultErrorPrgVersion
                                MsgBox("Het bestand " & varSrcDriveFolderFileExt & " bevat een foutief versienummer.", MsgBoxStyle.Information, varMsgBoxTitle)
                                mtdFrkDiskControlRead = ""
                                Exit Function
                            Case enmFrkFileResult.encFrkFileResultErrorUnknown
                                MsgBox("Onverwachte fout opgetreden bij het lezen van het bestand " & varSrcDriveFolderFileExt & ".", MsgBoxStyle.Information, varMsgBoxTitle)
                                mtdFrkDiskControlRead = ""
                                Exit Function
                            Case enmFrkFileResult.encFrkFileResultErrorUnknownType
                                MsgBox("Het bestand " & varSrcDriveFolderFileExt & " is niet van het juiste type.", MsgBoxStyle.Information, varMsgBoxTitle)
                                mtdFrkDiskControlRead = ""
                                Exit Function
                            Case enmFrkFileResult.encFrkFileResultErrorWrongPassword
                                MsgBox("Het opgegeven wachtwoord is niet correct.", MsgBoxStyle.Information, varMsgBoxTitle)
                                mtdFrkDiskControlRead = ""
                                Exit Function
                            Case Else
                                '* Check file Id.
                                If varSourceFileId.Equals(varSrcFileId) = False Then
                                    MsgBox("Het bestand " & varSrcDriveFolderFileExt & " bevat ongeldige gegevens.", _
                                           MsgBoxStyle.Information, _
                                           varMsgBoxTitle)
                                    mtdFrkDiskControlRead = ""
                                    Exit Function
                                End If
                                mtdFrkDiskControlRead = varSrcDriveFolderFileExt
                                Exit Function
                        End Select

                    Case enmFrkDiskPhase.encFrkDiskPhaseCheckRemovableDisk
                        ' Trace for disk 2 on a removable drive: CheckRemovableDisk goes to
                        ' AskRemovableDisk because of the direct flag. After OK it goes to
                        ' ReadDriveInfo, then back here with the flag cleared, and on to
                        ' CheckFileExists if the drive is ready.
                        If varDriveExists = True And varDirectDiskonderdeel = False Then
                            '* Controleer op aanwezigheid bestand op disk.
                            varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseCheckFileExists
                        Else
                            varDirectDiskonderdeel = False
                            '* Vraag om plaatsing disk in drive.
                            varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseAskRemovableDisk
                        End If

                    Case enmFrkDiskPhase.encFrkDiskPhaseAskRemovableDisk
                        ' Only Cancel ends the method here. OK rereads drive information, because
                        ' the name and the readiness of the drive may change after a disk swap.
                        If MsgBox("Plaats de disk met het bestand " & varSrcDriveFolderFileExt & " in drive " & varDriveLetter, MsgBoxStyle.OkCancel, varMsgBoxTitle) = MsgBoxResult.Cancel Then
                            mtdFrkDiskControlRead = ""
                            Exit Function
                        End If
                        varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseReadDriveInfo

                    Case enmFrkDiskPhase.encFrkDiskPhaseCheckFileExists
                        ' A missing file on a removable disk leads to a request to remove the
                        ' disk, then to the insert prompt. Cancel at either prompt returns "".
                        If mtdFileExtNameCheck(varSrcDriveFolderFileExt) <> clsMtdFile.enmFileExtName.encFileExtNameExists Then
                            If MsgBox("Deze disk in drive " & varDriveLetter & " bevat niet het juiste bestand. Verwijder de disk.", MsgBoxStyle.OkCancel, varMsgBoxTitle) = MsgBoxResult.Cancel Then
                                mtdFrkDiskControlRead = ""
                                Exit Function
                            End If
                            varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseAskRemovableDisk
                        Else
                            varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseCheckRemovableDiskFileType
                        End If

                    Case enmFrkDiskPhase.encFrkDiskPhaseCheckRemovableDiskFileType
                        ' Unlike the fixed-drive branch, any result other than encFrkFileResultOk,
                        ' including a wrong password, is shown as a wrong file type and leads back
                        ' to the insert prompt.
                        If mtdFrkSrcFileInfoRead(varSrcDriveFolderFileExt, varSrcPassword, varSourceFileType, varSourceFileId, varSourceFileLength, Nothing, varSourceFileDiskStart) <> enmFrkFileResult.encFrkFileResultOk Then
                            If MsgBox("Het bestand " & varSrcDriveFolderFileExt & " op de disk is niet van het juiste type." & vbNewLine & "Verwijder deze disk uit drive " & varDriveLetter & ".", MsgBoxStyle.OkCancel, varMsgBoxTitle) = MsgBoxResult.Cancel Then
                                mtdFrkDiskControlRead = ""
                                Exit Function
                            End If
                            varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseAskRemovableDisk
                        Else
                            varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseCheckRemovableDiskFileId
                        End If

                    Case enmFrkDiskPhase.encFrkDiskPhaseCheckRemovableDiskFileId
                        '* Check file Id.
                        If varSourceFileId.Equals(varSrcFileId) = False Then
                            If MsgBox("Het bestand " & varSrcDriveFolderFileExt & " behoort niet tot de reeks terug te zetten bestanden." & vbNewLine & "Verwijder deze disk uit drive " & varDriveLetter & ".", MsgBoxStyle.OkCancel, varMsgBoxTitle) = MsgBoxResult.Cancel Then
                                mtdFrkDiskControlRead = ""
                                Exit Function
                            End If
                            varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseAskRemovableDisk
                        Else
                            mtdFrkDiskControlRead = varSrcDriveFolderFileExt
                            Exit Function
                        End If

                    Case Else
                        ' Only a phase value that none of the cases above handles reaches this
                        ' branch. It ends the check with "".
                        MsgBox("Fout opgetreden tijdens het controleren van de disk.", MsgBoxStyle.Information, varMsgBoxTitle)
                        mtdFrkDiskControlRead = ""
                        Exit Function
                End Select
            Loop
        Catch varException As Exception
            MsgBox("brilariaFileReeks, clsFrkRead, mtdFrkDiskControlRead, de volgende fout is opgetreden: " & vbNewLine & varException.Message, MsgBoxStyle.Information, varMsgBoxTitle)
            mtdFrkDiskControlRead = ""
        End Try
    End Function

    ''' <summary>
    ''' Builds the disk file name from the stored source name. Example: "C:\Bak\Adm Bestand 1 van
    ''' 3.dat" with disk 2 gives part one "C:\Bak\Adm Bestand 2" and part two " van 3.dat". The
    ''' result is "C:\Bak\Adm Bestand 2 van 3.dat". The last occurrence of each marker is used.
    ''' </summary>
    Private Function mtdFrkSrcFolderFileExtGet(ByVal parSrcDiskNr As Byte) As String

        '******************************************************************************************************
        '* Deze methode bepaalt de naam van de source folderfileextname, indien voorheen de                   *
        '* disknr 1 was bepaald. Het vastleggen van disknr 1 wordt uitgevoerd in init procedure.             *
        '*                                                                                                    *
        '* Aanroep: mtdFrkSrcFolderFileExtGet(parSrcDiskNr)                                                   *
        '*                                                                                                    *
        '* Geretourneerd:                                                                                     *
        '* - Bestandsnaam                                                                                     *
        '* - "" = Fout bij de verwerking.                                                                     *
        '******************************************************************************************************
        '* Declaraties & initialisaties.                                                                      *
        '******************************************************************************************************

        Dim varFileNamePartOne As String
        Dim varFileNamePartTwo As String
        ' InStrRev positions are 1-based, and 0 means the marker was not found.
        Dim varIndex As Integer

        Try
            '* Verkrijg de locatie van " Bestand".

            varIndex = InStrRev(varSrcFolderFileExt, " Bestand ")
            ' A position of 0 or 1 leaves no prefix. A single-disk set then uses the stored name
            ' as it is, while a multi-disk set returns "" and the caller reports the name as
            ' incorrect.
            If varIndex <= 1 Then
                If varSrcNrOfDisks = 1 Then
                    mtdFrkSrcFolderFileExtGet = varSrcFolderFileExt
                    Exit Function
                Else
                    mtdFrkSrcFolderFileExtGet = ""
                    Exit Function
                End If
            End If

            '* Verkrijg het deel van de bestandsnaam tot " Bestand".

            varFileNamePartOne = Mid(varSrcFolderFileExt, 1, varIndex - 1) & " Bestand " & parSrcDiskNr

            '* Verkrijg de locatie van " van".

            varIndex = InStrRev(varSrcFolderFileExt, " van ")
            ' The same rule applies to the " van " marker. When it is missing, the disk number
            ' cannot be set into the name.
            If varIndex <= 1 Then
                If varSrcNrOfDisks = 1 Then
                    mtdFrkSrcFolderFileExtGet = varSrcFolderFileExt
                    Exit Function
                Else
                    mtdFrkSrcFolderFileExtGet = ""
                    Exit Function
                End If
            End If

            '* Verkrijg de rest van de bestandsnaam.

            varFileNamePartTwo = Mid(varSrcFolderFileExt, varIndex)

            '* Zet twee delen van bestandsnaam samen.

            mtdFrkSrcFolderFileExtGet = varFileNamePartOne & varFileNamePartTwo
        Catch varException As Exception
            ' Any exception returns "", which mtdFrkDiskControlRead reports as an incorrect
            ' back-up name.
            MsgBox("brilariaFileReeks, clsFrkRead, mtdFrkSrcFolderFileExtGet, de volgende fout is opgetreden: " & vbNewLine & varException.Message, MsgBoxStyle.Information, varMsgBoxTitle)
            mtdFrkSrcFolderFileExtGet = ""
        End Try
    End Function

    ''' <summary>
    ''' Both paths go through Path.GetFullPath, so ".." segments and relative parts are resolved
    ''' before the prefix test. An empty folder stands for the current directory.
    ''' </summary>
    Private Function mtdFrkTrgPathInFolder(ByVal parTrgFolder As String, ByVal parTrgFolderFileExt As String) As Boolean

        '******************************************************************************************************
        '* Deze methode controleert of het doelbestand binnen de doelmap valt.                                *
        '******************************************************************************************************

        Dim varBaseFolder As String = Path.GetFullPath(If(String.IsNullOrEmpty(parTrgFolder), ".", parTrgFolder))
        ' The trailing separator stops a sibling with the same prefix from passing. "C:\Out"
        ' becomes "C:\Out\", so "C:\Out2\a.dat" is rejected.
        If Not varBaseFolder.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            varBaseFolder = varBaseFolder & Path.DirectorySeparatorChar
        End If
        Dim varFullName As String = Path.GetFullPath(parTrgFolderFileExt)
        ' The comparison ignores case, as Windows paths do. "c:\out\A.dat" counts as inside
        ' "C:\Out\".
        mtdFrkTrgPathInFolder = varFullName.StartsWith(varBaseFolder, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Closes only the streams that exist and are flagged open, then clears their flags. A second
    ''' call does nothing, which is why every error path can call it without tracking what is open.
    ''' </summary>
    Private Sub mtdFrkBothFilesClose()

        '******************************************************************************************************
        '* Deze methode sluit het bron- en doelbestand.                                                       *
        '*                                                                                                    *
        '* Geretourneerd:                                                                                     *
        '* - Niets.                                                                                           *
        '******************************************************************************************************

        If varSrcBinaryReader Is Nothing = False Then
            If varSrcBinaryReaderOpen = True Then
                varSrcBinaryReader.Close()
                varSrcBinaryReaderOpen = False
            End If
        End If

        If varTrgBinaryWriter Is Nothing = False Then
            If varTrgBinaryWriterOpen = True Then
                varTrgBinaryWriter.Close()
                varTrgBinaryWriterOpen = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The sum starts with the length of collection item 1 and then adds, for each requested name,
    ''' the length of the first entry whose name matches. Example: item 1 of 10 bytes and requests
    ''' for "A.mdb" (100) and "B.mdb" (200) give 310.
    ''' </summary>
    Private Function mtdFrkFileSizeTotal(ByVal parTrgFileExtArr() As String, ByVal parTrgFileExtUsage As enmFrkTrgFileExtUsage, ByVal parFileCollection As Collection) As Long

        '******************************************************************************************************
        '* Deze routine geeft de totale grootte van te verkrijgen bestanden.                                  *
        '******************************************************************************************************
        '* Declaraties & initialisatie.                                                                       *
        '******************************************************************************************************

        Dim varFrkFileSize As Long
        Dim varFrkFileExt As String

        ' An empty collection makes Item(1) raise an exception. The catch then shows a message and
        ' returns 0, which the read method reports as encFrkReadResultErrorNoData.
        Try

            '* Exit if no files are generated.

            If parFileCollection Is Nothing Then mtdFrkFileSizeTotal = 0 : Exit Function

            '* Add file length of first file to total length.

            varFrkFileSize = CType(parFileCollection.Item(1), clsFrkFile).prpFrkFileLengthGet

            '* Add length of all relevant files.

            For Each varFrkFileExt In parTrgFileExtArr
                ' The requested name is stripped of its extension here, and the entry name inside
                ' the inner loop, so both sides are compared on the base name only.
                If parTrgFileExtUsage = enmFrkTrgFileExtUsage.encFrkTrgFileExtIgnore Then
                    varFrkFileExt = Path.GetFileNameWithoutExtension(varFrkFileExt)
                End If
                For Each varFrkFileSource As clsFrkFile In parFileCollection
                    With varFrkFileSource
                        Dim varFrkFileExtName As String
                        If parTrgFileExtUsage = enmFrkTrgFileExtUsage.encFrkTrgFileExtIgnore Then
                            varFrkFileExtName = Path.GetFileNameWithoutExtension(.prpFrkFileExtNameGet)
                        Else
                            varFrkFileExtName = .prpFrkFileExtNameGet
                        End If
                        ' The comparison is case-sensitive. A requested name that matches no entry
                        ' adds nothing, and a requested name listed twice adds its length twice.
                        If varFrkFileExt = varFrkFileExtName Then
                            varFrkFileSize = varFrkFileSize + .prpFrkFileLengthGet
                            ' Only the first matching entry counts for each requested name, which
                            ' mirrors the single write per match in mtdFrkSrcFileRead.
                            Exit For
                        End If
                    End With
                Next varFrkFileSource
            Next varFrkFileExt

            mtdFrkFileSizeTotal = varFrkFileSize
        Catch varException As Exception
            ' Returning 0 after an error makes the caller end with encFrkReadResultErrorNoData
            ' instead of reading with an unknown total.
            MsgBox("brilariaFileReeks, clsFrkRead, mtdFrkFileSizeTotal, de volgende fout is opgetreden: " & vbNewLine & varException.Message, MsgBoxStyle.Information, varMsgBoxTitle)
            mtdFrkFileSizeTotal = 0
        End Try
    End Function

    ''' <summary>
    ''' The array is transformed in place with the given constants, so the caller's array also holds
    ''' the changed bytes afterwards. The bytes are then read as UTF-16 little-endian text, two
    ''' bytes per character.
    ''' </summary>
    Private Function mtdFrkPasswordFromBytes(ByVal parPassword() As Byte) As String

        '******************************************************************************************************
        '* Deze methode wordt gebruikt voor het omzetten van een array naar een string.                       *
        '*                                                                                                    *
        '* Geretourneerd:                                                                                     *
        '* - String met een weergave van het wachtwoord als string.                                           *
        '******************************************************************************************************
        '* Declaraties & initialisaties.                                                                      *
        '******************************************************************************************************

        Dim varWrkDataTransform As clsFrkTransform

        '* Decrypteer de characters in de array.

        varWrkDataTransform = New clsFrkTransform
        ' The same constants appear in the two older methods below. Bytes made by
        ' mtdFrkPasswordToBytesOud are decoded with mtdFrkPasswordFromBytesOud, which decodes them
        ' as ASCII.
        varWrkDataTransform.mtdTrfTransform(parPassword, 25, 49, 7)

        '* Converteer de opgegeven array naar een String.

        mtdFrkPasswordFromBytes = System.Text.Encoding.Unicode.GetString(parPassword)

    End Function

    ''' <summary>
    ''' This older decoder reads one byte per character as ASCII. It then removes the trailing
    ''' Chr(0) characters left by padding to a fixed length.
    ''' </summary>
    Private Function mtdFrkPasswordFromBytesOud(ByVal parPassword() As Byte) As String

        '******************************************************************************************************
        '* Opmerkingen:                                                                                       *
        '* - Deze routine wordt gebruikt voor het omzetten een array naar een string.                         *
        '*                                                                                                    *
        '* Geretourneerd:                                                                                     *
        '* - String met een weergave van het wachtwoord als string.                                           *
        '******************************************************************************************************
        '* Declaraties & initialisaties.                                                                      *
        '******************************************************************************************************

        Dim varASCIIEncoding As New System.Text.ASCIIEncoding
        ' This transform also changes the caller's array in place, before decoding.
        Dim varWrkDataTransform As New clsFrkTransform

        '* Ontcijfer de characters in de array.

        varWrkDataTransform.mtdTrfTransform(parPassword, 25, 49, 7)

        '* Converteer de opgegeven array naar een String.
        mtdFrkPasswordFromBytesOud = varASCIIEncoding.GetString(parPassword).TrimEnd(Chr(0))
    End Function

    ''' <summary>
    ''' This produces a fixed-size block: the string goes through mtdStringChopTrailing with 65, is
    ''' encoded as ASCII, padded or cut to 65 bytes, then transformed.
    ''' </summary>
    Private Function mtdFrkPasswordToBytesOud(ByVal parPassword As String) As Byte()

        '******************************************************************************************************
        '* Deze methode wordt gebruikt voor het omzetten van een string naar een array.                       *
        '*                                                                                                    *
        '* Geretourneerd:                                                                                     *
        '* - Byte aray met coderingen van wachtwoord.                                                         *
        '******************************************************************************************************
        '* Declaraties & initialisaties.                                                                      *
        '******************************************************************************************************

        Dim varASCIIEncoding As New System.Text.ASCIIEncoding
        Dim varWrkDataTransform As New clsFrkTransform
        Dim varPasswordByteArr() As Byte

        '* Verkort het wachtwoord indien nodig tot de maximale lengte.

        parPassword = mtdStringChopTrailing(parPassword, 65)

        '* Converteer de opgegeven string naar een array.

        varPasswordByteArr = varASCIIEncoding.GetBytes(parPassword)
        ' ReDim Preserve to index 64 always gives 65 bytes. A 5-character password is padded with
        ' 60 zero bytes, which mtdFrkPasswordFromBytesOud removes with TrimEnd.
        ReDim Preserve varPasswordByteArr(64)

        '* Codeer de characters in de array.

        varWrkDataTransform.mtdTrfTransform(varPasswordByteArr, 25, 49, 7)

        ' The result always has 65 elements, whatever the length of the input string.
        mtdFrkPasswordToBytesOud = varPasswordByteArr

    End Function

End Class
