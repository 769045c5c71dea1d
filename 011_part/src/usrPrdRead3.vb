''' <summary>
''' Runs a clsFrkRead read into the system temp folder and shows its progress, because mtdBupRead
''' stores the reader in a WithEvents field whose progress events update a file label and two
''' progress bars.
''' </summary>
Public Class usrPrdRead3
    Private WithEvents varFrkRead As clsFrkRead

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Call mtdNew()
    End Sub

    Private Sub mtdNew()

    End Sub

    Public Function mtdBupRead(ByVal parFrkRead As clsFrkRead, ByVal parPrdAdmiFileExtArray() As String _
     , ByVal parMsgBoxTitle As String, ByRef parZipFolderFileExtArray() As String) As Boolean

        ' The reader is assigned before the read starts, so that progress events raised during the
        ' read reach the handler below.
        varFrkRead = parFrkRead

        'temp path unzippen
        Dim varSysPathTempFolder As String = System.IO.Path.GetTempPath

        ' A result of 1 or more gives True, and zero or a negative result gives False.
        If varFrkRead.mtdFrkSrcFileRead(varSysPathTempFolder, parPrdAdmiFileExtArray, clsFrkRead.enmFrkTrgFileExtUsage.encFrkTrgFileExtIgnore _
         , parMsgBoxTitle, parZipFolderFileExtArray, Nothing) >= 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub varFrkRead_evtFrkReadProgress(ByVal parFrkSrcFolderFileExtName As String, ByVal parFrkTrgFolderFileExtName As String, ByVal parFrkPercentageMajor As Integer, ByVal parFrkPercentageMinor As Integer, ByRef parFrkReadCancel As Boolean) Handles varFrkRead.evtFrkReadProgress
        ' An empty source name leaves the previous file name shown.
        If parFrkSrcFolderFileExtName <> "" Then
            lblPrdReadFileExtName.Text = System.IO.Path.GetFileName(parFrkSrcFolderFileExtName)
        End If

        ' Each percentage must lie within the bar's Minimum to Maximum range, otherwise setting
        ' Value throws.
        pgbFrkMajor.Value = parFrkPercentageMajor
        pgbFrkMinor.Value = parFrkPercentageMinor
    End Sub

End Class
