' A user control that hands file lists and a password to a clsZipFile instance, created in the
' constructor, and shows the two percentages that instance raises on two progress bars. mtdPrdZup
' passes the caller's arrays through with fixed settings, and the WithEvents handlers update
' pgbZupMajor and pgbZupMinor while the call runs.
Imports DorbeRel.ssnFase1000
Imports DorbeRel.ssnFileReeks1000
Imports DorbeRel.ssnZip1000

Public Class usrPrdRead4

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Call mtdNew()

    End Sub

    ''' <summary>
    ''' WithEvents binds the Handles clauses below to whatever instance this field holds; mtdNew
    ''' sets it, so mtdPrdZup depends on the constructor having run.
    ''' </summary>
    Dim WithEvents varZipFile As clsZipFile

    Private Sub mtdNew()

        varZipFile = New clsZipFile

    End Sub

    Public Function mtdPrdZup(ByVal parZipFolderFileExtArray() As String, ByVal parZupFileArray() As String, ByVal parZipWachtwoord As String) As Boolean

        Dim varZipFiles() As String = Nothing

        ' The Boolean from mtdZupFiles is returned unchanged; the folder comes from
        ' lblAdmReadFolderName's current text.
        mtdPrdZup = varZipFile.mtdZupFiles(parZipFolderFileExtArray _
                                , parZipWachtwoord _
                                , "Periode uitwisseling" _
                                , clsZipFile.enmZipThreadControl.encZipThreadControlOwner _
                                , clsZipFile.enmZipOverwrite.encZipOverwriteSilent _
                                , lblAdmReadFolderName.Text _
                                , parZupFileArray _
                                , ".mdb" _
                                , varZipFiles)

    End Function

    Private Sub varZipFile_evtZupMajorStatus(ByVal parZupFolderFileExtName As String _
                                               , ByVal parZupPercentage As Integer _
                                               , ByRef parZupCancel As Boolean) Handles varZipFile.evtZupMajorStatus

        ' ProgressBar throws ArgumentOutOfRangeException when a value falls outside
        ' Minimum..Maximum. parZupCancel is never set here.
        pgbZupMajor.Value = parZupPercentage

    End Sub

    Private Sub varZipFile_evtZupMinorStatus(ByVal parZupFolderFileExtName As String _
                                               , ByVal parZupPercentage As Integer _
                                               , ByRef parZupCancel As Boolean) Handles varZipFile.evtZupMinorStatus

        pgbZupMinor.Value = parZupPercentage

    End Sub

End Class
