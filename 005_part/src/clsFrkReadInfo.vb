Imports System.IO

Partial Public Class clsFrkRead

    '******************************************************************************************************
    '* BESCHRIJVING                                                                                       *
    '*                                                                                                    *
    '* Het lezen van de header van een bestand uit de reeks, zoals clsFrkWrite.mtdFrkTrgDiskHeaderCreate  *
    '* die schrijft: grootte header, type (Guid), versie, id (Guid), aantal bestanden (zonder de          *
    '* informatie file), aantal disks, wachtwoord, headergegevens, per bestand naam en plaats, disk nr.   *
    '*                                                                                                    *
    '******************************************************************************************************

    '* Enum 70 - Index in prpFrkFileGet: 1 is de informatie file, 2 het eerste opgenomen bestand.

    Public Enum enmFrkFile As Integer
        ''' <summary>
        ''' The value is 2 because a VB Collection is 1-based: the first entry read by
        ''' mtdFrkHeaderRead (the information file) lands at index 1, so the first included file is
        ''' at index 2.
        ''' </summary>
        encFrkFileBronZipDb = 2                             '* Eerste opgenomen bestand (de zip van de database).
    End Enum

    '* PUBLIC METHODES ************************************************************************************

    Public Function mtdFrkSrcFileInfoRead(ByVal parSrcFolderFileExt As String, ByVal parSrcPassword As String, ByRef parSrcFileType As clsFrkSupport.enmFrkFileType, ByRef parSrcFileId As Guid, ByRef parSrcFileCount As Integer, ByRef parSrcHeaderData() As Byte, ByRef parSrcPrgVersionNumber As Byte) As enmFrkFileResult

        '******************************************************************************************************
        '* Deze methode leest de header van een bestand, zonder de ingevulde waarden van deze class te        *
        '* wijzigen.                                                                                          *
        '******************************************************************************************************

        Dim varSrcNrOfDisks As Byte
        ' The disk count and the file list are read into these locals and then dropped, so only
        ' the ByRef values reach the caller and the class fields stay untouched.
        Dim varFileCollection As Collection = Nothing

        mtdFrkSrcFileInfoRead = mtdFrkHeaderRead(parSrcFolderFileExt, parSrcPassword, parSrcFileType, parSrcFileId, parSrcFileCount, parSrcHeaderData, parSrcPrgVersionNumber, varSrcNrOfDisks, varFileCollection)
    End Function

    Public Function mtdFrkTrgFileInfoSet(ByVal parSrcFolderFileExt As String, ByVal parSrcPassword As String) As enmFrkFileResult

        '******************************************************************************************************
        '* Deze methode vult de ingevulde waarden uit de header van het (eerste) bestand, t.b.v.              *
        '* mtdFrkSrcFileRead.                                                                                 *
        '******************************************************************************************************

        Dim varFileType As clsFrkSupport.enmFrkFileType
        Dim varFileId As Guid
        Dim varFileCount As Integer
        Dim varHeaderData() As Byte = Nothing
        Dim varPrgVersionNumber As Byte
        Dim varNrOfDisks As Byte
        Dim varFileCollection As Collection = Nothing

        ' Cleared before reading, so a failed read leaves no file list from an earlier file
        ' behind.
        varTrgFileCollection = Nothing

        mtdFrkTrgFileInfoSet = mtdFrkHeaderRead(parSrcFolderFileExt, parSrcPassword, varFileType, varFileId, varFileCount, varHeaderData, varPrgVersionNumber, varNrOfDisks, varFileCollection)
        ' On any result other than Ok, the class fields keep their earlier values, apart from
        ' varTrgFileCollection, which was just cleared.
        If mtdFrkTrgFileInfoSet <> enmFrkFileResult.encFrkFileResultOk Then Exit Function

        ' These fields are assigned only after a successful read, so together they describe one
        ' file. The file count and header data that were read are not kept.
        varSrcFolderFileExt = parSrcFolderFileExt
        varSrcFileType = varFileType
        varSrcFileId = varFileId
        varSrcPassword = parSrcPassword
        varSrcPrgVersionNumber = varPrgVersionNumber
        varSrcNrOfDisks = varNrOfDisks
        varTrgFileCollection = varFileCollection
    End Function

    '* PRIVATE METHODES ***********************************************************************************

    Private Function mtdFrkHeaderRead(ByVal parSrcFolderFileExt As String, ByVal parSrcPassword As String, ByRef parSrcFileType As clsFrkSupport.enmFrkFileType, ByRef parSrcFileId As Guid, ByRef parSrcFileCount As Integer, ByRef parSrcHeaderData() As Byte, ByRef parSrcPrgVersionNumber As Byte, ByRef parSrcNrOfDisks As Byte, ByRef parFileCollection As Collection) As enmFrkFileResult

        Dim varBinaryReader As BinaryReader
        Dim varPasswordOud As Boolean = False
        Dim varPasswordByteArr() As Byte
        Dim varPasswordOk As Boolean
        Dim varFileObject As clsFrkFile
        Dim varFileIndex As Integer
        Dim varFileExtName As String
        Dim varFileNrStart As Byte
        Dim varFileNrEinde As Byte
        Dim varByteNrStart As Long
        Dim varByteNrEinde As Long

        ' A Nothing path also equals "" in a VB string comparison, so it returns this error as
        ' well.
        If parSrcFolderFileExt = "" Then Return enmFrkFileResult.encFrkFileResultErrorNoSrcFileName

        Try
            ' Any failure to open the file (missing file, no access, bad path) comes back as a
            ' read error instead of an exception.
            varBinaryReader = New BinaryReader(File.OpenRead(parSrcFolderFileExt))
        Catch
            Return enmFrkFileResult.encFrkFileResultErrorRead
        End Try

        Try
            With varBinaryReader
                ' The header size is read only to move past it; nothing here checks it.
                .ReadInt32()    '* Grootte van de header.

                '* De oude typen hebben het wachtwoord in het oude formaat.
                Select Case New Guid(.ReadBytes(16)).ToString
                    Case clsFrkSupport.conFrkFileTypeBackUpAccess
                        parSrcFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpAccess
                    Case clsFrkSupport.conFrkFileTypeBackUpSql
                        parSrcFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpSql
                    Case clsFrkSupport.conFrkFileTypeKlantExportAccess
                        parSrcFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeKlantExportAccess
                    Case clsFrkSupport.conFrkFileTypeAccntExportAccess
                        parSrcFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeAccntExportAccess
                    Case clsFrkSupport.conFrkFileTypeBackUpAccessOud
                        parSrcFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpAccess
                        varPasswordOud = True
                    Case clsFrkSupport.conFrkFileTypeBackUpSqlOud
                        parSrcFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpSql
                        varPasswordOud = True
                    Case clsFrkSupport.conFrkFileTypeKlantExportAccessOud
                        parSrcFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeKlantExportAccess
                        varPasswordOud = True
                    Case clsFrkSupport.conFrkFileTypeAccntExportAccessOud
                        parSrcFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeAccntExportAccess
                        varPasswordOud = True
                    Case Else
                        ' A Return inside the Try still runs the Finally, so the reader is closed
                        ' on this early exit too.
                        Return enmFrkFileResult.encFrkFileResultErrorUnknownType
                End Select

                ' These reads follow the writer's field order byte for byte; reading them in any
                ' other order would shift every later field.
                parSrcPrgVersionNumber = .ReadByte
                parSrcFileId = New Guid(.ReadBytes(16))
                parSrcFileCount = .ReadInt32
                parSrcNrOfDisks = .ReadByte

                '* Een bestand zonder wachtwoord is met elk wachtwoord te lezen.
                varPasswordByteArr = .ReadBytes(.ReadInt32)
                If varPasswordByteArr.Length > 0 Then
                    If varPasswordOud Then
                        ' The given password goes through the old encode and decode round trip
                        ' before the comparison, so it is compared in the form that the old format
                        ' can store.
                        varPasswordOk = (mtdFrkPasswordFromBytesOud(varPasswordByteArr) = mtdFrkPasswordFromBytesOud(mtdFrkPasswordToBytesOud(parSrcPassword)))
                    Else
                        varPasswordOk = (mtdFrkPasswordFromBytes(varPasswordByteArr) = parSrcPassword)
                    End If
                    If varPasswordOk = False Then Return enmFrkFileResult.encFrkFileResultErrorWrongPassword
                End If

                parSrcHeaderData = .ReadBytes(.ReadInt32)
                ' An empty block becomes Nothing, so callers test for Nothing and not for a length
                ' of 0.
                If parSrcHeaderData.Length = 0 Then parSrcHeaderData = Nothing

                ' Checked only after the password, so a wrong password on an empty series still
                ' reports the wrong password.
                If parSrcFileCount < 1 Then Return enmFrkFileResult.encFrkFileResultErrorNoFiles

                '* De informatie file staat vooraan en telt niet mee in het aantal.
                parFileCollection = New Collection
                ' 0 To parSrcFileCount runs count + 1 times: the information file first, then the
                ' included files. With a count of 2, three entries are read and stored at
                ' Collection indices 1, 2 and 3.
                For varFileIndex = 0 To parSrcFileCount
                    ' The name is an Int32 byte length followed by UTF-16 bytes, the same encoding
                    ' as prpFrkFileExtNameBytesGet.
                    varFileExtName = System.Text.Encoding.Unicode.GetString(.ReadBytes(.ReadInt32))
                    varFileNrStart = .ReadByte
                    varByteNrStart = .ReadInt64
                    varFileNrEinde = .ReadByte
                    varByteNrEinde = .ReadInt64
                    ' The file length is the Int64 that follows the end position, read inline as a
                    ' constructor argument.
                    varFileObject = New clsFrkFile("", varFileExtName, .ReadInt64, Nothing)
                    varFileObject.prpFrkFileNrStartSet = varFileNrStart
                    varFileObject.prpFrkByteNrStartSet = varByteNrStart
                    varFileObject.prpFrkFileNrEindeSet = varFileNrEinde
                    varFileObject.prpFrkByteNrEindeSet = varByteNrEinde
                    parFileCollection.Add(varFileObject)
                Next
            End With

            mtdFrkHeaderRead = enmFrkFileResult.encFrkFileResultOk
        Catch varException As EndOfStreamException
            ' A header that is cut short raises EndOfStreamException from ReadInt32, ReadInt64 or
            ' ReadByte. Fewer than 16 bytes for a Guid, or a negative length for ReadBytes, throws
            ' an argument exception instead and lands in the general Catch below.
            mtdFrkHeaderRead = enmFrkFileResult.encFrkFileResultErrorRead
        Catch
            mtdFrkHeaderRead = enmFrkFileResult.encFrkFileResultErrorUnknown
        Finally
            ' Runs on every exit from the Try, including the early Returns, so the file is closed
            ' each time.
            varBinaryReader.Close()
        End Try
    End Function

End Class
