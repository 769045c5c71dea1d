Imports System.IO

Public Class clsFrkWrite

  Public Enum enmFrkWriteInfo
    encFrkWriteInfoErrorTrgDisk = -9
    encFrkWriteInfoErrorUnknown = -8
    encFrkWriteInfoErrorSrcFileInfoMissing = -7
    encFrkWriteInfoErrorDelFilesSize = -6
    encFrkWriteInfoErrorHeaderToBig = -5
    encFrkWriteInfoErrorTrgFileNameMissing = -4
    encFrkWriteInfoErrorTrgNrOfDisks = -3
    encFrkWriteInfoErrorTrgToMuchDisks = -2
    encFrkWriteInfoErrorTrgFileFitNever = -1
    encFrkWriteInfoErrorFileFitNot = 0
    'Positive returnwaarde geeft aantal trg files aan.
  End Enum

  Private Enum enmFrkDiskControl
    encFrkDiskControlInformation = 0
    encFrkDiskControlWrite = 1
  End Enum 'altijd private.

  Private Enum enmFrkDiskPhase
    encFrkDiskPhaseReadDriveInfo = 1
    encFrkDiskPhaseCheckFixedDisk = 2
    encFrkDiskPhaseReadDriveReady = 3
    encFrkDiskPhaseCheckRemovableDisk = 4
    encFrkDiskPhaseAskRemovableDisk = 5
    encFrkDiskPhaseIsRemovableDiskEmpty = 6
    encFrkDiskPhaseCheckDiskId = 7
    encFrkDiskPhaseCheckDelete = 8
    encFrkDiskPhaseDeleteFileArray = 9
    encFrkDiskPhaseAskDeleteDisk = 10
    encFrkDiskPhaseDeleteDisk = 11
  End Enum 'altijd private.

  Private Const conFrkMaxNrOfTargetDisks As Integer = 255

  Private varSrcPasswordByteArr() As Byte
  Private varSrcPasswordString As String
  Private varSrcHeaderData() As Byte
  Private varSrcFileCollection As Collection
  Private varSrcFileLengthTotal As Long

  Private varTrgFileType As System.Guid
  Private varPrgVersionNumber As Byte
  Private varTrgFileId As System.Guid
  Private varTrgHeaderSizeTotal As Integer
  Private varTrgFolderFileExt As String
  Private varDelFolderFileExtArr() As String
  Private varMsgBoxTitle As String
  Private varTrgDriveRemovable As Boolean
  Private varTrgDriveSize As Long
  Private varTrgDriveSpaceFree As Long
  Private varTrgFileSizeMax As Long
  Private varTrgNrOfFiles As Integer
  Private varFrkTrgFileHeader() As Byte
  Private varSrcBinaryReader As BinaryReader
  Private varSrcBinaryReaderOpen As Boolean
  Private varTrgBinaryWriter As BinaryWriter
  Private varTrgBinaryWriterOpen As Boolean

  'Declaration of the delegate.
  Public Delegate Sub evtFrkWriteProgressEventHandler(ByVal parFrkSrcFolderFileExtName As String, ByVal parFrkTrgFolderFileExtName As String, ByVal parFrkPercentageMajor As Integer, ByVal parFrkPercentageMinor As Integer, ByRef parFrkWriteCancel As Boolean)

  'Declaration of the event.
  Public Event evtFrkWriteProgress As evtFrkWriteProgressEventHandler

  Public Function mtdFrkSrcFileInfoSet(ByVal parSrcPassword As String, ByVal parSrcHeaderData() As Byte, ByVal parSrcFakeFileData() As Byte, ByVal parSrcFolderFileExtArr() As String, ByVal parTrgFileType As clsFrkSupport.enmFrkFileType, ByVal parPrgVersionNumber As Byte) As Boolean
    'Informatie t.b.v. de te lezen src files geven. De eerste file is altijd de informatie file (FakeFile.Dat, of zonder naam als er geen gegevens zijn).

    Dim ParFakeFileData() As Byte
    Dim ParFileObject As clsFrkFile
    Dim ParFrkTransform As New clsFrkTransform
    Dim ParSrcFolderFileExt As String

    Try
      varSrcFileCollection = Nothing

      Select Case parTrgFileType
        Case clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpAccess
          varTrgFileType = New System.Guid(clsFrkSupport.conFrkFileTypeBackUpAccess)
        Case clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpSql
          varTrgFileType = New System.Guid(clsFrkSupport.conFrkFileTypeBackUpSql)
        Case clsFrkSupport.enmFrkFileType.encFrkFileTypeKlantExportAccess
          varTrgFileType = New System.Guid(clsFrkSupport.conFrkFileTypeKlantExportAccess)
        Case clsFrkSupport.enmFrkFileType.encFrkFileTypeAccntExportAccess
          varTrgFileType = New System.Guid(clsFrkSupport.conFrkFileTypeAccntExportAccess)
        Case Else
          Return False
      End Select

      varPrgVersionNumber = parPrgVersionNumber
      varTrgFileId = System.Guid.NewGuid
      varSrcPasswordString = parSrcPassword
      If parSrcPassword = "" Then
        varSrcPasswordByteArr = Nothing
      Else
        varSrcPasswordByteArr = mtdFrkPasswordToBytes(parSrcPassword)
      End If
      varSrcHeaderData = clsMtdArray.mtdArrayCopy(parSrcHeaderData)

      varSrcFileCollection = New Collection
      If parSrcFakeFileData Is Nothing Then
        varSrcFileCollection.Add(New clsFrkFile("", "", 0, Nothing))
      Else
        'Transformeren zoals clsFrkRead.mtdFrkSrcFileRead het terug doet.
        ParFakeFileData = clsMtdArray.mtdArrayCopy(parSrcFakeFileData)
        ParFrkTransform.mtdTrfTransform(ParFakeFileData, 23, 50, 1)
        varSrcFileCollection.Add(New clsFrkFile("", clsFrkSupport.conFrkFakeFileDataNameExt, ParFakeFileData.Length, ParFakeFileData))
      End If
      For Each ParSrcFolderFileExt In parSrcFolderFileExtArr
        varSrcFileCollection.Add(New clsFrkFile(clsMtdFolder.mtdFolderNameGet(ParSrcFolderFileExt), Path.GetFileName(ParSrcFolderFileExt), New FileInfo(ParSrcFolderFileExt).Length, Nothing))
      Next ParSrcFolderFileExt

      varSrcFileLengthTotal = mtdFrkFileSizeTotal(varSrcFileCollection)

      'Omvang van de header zoals mtdFrkTrgDiskHeaderCreate die schrijft: size, type, versie, id, aantal, disks, password, header, per file en disk nr.
      varTrgHeaderSizeTotal = 4 + 16 + 1 + 16 + 4 + 1 + 4 + 4 + 1
      If varSrcPasswordByteArr IsNot Nothing Then varTrgHeaderSizeTotal = varTrgHeaderSizeTotal + varSrcPasswordByteArr.Length
      If varSrcHeaderData IsNot Nothing Then varTrgHeaderSizeTotal = varTrgHeaderSizeTotal + varSrcHeaderData.Length
      For Each ParFileObject In varSrcFileCollection
        varTrgHeaderSizeTotal = varTrgHeaderSizeTotal + 4 + ParFileObject.prpFrkFileExtNameSizeGet + 1 + 8 + 1 + 8 + 8
      Next ParFileObject

      Return True

    Catch ex As Exception
      'Bijvoorbeeld een src file die niet bestaat, de aanroeper meldt dit.
      varSrcFileCollection = Nothing
      Return False
    End Try

  End Function

  Public Function mtdFrkTrgFileInfoSet(ByVal parTrgFolderFileExt As String, ByVal parDelFolderFileExtArr() As String, ByVal parMsgBoxTitle As String) As enmFrkWriteInfo
    'Informatie t.b.v. de te maken trg files geven.

    Dim ParFileSizeDelete As Long

    Try

      If varSrcFileCollection Is Nothing Then
        Return enmFrkWriteInfo.encFrkWriteInfoErrorSrcFileInfoMissing
      End If

      If System.IO.Path.GetFileName(parTrgFolderFileExt) = "" Then
        'Of er is geen geldige naam en directory, zonder foutmelding want deze controle wordt al tijdens de Src gedaan.
        'En dit is het eindgebruiker niet te overkomen.
        Return enmFrkWriteInfo.encFrkWriteInfoErrorTrgFileNameMissing
      End If

      varTrgFolderFileExt = parTrgFolderFileExt
      varDelFolderFileExtArr = clsMtdArray.mtdArrayCopy(parDelFolderFileExtArr)
      varMsgBoxTitle = parMsgBoxTitle

      If mtdFrkDiskControlWrite(1, enmFrkDiskControl.encFrkDiskControlInformation) = False Then
        Return enmFrkWriteInfo.encFrkWriteInfoErrorTrgDisk
      End If

      If varSrcFileLengthTotal + varTrgHeaderSizeTotal <= clsMtdMath.mtdMathPercentageOf(95, varTrgDriveSize) Then
        'Het past dus of het is niet meer te bereiken. Ik ga uit van een removable disk.

        'Eventueel vrijkomende ruimte bepalen.
        If varDelFolderFileExtArr IsNot Nothing Then
          ParFileSizeDelete = clsMtdFile.mtdFileSizeGet(varDelFolderFileExtArr)
          If ParFileSizeDelete = -1 Then
            'Dit is bijna niet mogelijk.
            Return enmFrkWriteInfo.encFrkWriteInfoErrorDelFilesSize
          End If
        End If

        varTrgFileSizeMax = varTrgDriveSpaceFree + ParFileSizeDelete

        varTrgNrOfFiles = mtdFrkSrcFileAllocate()

        If varTrgNrOfFiles = 1 Then
          Return CType(1, enmFrkWriteInfo)
        Else
          'Total nr of trg files is 0, so it doesn't fit.
          Return enmFrkWriteInfo.encFrkWriteInfoErrorFileFitNot
        End If

      ElseIf varTrgDriveRemovable = False Then
        'Het past niet en ook niet met het verwijderen van eigen bestanden, uitleg nodig (FAT16, FAT32 toegevoegd).
        Return enmFrkWriteInfo.encFrkWriteInfoErrorTrgFileFitNever
      End If

      If varTrgHeaderSizeTotal > clsMtdMath.mtdMathPercentageOf(10, varTrgDriveSize) Then
        'Bij een kleine disk (MatchBox) met veel meta informatie is er geen ruimte meer over, ik neem er 10% van uit,
        'zodat er ruimte overblijft, ook als er veel files zijn. Hier bestaat waarschijnlijk geen eindgebruiker voor.
        Return enmFrkWriteInfo.encFrkWriteInfoErrorHeaderToBig
      End If

      varTrgFileSizeMax = clsMtdMath.mtdMathPercentageOf(95, varTrgDriveSize)

      varTrgNrOfFiles = mtdFrkSrcFileAllocate()


      If varTrgNrOfFiles > conFrkMaxNrOfTargetDisks Then
        'Dit is in theorie wel mogelijk, maar de gebruiker weet niet waar hij aan begint. Waarschijnlijk ook het einde van de disks.
        'Denk bijvoorbeeld aan een DVD van 5GHb.
        Return enmFrkWriteInfo.encFrkWriteInfoErrorTrgToMuchDisks
      End If

      If varTrgNrOfFiles > 0 Then
        'Deze info wordt meegegeven, omdat bij het schrijven opnieuw de beschikbare ruimte moet worden bepaald.
        Return CType(varTrgNrOfFiles, enmFrkWriteInfo)
      Else
        'Total nr of trg files is 0, so it doesn't fit.
        Return enmFrkWriteInfo.encFrkWriteInfoErrorTrgNrOfDisks
      End If

    Catch ex As Exception
      MsgBox("brilariaFileReeks, clsFrkWrite, mtdFrkTrgFileInfoSet, de volgende fout is opgetreden: " & vbCrLf & ex.Message, MsgBoxStyle.Information, varMsgBoxTitle)
      Return enmFrkWriteInfo.encFrkWriteInfoErrorUnknown
    End Try

  End Function

  Public Function mtdFrkTrgFileInfoSet(parDelFolderFileExtArr() As String) As enmFrkWriteInfo

    Return mtdFrkTrgFileInfoSet(varTrgFolderFileExt, parDelFolderFileExtArr, varMsgBoxTitle)

  End Function

  Public ReadOnly Property prpFrkTrgFileSizeGet() As Long

    Get
      Return varSrcFileLengthTotal + varTrgHeaderSizeTotal
    End Get

  End Property

  Public Function mtdFrkTrgFileWrite() As enmFrkWriteInfo
    'Dit sub gaat in tegen de regel dat een sub of function iets of mogen doen of terug geven, hier een gerechtvaardigde uitzondering.

    Dim ParFileBuffer(131072 - 1) As Byte
    Dim ParBytesRead As Long
    Dim ParBytesWritePart1 As Long
    Dim ParBytesWritePart2 As Long
    Dim ParBytesWritePart3 As Integer
    Dim ParFileSrcBytesWrite As Long
    Dim ParFileSrcCurrentObject As clsFrkFile
    Dim ParFileSrcOpen As String
    Dim ParFileTrgDiskNr As Byte
    Dim ParFileTrgOpen As String
    Dim ParFileTrgSizeCurrent As Long
    Dim ParFileTrgSizeTotal As Long
    Dim ParFileTrgWriteCancel As Boolean
    Dim ParTrgHeaderByteNrEind As Long

    'Het lezen en schrijven van de files vind plaats op basis van een product wijze vergelijking.
    'FileNr >= Src file waarvan het begin (Nr Start byte is) beschikbaar is in Trg file.
    'FileNr <= Src file waarvan het eind (Nr Eind byte is) beschikbaar is in Trg file.
    'Byte NR >= Src file waarvan het begin byte Nr kleiner of gelijk is.
    'Byte NR <= Src file waarvan het eind byte Nr groter of gelijk is.
    'Dit betekent dat het laatste Src file deel niet in de Trg file passend, over meerdere Trg disks geschreven kan worden.
    '(zowel voor de Trg file als de Src file geldt de bytenr kleiner dan file nr).

    Try

      ParFileTrgDiskNr = 1
      If mtdFrkDiskControlWrite(1, enmFrkDiskControl.encFrkDiskControlWrite) = False Then
        Return CType(1, enmFrkWriteInfo)
      End If

      If mtdFrkTrgDiskHeaderCreate() = False Then
        'Altijd met Disk Count Number 1, nog niet bij lezen gecontroleerd waar dit meer disks zijn.
        Return CType(2, enmFrkWriteInfo)
      End If

      If varTrgNrOfFiles = 1 Then
        ParFileTrgOpen = varTrgFolderFileExt
      Else
        ParFileTrgOpen = clsMtdFile.mtdFileNamePostFixInsert(varTrgFolderFileExt, " Bestand 1 van " & varTrgNrOfFiles)
      End If

      'De Write permissie wordt gecontroleerd bij het wegschrijven. Mocht de file zijn beveiligd dan gaat openFile fout maar dat geeft geen problemen.

      'Als het eerste te creeren bestand al bestaat.
      If clsMtdFile.mtdFileExtNameCheck(ParFileTrgOpen) = clsMtdFile.enmFileExtName.encFileExtNameExists Then
        If MsgBox("Het bestand " & ParFileTrgOpen & " bestaat al." & vbCrLf & "Wilt u dit bestand overschrijven ?", MsgBoxStyle.YesNo, varMsgBoxTitle) = MsgBoxResult.No Then
          Return CType(1, enmFrkWriteInfo)
        End If
      End If

      varTrgBinaryWriter = New BinaryWriter(File.Create(ParFileTrgOpen))
      varTrgBinaryWriterOpen = True
      ParFileTrgSizeCurrent = varTrgFileSizeMax
      ParTrgHeaderByteNrEind = 0
      varTrgBinaryWriter.Write(varFrkTrgFileHeader)
      ParTrgHeaderByteNrEind = ParTrgHeaderByteNrEind + varTrgHeaderSizeTotal
      ParFileTrgSizeCurrent = ParFileTrgSizeCurrent - varTrgHeaderSizeTotal

      ParFileTrgSizeTotal = mtdFrkFileSizeTotal(varSrcFileCollection)
      ParBytesWritePart1 = 0

      For Each ParFileSrcCurrentObject In varSrcFileCollection
        With ParFileSrcCurrentObject

          If .prpFrkFileExtNameGet = "" Then
            'Lege extNames moeten niet worden geschreven, was conFileMetaExtName.
          Else
            If ParFileTrgDiskNr <> .prpFrkFileNrStartGet Then
              mtdFrkBothFilesClose()
              Return CType(5, enmFrkWriteInfo)
            End If

            If ParTrgHeaderByteNrEind + 1 <> .prpFrkByteNrStartGet Then
              mtdFrkBothFilesClose()
              Return CType(6, enmFrkWriteInfo)
            End If

            If .prpFrkFileExtNameGet = "FakeFile.Dat" Then
              'Fake file, de gegevens staan in het geheugen.
              ParFileSrcOpen = ""
              varSrcBinaryReader = New BinaryReader(New MemoryStream(.prpFrkFileDataGet))
              varSrcBinaryReaderOpen = True
            Else
              'Bijvoorbeeld Word, Powerpoint, Excel of plaatjes.
              ParFileSrcOpen = .prpFrkFolderGet & .prpFrkFileExtNameGet
              varSrcBinaryReader = New BinaryReader(File.OpenRead(ParFileSrcOpen))
              varSrcBinaryReaderOpen = True
            End If
            ParFileSrcBytesWrite = 0

            RaiseEvent evtFrkWriteProgress(ParFileSrcOpen, ParFileTrgOpen, clsMtdMath.mtdMathPercentage(ParBytesWritePart1, ParFileTrgSizeTotal), 0, ParFileTrgWriteCancel)
            Application.DoEvents()
            If ParFileTrgWriteCancel = True Then
              mtdFrkBothFilesClose()
              Return CType(1, enmFrkWriteInfo)
            End If

            If varSrcBinaryReader.BaseStream.CanRead = False Then
              mtdFrkBothFilesClose()
              Return CType(4, enmFrkWriteInfo)
            End If

            'Do regel 1: controleert de mogelijkheid dat er nog meerdere bestanden (partjes) overblijven.
            Do
              ParBytesRead = varSrcBinaryReader.Read(ParFileBuffer, 0, 131072)
              '65536 (64 KB) t/m 2147418112 (2GB) Bytes.
              '131072 is factor 2 van 65536.
              If ParBytesRead = 0 Then
                'End of File bereikt.
                Exit Do
              End If

              'Do regel 2: alles met betrekking tot het samenvoegen.
              ParBytesWritePart2 = ParBytesRead
              Do
                If ParBytesWritePart2 <= ParFileTrgSizeCurrent Then
                  varTrgBinaryWriter.Write(ParFileBuffer, 0, ParBytesWritePart2)
                  ParFileSrcBytesWrite = ParFileSrcBytesWrite + ParBytesWritePart2
                  ParBytesWritePart1 = ParBytesWritePart1 + ParBytesWritePart2
                  ParTrgHeaderByteNrEind = ParTrgHeaderByteNrEind + ParBytesWritePart2
                  ParFileTrgSizeCurrent = ParFileTrgSizeCurrent - ParBytesWritePart2
                  ParBytesWritePart2 = 0
                Else

                  'Schrijven gedeelte 1 in eerste trg file file, overige bytes schrijven in tweede file trg file.
                  varTrgBinaryWriter.Write(ParFileBuffer, 0, ParFileTrgSizeCurrent)
                  ParFileSrcBytesWrite = ParFileSrcBytesWrite + ParFileTrgSizeCurrent
                  ParBytesWritePart1 = ParBytesWritePart1 + ParFileTrgSizeCurrent
                  ParTrgHeaderByteNrEind = ParTrgHeaderByteNrEind + ParFileTrgSizeCurrent
                  ParBytesWritePart2 = ParBytesWritePart2 - ParFileTrgSizeCurrent
                  ParBytesWritePart3 = CType(ParFileTrgSizeCurrent, Integer)
                  ParFileTrgSizeCurrent = 0
                  'Andere file open, disk nr verhogen en bijbehorende (bestanden) openen
                  varTrgBinaryWriter.Flush()
                  varTrgBinaryWriter.Close()
                  varTrgBinaryWriterOpen = False
                  varTrgBinaryWriter = Nothing
                  ParFileTrgDiskNr = ParFileTrgDiskNr + 1

                  If mtdFrkDiskControlWrite(ParFileTrgDiskNr, enmFrkDiskControl.encFrkDiskControlWrite) = False Then
                    mtdFrkBothFilesClose()
                    Return CType(1, enmFrkWriteInfo)
                  End If

                  If varTrgNrOfFiles = 1 Then
                    ParFileTrgOpen = varTrgFolderFileExt
                  Else
                    ParFileTrgOpen = clsMtdFile.mtdFileNamePostFixInsert(varTrgFolderFileExt, " Bestand " & ParFileTrgDiskNr & " van " & varTrgNrOfFiles)
                  End If

                  varTrgBinaryWriter = New BinaryWriter(File.Create(ParFileTrgOpen))
                  varTrgBinaryWriterOpen = True

                  'Aangepaste waardes t.b.v. bovenstaande header disk
                  'Hier wordt de header alvast geschreven.
                  ParTrgHeaderByteNrEind = 0
                  ParFileTrgSizeCurrent = varTrgFileSizeMax
                  mtdFrkTrgDiskHeaderDiskNrSet(ParFileTrgDiskNr)
                  varTrgBinaryWriter.Write(varFrkTrgFileHeader)
                  ParTrgHeaderByteNrEind = ParTrgHeaderByteNrEind + varTrgHeaderSizeTotal
                  ParFileTrgSizeCurrent = ParFileTrgSizeCurrent - varTrgHeaderSizeTotal

                  'Gedeelte 2 in tweede trg file schrijven.
                  varTrgBinaryWriter.Write(ParFileBuffer, ParBytesWritePart3, ParBytesWritePart2)
                  ParFileSrcBytesWrite = ParFileSrcBytesWrite + ParBytesWritePart2
                  ParBytesWritePart1 = ParBytesWritePart1 + ParBytesWritePart2
                  ParTrgHeaderByteNrEind = ParTrgHeaderByteNrEind + ParBytesWritePart2
                  ParFileTrgSizeCurrent = ParFileTrgSizeCurrent - ParBytesWritePart2
                  ParBytesWritePart2 = 0

                  'Regel onderaan zorgt dat nieuwe waarden aan trg file op nieuwe disk worden gecontroleerd.
                End If

                RaiseEvent evtFrkWriteProgress(ParFileSrcOpen, ParFileTrgOpen, clsMtdMath.mtdMathPercentage(ParBytesWritePart1, ParFileTrgSizeTotal), clsMtdMath.mtdMathPercentage(ParFileSrcBytesWrite, .prpFrkFileLengthGet), ParFileTrgWriteCancel)
                Application.DoEvents()
                If ParFileTrgWriteCancel = True Then
                  mtdFrkBothFilesClose()
                  Return CType(1, enmFrkWriteInfo)
                End If
              Loop While ParBytesWritePart2 <> 0

            Loop While ParBytesRead >= 131072

            varSrcBinaryReader.Close()
            varSrcBinaryReaderOpen = False

            RaiseEvent evtFrkWriteProgress(ParFileSrcOpen, ParFileTrgOpen, clsMtdMath.mtdMathPercentage(ParBytesWritePart1, ParFileTrgSizeTotal), 100, ParFileTrgWriteCancel)
            Application.DoEvents()
            If ParFileTrgWriteCancel = True Then
              mtdFrkBothFilesClose()
              Return CType(1, enmFrkWriteInfo)
            End If

            If ParFileTrgDiskNr <> .prpFrkFileNrEindeGet Then
              mtdFrkBothFilesClose()
              Return CType(7, enmFrkWriteInfo)
            End If

            If ParTrgHeaderByteNrEind <> .prpFrkByteNrEindeGet Then
              mtdFrkBothFilesClose()
              Return CType(8, enmFrkWriteInfo)
            End If
          End If
        End With

      Next ParFileSrcCurrentObject

      varTrgBinaryWriter.Flush()

      mtdFrkBothFilesClose()
      RaiseEvent evtFrkWriteProgress(ParFileSrcOpen, ParFileTrgOpen, 100, 100, ParFileTrgWriteCancel)
      Application.DoEvents()

      Return enmFrkWriteInfo.encFrkWriteInfoErrorFileFitNot

    Catch ex As Exception
      MsgBox("brilariaFileReeks, clsFrkWrite, mtdFrkTrgFileWrite, de volgende fout is opgetreden: " & vbCrLf & ex.Message, MsgBoxStyle.Information, varMsgBoxTitle)
      mtdFrkBothFilesClose()
      Return enmFrkWriteInfo.encFrkWriteInfoErrorUnknown
    End Try

  End Function

  Public ReadOnly Property prpTrgFolderFileExtGet() As String

    Get
      Return varTrgFolderFileExt
    End Get

  End Property

  Private Function mtdFrkSrcFileAllocate() As Integer
    'Voorwaarden:
    'Eerst bepalen of file in present Trg file past.
    'zo ja dan voor file:
    ' het bestands nr.
    ' het start byte nr.
    ' en eindbyte nr (extra).
    ' invullen en de volgende file in dezelfde trg file plaatsen.
    'zo nee dan voor de file en de trg file invullen.
    ' maar de lengte van het reeds in de trg file geplaatste bestand, aftrekken van de Src file lengte.
    'Vooraf: trg file is op lengte getrimd voor opname (max - maxheader).
    Dim ParTrgDiskNr As Byte
    Dim ParFileCurrentObject As clsFrkFile
    Dim ParFileSizeSrcDiskCount As Long
    Dim ParByteNrStart As Long

    Try
      ParTrgDiskNr = 1
      ParByteNrStart = varTrgHeaderSizeTotal + 1
      For Each ParFileCurrentObject In varSrcFileCollection

        With ParFileCurrentObject
          .prpFrkFileNrStartSet = ParTrgDiskNr
          .prpFrkByteNrStartSet = ParByteNrStart
          ParFileSizeSrcDiskCount = .prpFrkFileLengthGet

          Do
            If ParFileSizeSrcDiskCount <= (varTrgFileSizeMax - ParByteNrStart + 1) Then
              'File past op resterende ruimte.
              ParByteNrStart = ParByteNrStart + ParFileSizeSrcDiskCount
              .prpFrkFileNrEindeSet = ParTrgDiskNr
              .prpFrkByteNrEindeSet = ParByteNrStart - 1
              ParFileSizeSrcDiskCount = 0

            Else
              'File past niet op resterende ruimte.
              ParFileSizeSrcDiskCount = ParFileSizeSrcDiskCount - (varTrgFileSizeMax - ParByteNrStart + 1)
              ParTrgDiskNr = ParTrgDiskNr + 1
              ParByteNrStart = varTrgHeaderSizeTotal + 1

              If ParTrgDiskNr > conFrkMaxNrOfTargetDisks Then
                'Dit is altijd gelijk of kleiner dan conFrkMaxNrOfTargetDisks dus deze melding is niet te bereiken in deze functie.
                Exit For
              End If

              'Met deze ParTrgDiskNr dan opnieuw initialiseren (toewijzen).
            End If


          Loop While 0 <> ParFileSizeSrcDiskCount

        End With

      Next ParFileCurrentObject

      Return ParTrgDiskNr

    Catch ex As Exception
      MsgBox("brilariaFileReeks, clsFrkWrite, mtdFrkSrcFileAllocate, de volgende fout is opgetreden: " & vbCrLf & ex.Message, MsgBoxStyle.Information, varMsgBoxTitle)
      Return 0
    End Try

  End Function

  Private Function mtdFrkDiskControlWrite(ByVal parTrgDiskNr As Byte, ByVal parTrgDiskControl As enmFrkDiskControl) As Boolean

    Dim ParIsDiskIdenticalNext As Boolean
    Dim ParDrvRoot As String
    Dim ParMessage As String
    Dim ParDriveReady As Boolean
    Dim ParDrvLetter As String
    Dim ParTrgDriveSizeNext As Long
    Dim ParFileReadResult As clsFrkRead.enmFrkFileResult
    Dim ParFileType As clsFrkSupport.enmFrkFileType
    Dim ParTrgFileIdCurrent As System.Guid
    Dim ParTrgFileOld As String
    Dim ParVersion As Integer
    Dim ParDisknr As Byte
    Dim ParSrcFileHeader As clsFrkRead = New clsFrkRead()
    Dim ParExit As Boolean

    'De 3 file controles worden ook afgedwongen bij reeds schone of een 100% lege disk.

    Try
      ParIsDiskIdenticalNext = parTrgDiskNr > 1
      ParExit = True
      Dim varDiskPhase As enmFrkDiskPhase
      varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseReadDriveInfo

      Do
        Select Case varDiskPhase

          Case enmFrkDiskPhase.encFrkDiskPhaseReadDriveInfo
            If clsMtdDrive.mtdDriveInfoGet(varTrgFolderFileExt, ParDrvLetter, CType(Nothing, clsMtdDrive.enmDriveType), varTrgDriveRemovable, ParDriveReady, varTrgDriveSpaceFree, ParTrgDriveSizeNext) = False Then
              'Drive is b.v. gedefinieerd maar niet geinstalleerd.
              MsgBox("De drive " & ParDrvLetter & " functioneert niet correct.", MsgBoxStyle.Information, varMsgBoxTitle)
              Return False
            End If

            ParDrvRoot = ParDrvLetter & ":\"
            'De opeenvolging van drives wordt gecontroleerd bij de disk-id-controle.
            If varTrgDriveRemovable = False Then 'Dit is een Fixed disk (harddisk)
              varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseCheckFixedDisk
            Else
              'Dit is niet een Fixed disk (kennelijk is het een removable disk)
              If parTrgDiskNr > 1 And varTrgDriveSize > ParTrgDriveSizeNext Then
                'Higher disknummer is bereikt maar de disk is kleiner gebleken dan de vorige metingen.
                If MsgBox("De disk in drive " & ParDrvLetter & " is kleiner dan de vorige disk(s). Verwijder deze disk." & vbCrLf & _
                  "Of u heeft te snel op 'Ok' geklikt. Probeer het nogmaals.", MsgBoxStyle.OkCancel, varMsgBoxTitle) = MsgBoxResult.Cancel Then
                  Return False 'Functie komt in een notdetermined state.
                End If
                varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseReadDriveInfo
              Else
                varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseCheckRemovableDisk
              End If
            End If

          Case enmFrkDiskPhase.encFrkDiskPhaseCheckFixedDisk
            If ParDriveReady = False Then
              'Disk is kapot.
              MsgBox("Drive " & ParDrvLetter & " is niet gereed.", MsgBoxStyle.Information, varMsgBoxTitle)
              Return False 'Functie komt in een notdetermined state.
            End If

            If parTrgDiskNr = 1 Then
              varTrgDriveSize = ParTrgDriveSizeNext
            End If

            'In geval van parTrgDiskControl.encFrkDiskControlInformation geen controle.
            If parTrgDiskControl = enmFrkDiskControl.encFrkDiskControlInformation Then
              Return True
            End If

            varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseDeleteFileArray

          Case enmFrkDiskPhase.encFrkDiskPhaseCheckRemovableDisk
            If ParDriveReady = False Then
              varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseAskRemovableDisk
            Else
              If parTrgDiskNr = 1 Then
                varTrgDriveSize = ParTrgDriveSizeNext 'Alleen voor disk nr 1.

              End If
              If ParIsDiskIdenticalNext = True Then
                varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseAskRemovableDisk
              Else
                varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseIsRemovableDiskEmpty
              End If
              ParIsDiskIdenticalNext = False
            End If

          Case enmFrkDiskPhase.encFrkDiskPhaseAskRemovableDisk
            If parTrgDiskNr = 1 Then
              ParMessage = "Plaats disk 1 in drive " & ParDrvLetter
            Else
              ParMessage = "Plaats disk " & parTrgDiskNr & " van " & varTrgNrOfFiles & " in drive " & ParDrvLetter
            End If
            If MsgBox(ParMessage, MsgBoxStyle.OkCancel, varMsgBoxTitle) = MsgBoxResult.Cancel Then
              Return False 'Functie komt in een notdetermined state.
            End If
            varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseReadDriveInfo

          Case enmFrkDiskPhase.encFrkDiskPhaseIsRemovableDiskEmpty
            If clsMtdDrive.mtdDriveEmpty(varTrgFolderFileExt) = True Then
              Return True
            End If

            If parTrgDiskNr > 1 Then 'Hier is eventueel een (deel bestand) terug te vinden !
              ParTrgFileOld = clsMtdFile.mtdFileNameOnlyGet(ParDrvRoot)
              If ParTrgFileOld <> "" Then

                varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseCheckDiskId
              Else
                varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseCheckDelete
              End If
            Else
              varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseCheckDelete
            End If

          Case enmFrkDiskPhase.encFrkDiskPhaseCheckDiskId
            'Controleren op dezelfde disk id, 2de keer leegmaak vraag is overbodig.
            ParFileReadResult = ParSrcFileHeader.mtdFrkSrcFileInfoRead(ParTrgFileOld, varSrcPasswordString, ParFileType, ParTrgFileIdCurrent, ParVersion, Nothing, ParDisknr)

            If ParFileReadResult = clsFrkRead.enmFrkFileResult.encFrkFileResultOk And ParTrgFileIdCurrent.Equals(varTrgFileId) Then
              'Leegmaak disk vraag, is 2e keer overbodig, omdat het 1e deel van de eerst geplaatste disk is.
              If MsgBox("De disk in drive " & ParDrvLetter & " bevat gegevens die er zojuist opgezet zijn. Verwijder deze disk.", MsgBoxStyle.OkCancel, varMsgBoxTitle) = MsgBoxResult.Cancel Then
                Return False 'Functie komt in een notdetermined state.
              End If

              'Nog een keer de disk nr vragen.
              ParExit = True
              varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseAskRemovableDisk
            Else
              If ParExit = True Then
                varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseCheckDelete
              Else
                varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseDeleteDisk
              End If
            End If

          Case enmFrkDiskPhase.encFrkDiskPhaseCheckDelete
            Select Case parTrgDiskControl
              Case enmFrkDiskControl.encFrkDiskControlInformation
                Return True
              Case Else
                If varTrgNrOfFiles = 1 Then
                  varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseDeleteFileArray
                Else
                  varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseAskDeleteDisk
                End If
            End Select

          Case enmFrkDiskPhase.encFrkDiskPhaseDeleteFileArray
            If clsMtdFile.mtdFileDelete(varDelFolderFileExtArr) = False Then
              MsgBox("Het is niet gelukt om de daartoe opgegeven bestanden te verwijderen.", MsgBoxStyle.Information, varMsgBoxTitle)
              Return False 'Functie komt in een notdetermined state.
            End If
            Return True

          Case enmFrkDiskPhase.encFrkDiskPhaseAskDeleteDisk
            Select Case MsgBox("De disk in drive " & ParDrvLetter & " bevat gegevens, wilt u deze disk leeg maken ?", MsgBoxStyle.YesNoCancel, varMsgBoxTitle)
              Case MsgBoxResult.Cancel
                Return False 'Functie komt in een notdetermined state.
              Case MsgBoxResult.Yes
                ParExit = False
                If parTrgDiskNr > 1 Then
                  varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseCheckDiskId
                Else
                  varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseDeleteDisk
                End If
              Case Else
                If MsgBox("Verwijder de disk uit drive " & ParDrvLetter & ".", MsgBoxStyle.OkCancel, varMsgBoxTitle) = MsgBoxResult.Cancel Then
                  Return False 'Functie komt in een notdetermined state.
                End If
                varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseAskRemovableDisk
            End Select


          Case enmFrkDiskPhase.encFrkDiskPhaseDeleteDisk
            'De trg directory moet wel verwijderbaar zijn (toestemming, niet in gebruik) !
            If clsMtdFolder.mtdFoldersDeleteAll(ParDrvRoot) = False Then
              If MsgBox("Het is niet gelukt om de disk in drive " & ParDrvLetter & " leeg te maken. Verwijder deze disk.", MsgBoxStyle.OkCancel, varMsgBoxTitle) = MsgBoxResult.Cancel Then
                Return False 'Functie komt in een notdetermined state.
              End If
              'Nu disk verwijderen en andere disk er direct in plaatsen, zonder vraag.
              varDiskPhase = enmFrkDiskPhase.encFrkDiskPhaseAskRemovableDisk
            Else
              Return True
            End If


          Case Else
            MsgBox("Fout opgetreden tijdens het controleren van de disk.", MsgBoxStyle.Information, varMsgBoxTitle)
            Return False 'Functie komt in een notdetermined state.

        End Select

      Loop

    Catch ex As Exception
      MsgBox("brilariaFileReeks, clsFrkWrite, mtdFrkDiskControlWrite, de volgende fout is opgetreden: " & vbCrLf & ex.Message, MsgBoxStyle.Information, varMsgBoxTitle)
      Return False 'Functie komt in een notdetermined state.
    End Try

  End Function

  Private Function mtdFrkTrgDiskHeaderCreate() As Boolean
    'Maakt nieuwe Trg file header aan, met MemoryStream en BinaryWriter.

    Dim ParBinaryWriter As BinaryWriter
    Dim ParFileMetaPackageExtNameSize As Byte
    Dim ParGuidByteArr() As Byte
    Dim ParFileObject As clsFrkFile
    Dim ParSizeInteger As Integer
    Dim ParTrgStream As MemoryStream

    Try
      ParTrgStream = New MemoryStream()

      ParBinaryWriter = New BinaryWriter(ParTrgStream)

      With ParBinaryWriter
        .Write(varTrgHeaderSizeTotal)
        ParGuidByteArr = varTrgFileType.ToByteArray
        .Write(ParGuidByteArr)
        .Write(varPrgVersionNumber)
        ParGuidByteArr = varTrgFileId.ToByteArray
        .Write(ParGuidByteArr)
        ParSizeInteger = varSrcFileCollection.Count - 1 'de informatie file niet meetellen.
        .Write(ParSizeInteger)
        .Write(CType(varTrgNrOfFiles, Byte)) 'Is niet de dikte van de disk 1, maar het uiteindelijke aantal disks gebruikt.
        'Password opname.
        If varSrcPasswordByteArr Is Nothing Then
          ParSizeInteger = 0
          .Write(ParSizeInteger)
        Else
          ParSizeInteger = varSrcPasswordByteArr.Length
          .Write(ParSizeInteger)
          .Write(varSrcPasswordByteArr)
        End If
        If varSrcHeaderData Is Nothing Then
          ParSizeInteger = 0
          .Write(ParSizeInteger)
        Else
          ParSizeInteger = varSrcHeaderData.Length
          .Write(ParSizeInteger)
          .Write(varSrcHeaderData)
        End If

        'Het aantal files dat bij de Trg file hoort moet van te voren bekend zijn.
        For Each ParFileObject In varSrcFileCollection
          ParSizeInteger = ParFileObject.prpFrkFileExtNameSizeGet
          .Write(ParSizeInteger)
          If ParSizeInteger > 0 Then
            .Write(ParFileObject.prpFrkFileExtNameBytesGet)
          End If
          .Write(ParFileObject.prpFrkFileNrStartGet)
          .Write(ParFileObject.prpFrkByteNrStartGet)
          .Write(ParFileObject.prpFrkFileNrEindeGet)
          .Write(ParFileObject.prpFrkByteNrEindeGet)
          .Write(ParFileObject.prpFrkFileLengthGet)
        Next ParFileObject

        ParFileMetaPackageExtNameSize = 1
        .Write(ParFileMetaPackageExtNameSize)
        .Flush()
        .Close()
        varFrkTrgFileHeader = ParTrgStream.ToArray()

        'De package grootte zit in de header, omdat in dit geval in Trg file altijd de header is is de grootte van de header constant.
        If varTrgHeaderSizeTotal <> varFrkTrgFileHeader.Length Then
          'Kan naar mijn mening niet.
          MsgBox("brilariaFileReeks, clsFrkWrite, mtdFrkTrgDiskHeaderCreate, de volgende fout is opgetreden: " & vbCrLf & "Fout bij het bepalen van de omvang van de gegevens.", MsgBoxStyle.Information, varMsgBoxTitle)
          Return False 'Functie komt in een notdetermined state.
        End If
      End With

    Catch ex As Exception
      MsgBox("brilariaFileReeks, clsFrkWrite, mtdFrkTrgDiskHeaderCreate, de volgende fout is opgetreden: " & vbCrLf & ex.Message, MsgBoxStyle.Information, varMsgBoxTitle)
      Return False 'Functie komt in een notdetermined state.
    End Try

    Return True

  End Function

  Private Function mtdFrkTrgDiskHeaderDiskNrSet(ByVal parTrgDiskNr As Byte) As Boolean

    If varFrkTrgFileHeader Is Nothing Then
      Return False
    Else
      'laatste byte van de header is het disk nr.
      'Zie opmerking bij mtdFrkTrgDiskHeaderCreate laatste byte.
      varFrkTrgFileHeader(varFrkTrgFileHeader.GetUpperBound(0)) = parTrgDiskNr
      Return True
    End If

  End Function

  Private Sub mtdFrkBothFilesClose()

    If varSrcBinaryReader Is Nothing Then
      'File is niet gebruikt dus niet open.

    ElseIf varSrcBinaryReaderOpen = True Then
      varSrcBinaryReader.Close()
      varSrcBinaryReaderOpen = False
    End If

    If varTrgBinaryWriter Is Nothing Then

    ElseIf varTrgBinaryWriterOpen = True Then
      varTrgBinaryWriter.Close()
      varTrgBinaryWriterOpen = False
    End If

  End Sub

  Private Function mtdFrkFileSizeTotal(ByVal parFileCollection As Collection) As Long

    Dim ParFileSizeTotal As Long
    Dim ParFileCurrentObject As clsFrkFile

    Try
      If parFileCollection Is Nothing Then
        Return 0

      Else
        For Each ParFileCurrentObject In parFileCollection
          With ParFileCurrentObject
            ParFileSizeTotal = ParFileSizeTotal + .prpFrkFileLengthGet
          End With
        Next ParFileCurrentObject
        Return ParFileSizeTotal

      End If

    Catch ex As Exception
      MsgBox("brilariaFileReeks, clsFrkWrite, mtdFrkFileSizeTotal, de volgende fout is opgetreden: " & vbCrLf & ex.Message, MsgBoxStyle.Information, varMsgBoxTitle)
      Return 0
    End Try

  End Function

  Private Function mtdFrkPasswordToBytes(ByVal parPassword As String) As Byte()
    Dim ParFrkTransform As New clsFrkTransform
    Dim ParByteArr() As Byte

    'Omzetten van het ingetypede char-array password-wachtwoord in een byte-array.
    ParByteArr = System.Text.Encoding.Unicode.GetBytes(parPassword)

    'Transformeren van de gegevens volgens de beschrijving.
    ParFrkTransform.mtdTrfTransform(ParByteArr, 25, 49, 7)

    Return ParByteArr

  End Function


End Class
