Option Strict On
Option Explicit On

Imports System.Security.AccessControl
Imports System.IO

''' <summary>
''' Keeps one fixed folder under the temp path: reading prpTempFolder creates it on first use with
''' full-control rules for several accounts, and mtdDeleteTempFolder removes it recursively.
''' </summary>
Friend Class clsTempFolderManager

    Private varTempFolder As String

    Public Sub New()
        varTempFolder = Path.GetTempPath() + "FendaVelBackup"
    End Sub

    Private Sub mtdSetDirectorySecurity(ByVal parIdentity As String)
        Try
            Dim fsar As New FileSystemAccessRule(parIdentity, FileSystemRights.FullControl, AccessControlType.Allow)
            ' Adds the rule to the folder's current ACL; any failure, such as an unknown account
            ' name, is swallowed.
            Dim ds As New DirectorySecurity(varTempFolder, AccessControlSections.All)
            ds.AddAccessRule(fsar)
            Directory.SetAccessControl(varTempFolder, ds)
        Catch
        End Try
    End Sub

    Friend ReadOnly Property prpTempFolder() As String
        Get
            ' ACL rules are added only when this call creates the folder.
            If Not Directory.Exists(varTempFolder) Then
                Directory.CreateDirectory(varTempFolder)
                mtdSetDirectorySecurity("Iedereen")
                mtdSetDirectorySecurity("Everyone")
                mtdSetDirectorySecurity("Network Service")
                mtdSetDirectorySecurity("Local Service")
            End If
            ' Trailing backslash lets callers append a file name directly.
            Return varTempFolder + "\"
        End Get
    End Property

    Friend Sub mtdDeleteTempFolder()
        If Directory.Exists(varTempFolder) Then
            Try
                Directory.Delete(varTempFolder, True)
            Catch
            End Try
        End If
    End Sub

End Class
