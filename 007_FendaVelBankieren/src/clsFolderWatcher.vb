''' <summary>
''' Watches one statement folder and feeds its files to the accounts of the owning
''' clsBankRekeningen. The constructor creates the folder if it is absent, hooks the
''' FileSystemWatcher events, starts raising them and then scans the files already present. Created
''' or changed files that still exist go to mtdFileAddedOrChanged. That method opens the file once
''' and offers it to each registered account in turn, until one detects a readable statement type
''' and reads it. Dispose unhooks the handlers and releases the watcher.
''' </summary>
Friend Class clsFolderWatcher
    Implements IDisposable
    Private varFolder As String
    Private varFileSystemWatcher As New System.IO.FileSystemWatcher
    Private varParent As clsBankRekeningen
    Private varSuspended As Boolean
    ''' <summary>
    ''' Collects file paths that arrive while varSuspended is True, instead of reading those files
    ''' at that moment.
    ''' </summary>
    Private varSuspedFilenameBuffer As New Collection
    Private disposedValue As Boolean ' To detect redundant calls

    Friend Sub New(ByVal parFolder As String, ByVal parParent As clsBankRekeningen)
        varFolder = parFolder
        varParent = parParent
        Dim varDirectory As New System.IO.DirectoryInfo(parFolder)
        If Not varDirectory.Exists Then varDirectory.Create()
        ' FullName gives the watcher an absolute path even when parFolder was given as a relative
        ' path.
        varFileSystemWatcher.Path = varDirectory.FullName
        AddHandler varFileSystemWatcher.Changed, AddressOf mtdOnChanged
        AddHandler varFileSystemWatcher.Created, AddressOf mtdOnChanged
        AddHandler varFileSystemWatcher.Deleted, AddressOf mtdOnChanged
        AddHandler varFileSystemWatcher.Error, AddressOf mtdOnError
        ' Events are switched on before the existing files are scanned, so a file written during
        ' the scan can also arrive through mtdOnChanged.
        varFileSystemWatcher.EnableRaisingEvents = True
        'kijken of er bestanden staan in folder, dan alvast proberen in te lezen
        Dim varFiles() As IO.FileInfo = varDirectory.GetFiles()
        For Each varFileInfo In varFiles
            ' mtdCheckFile filters the files, and only the FileIsIn result leads to reading.
            Select Case mtdCheckFile(varFileInfo)
                Case modUtils.enmFileCheckResults.FileIsIn
                    mtdFileAddedOrChanged(varFileInfo.FullName)
                Case Else
            End Select
        Next
    End Sub

    Friend ReadOnly Property prpFolder() As String
        Get
            Return varFolder
        End Get
    End Property

    ''' <summary>
    ''' A watcher error, such as an internal buffer overflow, is rethrown from the event handler
    ''' rather than handled here.
    ''' </summary>
    Private Sub mtdOnError(source As Object, e As System.IO.ErrorEventArgs)
        Throw e.GetException()
    End Sub

    Private Sub mtdOnChanged(ByVal source As Object, ByVal e As System.IO.FileSystemEventArgs)

        Dim varLogFile As Boolean = False
        Dim varFileName As String = e.FullPath
        ' Checked once up front because Changed and Created events can arrive for a file that has
        ' already been removed or moved away.
        Dim varFileExists As Boolean = System.IO.File.Exists(varFileName)
        Dim varChangeType As String
        ' varChangeType only builds a description; whether the file is read depends solely on
        ' varLogFile and varFileExists.
        If e.ChangeType = IO.WatcherChangeTypes.Deleted Then
            varChangeType = "verwijderd"
        Else
            Select Case e.ChangeType
                Case IO.WatcherChangeTypes.Changed
                    varChangeType = "gewijzigd"
                    varLogFile = True
                Case IO.WatcherChangeTypes.Created
                    varChangeType = "aangemaakt"
                    varLogFile = True
                Case Else
                    varChangeType = "iets anders dan gewijzigd/aangemaakt/verwijderd"
            End Select
            If Not varFileExists Then varChangeType &= " (maar bestand bestaat niet meer)"
        End If

        ' Only Created and Changed events for a file that still exists lead to reading, so Deleted
        ' events end here.
        If varLogFile AndAlso varFileExists Then mtdFileAddedOrChanged(varFileName)

    End Sub

    Private Sub mtdFileAddedOrChanged(ByVal parAfschriftenFolderFileExt As String)
        ' While suspended, the path is only buffered and the file is not opened.
        If varSuspended Then
            varSuspedFilenameBuffer.Add(parAfschriftenFolderFileExt)
        Else
            Dim varFileStream As System.IO.FileStream 'Buffered
            ' When mtdOpenFile returns Nothing, the file is skipped for now; a later Changed event
            ' for it runs this path again.
            varFileStream = mtdOpenFile(parAfschriftenFolderFileExt)
            If Not varFileStream Is Nothing Then
                Using varFileStream
                    Dim varAfschriftBestandType As clsBankRekening.enmAfschriftBestandType
                    ' Every account runs type detection on the same open stream. The four
                    ' none/unknown results mean the file is not for that account, so the next
                    ' account is tried. The first readable type is read, and Exit Sub stops the
                    ' search and leaves the Using block.
                    For Each varBankRekening As clsBankRekening In varParent
                        varAfschriftBestandType = varBankRekening.mtdAfschriftBestandTypeBepalen(varFileStream)
                        Select Case varAfschriftBestandType
                            Case clsBankRekening.enmAfschriftBestandType.encGeen, clsBankRekening.enmAfschriftBestandType.encOnbekendRekeningNummerMT940, clsBankRekening.enmAfschriftBestandType.encOnbekendRekeningNummerTxt, clsBankRekening.enmAfschriftBestandType.encCVSOnbepaald
                            Case Else
                                varBankRekening.mtdAfschriftenRead(varFileStream, varAfschriftBestandType)
                                Exit Sub
                        End Select
                    Next
                End Using
            End If
        End If
    End Sub

#Region "DESTRUCTOR VAN OBJECT, toegevoegd 20090106"
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' Handlers are removed only while events are still enabled, but the watcher is
                ' disposed in either case.
                If varFileSystemWatcher.EnableRaisingEvents Then
                    varFileSystemWatcher.EnableRaisingEvents = False
                    RemoveHandler varFileSystemWatcher.Changed, AddressOf mtdOnChanged
                    RemoveHandler varFileSystemWatcher.Created, AddressOf mtdOnChanged
                    RemoveHandler varFileSystemWatcher.Deleted, AddressOf mtdOnChanged
                    RemoveHandler varFileSystemWatcher.Error, AddressOf mtdOnError
                End If
                varFileSystemWatcher.Dispose()
                varFileSystemWatcher = Nothing
                varFolder = Nothing
                varParent = Nothing
                varSuspedFilenameBuffer.Clear()
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region
End Class
