Option Strict On
Option Explicit On 
Option Compare Binary

Imports System.Threading

''' <summary>
''' ComClass exposes this class to COM clients under these two GUIDs. Registered clients bind to
''' them, so they must not change while such clients exist.
''' </summary>
<Microsoft.VisualBasic.ComClass(clsZipFile.conZipFileIdClass, clsZipFile.conZipFileIdInterface)> _
Public Class clsZipFile
    '
    ' ====================================================================================================
    ' Name
    ' clsZipFile
    ' 
    ' Synopsis
    ' clsZipFile class for zipping
    ' ----------------------------------------------------------------------------------------------------
    '
    Friend Const conZipFileIdClass As String = "61A6749D-AF5C-47C0-B686-8B07A01681D3"
    ''' <summary>
    ''' The interface GUID must stay distinct from the class GUID above.
    ''' </summary>
    Friend Const conZipFileIdInterface As String = "110180F4-DD56-4A66-8CF3-781366A7F5CC"
    '
    ' ====================================================================================================
    ' private data
    '
    Private varZipObjectDyna As New CDZipNET ' The CDZipNet object below is a dll which is added as "References"
    ' The DLL "dznet.dll" is a MS-comp. dll for having a class activated in a dll (as is done below)
    Private varZupObjectDyna As New CDUnZipNET
    ''' <summary>
    ''' These flags are set from the status events. The loops in mtdZipFiles and mtdZupFiles check
    ''' them between files to stop the batch.
    ''' </summary>
    Private varZipCancel As Boolean
    Private varZupCancel As Boolean
    Private varZipZupResult As Boolean
    '
    ' ====================================================================================================
    ' public interface properties & methods
    '
    Public Event evtZipMajorStatus(ByVal parZipItemName As String, ByVal parZipPercentage As Integer, ByRef parZipCancel As Boolean)
    ''' <summary>
    ''' A handler cancels by setting parZipCancel to True. The minor event is also raised from the
    ''' library's progress callback while a file is being compressed.
    ''' </summary>
    Public Event evtZipMinorStatus(ByVal parZipItemName As String, ByVal parZipPercentage As Integer, ByRef parZipCancel As Boolean)

    ''' <summary>
    ''' encZipOverwriteNot leaves an existing target in place and skips that file. Message asks the
    ''' user. Silent deletes the target without asking.
    ''' </summary>
    Public Enum enmZipOverwrite
        encZipOverwriteNot = 0
        encZipOverwriteMessage = 1
        encZipOverwriteSilent = 2
    End Enum
    ''' <summary>
    ''' These values equal the MsgBoxResult values, so a MsgBox return can be cast directly to this
    ''' enum.
    ''' </summary>
    Private Enum enmZipResponse
        encZipResponseIdOk = 1
        encZipResponseIdCancel = 2
        encZipResponseIdAbort = 3
        encZipResponseIdRetry = 4
        encZipResponseIdIgnore = 5
        encZipResponseIdYes = 6
        encZipResponseIdNo = 7
    End Enum
    ''' <summary>
    ''' With Dyna, each library action runs on a new thread while the caller waits for it. With
    ''' Owner, the action runs on the calling thread.
    ''' </summary>
    Public Enum enmZipThreadControl As Short
        encZipThreadControlOwner = 0
        encZipThreadControlDyna = 1
    End Enum

    ''' <summary>
    ''' Each input file goes into its own archive, named after the input file without its extension.
    ''' For example, "C:\data\jan.txt" with parZipFolder "C:\out" and parZipExt ".zip" gives
    ''' "jan.zip" in C:\out. An error anywhere jumps to mtdZipFilesError and returns False.
    ''' </summary>
    Public Function mtdZipFiles(ByVal parZupFolderFileExtArray() As String, ByVal parZipPassword As String, ByVal parZipComment As String, ByVal parZipMsgBoxTitle As String, ByVal parZipThreadControl As enmZipThreadControl, ByVal parZipOverwrite As enmZipOverwrite, ByVal parZipFolder As String, ByVal parZipExt As String, ByRef parZipFolderFileExtArray() As String) As Boolean
        '
        ' ====================================================================================================
        ' Synopsis  --- Zip files from the parZupFolderFileExtArray(i) into the file as indicated by parZipFolder + "\" +
        '               parZupFolderFileExtArray(i) filename portion (excluding ext) + parZipExt for i = 1 to ...
        '
        ' Name      --- mtdZipFiles
        ' 
        ' Input parameters - 
        ' Names     Types          Assumable values                init. status    Description
        ' parZupFolderFileExtArray ARRAY OF String Anything                        The files to be zipped
        ' parZipPassword String    Anything                                        Password to be used to encrypt files
        ' parZipComment  String    Anything                                        Comment to be inserted at the beginning of the files
        ' parZipMsgBoxTitle String Anything                                        Title for any question from the method to the user
        ' parZipThreadCOntrol 
        '                enmZipThreadControl   what paart of the program creates the CDZipNet object
        ' parZipOverwrite
        '                enmZipOverwrite     How are conflicting zipfiles handled
        ' parZipFolder   String    Anything                                        zipfiles are written here with extension parZipExt
        ' parZipExt      String    Anything                                        extension for parZipFolder files
        '
        ' Output parameters -
        ' Names            Types          Assumable values                init. status    Description
        ' Return           Boolean        True|False              ---     True  = zip completed successfully
        '                                                                 False = File(s) not zipped
        ' parZipFolderFileExtArray ARRAY OF String ---                     zipfiles created with extension parZipExt
        '
        ' ====================================================================================================
        '
        Dim varMsgBoxStyle As Microsoft.VisualBasic.MsgBoxStyle
        Dim varZServicesDyna As Thread
        Dim varReturnCount As Integer
        Dim varFileCount As Integer

        Dim varFileName As String
        Dim varFileNameResult As Integer
        Dim varFileNameZip As String
        Dim varFileProcessed As Boolean
        Dim varZipResult As Boolean
        ' ====================================================================================================
        '
        varFileCount = 0
        varFileNameResult = 0
        varZipResult = True
        varFileProcessed = True
        '
        On Error GoTo mtdZipFilesError
        '
        If parZupFolderFileExtArray Is Nothing Then
            ' A Nothing list counts as success. The ByRef output array is not touched here, so it
            ' keeps whatever the caller passed in.
            mtdZipFiles = True
            Exit Function
        End If
        '
        varZipCancel = False
        ' The output lists only archives created by this call. It stays Nothing if none succeed.
        parZipFolderFileExtArray = Nothing
        '
        RaiseEvent evtZipMajorStatus("", 0, varZipCancel)
        RaiseEvent evtZipMinorStatus("", 0, varZipCancel)
        '
        varReturnCount = parZupFolderFileExtArray.GetLength(0)
        '
        Call modZipSupport.mtdZipAdjust(varZipObjectDyna)
        '
        With varZipObjectDyna
            '
            If parZipPassword <> "" Then
                ' Encryption is switched on only for a non-empty password. Otherwise EncryptFlag
                ' stays False, as mtdZipAdjust set it.
                .EncryptFlag = True
                .EncryptCode = clsMtdString.mtdStringChopTrailing(parZipPassword, 65)
            End If
            ' mtdZipAdjust cleared AddCommentFlag, so it must be set again after that reset.
            .AddCommentFlag = True
            .Comment = parZipComment
            ' Only the named file is stored, without its folder path or directory entries.
            .RecurseFlag = False
            .NoDirectoryNamesFlag = True
            .NoDirectoryEntriesFlag = True
            ' The handler is added per call and removed after the loop. Without the removal, the
            ' shared object would raise each status event once more on every later call.
            AddHandler .ZipMinorStatus, AddressOf mtdZipMinorStatus
            .MinorStatusFlag = True
            '
            For Each varFileName In parZupFolderFileExtArray
                '
                varFileCount = varFileCount + 1
                ' One file per archive: ItemList holds a single entry for every pass.
                .ItemList = clsMtdString.mtdStringQuotesAdd(varFileName)
                ' The archive name uses only the input file name, so two inputs with the same name
                ' in different folders target the same archive.
                varFileNameZip = clsMtdString.mtdStringCharEndWith(parZipFolder, "\") & IO.Path.GetFileNameWithoutExtension(varFileName) & parZipExt
                .ZIPFile = varFileNameZip
                ' The count starts at 1, so the last file reports varFileCount equal to
                ' varReturnCount.
                RaiseEvent evtZipMajorStatus(varFileName, clsMtdMath.mtdMathPercentage(varFileCount, varReturnCount), varZipCancel)
                ' Reset for each file, because the previous file may have been skipped.
                varFileProcessed = True
                '
                If clsMtdFile.mtdFileExtNameCheck(varFileNameZip) = clsMtdFile.enmFileExtName.encFileExtNameExists Then
                    ' This branch handles a target archive that the prompts report as already
                    ' existing.
                    Select Case parZipOverwrite
                        Case enmZipOverwrite.encZipOverwriteMessage
                            ' With one file only Yes/No is offered. With several, Cancel is added
                            ' so the remaining files can be stopped.
                            If parZupFolderFileExtArray.GetLength(0) = 1 Then
                                varMsgBoxStyle = MsgBoxStyle.YesNo
                            Else
                                varMsgBoxStyle = MsgBoxStyle.YesNoCancel
                            End If
                            ' The cast relies on enmZipResponse matching MsgBoxResult.
                            Select Case CType(MsgBox("Het bestand " & varFileNameZip & " bestaat al. Wilt u dit bestand overschrijven ?", varMsgBoxStyle, parZipMsgBoxTitle), enmZipResponse)
                                Case enmZipResponse.encZipResponseIdYes
                                    ' The old archive is removed before compressing. If deletion
                                    ' fails, only this file is skipped and the loop goes on.
                                    If clsMtdFile.mtdFileDelete(varFileNameZip) Then
                                        ' all OK; no code needed
                                    Else
                                        MsgBox("ssnZip.clsZipFile: Het bestand " & varFileNameZip & " is niet aangemaakt omdat het bestaande bestand niet verwijderd kon worden.", MsgBoxStyle.Information, parZipMsgBoxTitle)
                                        varFileProcessed = False
                                        varZipResult = False
                                    End If
                                ' Cancel ends the whole batch. Archives created so far remain
                                ' listed in the output.
                                Case enmZipResponse.encZipResponseIdCancel
                                    varZipResult = False
                                    Exit For
                                ' No skips this file but keeps the batch going. The overall result
                                ' becomes False.
                                Case Else
                                    varFileProcessed = False
                                    varZipResult = False
                                    ' do not zip this file
                            End Select
                        ' Silent mode deletes the existing archive without asking.
                        Case enmZipOverwrite.encZipOverwriteSilent
                            If clsMtdFile.mtdFileDelete(varFileNameZip) Then
                                ' all OK; no code needed
                            Else
                                MsgBox("ssnZip.clsZipFile: Het bestand " & varFileNameZip & " is niet aangemaakt omdat het bestaande bestand niet verwijderd kon worden.", vbInformation, parZipMsgBoxTitle)
                                varFileProcessed = False
                                varZipResult = False
                            End If
                        ' encZipOverwriteNot: an existing archive is never replaced.
                        Case Else
                            MsgBox("ssnZip.clsZipFile: Het bestand " & varFileNameZip & " is niet aangemaakt omdat het bestand al bestaat.", vbInformation, parZipMsgBoxTitle)
                            varFileProcessed = False
                            varZipResult = False
                    End Select
                End If
                '
                If varZipCancel Then
                    ' This catches a cancel set by evtZipMajorStatus for this file, before any
                    ' compression starts.
                    varZipResult = False
                    Exit For
                End If
                If varFileProcessed Then
                    ' BackgroundProcessFlag is False, so the action is synchronous and the worker
                    ' thread ends when compression ends.
                    If parZipThreadControl = enmZipThreadControl.encZipThreadControlDyna Then
                        varZServicesDyna = New Thread(AddressOf mtdZipFileStart)
                        ' This literal matches modZipSupport.conZipThreadName.
                        varZServicesDyna.Name = "FendaVel compressie"
                        varZServicesDyna.Start()
                        ' The caller is blocked here until the worker finishes. Join returns at
                        ' least once a second while the thread is alive.
                        Do While varZServicesDyna.IsAlive
                            varZServicesDyna.Join(1000)
                        Loop
                    Else
                        mtdZipFileStart()
                    End If
                    '
                    If varZipCancel Then
                        ' This cancel came from the minor status callback during compression.
                        varZipResult = False
                        Exit For
                    End If
                    '
                    If .ErrorCode = CDZipNET.ZIPRESPONSE.ZIP_NoFilesFound Then
                        ' The library found nothing to add for this input file. The result becomes
                        ' False, but later files are still processed.
                        MsgBox("ssnZip.clsZipFile: Het bestand " & varFileName & " kan niet gecomprimeerd worden.", vbInformation, parZipMsgBoxTitle)
                        varZipResult = False
                    ' Only ZIP_OK adds to the output, which grows by one per success. For example,
                    ' 3 inputs with the second failing give 2 entries, at index 0 and 1.
                    ElseIf .ErrorCode = CDZipNET.ZIPRESPONSE.ZIP_OK Then
                        ReDim Preserve parZipFolderFileExtArray(varFileNameResult)
                        parZipFolderFileExtArray(varFileNameResult) = varFileNameZip
                        varFileNameResult = varFileNameResult + 1
                    Else
                        MsgBox("ssnZip.clsZipFile: Het bestand " & varFileName & " kan niet gecomprimeerd worden.", vbInformation, parZipMsgBoxTitle)
                        varZipResult = False
                    End If
                End If
                '
            Next varFileName
            '
            RemoveHandler .ZipMinorStatus, AddressOf mtdZipMinorStatus
            '
        End With
        '
        mtdZipFiles = varZipResult
        '
        Exit Function
        '
mtdZipFilesError:
        '
        RemoveHandler varZipObjectDyna.ZipMinorStatus, AddressOf mtdZipMinorStatus
        mtdZipFiles = False
        '
    End Function
    ''' <summary>
    ''' Bridges the library's Integer cancel to the Boolean event. varCancel starts False on every
    ''' call, so a handler must set True each time it wants to cancel.
    ''' </summary>
    Private Sub mtdZipMinorStatus(ByVal parZipItemName As String, ByVal parZipPercentage As Integer, ByRef parZipCancel As Integer)
        '
        Dim varCancel As Boolean
        RaiseEvent evtZipMinorStatus(parZipItemName, parZipPercentage, varCancel)
        varZipCancel = varCancel
        ' CInt(True) is -1 and CInt(False) is 0.
        parZipCancel = CInt(varCancel)
        '
    End Sub
    ''' <summary>
    ''' Setting ActionDZ runs the compression. This is the thread entry in Dyna mode and a direct
    ''' call otherwise.
    ''' </summary>
    Private Sub mtdZipFileStart()
        '
        varZipObjectDyna.ActionDZ = CDZipNET.DZACTION.ZIP_FileToZip
        '
    End Sub
    ''' <summary>
    ''' Returns "" when no comment is read or when any exception occurs.
    ''' </summary>
    Public Function mtdZupCommentGet(ByVal parZipFolderFileExt As String, ByVal parZupThreadControl As enmZipThreadControl) As String
        '
        ' ====================================================================================================
        ' Synopsis  --- Returns the comment associated with zipfile parZipFolderFileExt
        '
        ' Name      --- mtdZupCommentGet
        ' 
        ' Input parameters - 
        ' Names         Type          Assumable values        init. status    Description
        ' parZipFolderFileExt String  "c:\dir1\zip.zip"                       zipfile from which you want the comment
        ' parZupThreadControl 
        '                enmZipThreadControl      what paart of the program creates the CDZipNet object
        '
        ' Output parameters -
        ' Names         Type          Assumable values        init. status    Description
        ' Return        String        Anything                ----            Comment associated with parZipFolderFileExt
        '
        ' ====================================================================================================
        '
        Dim varZServicesDyna As Thread
        '
        ' ====================================================================================================
        '
        Call modZipSupport.mtdZupAdjust(varZupObjectDyna)
        '
        Try
            With varZupObjectDyna
                .ZIPFile = parZipFolderFileExt
                If parZupThreadControl = enmZipThreadControl.encZipThreadControlDyna Then
                    varZServicesDyna = New Thread(AddressOf mtdZupCommentEntry)
                    varZServicesDyna.Name = "FendaVel decompressie"
                    varZServicesDyna.Start()
                    Do While varZServicesDyna.IsAlive
                        varZServicesDyna.Join(1000)
                    Loop
                Else
                    mtdZupCommentEntry()
                End If
                ' ReturnCount above zero means a comment was read into ReturnString.
                If .ReturnCount > 0 Then
                    mtdZupCommentGet = .ReturnString
                Else
                    mtdZupCommentGet = ""
                End If
            End With
        Catch
            mtdZupCommentGet = ""
        End Try
        '
    End Function
    Private Sub mtdZupCommentEntry()
        '
        With varZupObjectDyna
            ' GetCommentSize is issued before GetComment. ReturnString is read only after the
            ' second action.
            .ActionDZ = CDUnZipNET.DUZACTION.UNZ_GetCommentSize
            .ActionDZ = CDUnZipNET.DUZACTION.UNZ_GetComment
            '
        End With
        '
    End Sub
    ''' <summary>
    ''' Thread entry procedures cannot return a value, so the count is passed back through the field
    ''' varFileCount. The result is 0 on any exception.
    ''' </summary>
    Public Function mtdZupFileCountGet(ByVal parFileNameZip As String, ByVal parZipThreadControl As enmZipThreadControl) As Integer
        '
        ' ====================================================================================================
        ' Synopsis  --- return the number of files in a zipfile
        '
        ' Name      --- mtdZupFileCountGet
        ' 
        ' Input parameters - 
        ' Names         Type            Assumable values        init. status    Description
        ' parFileNameZip String         "c:\dir1\zip.zip"                       zipfile which you want to de filecount of
        ' parZipThreadControl 
        '                enmZipThreadControl      what paart of the program creates the CDZipNet object
        '
        ' Output parameters -
        ' Names         Type            Assumable values        init. status    Description
        ' Return        Integer         Anything                ----            number of files in the zipfile
        '
        ' ====================================================================================================
        '
        Dim varZServicesDyna As Thread
        '
        ' ====================================================================================================
        '
        Call modZipSupport.mtdZupAdjust(varZupObjectDyna)
        '
        Try
            With varZupObjectDyna
                .ZIPFile = parFileNameZip
                If parZipThreadControl = enmZipThreadControl.encZipThreadControlDyna Then
                    varZServicesDyna = New Thread(AddressOf mtdZupFileCountEntry)
                    varZServicesDyna.Name = "FendaVel decompressie"
                    varZServicesDyna.Start()
                    Do While varZServicesDyna.IsAlive
                        varZServicesDyna.Join(1000)
                    Loop
                Else
                    mtdZupFileCountEntry()
                End If
            End With
        Catch
            varFileCount = 0
        End Try
        mtdZupFileCountGet = varFileCount
        ' Cleared after reading, so the next call cannot return a stale count.
        varFileCount = 0
        '
    End Function
    Private Sub mtdZupFileCountEntry()
        '
        With varZupObjectDyna
            ' After UNZ_Open, ReturnCount holds the number of items in the archive.
            .ActionDZ = CDUnZipNET.DUZACTION.UNZ_Open
            varFileCount = .ReturnCount
        End With
        '
    End Sub
    ''' <summary>
    ''' Returns an array of (item count - 1, encZupFileInfoUBound) dimensions. It returns Nothing
    ''' for an empty archive or on an exception. The result is passed from the entry procedure
    ''' through the field varFileInfo.
    ''' </summary>
    Public Function mtdZupFileInfoGet(ByVal parFolderZipFileName As String, ByVal parZipThreadControl As enmZipThreadControl) As String(,)
        '
        ' ====================================================================================================
        ' Synopsis  --- get the file info for the files in a zipfile
        '
        ' Name      --- mtdZupFileInfoGet
        ' 
        ' Input parameters - 
        ' Names             Type            Assumable values        init. status    Description
        ' parFolderZipFileName 
        '                   String          anything                                filename of the zipfile
        ' parZipThreadControl 
        '                   enmZipThreadControl      what paart of the program creates the CDZipNet object
        '
        ' Output parameters -
        ' Names             Types           Assumable values        init. status    Description
        ' mtdZupFileInfoGet String(,)       ----                    ----            file info for the zipped files
        '                                                                           ARRAY(0..filecount-1, 0..4)
        '                                                                               indexes defined in enmZupFileInfoIndex enum
        '
        ' ====================================================================================================
        '
        Dim varZServicesDyna As Thread
        '
        ' ====================================================================================================
        '
        Call modZipSupport.mtdZupAdjust(varZupObjectDyna)
        '
        Try
            With varZupObjectDyna
                .ZIPFile = parFolderZipFileName
                If parZipThreadControl = enmZipThreadControl.encZipThreadControlDyna Then
                    varZServicesDyna = New Thread(AddressOf mtdZupFileInfoEntry)
                    varZServicesDyna.Name = "FendaVel decompressie"
                    varZServicesDyna.Start()
                    Do While varZServicesDyna.IsAlive
                        varZServicesDyna.Join(1000)
                    Loop
                Else
                    mtdZupFileInfoEntry()
                End If
            End With
        Catch
            varFileInfo = Nothing
        End Try
        mtdZupFileInfoGet = varFileInfo
        ' Reset after every call, so an empty archive leaves varFileInfo as Nothing.
        varFileInfo = Nothing
        '
    End Function
    Private Sub mtdZupFileInfoEntry()
        '
        Dim varFileIndex As Integer
        ' This local shadows the field varFileCount, so this procedure leaves the field unchanged.
        Dim varFileCount As Integer
        Dim varDate As String
        Dim varTime As String
        Dim varDataTime As String

        With varZupObjectDyna
            .ActionDZ = CDUnZipNET.DUZACTION.UNZ_Open
            varFileCount = .ReturnCount
            ' An empty archive exits before ReDim, so Nothing is returned.
            If varFileCount = 0 Then Exit Sub
            ReDim varFileInfo(varFileCount - 1, enmZupFileInfoIndex.encZupFileInfoUBound)
            For varFileIndex = 0 To varFileCount - 1
                ' UNZ_NextItem is issued before the fields are read, so the first pass after
                ' UNZ_Open fills row 0.
                .ActionDZ = CDUnZipNET.DUZACTION.UNZ_NextItem
                varFileInfo(varFileIndex, enmZupFileInfoIndex.encZupFileInfoFileExt) = .zi_FileName
                varDataTime = .zi_DateTimeEx
                clsMtdString.mtdStringDateTimeSplit(varDataTime, varDate, varTime)
                ' The date part is reordered from CC_YY_MM_DD to DD_MM_YY_YY with "/" as
                ' separator. The time part is appended unchanged.
                varDate = clsMtdString.mtdStringDateShuffle(varDate, "/", clsMtdString.enmDateShuffleFormat.encDataShuffleFormatYMD, clsMtdString.enmDateShuffleFormat.encDataShuffleFormatDMY)
                varFileInfo(varFileIndex, enmZupFileInfoIndex.encZupFileInfoDateTime) = varDate & " " & varTime
                ' "N0" formats with the current culture's group separator and no decimals. For
                ' example, 1234567 becomes "1,234,567" under en-US and "1.234.567" under nl-NL.
                ' The sizes are strings and must be parsed back by callers.
                varFileInfo(varFileIndex, enmZupFileInfoIndex.encZupFileInfoSizeZip) = .zi_cSize.ToString("N0")
                varFileInfo(varFileIndex, enmZupFileInfoIndex.encZupFileInfoSizeZup) = .zi_oSize.ToString("N0")
                varFileInfo(varFileIndex, enmZupFileInfoIndex.encZupFileInfoAttributes) = .zi_attr.ToString
            Next varFileIndex
        End With
        '
    End Sub
    Public Event evtZupMajorStatus(ByVal parZupFolderFileExtName As String, ByVal parZupPercentage As Integer, ByRef parZupCancel As Boolean)
    Public Event evtZupMinorStatus(ByVal parZupFileExtName As String, ByVal parZupPercentage As Integer, ByRef parZupCancel As Boolean)
    ''' <summary>
    ''' LBound and UBound alias the first and last columns. A new column needs encZupFileInfoUBound
    ''' raised, because the ReDim uses it.
    ''' </summary>
    Public Enum enmZupFileInfoIndex
        encZupFileInfoLBound = 0
        encZupFileInfoFileExt = 0
        encZupFileInfoDateTime = 1
        encZupFileInfoSizeZip = 2
        encZupFileInfoSizeZup = 3
        encZupFileInfoAttributes = 4
        encZupFileInfoUBound = 4
    End Enum

    ''' <summary>
    ''' Each archive is extracted into parZupFolder, and every item is renamed to one precomputed
    ''' path. A non-Nothing parZupFile is matched by position and needs at least as many entries as
    ''' there are archives. A shorter array raises an error, and the method returns False.
    ''' </summary>
    Public Function mtdZupFiles(ByVal parZipFolderFileExtArray() As String, ByVal parZupPassword As String, ByVal parZupMsgBoxTitle As String, ByVal parZupThreadControl As enmZipThreadControl, ByVal parZipOverwrite As enmZipOverwrite, ByVal parZupFolder As String, ByVal parZupFile() As String, ByVal parZupExt As String, ByRef parZupFolderFileExtArray() As String) As Boolean
        '
        ' ====================================================================================================
        ' Synopsis  --- for all zipfiles in 
        '               parZipFolderFileExtArray: paths the files and filenames (minus ext) in
        '                                         parZupFolderFileExtArray(i)
        '               parZupFile() = NOTHING :Zupped to dir parZupFolder with prefix filename of zipped file and
        '                                       appendix of " - teruggezet <yyyymmdd> <hhmmss>" and extension parZupExt
        '                                       of the zipfile
        '               parZupFile() = ANYTHING: Zupped to dir parZupFolder with name parZupFolder & "\" & parZupFile(at index
        '                                       of the parZipFolderFileExtArray(i) & parZupExt
        '
        ' Name      --- mtdZupFiles
        ' 
        ' Input parameters - 
        ' Names         Types           Assumable values                init. status    Description
        ' parZipFolderFileExtArray 
        '               ARRAY OF String Anything                                        the complete path of zipfiles, ":\dir1\zipfile.zip"
        ' parZupPassword String Anything                                                password to open the zipfiles
        ' parZupMsgBoxTitle String Anything                                             Title to be used in the question and error messages being issued
        ' parZupThreadControl 
        '               enmZipThreadControl            what paart of the program creates the CDZipNet object
        ' parZipOverwrite
        '               enmZipOverwrite                What do we do about conflicting zupfiles
        ' parZupFolder  String          anything                                        dir in which zupped files appear
        ' parZupFile()  ARRAY of String NOTHING or Anything                            array of names to be given to zupped files
        ' parZupExt     String          ".doc"                                          extension to be given to zupped files
        '
        ' Output parameters -
        ' Names         Types           Assumable values        init. status    Description
        ' Return        Boolean         True                    ----            zupping completed
        '                               False                   ----            zupping not completed
        ' parZupFolderFileExtArray
        '               ARRAY OF String Anything                ----            list of zupped files
        '
        ' ====================================================================================================
        '
        Dim varMsgBoxStyle As Microsoft.VisualBasic.MsgBoxStyle
        Dim varZServicesDyna As Thread
        Dim varReturnCount As Integer
        Dim varZipFolderFileExt As String

        Dim varFileNameIndex As Integer
        Dim varFileNameResult As Integer
        Dim varZupResult As Boolean
        Dim varFileProcessed As Boolean  ' for: does the file exist and if yes in combination with: what should zupping do with it ?
        ' =========================================================================================
        '
        varReturnCount = 0
        varFileNameIndex = 0
        varFileNameResult = 0
        varZupResult = True
        varFileProcessed = True
        '
        On Error GoTo mtdZupFilesError
        '
        If parZipFolderFileExtArray Is Nothing Then
            ' A Nothing list counts as success, and the ByRef output is left as passed.
            mtdZupFiles = True
            Exit Function
        End If
        '
        varZupCancel = False
        ' The output lists only files restored by this call.
        parZupFolderFileExtArray = Nothing
        '
        RaiseEvent evtZupMajorStatus("", 0, varZupCancel)
        RaiseEvent evtZupMinorStatus("", 0, varZupCancel)
        '
        varReturnCount = parZipFolderFileExtArray.GetLength(0)
        '
        Call modZipSupport.mtdZupAdjust(varZupObjectDyna)
        '
        With varZupObjectDyna
            '
            If parZupPassword <> "" Then
                ' Decryption is switched on only for a non-empty password.
                .DecryptFlag = True
                .DecryptCode = clsMtdString.mtdStringChopTrailing(parZupPassword, 65)
            End If
            .RecurseFlag = False
            .NoDirectoryItemsFlag = True ' do not create directories when unzipping files i.e. flatten the directory structure
            .NoDirectoryNamesFlag = True ' throw away the directory names when unzipping files i.e. flatten the directory structure
            AddHandler .UnZipMinorStatus, AddressOf mtdZupMinorStatus
            .MinorStatusFlag = True
            ' The rename callback redirects each extracted item to varZupFolderFileExt. That field
            ' must be set before the extraction starts.
            AddHandler .UnZipRenameCallback, AddressOf mtdZupFileRename
            .RenameCallbackFlag = True
            ' All items are extracted. Because every item is renamed to the same path, an archive
            ' with several items writes them all to one name.
            .Filespec = "*.*"
            .Destination = parZupFolder
            '
            For Each varZipFolderFileExt In parZipFolderFileExtArray
                '
                varFileNameIndex = varFileNameIndex + 1
                .ZIPFile = varZipFolderFileExt  ' as part of the object's AddHandler all items are being unzipped in the "destination" disregarding the directory names - besides that the items get renamed to "varZupFolderFileExt"
                If parZupFile Is Nothing Then
                    ' Without names, a timestamp is appended. An archive restored twice within the
                    ' same second gets the same name both times.
                    varZupFolderFileExt = clsMtdString.mtdStringCharEndWith(parZupFolder, "\") & IO.Path.GetFileNameWithoutExtension(varZipFolderFileExt) & " - teruggezet " & clsMtdString.mtdStringDateTime(Now, clsMtdString.enmDateTimeFormat.encDateTimeFormatYMDHMSEnkPnt) & parZupExt
                Else
                    ' varFileNameIndex is already incremented, so subtracting 1 gives the
                    ' archive's 0-based position.
                    varZupFolderFileExt = clsMtdString.mtdStringCharEndWith(parZupFolder, "\") & parZupFile(varFileNameIndex - 1) & parZupExt
                End If
                ' Unlike mtdZipFiles, the major status reports the destination path, not the
                ' source.
                RaiseEvent evtZupMajorStatus(varZupFolderFileExt, clsMtdMath.mtdMathPercentage(varFileNameIndex, varReturnCount), varZupCancel)
                varFileProcessed = True
                '

                If clsMtdFile.mtdFileExtNameCheck(varZupFolderFileExt) = clsMtdFile.enmFileExtName.encFileExtNameExists Then
                    Select Case parZipOverwrite
                        Case enmZipOverwrite.encZipOverwriteMessage
                            If parZipFolderFileExtArray.GetLength(0) = 1 Then
                                varMsgBoxStyle = MsgBoxStyle.YesNo
                            Else
                                varMsgBoxStyle = MsgBoxStyle.YesNoCancel
                            End If

                            Select Case CType(MsgBox("Het bestand " & varZupFolderFileExt & " bestaat al. Wilt u dit bestand overschrijven ?", varMsgBoxStyle, parZupMsgBoxTitle), enmZipResponse)
                                Case enmZipResponse.encZipResponseIdYes
                                    ' The existing file is deleted here, because mtdZupAdjust sets
                                    ' OverwriteFlag to False.
                                    If clsMtdFile.mtdFileDelete(varZupFolderFileExt) Then
                                        ' all OK; no code needed
                                    Else
                                        MsgBox("ssnZip.clsZipFile: Het bestand " & varZupFolderFileExt & " is niet teruggezet omdat het bestaande bestand niet verwijderd kon worden.", MsgBoxStyle.Information, parZupMsgBoxTitle)
                                        varFileProcessed = False
                                        varZupResult = False
                                    End If
                                ' Cancel stops the batch. Files restored so far stay listed in the
                                ' output.
                                Case enmZipResponse.encZipResponseIdCancel
                                    varZupResult = False
                                    Exit For
                                Case Else
                                    varFileProcessed = False
                                    varZupResult = False
                                    ' do not unzip this file
                            End Select
                        Case enmZipOverwrite.encZipOverwriteSilent
                            If clsMtdFile.mtdFileDelete(varZupFolderFileExt) Then
                                ' all OK; no code needed
                            Else
                                MsgBox("ssnZip.clsZipFile: Het bestand " & varZupFolderFileExt & " is niet teruggezet omdat het bestaande bestand niet verwijderd kon worden.", MsgBoxStyle.Information, parZupMsgBoxTitle)
                                varFileProcessed = False
                                varZupResult = False
                            End If
                        Case Else
                            MsgBox("ssnZip.clsZipFile: Het bestand " & varZupFolderFileExt & " is niet teruggezet omdat het bestand al bestaat.", vbInformation, parZupMsgBoxTitle)
                            varFileProcessed = False
                            varZupResult = False
                    End Select
                End If
                '
                If varZupCancel Then
                    ' This catches a cancel set by evtZupMajorStatus for this archive, before
                    ' extraction.
                    varZupResult = False
                    Exit For
                End If
                If varFileProcessed Then
                    If parZupThreadControl = enmZipThreadControl.encZipThreadControlDyna Then
                        varZServicesDyna = New Thread(AddressOf mtdZupFileEntry)
                        ' This literal matches modZipSupport.conZupThreadName.
                        varZServicesDyna.Name = "FendaVel decompressie"
                        varZServicesDyna.Start()
                        Do While varZServicesDyna.IsAlive
                            varZServicesDyna.Join(1000)
                        Loop
                    Else
                        mtdZupFileEntry()
                    End If
                    '
                    If varZupCancel Then
                        ' This cancel came from the minor status callback during extraction.
                        varZupResult = False
                        Exit For
                    End If
                    '
                    If .ErrorCode = CDUnZipNET.UNZIPRESPONSE.UNZ_BadPasswordSupplied Then
                        ' A wrong password skips this archive only. Later archives are still
                        ' tried.
                        MsgBox("ssnZip.clsZipFile: Het bestand " & varZupFolderFileExt & " is niet teruggezet omdat het juiste wachtwoord niet ingevuld is.", vbInformation, parZupMsgBoxTitle)
                        varZupResult = False
                    ElseIf .ErrorCode = CDUnZipNET.UNZIPRESPONSE.UNZ_Ok Then
                        ' Only UNZ_Ok adds to the output, so the output can be shorter than the
                        ' input.
                        ReDim Preserve parZupFolderFileExtArray(varFileNameResult)
                        parZupFolderFileExtArray(varFileNameResult) = varZupFolderFileExt
                        varFileNameResult = varFileNameResult + 1
                    Else
                        MsgBox("ssnZip.clsZipFile: Het bestand " & varZupFolderFileExt & " is niet teruggezet omdat er een fout opgetreden is.", vbInformation, parZupMsgBoxTitle)
                        varZupResult = False
                    End If
                End If
                '
            Next varZipFolderFileExt
            '
            RemoveHandler .UnZipMinorStatus, AddressOf mtdZupMinorStatus
            ' Both handlers are removed so later calls on the shared object do not raise
            ' duplicates.
            RemoveHandler .UnZipRenameCallback, AddressOf mtdZupFileRename
            '
        End With
        '
        mtdZupFiles = varZupResult
        '
        Exit Function
        '
mtdZupFilesError:
        '
        RemoveHandler varZupObjectDyna.UnZipMinorStatus, AddressOf mtdZupMinorStatus
        RemoveHandler varZupObjectDyna.UnZipRenameCallback, AddressOf mtdZupFileRename
        mtdZupFiles = False
        '
    End Function
    Private Sub mtdZupMinorStatus(ByVal parZupItemName As String, ByVal parZupPercentage As Integer, ByRef parZupCancel As Integer)
        '
        Dim varCancel As Boolean
        ' The leading "Extracting:" word is dropped and the text trimmed before forwarding.
        RaiseEvent evtZupMinorStatus(Trim(clsMtdString.mtdStringWordsDeleteLeading(parZupItemName, "Extracting:")), parZupPercentage, varCancel)
        varZupCancel = varCancel
        parZupCancel = CInt(varCancel)
        '
    End Sub
    ''' <summary>
    ''' The callback replaces the library's proposed path with the precomputed destination. Date,
    ''' time and attributes are not assigned, so the stored values are kept.
    ''' </summary>
    Private Sub mtdZupFileRename(ByRef parZupFolderFileExt As String, ByRef parZupFileDate As UInt32, ByRef parZupFileTime As UInt32, ByRef parZupFileAttributes As UInt32, ByVal parZupFolderFileExtDyna As String, ByRef parReturnValue As Integer)
        '
        parZupFolderFileExt = Me.varZupFolderFileExt
        parReturnValue = 0
        '
    End Sub
    Private Sub mtdZupFileEntry()
        '
        varZupObjectDyna.ActionDZ = CDUnZipNET.DUZACTION.UNZ_ExtractItems
        '
    End Sub
    ''' <summary>
    ''' Column 0 of the info array (encZupFileInfoFileExt) is copied into a one-dimensional array.
    ''' Nothing in gives Nothing out, including for an empty archive.
    ''' </summary>
    Public Shared Function mtdZupFileInfoToFileExtArray(ByVal parZupFileInfo(,) As String) As String()
        '
        Dim varZipIndex As Integer
        Dim varReturnArray() As String
        Dim varReturnUpperBound As Integer

        If parZupFileInfo Is Nothing Then
            mtdZupFileInfoToFileExtArray = Nothing
        Else
            varReturnUpperBound = parZupFileInfo.GetUpperBound(0)
            ReDim varReturnArray(varReturnUpperBound)
            For varZipIndex = 0 To varReturnUpperBound
                varReturnArray(varZipIndex) = parZupFileInfo(varZipIndex, 0)
            Next varZipIndex
            mtdZupFileInfoToFileExtArray = varReturnArray
        End If
        '
    End Function
    ''' <summary>
    ''' These fields carry results between worker-thread entry procedures and their callers. Calls
    ''' on one instance share them and the library objects, so the calls must not overlap.
    ''' </summary>
    Private varFileCount As Integer
    Private varZupFolderFileExt As String
    Private varFileInfo(,) As String
End Class
