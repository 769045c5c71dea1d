' Locates a folder named Fendavel at the root of the ready fixed drives, optionally with its
' Administraties subfolder. It also judges whether a given file can be read or written and turns
' that into a recommended action. The read and write probes really open the file and map each
' exception to a result value, passing a Dutch message back through an optional ByRef string.
' mtdCheckFileAndFolder combines three things: the canRead and canWrite answers of
' clsUserFileAccessRights, whether the file lies under Program Files, and these probes. The mtdVB
' instance methods only forward to the shared methods so that COM clients can reach them.
Option Strict Off
Option Explicit On

<ComClass(clsFileFolderTools.conDlgIdClass, clsFileFolderTools.conDlgIdInterface)> Public Class clsFileFolderTools

    ''' <summary>
    ''' These GUIDs give the COM class and its interface their identity, so changing them gives the
    ''' class a new identity for COM clients.
    ''' </summary>
    Friend Const conDlgIdClass As String = "0B8B448D-2E4F-4eea-8570-BEFB58DA1D09"
    Friend Const conDlgIdInterface As String = "BCD30711-19E4-4a0c-AFED-EFF357E9F785"

    ''' <summary>
    ''' ComClass types need a public parameterless constructor so that COM clients can create them.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The probes start from encGoed. Otherwise they return encGeenRecht on
    ''' UnauthorizedAccessException, encLockedByProces on any remaining IOException, and
    ''' encOnbekendeReden for a missing folder, a missing file on read, or any other exception.
    ''' </summary>
    Enum enmLeesSchrijfTestResultaat
        encNone
        encGoed
        encGeenRecht
        encLockedByProces
        encOnbekendeReden
    End Enum

    ''' <summary>
    ''' The numbers are fixed explicitly because COM callers receive the action as an integer.
    ''' </summary>
    Enum enmRecommendedAction
        encUseAsIs = 0
        encMoveBeforeUse = 1
        encCopyBeforeUse = 2
        encMoveFromProgramFilesBeforeUse = 3
        encCopyFromProgramFilesBeforeUse = 4
        encCantBeUsed = 5
        encMissingFile = 6
        encBlockedByProgram = 7
        encUseAsIsORBlockedByProgram = 8
    End Enum

    Public Function mtdVBFendavelFolderFind() As String
        Return mtdFendavelFolderFind()
    End Function

    Public Function mtdVBFendavelAdminiFolderFind() As String
        Return mtdFendavelFolderFind(True)
    End Function

    ''' <summary>
    ''' Drives are visited in the order FileSystem.Drives returns them, and the first acceptable
    ''' match wins. A name without wildcards matches only a folder with exactly that name. With
    ''' parGetAdminSubFolder, a Fendavel folder that lacks Administraties is passed over and the
    ''' search continues on the next drive.
    ''' </summary>
    Public Shared Function mtdFendavelFolderFind(Optional ByVal parGetAdminSubFolder As Boolean = False) As String
        ' zoeken naar \Fendavel (en eventueel \Fendavel\Administraties) in de root van de vaste schijven

        Dim myDir As System.IO.DirectoryInfo
        Dim myDirs() As System.IO.DirectoryInfo
        Dim retval As String = ""

        ' Loop around the drives on the machine
        For Each myDrive As System.IO.DriveInfo In Microsoft.VisualBasic.FileIO.FileSystem.Drives
            ' Process only ready hard drives
            If (myDrive.DriveType = System.IO.DriveType.Fixed) AndAlso (myDrive.IsReady) Then


                ' mogelijke locaties
                For Each myDir In myDrive.RootDirectory.GetDirectories("Fendavel", System.IO.SearchOption.TopDirectoryOnly)


                    ' Read-only folders are rejected. The Directory attribute test guards that the
                    ' entry really is a folder.
                    If myDir.Exists _
                         AndAlso Not (((myDir.Attributes And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly) Or _
                                      ((myDir.Attributes And System.IO.FileAttributes.Directory) <> System.IO.FileAttributes.Directory) _
                                     ) _
                            Then

                        If parGetAdminSubFolder Then
                            myDirs = myDir.GetDirectories("Administraties")
                            ' Without wildcards GetDirectories returns at most one entry, so
                            ' Length = 1 means the subfolder exists.
                            If myDirs.Length = 1 Then
                                retval = myDirs(0).FullName
                                Exit For
                            End If
                        Else
                            retval = myDir.FullName
                            Exit For
                        End If
                    End If


                Next

            End If

            ' Exit For in the inner loop leaves only the folder loop, so this line stops the drive
            ' loop once a result is set.
            If retval <> "" Then Exit For
        Next

        ' Returns an empty string when no drive holds a suitable folder.
        Return retval
    End Function

    ''' <summary>
    ''' Collapses the result to True only for encGoed, and drops the message.
    ''' </summary>
    Public Function mtdVBTryFileAndFolderMayWrite(ByVal parFilename As String) As Boolean
        Return mtdTryFileAndFolderCanWrite(parFilename) = enmLeesSchrijfTestResultaat.encGoed
    End Function

    ''' <summary>
    ''' DirectoryNotFoundException derives from IOException, so it must be caught first; otherwise a
    ''' missing folder would be reported as locked. On success parErrorMelding is left as the caller
    ''' passed it.
    ''' </summary>
    Public Shared Function mtdTryFileAndFolderCanWrite(ByVal parFilename As String, Optional ByRef parErrorMelding As String = "") As enmLeesSchrijfTestResultaat
        Dim retval As enmLeesSchrijfTestResultaat = enmLeesSchrijfTestResultaat.encGoed
        Dim myFileHandle As System.IO.FileStream = Nothing
        ' Existence is recorded before the open so that Finally deletes only a file this probe
        ' created itself.
        Dim myFileExisted As Boolean = System.IO.File.Exists(parFilename)

        Try
            ' OpenWrite creates the file when it does not exist and does not truncate an existing
            ' one, so on an existing file only the open is tested. A file created here is removed
            ' again afterwards.
            myFileHandle = System.IO.File.OpenWrite(parFilename)
        Catch ex As System.UnauthorizedAccessException
            parErrorMelding = "Onvoldoende rechten."
            retval = enmLeesSchrijfTestResultaat.encGeenRecht
        Catch ex As System.IO.DirectoryNotFoundException
            parErrorMelding = ex.Message
            retval = enmLeesSchrijfTestResultaat.encOnbekendeReden
        Catch ex As System.IO.IOException
            ' Any IOException not caught above, such as a sharing violation, is reported as locked
            ' by another program.
            parErrorMelding = "Geblokeeerd door een ander programma"
            retval = enmLeesSchrijfTestResultaat.encLockedByProces
        Catch ex As Exception
            parErrorMelding = ex.Message
            retval = enmLeesSchrijfTestResultaat.encOnbekendeReden
        Finally
            If Not (myFileHandle Is Nothing) Then
                myFileHandle.Close()
                ' Reached only when the open succeeded, because the handle stays Nothing on every
                ' exception.
                If Not myFileExisted Then System.IO.File.Delete(parFilename)
            End If
        End Try

        Return retval
    End Function

    Public Function mtdVBTryFileAndFolderMayRead(ByVal parFilename As String) As Boolean
        Return mtdTryFileAndFolderCanRead(parFilename) = enmLeesSchrijfTestResultaat.encGoed
    End Function

    ''' <summary>
    ''' FileNotFoundException and DirectoryNotFoundException both derive from IOException, so they
    ''' are caught first to keep a missing file from counting as locked.
    ''' </summary>
    Public Shared Function mtdTryFileAndFolderCanRead(ByVal parFilename As String, Optional ByRef parErrorMelding As String = "") As enmLeesSchrijfTestResultaat
        Dim retval As enmLeesSchrijfTestResultaat = enmLeesSchrijfTestResultaat.encGoed
        Dim myFileHandle As System.IO.FileStream = Nothing

        Try
            myFileHandle = System.IO.File.OpenRead(parFilename)
        Catch ex As System.UnauthorizedAccessException
            parErrorMelding = "Onvoldoende rechten."
            retval = enmLeesSchrijfTestResultaat.encGeenRecht
        Catch ex As System.IO.DirectoryNotFoundException
            parErrorMelding = ex.Message
            retval = enmLeesSchrijfTestResultaat.encOnbekendeReden
        Catch ex As System.IO.FileNotFoundException
            parErrorMelding = ex.Message
            retval = enmLeesSchrijfTestResultaat.encOnbekendeReden
        Catch ex As System.IO.IOException
            parErrorMelding = "Geblokeeerd door een ander programma"
            retval = enmLeesSchrijfTestResultaat.encLockedByProces
        Catch ex As Exception
            parErrorMelding = ex.Message
            retval = enmLeesSchrijfTestResultaat.encOnbekendeReden
        Finally
            If Not (myFileHandle Is Nothing) Then myFileHandle.Close()
        End Try
        Return retval
    End Function

    Public Function mtdVBCheckFileAndFolder(ByVal parFilename As String, ByRef parFoutMelding As String) As enmRecommendedAction
        Return mtdCheckFileAndFolder(parFilename, parFoutMelding)
    End Function

    ''' <summary>
    ''' The checks run in this order: existence, location under Program Files, the ACL answers
    ''' confirmed by a write probe, then separate read and write probes. Each case returns at the
    ''' first decisive result. For example, a file under Program Files that opens for writing gives
    ''' encMoveFromProgramFilesBeforeUse even when the ACL check allows everything.
    ''' </summary>
    Public Shared Function mtdCheckFileAndFolder(ByVal parFilename As String, ByRef parFoutMelding As String) As enmRecommendedAction
        ' wat is de optimale actie voor dit bestand?
        Dim retval As enmRecommendedAction
        ' Each probe keeps its own message so that locked or unknown results pass on that probe's
        ' text.
        Dim myFoutMeldingRead As String = ""
        Dim myFoutMeldingWrite As String = ""

        ' eerst kijken of de file bestaat.
        If Not System.IO.File.Exists(parFilename) Then Return enmRecommendedAction.encMissingFile

        ' The ACL answers only decide whether the combined branch below runs. When either is
        ' False, the code falls through to the separate READ and WRITE probes.
        Dim myCanRead As Boolean, myCanWrite As Boolean
        Dim myChecker As New clsUserFileAccessRights(parFilename)
        myCanRead = myChecker.canRead()
        myCanWrite = myChecker.canWrite()

        ' nu wat info over de folder, en de lokatie.
        Dim myInfo As New System.IO.FileInfo(parFilename)
        ' The empty-path guard matters because Contains("") is always True. Matching is a
        ' lower-cased substring test, so a folder under "Program Files (x86)" also counts, since
        ' it contains "program files".
        If Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) <> "" AndAlso myInfo.DirectoryName.ToLower.Contains(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles).ToLower) Then
            If mtdTryFileAndFolderCanWrite(parFilename, myFoutMeldingWrite) = enmLeesSchrijfTestResultaat.encGoed Then
                parFoutMelding = "Ongeschikte lokatie"
                Return enmRecommendedAction.encMoveFromProgramFilesBeforeUse
            ElseIf mtdTryFileAndFolderCanRead(parFilename, myFoutMeldingRead) = enmLeesSchrijfTestResultaat.encGoed Then
                parFoutMelding = "Ongeschikte lokatie"
                Return enmRecommendedAction.encCopyFromProgramFilesBeforeUse
            Else
                parFoutMelding = "Ongeschikte lokatie en Geen toegang"
                Return enmRecommendedAction.encCantBeUsed
            End If
        Else
            ' er is read en write rechten
            If myCanRead AndAlso myCanWrite Then
                ' The real write probe overrules the ACL answer, so a file the ACL permits can
                ' still come back locked or denied.
                Select Case mtdTryFileAndFolderCanWrite(parFilename, myFoutMeldingWrite)
                    Case enmLeesSchrijfTestResultaat.encGoed
                        parFoutMelding = "Geen problemen"
                        Return enmRecommendedAction.encUseAsIs

                    Case enmLeesSchrijfTestResultaat.encLockedByProces
                        parFoutMelding = myFoutMeldingWrite
                        Return enmRecommendedAction.encUseAsIsORBlockedByProgram

                    Case enmLeesSchrijfTestResultaat.encGeenRecht
                        If mtdTryFileAndFolderCanRead(parFilename, myFoutMeldingRead) = enmLeesSchrijfTestResultaat.encGoed Then
                            parFoutMelding = "Geen toegang, Het bestand mag niet geschreven worden."
                            Return enmRecommendedAction.encCopyBeforeUse
                        Else
                            parFoutMelding = "Geen toegang, Het bestand mag niet gelezen worden."
                            Return enmRecommendedAction.encCantBeUsed
                        End If

                    ' Covers encOnbekendeReden and any other value.
                    Case Else
                        ' An unknown write failure leads to a move recommendation, as below.
                        parFoutMelding = myFoutMeldingWrite
                        Return enmRecommendedAction.encMoveBeforeUse

                End Select
            End If
        End If

        ' READ
        Select Case mtdTryFileAndFolderCanRead(parFilename, myFoutMeldingRead)
            ' Only a readable file continues to the write probe; the three failure results return
            ' at once.
            Case enmLeesSchrijfTestResultaat.encGoed
                ' readrights OK

            Case enmLeesSchrijfTestResultaat.encGeenRecht
                parFoutMelding = "Onvoldoende rechten"
                Return enmRecommendedAction.encCantBeUsed
            Case enmLeesSchrijfTestResultaat.encLockedByProces
                parFoutMelding = myFoutMeldingRead
                Return enmRecommendedAction.encUseAsIsORBlockedByProgram
            Case enmLeesSchrijfTestResultaat.encOnbekendeReden
                parFoutMelding = myFoutMeldingRead
                Return enmRecommendedAction.encCantBeUsed
        End Select

        ' WRITE
        Select Case mtdTryFileAndFolderCanWrite(parFilename, myFoutMeldingWrite)
            Case enmLeesSchrijfTestResultaat.encGoed
                parFoutMelding = "Geen problemen"
                Return enmRecommendedAction.encUseAsIs

            ' The file can be read but not written, so a copy is recommended.
            Case enmLeesSchrijfTestResultaat.encGeenRecht
                parFoutMelding = "Onvoldoende recten"
                Return enmRecommendedAction.encCopyBeforeUse
            Case enmLeesSchrijfTestResultaat.encLockedByProces
                ' controleren of er een programma is dat er gebruik van maakt.
                parFoutMelding = myFoutMeldingWrite
                Return enmRecommendedAction.encUseAsIsORBlockedByProgram
            Case enmLeesSchrijfTestResultaat.encOnbekendeReden
                parFoutMelding = myFoutMeldingWrite
                Return enmRecommendedAction.encMoveBeforeUse

        End Select

        ' Reached only when the write probe returns a value not listed above. retval is never
        ' assigned, so it holds its default, 0, which is encUseAsIs.
        Return retval
    End Function


End Class
