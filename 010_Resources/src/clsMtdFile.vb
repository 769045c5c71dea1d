' Builds, deletes, measures and checks files, and moves a batch of files onto removable disks, one
' file per disk. The name helpers combine clsMtdFolder.mtdFolderNameGet with System.IO.Path pieces
' to insert or strip a postfix before the extension. mtdFilesMoveToRemovableDisk uses that postfix
' to name each moved file, asks clsMtdDrive about readiness and emptiness, and calls
' clsMtdFolder.mtdFoldersDeleteAll to wipe a disk. The delete and size helpers come as single-path
' and array overloads, and each array form loops over the single-path form. Failures mostly become
' False, 0, an empty string or an error enum value rather than exceptions.
Imports System.IO

Public Class clsMtdFile

  ''' <summary>
  ''' Unlike conFolderCharsNotAllowed, this set includes the backslash and colon path characters and
  ''' leaves out the apostrophe.
  ''' </summary>
  Public Const conFileCharsNotAllowed As String = "/\:[]`!""|<>*?"


  ''' <summary>
  ''' The values are not contiguous: Error is 0, Missing is 1, Exists is 4 and ExistsNot is 5.
  ''' </summary>
  Public Enum enmFileExtName
    encFileExtNameError
    encFileExtNameMissing
    encFileExtNameExists = 4
    encFileExtNameExistsNot
  End Enum

  Public Shared Function mtdFileNameFullGet( _
                            ByVal parFileNameShort As String) _
                            As String
    ' this program requires imports System.IO

    If parFileNameShort = "" Then
      Return ""
    End If

    ' FileInfo resolves a relative name against the process's current directory, so the result
    ' depends on that directory at call time.
    Dim fi As New FileInfo(parFileNameShort)

    Return fi.FullName

  End Function

  ''' <summary>
  ''' Inserts the postfix between base name and extension, keeping the folder. For example,
  ''' "C:\tmp\data.zip" with " Bestand1" gives "C:\tmp\data Bestand1.zip".
  ''' </summary>
  Public Shared Function mtdFileNamePostFixInsert( _
                            ByVal parFolderFileExtName As String, _
                            ByVal parPostFix As String) _
                            As String

    Return clsMtdFolder.mtdFolderNameGet(parFolderFileExtName) & _
              Path.GetFileNameWithoutExtension(parFolderFileExtName) & _
              parPostFix & _
              Path.GetExtension(parFolderFileExtName)
  End Function


  Public Shared Function mtdFileNamePostFixDelete( _
                            ByVal parFolderFileExtName As String, _
                            ByVal parPostFix As String) _
                            As String


    Try
      Dim strFileNameWithOutExtension As String
      strFileNameWithOutExtension = Path.GetFileNameWithoutExtension(parFolderFileExtName)

      ' InStrRev returns the 1-based start of the last occurrence, and subtracting one gives
      ' Remove its 0-based index. For "Report Bestand2" with " Bestand2", InStrRev gives 7, index
      ' 6, leaving "Report". When the postfix is absent, the index becomes -1, Remove throws, and
      ' the catch returns the input unchanged.
      strFileNameWithOutExtension = strFileNameWithOutExtension.Remove( _
                              InStrRev(strFileNameWithOutExtension, _
                                       parPostFix, -1, CompareMethod.Binary) - 1, _
                              parPostFix.Length)

      Return clsMtdFolder.mtdFolderNameGet(parFolderFileExtName) & _
                strFileNameWithOutExtension & _
                Path.GetExtension(parFolderFileExtName)

    Catch
      Return parFolderFileExtName
    End Try


  End Function

  Public Shared Function mtdFileDelete( _
                            ByVal parFolderFileExt As String) _
                            As Boolean
    Try
      ' An empty path or a file that does not exist counts as success, so the method reports
      ' whether the file is gone, not whether it deleted something.
      If parFolderFileExt = "" Then
        Return True
      End If

      Dim fi As New FileInfo(parFolderFileExt)
      If Not fi.Exists Then
        Return True
      End If
      ' Resetting attributes to Normal clears read-only and similar flags that would otherwise
      ' block Delete.
      fi.Attributes = FileAttributes.Normal
      fi.Delete()
      Return True
    Catch
      Return False
    End Try
  End Function

  Public Shared Function mtdFileDelete( _
                            ByVal parFolderFileExtArray() As String) _
                            As Boolean


    Dim strFolderFileExt As String
    Dim blnFilesDeletedOk As Boolean = True
    Try
      If parFolderFileExtArray Is Nothing Then
        Return True
      End If
      ' Keeps going after a failed delete so that every file is tried; one failure makes the
      ' overall result False.
      For Each strFolderFileExt In parFolderFileExtArray
        If Not mtdFileDelete(strFolderFileExt) Then
          blnFilesDeletedOk = False
        End If
      Next
      Return blnFilesDeletedOk
    Catch
      Return False
    End Try

  End Function

  ''' <summary>
  ''' Deletes only the files directly inside the folder, not its subfolders. The Boolean is never
  ''' read; it only selects this overload over the single-file one. A missing folder makes GetFiles
  ''' throw to the caller, because only the individual deletes are guarded.
  ''' </summary>
  Public Shared Function mtdFileDelete(ByVal parFolderName As String, _
                                       ByVal parNotUsed As Boolean) As Boolean

    Dim fi As FileInfo
    Dim fis() As FileInfo
    Dim blnFilesDeletedOk As Boolean = True
    Dim di As New DirectoryInfo(parFolderName)

    fis = di.GetFiles()
    If fis.GetLength(0) > 0 Then
      For Each fi In fis
        Try
          fi.Attributes = FileAttributes.Normal
          fi.Delete()
        Catch
          blnFilesDeletedOk = False
        End Try
      Next
    End If

    Return blnFilesDeletedOk

  End Function

  ''' <summary>
  ''' Raised with the destination path just before each file is moved, so a listener learns the name
  ''' before the move happens.
  ''' </summary>
  Public Shared Event evtFilesMoveToRemovableDisk(ByVal parFolderFileExt As String)

  ''' <summary>
  ''' Chooses whether the source files are deleted or kept when a move is abandoned part way.
  ''' </summary>
  Enum enmFilesMoveAbort
    encFilesMoveAbortKeep
    encFilesMoveAbortDelete
  End Enum

  ''' <summary>
  ''' Moves each listed file to a removable disk, one disk per file, all on the drive of
  ''' parFolderFileExt. For each file the user is prompted repeatedly for disk N until a usable disk
  ''' is accepted. Cancel, a missing source file or a failed move stops the run with False and, for
  ''' encFilesMoveAbortDelete, deletes every listed source file, including those still waiting.
  ''' Returns True only when every file was moved.
  ''' </summary>
  Public Shared Function mtdFilesMoveToRemovableDisk( _
                            ByVal parMsgBoxTitle As String, _
                            ByVal parFolderFileExtArray() As String, _
                            ByVal parFolderFileExt As String, _
                            ByVal parFilesMoveAbort As enmFilesMoveAbort) _
                            As Boolean

    Dim blnDriveReady As Boolean
    Dim strDriveLetter As String = ""
    Dim strDriveLetterAndColonRoot As String
    Dim strFolderFileExt As String
    Dim strFolderFileExtMoved As String
    Dim blnSkipDisk As Boolean
    Dim blnDriveNotEmpty As Boolean
    Dim intFileIndex As Integer = 0
    Dim flpRemovableDisk() As FileInfo
    Dim flp As FileInfo
    Dim dil As DirectoryInfo
    Dim fllRemovableDiskfiles() As FileInfo

    If parFolderFileExtArray Is Nothing Then
      Return False
    End If
    ' intFileIndex stays fixed while the Do loop retries the same disk; it advances only when the
    ' next file starts.
    For Each strFolderFileExt In parFolderFileExtArray

      ' increment file index, so that we exactly know how many files 
      ' would be stored on removable disks together 
      intFileIndex = intFileIndex + 1

      ' Loop until compacteer disk is accepted.
      Do
        blnSkipDisk = False
        blnDriveNotEmpty = False

        ' Wait for insertion of disk
        Select Case MsgBox("Plaats disk " & intFileIndex & " in de drive", _
                           MsgBoxStyle.OkCancel, parMsgBoxTitle)
          Case MsgBoxResult.Cancel
            If parFilesMoveAbort = enmFilesMoveAbort.encFilesMoveAbortDelete Then
              mtdFileDelete(parFolderFileExtArray)
            End If
            Return False
        End Select

        'Retrieve the drive letter
        clsMtdDrive.mtdDriveInfoGet(parFolderFileExt, _
                                    strDriveLetter, _
                                    clsMtdDrive.enmDriveType.encDriveTypeUnknownType, _
                                    Nothing, _
                                    blnDriveReady, 0, 0)
        strDriveLetterAndColonRoot = strDriveLetter & ":\"

        ' Check if drive is not ready
        If Not blnDriveReady Then
          ' Skipping repeats the Do loop, so the same disk number is asked for again.
          blnSkipDisk = True
        End If

        ' Only if skip of disk is not true
        ' and if drive is not empty, clean drive or skip disk.
        If _
            Not blnSkipDisk AndAlso _
            Not clsMtdDrive.mtdDriveEmpty(parFolderFileExt) _
            Then

          ' set drive not empty, ie drive contains files
          blnDriveNotEmpty = True

          ' create directory info on removable drive root
          dil = New DirectoryInfo(strDriveLetterAndColonRoot)

          ' retrieve files on removable drive root
          fllRemovableDiskfiles = dil.Root.GetFiles("*.*")

          ' if removable drive contains only one file
          ' and array of files compacted to removable drive is not nothing.
          ' that is the case after first file should be compacted to the disk
          If _
              fllRemovableDiskfiles.GetLength(0) = 1 _
              AndAlso Not flpRemovableDisk Is Nothing _
              Then
            '
            ' the removable drive only contains one file.
            ' check the file on the drive roottowards
            ' all the files that could have been compacted to it already.
            ' if the file on the drive root, is a file that has been compacted
            ' to the drive roottowards from the array of files to be compacted
            ' then this drive contains data that is created by this program.
            For Each flp In flpRemovableDisk
              If flp.Name = fllRemovableDiskfiles(0).Name Then
                If flp.CreationTime = fllRemovableDiskfiles(0).CreationTime Then
                  MsgBox("De disk bevat gegevens die er zojuist opgezet zijn. " & _
                         "Verwijder de disk.", _
                         MsgBoxStyle.OkOnly, parMsgBoxTitle)
                  ' Clearing blnDriveNotEmpty stops the wipe prompt, so the disk written just
                  ' before cannot be erased by mistake.
                  blnDriveNotEmpty = False
                  blnSkipDisk = True
                  Exit For
                End If
              End If
            Next
          End If

        End If

        ' drives not empty
        If blnDriveNotEmpty Then
          Select Case MsgBox("Deze disk bevat gegevens, " & _
                           "wilt u de disk leeg maken ?", _
                           MsgBoxStyle.YesNoCancel, parMsgBoxTitle)

            Case MsgBoxResult.Cancel
              If parFilesMoveAbort = enmFilesMoveAbort.encFilesMoveAbortDelete Then
                mtdFileDelete(parFolderFileExtArray)
              End If
              Return False

            Case MsgBoxResult.No
              blnSkipDisk = True
              Exit Select

            Case MsgBoxResult.Yes
              If Not clsMtdFolder.mtdFoldersDeleteAll(strDriveLetterAndColonRoot) Then
                MsgBox("Het is niet gelukt om de disk leeg te maken. " & _
                       "Verwijder de disk.", _
                       MsgBoxStyle.OkOnly, parMsgBoxTitle)
                blnSkipDisk = True
              Else
                ' After a successful wipe, the disk is used at once for the current file.
                blnSkipDisk = False
              End If

            Case Else
              Exit Select
          End Select
        End If

        If Not blnSkipDisk Then
          ' The array grows to intFileIndex elements; a retry for the same file overwrites the
          ' same slot, keeping one entry per file.
          ReDim Preserve flpRemovableDisk(intFileIndex - 1)
          flpRemovableDisk(intFileIndex - 1) = New FileInfo(strFolderFileExt)
          If flpRemovableDisk(intFileIndex - 1).Exists Then
            Try
              'Verplaats het bestand van de harde schijf naar het verwisselbare medium
              'en controleer of het verplaatste bestand bestaat.
              strFolderFileExtMoved = mtdFileNamePostFixInsert(parFolderFileExt, " Bestand" & intFileIndex)
              RaiseEvent evtFilesMoveToRemovableDisk(strFolderFileExtMoved)
              flpRemovableDisk(intFileIndex - 1).MoveTo(strFolderFileExtMoved)
              ' Refresh reloads the cached properties so that the later name and creation-time
              ' comparison sees the file on the disk.
              flpRemovableDisk(intFileIndex - 1).Refresh()
            Catch
              If parFilesMoveAbort = enmFilesMoveAbort.encFilesMoveAbortDelete Then
                mtdFileDelete(parFolderFileExtArray)
              End If
              Return False
            End Try
          Else
            If parFilesMoveAbort = enmFilesMoveAbort.encFilesMoveAbortDelete Then
              mtdFileDelete(parFolderFileExtArray)
            End If
            Return False
          End If
        End If
      Loop Until Not blnSkipDisk

    Next
    Return True

  End Function


  Public Shared Function mtdFileSizeGet( _
                            ByVal parFolderFileExt As String) _
                            As Long

    Try
      If parFolderFileExt = "" Then
        Return 0
      End If

      Dim fi As New FileInfo(parFolderFileExt)
      ' A file that does not exist falls through to the function's default return value, 0.
      If fi.Exists Then
        Return fi.Length
      End If

    Catch
      Return 0
    End Try
  End Function

  Public Shared Function mtdFileSizeGet( _
                            ByVal parFolderFileExtArray() As String) _
                            As Long

    Dim strFolderFileExt As String
    Dim lngFileSize As Long = 0
    Try
      If parFolderFileExtArray Is Nothing Then
        Return 0
      End If
      For Each strFolderFileExt In parFolderFileExtArray
        ' Missing or unreadable entries add 0, so the total covers only the files that can be
        ' read.
        lngFileSize = lngFileSize + mtdFileSizeGet(strFolderFileExt)
      Next
      Return lngFileSize
    Catch
      Return 0
    End Try
  End Function

  Public Shared Function mtdFileExtNameCheck( _
                            ByVal parFolderFileExtName As String _
                            ) As enmFileExtName

    Try
      ' check on file
      If parFolderFileExtName = "" Then
        Return clsMtdFile.enmFileExtName.encFileExtNameMissing
      End If

      Dim fif As New FileInfo(parFolderFileExtName)
      If fif.Exists Then
        Return clsMtdFile.enmFileExtName.encFileExtNameExists
      End If
      Return clsMtdFile.enmFileExtName.encFileExtNameExistsNot

    Catch
      Return clsMtdFile.enmFileExtName.encFileExtNameError
    End Try
  End Function

  Public Shared Function mtdFileNameOnlyGet( _
                            ByVal parFolder As String _
                            ) As String

    Dim fln() As FileInfo
    Try
      Dim dii As New DirectoryInfo(parFolder)
      fln = dii.GetFiles("*.*")
      ' Returns a full path only when the folder directly holds exactly one file; no files,
      ' several files or an error all give "".
      If fln.GetLength(0) = 1 Then
        Return fln(0).FullName
      End If
      Return ""

    Catch
      Return ""
    End Try
  End Function


  Public Shared Function mtdFileNameRootGet( _
                            ByVal parFolderFileExt As String _
                            ) As String

    ' Joins the path root, passed through mtdStringCharEndWith with a backslash, to the bare file
    ' name, dropping every folder in between.
    Return clsMtdString.mtdStringCharEndWith(System.IO.Path.GetPathRoot(parFolderFileExt), "\") & _
            System.IO.Path.GetFileName(parFolderFileExt)
  End Function

  Public Shared Function mtdFileFileNameGet( _
                            ByVal parFolderFileExtName As String) _
                            As String
    Dim fso As DorbeRel.Scripting.FileSystemObject = New DorbeRel.Scripting.FileSystemObjectClass()
    Return fso.GetBaseName(parFolderFileExtName)
  End Function

  Public Shared Function mtdFileExtNameGet( _
                            ByVal parFolderFileExtName As String) _
                            As String
    Dim fso As DorbeRel.Scripting.FileSystemObject = New DorbeRel.Scripting.FileSystemObjectClass()
    ' GetExtensionName returns the extension without its dot, so a dot is prefixed.
    Return "." & fso.GetExtensionName(parFolderFileExtName)
  End Function

End Class
