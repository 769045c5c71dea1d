''' <summary>
''' The rights of the current user on one file, as clsFileFolderTools.mtdCheckFileAndFolder asks
''' for them. A right is missing only when the system refuses access; a file that another program
''' keeps open still counts as readable and writable (the open tests of clsFileFolderTools tell
''' that case apart).
''' </summary>
Public Class clsUserFileAccessRights

    Private varFileName As String

    Public Sub New(ByVal parFileName As String)
        varFileName = parFileName
    End Sub

    Public Function canRead() As Boolean
        Return mtdAccessHas(IO.FileAccess.Read)
    End Function

    ''' <summary>
    ''' A read-only file has no write right, whatever the folder allows.
    ''' </summary>
    Public Function canWrite() As Boolean
        If (IO.File.GetAttributes(varFileName) And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
            Return False
        End If
        Return mtdAccessHas(IO.FileAccess.Write)
    End Function

    ''' <summary>
    ''' Opens the existing file with every share mode allowed, so only missing rights make it fail;
    ''' nothing is created, truncated or written.
    ''' </summary>
    Private Function mtdAccessHas(ByVal parAccess As IO.FileAccess) As Boolean
        Try
            Using lokStream As New IO.FileStream(varFileName, IO.FileMode.Open, parAccess, IO.FileShare.ReadWrite Or IO.FileShare.Delete)
            End Using
            Return True
        Catch ex As UnauthorizedAccessException
            Return False
        Catch ex As Security.SecurityException
            Return False
        Catch ex As IO.IOException
            ' in gebruik door een ander programma: dat zegt niets over de rechten
            Return True
        End Try
    End Function

End Class
