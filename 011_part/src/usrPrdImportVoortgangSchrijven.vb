' Reads source files into the system temp folder through clsFrkRead and shows progress on this
' control while it runs. mtdPrdSchrijven stores the reader in a WithEvents field before starting
' the read, so the progress handler receives the reader's events. The call reports success when
' the read returns one or more.
Imports System.IO

Partial Public Class usrPrdImportVoortgangSchrijven

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "   Properties"

    ''' <summary>
    ''' Because this field is WithEvents, assigning a reader in mtdPrdSchrijven attaches the
    ''' progress handler to that reader.
    ''' </summary>
    Private WithEvents varFrkRead As clsFrkRead

#End Region

#Region "   PrivateMethods"

    Private Sub mtdNew()
    End Sub

#End Region

#Region "   PublicMethods"

    Public Function mtdPrdSchrijven( _
                    ByVal parFrkRead As clsFrkRead, _
                    ByVal parPrdAdmiFileExtArray As String(), _
                    ByVal parMsgBoxTitle As String, _
                    ByRef parZipFolderFileExtArray As String()) As Boolean
        varFrkRead = parFrkRead
        Dim varTmpPath As String = System.IO.Path.GetTempPath
        Dim varRead As Integer = CInt(varFrkRead.mtdFrkSrcFileRead( _
                                        varTmpPath, _
                                        parPrdAdmiFileExtArray, _
                                        clsFrkRead.enmFrkTrgFileExtUsage.encFrkTrgFileExtIgnore, _
                                        parMsgBoxTitle, _
                                        parZipFolderFileExtArray, _
                                        Nothing))

        ' For example, a read result of 0 returns False and 3 returns True.
        If varRead >= 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub varFrkRead_evtFrkReadProgress( _
            ByVal parFrkSrcFolderFileExtName As String, _
            ByVal parFrkTrgFolderFileExtName As String, _
            ByVal parFrkPercentageMajor As Integer, _
            ByVal parFrkPercentageMinor As Integer, _
            ByRef parFrkReadCancel As Boolean) Handles varFrkRead.evtFrkReadProgress

        ' An empty source name keeps the previously shown file name.
        If parFrkSrcFolderFileExtName <> "" Then
            lblPrdFileExtName.Text = Path.GetFileName(parFrkSrcFolderFileExtName)
        End If

        ' A value outside a bar's Minimum to Maximum range makes this assignment throw.
        pgbFrkMajor.Value = parFrkPercentageMajor
        pgbFrkMinor.Value = parFrkPercentageMinor

    End Sub

#End Region

End Class
