''' <summary>
''' Shows the progress of a write run by a clsFrkWrite instance. mtdPrdWrite stores the writer in a
''' WithEvents field and starts the target-file write, and the writer's progress event updates a
''' file-name label and two progress bars.
''' </summary>
Public Class usrPrdWrite4

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        mtdNew()
    End Sub

    Private WithEvents varFrkWrite As clsFrkWrite

    Private Sub mtdNew()
    End Sub

    Public Function mtdPrdWrite(ByVal parFrkWrite As clsFrkWrite) As Boolean

        ' Assigning the WithEvents field before starting the write hooks the progress handler, so
        ' updates arrive during the call.
        varFrkWrite = parFrkWrite

        ' The function returns True only for encFrkWriteInfoErrorFileFitNot. Any other result
        ' leaves the default False.
        If varFrkWrite.mtdFrkTrgFileWrite = clsFrkWrite.enmFrkWriteInfo.encFrkWriteInfoErrorFileFitNot Then
            mtdPrdWrite = True
        End If

    End Function

    Private Sub varFrkWrite_evtFrkWriteProgress(ByVal parFrkSrcFolderFileExtName As String, _
                                                ByVal parFrkTrgFolderFileExtName As String, _
                                                ByVal parFrkPercentageMajor As Integer, _
                                                ByVal parFrkPercentageMinor As Integer, _
                                                ByRef parFrkWriteCancel As Boolean) Handles varFrkWrite.evtFrkWriteProgress

        'progress display
        If parFrkTrgFolderFileExtName <> "" Then
            ' An empty target name keeps the previously shown file name.
            lblPrdFileExtName.Text = System.IO.Path.GetFileName(parFrkTrgFolderFileExtName)
        End If
        ' ProgressBar.Value throws if the percentage falls outside the bar's Minimum to Maximum
        ' range.
        pgbFrkMajor.Value = parFrkPercentageMajor
        pgbFrkMinor.Value = parFrkPercentageMinor

    End Sub

End Class
