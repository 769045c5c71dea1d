''' <summary>
''' User control that reports progress on the files named by the import folder and file-name label.
''' The constructor fills the labels and creates a clsZipFile. mtdPrdZup passes the caller's file
''' lists and password to that object, using the folder label as the target folder. The object's
''' major and minor status events then move the two progress bars.
''' </summary>
Public Class usrPrdImportVoortgangDecomprimeren

  ''' <summary>
  ''' WithEvents is what lets the Handles clauses below receive this object's status events.
  ''' </summary>
  Private WithEvents varZipFile As clsZipFile

  Sub New(ByVal parImportTempFolderName As String, _
          ByVal parImportTempFileExtNameNoPostfix As String)

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Runs after InitializeComponent because the frame and labels it sets exist only once the
    ' designer code has created them.
    mtdNew(parImportTempFolderName, parImportTempFileExtNameNoPostfix)

  End Sub

  Private Sub mtdNew(ByVal parImportTempFolderName As String, _
                     ByVal parImportTempFileExtNameNoPostfix As String)

    varZipFile = New clsZipFile

    fmeVoortgang.TabStop = False

    lblAdmFolderName.Text = parImportTempFolderName
    lblAdmFileExtName.Text = parImportTempFileExtNameNoPostfix
    lblFoutmelding.Text = ""

  End Sub

  Public Function mtdPrdZup(ByVal parZipFolderFileExtArray() As String, _
                         ByVal parZupFileArray() As String, _
                         ByVal parZipWachtwoord As String) As Boolean

    Dim varFoutmeldingArray() As String

    ' The folder comes from lblAdmFolderName.Text, so that label's text must still hold a valid
    ' path. Overwriting is silent and ".mdb" is passed as the extension. The Boolean from
    ' mtdZupFiles becomes this function's result.
    mtdPrdZup = varZipFile.mtdZupFiles(parZipFolderFileExtArray, _
                                       parZipWachtwoord, _
                                       "Periode uitwisseling", _
                                       clsZipFile.enmZipThreadControl.encZipThreadControlDyna, _
                                       clsZipFile.enmZipOverwrite.encZipOverwriteSilent, _
                                       lblAdmFolderName.Text, _
                                       parZupFileArray, _
                                       ".mdb", _
                                       varFoutmeldingArray)

  End Function

  Private Sub varZipFile_evtZupMajorStatus(ByVal parZupFolderFileExtName As String, _
                                           ByVal parZupPercentage As Integer, _
                                           ByRef parZupCancel As Boolean) _
                                           Handles varZipFile.evtZupMajorStatus

    ' The percentage must lie within the bar's Minimum to Maximum range, or setting Value throws.
    pgbZupMajor.Value = parZupPercentage

  End Sub

  Private Sub varZipFile_evtZupMinorStatus(ByVal parZupFolderFileExtName As String, _
                                           ByVal parZupPercentage As Integer, _
                                           ByRef parZupCancel As Boolean) _
                                           Handles varZipFile.evtZupMinorStatus

    pgbZupMinor.Value = parZupPercentage

  End Sub

End Class
