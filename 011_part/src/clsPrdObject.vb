''' <summary>
''' Owner of the client's period exchange, a COM class the suite calls. The suite fills vtpPrdData
''' (prpPrdDataSet), opens the wizard frmPrdForm with mtdPrdFormOpen and reads back what the form
''' hands over through evtFormClosed (prpPrdDataGet, prpPrdDataExtraGet). The period folder is kept
''' in the registry, under the same key as the folder dialog of the export step.
''' </summary>
<ComClass(clsPrdObject.conPrdIdClass, clsPrdObject.conPrdIdInterface)> _
Public Class clsPrdObject

#Region " PRD Definitionen (Public) "

    Friend Const conPrdIdClass As String = "E534E82F-7299-40C7-95FE-6994DE09E455"
    Friend Const conPrdIdInterface As String = "300048EF-5F5C-4F61-803D-009CF234872F"

    ''' <summary>
    ''' The first five are the DataValues of the options in usrPrdExportOfImport. ExportDeelB is the
    ''' second pass, after the suite has prepared the temp database.
    ''' </summary>
    Public Enum enmPrdAction
        encPrdActionGeen
        encPrdActionExportDeelA
        encPrdActionImport
        encPrdControleOpheffen
        encPrdBlokkeringAanbrengen
        encPrdExportOpheffen
        encPrdActionExportDeelB
        encPrdOpheffenOngedaanMaken
    End Enum

    Public Enum enmPrdKlantOfAccnt
        encPrdKlantOfAccntKlant
        encPrdKlantOfAccntAccountant
        encPrdKlantOfAccntGeen
    End Enum

    Public Enum enmPrdResult
        encPrdResultOk
        encPrdResultCancelled
        encPrdResultError
    End Enum

    Public Structure vtpPrdData

        '*** Set
        Dim vtvPrdDataAction As clsPrdObject.enmPrdAction
        Dim vtvPrdKlantOfAccnt As clsPrdObject.enmPrdKlantOfAccnt
        Dim vtvPrdKlantHeeftBoek As Boolean
        Dim vtvPrdBtwAangifteDoor As clsPrdObject.enmPrdKlantOfAccnt
        Dim vtvPrdIsHerExport As Boolean
        Dim vtvPrdDataProgrammaVersie As Integer

        '*** Export
        Dim vtvPrdDataExportBronTempFolderFileExtName As String
        Dim vtvPrdDataExportDoelFolderName As String
        Dim vtvPrdDataExportZipWachtwoord As String
        Dim vtvPrdDataExportCode As String
        Dim vtvPrdDataExportId As Integer
        Dim vtvPrdDataExportDatum As Date
        Dim vtvPrdDataExportDatumTotEnMet As Date
        Dim vtvPrdDataExportDatumOpgeheven As Date
        Dim vtvPrdDataExportHandmatigeBlokkeerDatum As Date
        Dim vtvPrdDataMinVersieUitwisseling As Integer

        '*** Import
        Dim vtvPrdDataImportDatum As Date
        Dim vtvPrdDataImportDatumTotEnMet As Date
        Dim vtvPrdDataImportFolderFileExtName As String
        Dim vtvPrdDataImportFoutmelding As String

    End Structure

    Public Structure vtpPrdDataExtra
        Dim vtvPrdDataExtraResult As clsPrdObject.enmPrdResult
        Dim vtvPrdDataExtraErrMsg As String
    End Structure

#End Region

#Region " PRD Definitionen (Private) "

    Private WithEvents varPrdForm As frmPrdForm
    ''' <summary>
    ''' True only between the form's evtFormLoad and evtFormClosed.
    ''' </summary>
    Private varPrdFormLoaded As Boolean = False
    Private varPrdData As vtpPrdData
    Private varPrdDataExtra As vtpPrdDataExtra

#End Region

    Public Sub New()
        MyBase.New()
    End Sub

#Region " PRD Methoden (Public) "

    Public WriteOnly Property prpPrdDataSet() As vtpPrdData
        Set(ByVal value As vtpPrdData)
            varPrdData = value
        End Set
    End Property

    ''' <summary>
    ''' ShowDialog blocks until the form closes; a second form is not opened while one is loaded.
    ''' </summary>
    Public Sub mtdPrdFormOpen()
        If varPrdFormLoaded = False Then
            varPrdForm = New frmPrdForm
            With varPrdForm
                .prpPrdDataSet = varPrdData
                .prpPrdObjectSet = Me
                .ShowDialog()
                .Dispose()
            End With
        End If
    End Sub

    Public Sub mtdPrdFormClose()
        If varPrdFormLoaded = True Then
            varPrdForm.Close()
        End If
    End Sub

    Public ReadOnly Property prpPrdDataGet() As vtpPrdData
        Get
            Return varPrdData
        End Get
    End Property

    Public ReadOnly Property prpPrdDataExtraGet() As vtpPrdDataExtra
        Get
            Return varPrdDataExtra
        End Get
    End Property

    ''' <summary>
    ''' The period folder of the client or the accountant; the desktop when none was kept.
    ''' </summary>
    Public Function mtdPrdDataReadPeriodeMapFromRegistry(ByVal parPrdKlantOfAccnt As enmPrdKlantOfAccnt) As String
        Return clsMtdRegistry.mtdRegistryValueGet(clsMtdRegistry.enmBaseRegistryKey.encLocalMachine, _
                                                  "Software\FendaVel\v7\", _
                                                  mtdPrdRegistryFolder(parPrdKlantOfAccnt), _
                                                  "Folder", _
                                                  Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
    End Function

    ''' <summary>
    ''' Keeps the folder under the role of the data set on this object.
    ''' </summary>
    Public Sub mtdPrdDataWritePeriodeMapToRegistry(ByVal parPeriodeMap As String)
        clsMtdRegistry.mtdRegistryValueSet(clsMtdRegistry.enmBaseRegistryKey.encLocalMachine, _
                                           "Software\FendaVel\v7\", _
                                           mtdPrdRegistryFolder(varPrdData.vtvPrdKlantOfAccnt), _
                                           "Folder", _
                                           parPeriodeMap)
    End Sub

#End Region

#Region " PRD Methoden (Private) "

    ''' <summary>
    ''' The same subkeys as usrPrdExportSelectieMap gives its folder dialog.
    ''' </summary>
    Private Function mtdPrdRegistryFolder(ByVal parPrdKlantOfAccnt As enmPrdKlantOfAccnt) As String
        If parPrdKlantOfAccnt = enmPrdKlantOfAccnt.encPrdKlantOfAccntKlant Then
            Return "Folder\Client\"
        Else
            Return "Folder\Accnt\"
        End If
    End Function

    Private Sub varPrdForm_evtFormLoad() Handles varPrdForm.evtFormLoad
        varPrdFormLoaded = True
    End Sub

    ''' <summary>
    ''' Also raised when the form is closed with the X.
    ''' </summary>
    Private Sub varPrdForm_evtFormClosed(ByVal parPrdDataGet As vtpPrdData, ByVal parPrdDataExtra As vtpPrdDataExtra) Handles varPrdForm.evtFormClosed
        varPrdData = parPrdDataGet
        varPrdDataExtra = parPrdDataExtra
        varPrdFormLoaded = False
    End Sub

#End Region

End Class
