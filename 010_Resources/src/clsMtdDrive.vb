' Reads drive facts for a path through the scripting FileSystemObject and uses them to decide
' whether a removable disk may be wiped. mtdDriveInfoGet resolves a path to its drive and reports
' letter, type, removability, readiness and space. mtdDriveEmpty and mtdDriveHasOneFileOnly look
' only at the drive root. mtdDriveDelete chains these checks in a fixed order, asks the user, and
' hands the wipe to clsMtdFolder.mtdFoldersDeleteAll. The query methods catch their own errors and
' report failure through their return value.
Imports System.IO
Imports Microsoft
Imports DorbeRel.Scripting


Public Class clsMtdDrive

  ''' <summary>
  ''' Members take the implicit values 0 to 5 in declaration order. The cast in mtdDriveInfoGet
  ''' depends on this order matching the Drive object's numeric type codes, where 1 is removable.
  ''' </summary>
  Enum enmDriveType
    encDriveTypeUnknownType
    encDriveTypeRemovable
    encDriveTypeFixed
    encDriveTypeRemote
    encDriveTypeCDRom
    encDriveTypeRamDisk
  End Enum


  ''' <summary>
  ''' Full form: resolves the drive of any path on it and fills every ByRef output. Returns True
  ''' even for a drive that is not ready, so callers must test parDriveReady separately from the
  ''' return value.
  ''' </summary>
  Public Shared Function mtdDriveInfoGet( _
                    ByVal parFolderName As String, _
                    ByRef parDriveLetter As String, _
                    ByRef parDriveType As enmDriveType, _
                    ByRef parDriveRemovable As Boolean, _
                    ByRef parDriveReady As Boolean, _
                    ByRef parDriveSpaceFree As Long, _
                    ByRef parDriveSpaceDisk As Long) _
                    As Boolean

    Try
      ' Sizes are zeroed first so that a drive that is not ready, or a failure part way through,
      ' leaves them at 0 rather than at the caller's old values.
      parDriveSpaceFree = 0
      parDriveSpaceDisk = 0

      Dim fso As DorbeRel.Scripting.FileSystemObject = New DorbeRel.Scripting.FileSystemObjectClass()
      ' GetDriveName keeps only the drive part of the path, for example "E:\backup\data.zip" gives
      ' "E:", which GetDrive then opens.
      Dim drivename As String = fso.GetDriveName(parFolderName)
      Dim drv As DorbeRel.Scripting.Drive = fso.GetDrive(drivename)
      With drv
        parDriveLetter = .DriveLetter
        parDriveType = CType(.DriveType, enmDriveType)
        ' Tests the raw type code rather than the enum; code 1 is the same value as
        ' encDriveTypeRemovable.
        parDriveRemovable = (.DriveType = 1)
        parDriveReady = .IsReady
        ' Free and total space are read only from a ready drive. An empty removable drive
        ' therefore still returns True, with both sizes 0.
        If parDriveReady Then
          parDriveSpaceFree = clsMtdConv.mtdConvToLong(.FreeSpace)
          parDriveSpaceDisk = clsMtdConv.mtdConvToLong(.TotalSize)
        End If
      End With

      Return True

    Catch
      ' On failure every output except parDriveLetter is reset; the letter keeps whatever value
      ' the caller passed in.
      parDriveRemovable = False
      parDriveReady = False
      parDriveSpaceFree = 0
      parDriveSpaceDisk = 0
      parDriveType = enmDriveType.encDriveTypeUnknownType
      Return False
    End Try
  End Function


  ''' <summary>
  ''' Light form with optional outputs that reads no readiness or space. A call with the seven
  ''' arguments of the full form binds to the overload above instead.
  ''' </summary>
  Public Shared Function mtdDriveInfoGet( _
                          ByVal parFolderName As String, _
                          Optional ByRef parDriveLetter As String = "", _
                          Optional ByRef parDriveType As enmDriveType = enmDriveType.encDriveTypeUnknownType, _
                          Optional ByRef parDriveRemovable As Boolean = False) _
                          As Boolean

    Try
      Dim fso As DorbeRel.Scripting.FileSystemObject = New DorbeRel.Scripting.FileSystemObjectClass()
      Dim drivename As String = fso.GetDriveName(parFolderName)
      Dim drv As DorbeRel.Scripting.Drive = fso.GetDrive(drivename)
      With drv
        parDriveLetter = .DriveLetter
        parDriveType = CType(.DriveType, enmDriveType)
        parDriveRemovable = (.DriveType = 1)
      End With

      Return True

    Catch
      parDriveRemovable = False
      parDriveType = enmDriveType.encDriveTypeUnknownType
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Inspects the root of the drive that holds the path, not the path itself; "E:\sub" examines
  ''' "E:\". Any exception yields False, so an unreadable drive counts as not empty.
  ''' </summary>
  Public Shared Function mtdDriveEmpty( _
                          ByVal parDriveName As String) _
                          As Boolean
    Try
      Dim dir As DirectoryInfo = New DirectoryInfo(parDriveName)
      If dir.Root.GetDirectories.GetLength(0) > 0 Then
        Return False
      End If
      If dir.Root.GetFiles.GetLength(0) > 0 Then
        Return False
      End If
      Return True
    Catch
      Return False
    End Try
  End Function

  ''' <summary>
  ''' True only when the drive root has no subfolders and exactly one file. Errors give False.
  ''' </summary>
  Public Shared Function mtdDriveHasOneFileOnly( _
                            ByVal parDriveName As String) _
                            As Boolean
    Try
      Dim dir As DirectoryInfo = New DirectoryInfo(parDriveName)
      If dir.Root.GetDirectories.GetLength(0) > 0 Then
        Return False
      End If
      If dir.Root.GetFiles.GetLength(0) = 1 Then
        Return True
      End If
      Return False
    Catch
      Return False
    End Try
  End Function

  Enum enmDriveDelete
    encDriveDeleteAbortFixed
    encDriveDeleteAbortNotReady
    encDriveDeleteCancel
    encDriveDeleteDiskOther
    encDriveDeleteOk
  End Enum

  ''' <summary>
  ''' Checks run in this order: info lookup failure, then not removable, then not ready, then
  ''' already empty. Only a removable, ready, non-empty disk leads to the question to the user.
  ''' </summary>
  Public Shared Function mtdDriveDelete( _
                            ByVal parFolderFileExt As String, _
                            ByVal parMsgBoxTitle As String) _
                            As enmDriveDelete

    Dim dri As String = ""
    Dim fol As String = parFolderFileExt
    Dim dnr As Boolean
    Dim drr As Boolean
    Dim dtp As clsMtdDrive.enmDriveType = clsMtdDrive.enmDriveType.encDriveTypeUnknownType
    Dim dsf As Long = 0
    Dim dsd As Long = 0

    ' The outputs bind by position: drr receives the removable flag and dnr receives readiness.
    If Not clsMtdDrive.mtdDriveInfoGet(fol, dri, dtp, drr, dnr, dsf, dsd) Then
      Return enmDriveDelete.encDriveDeleteAbortNotReady
    End If
    ' Turns a letter such as "E" into the root path "E:\" used for the wipe.
    Dim drp As String = dri & ":\"

    If Not drr Then
      Return enmDriveDelete.encDriveDeleteAbortFixed
    End If

    If Not dnr Then
      Return enmDriveDelete.encDriveDeleteAbortNotReady
    End If

    ' mtdDriveEmpty receives the original path and resolves its root itself.
    If clsMtdDrive.mtdDriveEmpty(parFolderFileExt) Then
      Return enmDriveDelete.encDriveDeleteOk
    End If

    Select Case MsgBox("De disk in drive " & dri & " bevat gegevens, " & _
                       "wilt u deze disk leeg maken ?", _
                       MsgBoxStyle.YesNoCancel, parMsgBoxTitle)

      Case MsgBoxResult.Cancel
        Return enmDriveDelete.encDriveDeleteCancel

      Case MsgBoxResult.No
        ' No means the user keeps this disk's data, so the caller is told to use another disk.
        Return enmDriveDelete.encDriveDeleteDiskOther

      Case MsgBoxResult.Yes
        ' mtdFoldersDeleteAll repeats the removable and ready checks before deleting anything on
        ' the drive.
        If Not clsMtdFolder.mtdFoldersDeleteAll(drp) Then
          MsgBox("Het is niet gelukt om de disk in drive " & dri & " leeg te maken. " & _
                 "Verwijder de disk.", MsgBoxStyle.OkOnly, parMsgBoxTitle)
          Return enmDriveDelete.encDriveDeleteDiskOther
        Else
          Return enmDriveDelete.encDriveDeleteOk
        End If
    End Select

  End Function

End Class
