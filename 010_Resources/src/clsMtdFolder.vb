' Finds, checks and empties folders. Candidate folders from the registry or from callers are
' normalised to a trailing backslash and accepted only when they exist on disk, with a default
' folder as fallback. mtdFoldersDeleteAll refuses any drive that clsMtdDrive does not report as
' removable and ready, then empties the folder depth-first through its private recursive helper.
' The helper uses clsMtdFile.mtdFileDelete for the files at each level.
Imports System.IO

Public Class clsMtdFolder

  ''' <summary>
  ''' Differs from the file set: the backslash and colon are allowed here, because a folder value is
  ''' a path, and the apostrophe is excluded.
  ''' </summary>
  Public Const conFolderCharsNotAllowed As String = "/[]`!'""|<>*?"

  Public Shared Function mtdFolderExist( _
                            ByVal parFolderName As String _
                            ) As Boolean

    ' An empty name counts as not existing without touching the file system.
    If parFolderName = "" Then
      Return False
    End If

    Dim tst As DirectoryInfo = New DirectoryInfo(parFolderName)
    Return tst.Exists
  End Function

  ''' <summary>
  ''' Tries the folder stored under the current-user registry value first, then the default folder.
  ''' Each candidate gets a trailing backslash and is returned only when it exists; with neither
  ''' usable the result is "".
  ''' </summary>
  Public Shared Function mtdFolderNameFromRegistryGet( _
                            ByVal parRegistryPreFolder As String, _
                            ByVal parRegistryFolder As String, _
                            ByVal parRegistryKey As String, _
                            ByVal parDefaultFolder As String) _
                            As String

    Dim strFolderCheck As String

    ' check for registry key
    If parRegistryKey <> "" Then

      ' get folder from registry
      strFolderCheck = clsMtdRegistry.mtdRegistryValueGet( _
                                      clsMtdRegistry.enmBaseRegistryKey.encCUR_USER, _
                                      parRegistryPreFolder, _
                                      parRegistryFolder, _
                                      parRegistryKey, _
                                      "")
      ' check for value
      If strFolderCheck <> "" Then

        ' add back slash
        strFolderCheck = clsMtdString.mtdStringCharEndWith(strFolderCheck, "\")

        ' return folder check when existing
        If mtdFolderExist(strFolderCheck) Then
          Return strFolderCheck
        End If
      End If
    End If


    ' check for default folder
    If parDefaultFolder <> "" Then

      ' add back slash
      parDefaultFolder = clsMtdString.mtdStringCharEndWith(parDefaultFolder, "\")

      ' return folder check when existing
      If mtdFolderExist(parDefaultFolder) Then
        Return parDefaultFolder
      End If
    End If

    Return ""
  End Function

  ''' <summary>
  ''' Looks up a component's CLSID under two registered class names in turn. It then reads that
  ''' CLSID's InprocServer32 default value, a library path, and returns the library's folder. Any
  ''' failure, including the deliberate throws, falls back to the default folder, or to "".
  ''' </summary>
  Public Shared Function mtdFolderNameFendaVelLibrariesGet( _
                            ByVal parDefaultFolder As String _
                            ) As String

    Try
      Dim strFendaVelCLSID As String

      ' get primary clsid from registry
      strFendaVelCLSID = clsMtdRegistry.mtdRegistryValueGet( _
                                              clsMtdRegistry.enmBaseRegistryKey.encCLASSES_ROOT, _
                                              "", _
                                              "FendaVelManager.clsMngrSupport\Clsid\", _
                                              Nothing, _
                                              "")
      ' test for a value retrieved
      If strFendaVelCLSID = "" Then
        ' try secondary clsid from registry
        strFendaVelCLSID = clsMtdRegistry.mtdRegistryValueGet( _
                                                clsMtdRegistry.enmBaseRegistryKey.encCLASSES_ROOT, _
                                                "", _
                                                "ssManager.clsMngrSupport\Clsid\", _
                                                Nothing, _
                                                "")
        ' test for a value retrieved
        If strFendaVelCLSID = "" Then
          ' no value retrieved, so key is missing, therefor raise an exception
          Throw New Exception()
        End If
      End If

      ' retrieve library info
      Dim strFendaVelPath As String
      Dim strFendaVelFolder As String

      ' get install path from registry
      strFendaVelPath = clsMtdRegistry.mtdRegistryValueGet( _
                                        clsMtdRegistry.enmBaseRegistryKey.encCLASSES_ROOT, _
                                        "", _
                                        "CLSID\" & strFendaVelCLSID & "\InprocServer32\", _
                                        Nothing, _
                                        "")
      ' mtdFolderNameGet strips the file name from the library path and keeps its folder with a
      ' trailing backslash.
      strFendaVelFolder = mtdFolderNameGet(strFendaVelPath)

      ' test if libraries exist
      If mtdFolderExist(strFendaVelFolder) Then
        Return strFendaVelFolder
      End If

      ' libraries folder is missing, therefor raise an exception
      Throw (New Exception())

    Catch
      If mtdFolderExist(parDefaultFolder) Then
        Return clsMtdString.mtdStringCharEndWith(parDefaultFolder, "\")
      End If
      Return ""
    End Try
  End Function

  ''' <summary>
  ''' Resolves the name to a full path, relative to the current directory, then keeps the directory
  ''' with a trailing backslash. For example, "C:\tmp\data.zip" gives "C:\tmp\".
  ''' </summary>
  Public Shared Function mtdFolderNameGet( _
                            ByVal parFolderFileExtName As String) _
                            As String
    Dim strFolderFileExtName As String
    If parFolderFileExtName = "" Then
      Return ""
    End If
    strFolderFileExtName = clsMtdFile.mtdFileNameFullGet(parFolderFileExtName)
    Return clsMtdString.mtdStringCharEndWith(System.IO.Path.GetDirectoryName(strFolderFileExtName), "\")
  End Function

  ''' <summary>
  ''' Guard in front of the recursive delete: it proceeds only for a drive reported as removable and
  ''' ready, and turns any exception from the recursion into False.
  ''' </summary>
  Public Shared Function mtdFoldersDeleteAll(ByVal parFolderName As String) As Boolean

    Dim blnDriveReady As Boolean
    Dim blnDriveRemovable As Boolean
    Try
      'Retrieve the drive letter
      If clsMtdDrive.mtdDriveInfoGet(parFolderName, _
                                     Nothing, _
                                     clsMtdDrive.enmDriveType.encDriveTypeUnknownType, _
                                     blnDriveRemovable, _
                                     blnDriveReady, 0, 0) = False Then

        Return False
      End If


      ' Check if drive is not removable or not ready
      If blnDriveRemovable = False Or blnDriveReady = False Then
        Return False
      End If

      Return mtdFoldersDeleteAllRcr(parFolderName)

    Catch
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Depth-first: subfolders are emptied and removed before this folder's files and then the folder
  ''' itself, because DirectoryInfo.Delete without recursion needs an empty folder. Failures
  ''' accumulate into the result rather than stopping the walk.
  ''' </summary>
  Private Shared Function mtdFoldersDeleteAllRcr(ByVal parFolderName As String) As Boolean

    Dim blnFoldersDeletedOk As Boolean = True
    Dim dii As DirectoryInfo = New DirectoryInfo(parFolderName)

    Dim dis() As DirectoryInfo = dii.GetDirectories()

    If dis.GetLength(0) > 0 Then
      Dim di As DirectoryInfo
      For Each di In dis
        If mtdFoldersDeleteAllRcr(di.FullName) = False Then
          blnFoldersDeletedOk = False
        End If
      Next
    End If


    clsMtdFile.mtdFileDelete(dii.FullName, True)
    ' Refresh reloads the cached state after the deletes, before the attributes are changed and
    ' the folder is removed.
    dii.Refresh()
    Try
      ' A drive root has no parent, so the root is emptied but never deleted itself.
      If dii.Parent IsNot Nothing Then
        dii.Attributes = FileAttributes.Normal
        dii.Delete()
      End If
    Catch
      blnFoldersDeletedOk = False
    End Try
    Return blnFoldersDeletedOk

  End Function

End Class
