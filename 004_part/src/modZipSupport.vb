Option Strict On
Option Explicit On 

''' <summary>
''' Both Adjust methods bring a shared library object back to fixed defaults before each operation.
''' </summary>
Module modZipSupport
    '
    ' ====================================================================================================
    ' Name
    '   modZipSupport
    ' 
    ' Synopsis
    '       modZipSupport module for ssnZip.
    '
    ' ====================================================================================================
    '
    Public Const conZipThreadName As String = "FendaVel compressie"
    ''' <summary>
    ''' clsZipFile names its worker threads with the same literals as these constants.
    ''' </summary>
    Public Const conZupThreadName As String = "FendaVel decompressie"
    '
    ' ====================================================================================================
    ' Public Method  Public data
    '
    Public Sub mtdZipAdjust(ByVal parZipObjectDyna As CDZipNET)

        ' This clears AddCommentFlag, EncryptFlag and ItemList. Callers set comment, encryption
        ' and items again after this call.
        With parZipObjectDyna
            .AddCommentFlag = False
            .AfterDateFlag = False
            ' With AllQuiet and QuietFlag on, the library shows no dialogs, and callers check
            ' ErrorCode after each action.
            .AllQuiet = True
            ' BackgroundFlag processes the zip/Unzip in a background thread, when specified as true.
            ' the only properties you can check in this call are:
            ' ActionCompleted
            ' ItemsCompleted
            ' BytesCompleted - the unzip of all files
            ' FileInArchiveBytesCompleted the unzip of the current file
            ' ErrorCode
            ' Otherwise you are not sure that the action is completed
            .BackgroundProcessFlag = False
            .CompressionFactor = 5
            .DiagnosticFlag = False
            .DosifyFlag = False
            .EncryptFlag = False
            ' ExcludefollowingFlag determines if the following only is excluded or included
            .ExcludeFollowingFlag = False
            ' FixFlag if specified as true, wil make a corrupt zipfile usable again --> reconstructs a bad
            ' .central header and protects the last zip sector.
            .FixFlag = False
            ' FixFlagHarder if specified as true, will recover files from a corrupt zipfile.
            .FixHarderFlag = False
            .IncludeFollowing = ""
            ' the IncludeOnlyFollowingFlag determines if the following includes only the following or excludes them
            .IncludeOnlyFollowingFlag = False
            ' LargeZIPFileFlag indicates that you intend to generate a zip file with a total size greater than 2 Gigabytes.
            .LargeZIPFilesFlag = False '-> this option is not needed i.e. this class is not used for large zipfiles
            ' MajorStatusFlag indicates that you would like activity on files wich are being zipped.
            .MajorStatusFlag = False
            .MessageCallbackFlag = False
            ' MinorStatusFlag indicates that you would like activity on the contents of the zip file
            .MinorStatusFlag = False
            ' No multi-volume: every archive is written as a single file.
            .MultiVolumeControl = CDZipNET.MULTIVOLCONTROL.Zip_NoVolumes
            ' PathForTemp Flag is set to indicate that you want to specify where the temporary files that are used in building zip files are kept.
            .PathForTempFlag = False
            ' Setting QuietFlag = TRUE indicates that the SDK should not produce any messages.
            .QuietFlag = True  ' --> true, no screen output; not needed for multi-threaded applications
            ' All sub-options are cleared.
            .ZipSubOptions = CType(0, CDZipNET.ZIPSUBOPTION)
            .ItemList = ""
        End With

    End Sub

    Public Sub mtdZupAdjust(ByVal parZupObjectDyna As CDUnZipNET)
        '
        ' ====================================================================================================
        ' Synopsis  ---
        '
        ' Name      --- mtdZupAdjust
        ' 
        ' Input parameters - 
        ' Names               Type            Assumable values    init. status    Description
        ' parZupObjectDyna    CDUnZipNet      ClassCreatsInstance                          ~
        '
        ' Output parameters -
        ' Names               Type            Assumable values    init. status    Description
        ' ----------          ----            ----------------    ----            ---------------------
        '
        ' ====================================================================================================
        '
        With parZupObjectDyna
            '.CheckForDamagedZipFlag, the best way to describe this property is that this method checks the Central Header and
            '.compares the ValueAdded information to the pointers in the Central header.  If ALL these match, we assume that the 
            '.archive has not been damaged.  FOR NOW - NO CheckForDamagedZipFlag-TEST
            .BackgroundProcessFlag = False
            ' The library does not overwrite existing files. mtdZupFiles deletes existing targets
            ' itself before extracting.
            .OverwriteFlag = False
            ' Setting QuietFlag = TRUE indicates that the SDK should not produce any messages.
            .QuietFlag = True '(with message screens off, and no renamecallbackflag the method keeps asking "overwrite -> yes/no" !!)

        End With
    End Sub
    '
End Module
