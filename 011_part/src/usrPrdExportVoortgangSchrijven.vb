''' <summary>
''' Panel that runs a write object and shows its progress. mtdPrdWrite must store the object in
''' varFrkWrite before starting the write, or its progress events would not reach this panel. Only
''' the OK result counts as success.
''' </summary>
Public Class usrPrdExportVoortgangSchrijven
    '-----------------------------------------
    'Declaraties (variabelen eigen aan object)
    '-----------------------------------------
    Private WithEvents varFrkWrite As clsFrkWrite

    '--------------------------------
    '--------------------------------
    ' INITIALISATIES
    '--------------------------------
    '--------------------------------
    Public Sub New()
        ' DIT GEDEELTE IS VEREIST VOOR DE WINDOWS FORM DESIGNER
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mtdNew()
    End Sub

    '--------------------------------
    '--------------------------------
    ' METHODS
    '--------------------------------
    '--------------------------------
    ' Sub      : mtdNew
    ' Doel     : Object Initialiseren
    ' Argu.    : -
    ' Retourn. : -
    '----------------------------------------------------------------------------------------------------
    Private Sub mtdNew()
        ' Disable tabstop
        fmeVoortgang.TabStop = False
    End Sub

    '--------------------------------
    ' Function : mtdPrdWrite
    ' Doel     : Doelbestand(en) van de export wegschrijven
    ' Argu.    : parFrkWrite = Write object
    ' Retourn. : True bij succes, anders False
    '------------------------------------
    Public Function mtdPrdWrite(ByVal parFrkWrite As clsFrkWrite) As Boolean
        ' Initialisatie
        varFrkWrite = parFrkWrite

        ' Folder Write
        If varFrkWrite.mtdFrkTrgFileWrite() <> clsFrkWrite.enmFrkWriteInfo.encFrkWriteInfoErrorFileFitNot Then
            ' Failure
            Return False
        Else
            ' Success
            Return True
        End If
    End Function

    '--------------------------------
    ' Event    : varFrkWrite_evtFrkWriteProgress
    ' Doel     : Voortgang van het wegschrijven tonen (doelbestand en voortgangsbalken)
    '--------------------------------
    Private Sub varFrkWrite_evtFrkWriteProgress(ByVal parFrkSrcFolderFileExtName As String, ByVal parFrkTrgFolderFileExtName As String, ByVal parFrkPercentageMajor As Integer, ByVal parFrkPercentageMinor As Integer, ByRef parFrkWriteCancel As Boolean) Handles varFrkWrite.evtFrkWriteProgress
        ' An empty target name leaves the last shown file name in place. Only the file name is
        ' shown here, since the folder has its own label.
        If parFrkTrgFolderFileExtName <> "" Then lblPrdFileExtName.Text = System.IO.Path.GetFileName(parFrkTrgFolderFileExtName)
        ' Both percentages are passed to the bars as received.
        pgbFrkMajor.Value = parFrkPercentageMajor
        pgbFrkMinor.Value = parFrkPercentageMinor
    End Sub

End Class
