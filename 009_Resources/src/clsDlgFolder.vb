'****************************************************************************************************
'
'       klasse:  clsDlgFolder
'       doel:    klasse om form-openen, forms functies aan te sturen
'                                           en vanuit de form terug te kunnen keren naar aanroepende routine
'                                           (dus zonder dat we formreference hebben)
'
'****************************************************************************************************
Imports System.Runtime.InteropServices

' Locale declaraties zijn hieronder opgenomen, 
<Global.Microsoft.VisualBasic.ComClass(clsDlgFolder.conDlgIdClass, clsDlgFolder.conDlgIdInterface)> _
Public Class clsDlgFolder
    ' Class-ID: moet voor elke class éénduidig zijn
    Friend Const conDlgIdClass As String = "A4C2AD1A-4E97-4C62-A2FF-A8E1E6A1EF9F"
    ' Interface-ID: moet voor elke class éénduidig zijn
    Friend Const conDlgIdInterface As String = "AB5CE1CD-647D-41B9-98FC-67AFF27217C1"
    ' Definieer Variabelen
    Private WithEvents varDlgFrmFolder As frmDlgFolder
    ' formulierloaded:  is de form geladen?
    Private varDlgFormLoaded As Boolean = False
    ' staat van form-elementen in deze class gedefinieerd
    Private varDlgClsData As vtpDlgClsData
    Private varDlgClsDataExtra As vtpDlgClsDataExtra
    Private varTvwNetMethods As DorbeRel.ssNetwerk1000.clsNetMethods = New DorbeRel.ssNetwerk1000.clsNetMethodsClass()

    ''' <summary>
    ''' RenameMDBFile
    ''' </summary>
    ''' <param name="orgineleFileNaam"></param>
    Function mtdRenameMDBFile(ByVal orgineleFileNaam As String) As String
        Return frmLvwFileName.RenameDatabaseFile(orgineleFileNaam)
    End Function

    ''' <summary>
    ''' Global data set datadlg
    ''' </summary>
    ''' <param name="value"></param>
    <Runtime.InteropServices.ComVisible(False)>
    Public WriteOnly Property prpDlgClsDataSet() As vtpDlgClsData
        Set(value As vtpDlgClsData)
            ' Assigning the data immediately resolves a default folder, so FolderName read back
            ' afterwards can differ from the value passed in.
            varDlgClsData = value
            mtdDlgClsDataFolderNameDefaultSet()
        End Set
    End Property

    ''' <summary>
    ''' set data Fom bestandsopen
    ''' </summary>
    ''' <param name="parDlgClsData"></param>
    Public Sub mtdDlgClsDataSetCom(ByRef parDlgClsData As vtpDlgClsData)
        ' Same resolution as the property setter. The ByRef argument itself is not updated, only
        ' this class's copy of the structure.
        varDlgClsData = parDlgClsData
        mtdDlgClsDataFolderNameDefaultSet()
    End Sub


    '*******************************************************************************************
    ' mtdDlgFormOpen()
    '
    ' Tak   : Open fom dlg folder
    '
    '*******************************************************************************************
    Public Sub mtdDlgFormOpen()
        ' The flag is set by the form's load event and cleared in the closed handler, so a second
        ' open while the dialog is showing is ignored.
        If varDlgFormLoaded = False Then
            ' form nog niet geladen
            ' form alvast in geheugen laden, maar nog niet tonen
            Me.varDlgFrmFolder = New frmDlgFolder

            ' gegevens in vorige status class in het form laden
            With Me.varDlgFrmFolder
                .prpDlgFrmDataSet = Me.varDlgClsData
                ' ShowDialog is modal and blocks until the form closes. The results arrive through
                ' evtFormClosed, not from this call.
                .ShowDialog()
                ' geen waardes ophalen, dat doet de event die de form afvuurt
                .Dispose()
            End With
        End If
    End Sub

    '*******************************************************************************************
    ' mtdClsDlgFolder_evtFormLoad()
    '
    ' Tak   : Verwerk load kant 
    '
    '*******************************************************************************************
    Private Sub varDlgForm_evtFormLoad() Handles varDlgFrmFolder.evtFormLoad
        ' form is geladen
        varDlgFormLoaded = True
    End Sub

    '*******************************************************************************************
    ' mtdDlgFormClose()
    '
    ' Tak   : Sluit fom dlg folder
    '
    '*******************************************************************************************
    Public Sub mtdDlgFormClose()
        ' Close is attempted only between the load and closed events. Otherwise varDlgFrmFolder
        ' may still be Nothing.
        If varDlgFormLoaded = True Then
            varDlgFrmFolder.Close()
        End If
    End Sub

    ''' <summary>
    ''' evtFormClosed
    '''
    ''' verwerk sluit kant
    ''' </summary>
    ''' <param name="parDlgFrmData"></param>
    ''' <param name="parDlgFrmDataExtra"></param>
    Private Sub varDlgFrmFolder_evtFormClosed(ByVal parDlgFrmData As clsDlgFolder.vtpDlgClsData,
                                              ByVal parDlgFrmDataExtra As clsDlgFolder.vtpDlgClsDataExtra) _
        Handles varDlgFrmFolder.evtFormClosed
        Dim objNetMtd As DorbeRel.ssNetwerk1000.clsNetMethods = New DorbeRel.ssNetwerk1000.clsNetMethodsClass()
        ' Plaats gegevens uit de form op de juiste plaats 
        varDlgClsData = parDlgFrmData
        ' Until the form has closed once, this field keeps its default, and a default Result of 0
        ' reads as encDlgResultOk.
        varDlgClsDataExtra = parDlgFrmDataExtra
        ' form is gesloten
        varDlgFormLoaded = False
        ' The folder is saved only on OK and only when a registry subkey was supplied. Cancel and
        ' error results leave the registry untouched.
        If varDlgClsDataExtra.vtvDlgClsDataExtraResult = enmDlgResult.encDlgResultOk Then
            ' bewaar folderinfo in registry
            If varDlgClsData.vtvDlgClsDataFolderRegistry <> "" Then
                clsMtdRegistry.mtdRegistryValueSet(clsMtdRegistry.enmBaseRegistryKey.encLocalMachine,
                                    "Software\FendaVel\v7\",
                                    varDlgClsData.vtvDlgClsDataFolderRegistry, "Folder",
                                    varDlgClsData.vtvDlgClsDataFolderName)
            End If
        End If ' encDlgResultOk
    End Sub

    ''<summary>
    'Haal actuele data uit het veld op
    ''</summary>
    Public ReadOnly Property prpDlgClsDataGet() As vtpDlgClsData
        Get
            ' The structure is a value type, so callers receive a copy and changing it does not
            ' affect this instance.
            Return varDlgClsData
        End Get
    End Property

    ''<summary>
    'Haal actuele data Dlg uit het veld op
    ''</summary>
    Public ReadOnly Property prpDlgClsDataExtraGet() As vtpDlgClsDataExtra
        Get
            Return varDlgClsDataExtra
        End Get
    End Property

    '*******************************************************************************************
    ' mtdDlgClsDataFolderNameDefaultSet()
    '
    ' Tak        : zet folder plaats indien nodig hier
    '
    '*******************************************************************************************
    Private Sub mtdDlgClsDataFolderNameDefaultSet()
        ' The exception is swallowed, so a failure part-way leaves FolderName at whatever the last
        ' completed step assigned, not at one of the proposed defaults.
        Try
            ' Eerst puur op registry inlezen
            varDlgClsData.vtvDlgClsDataFolderRegistry = clsMtdString.mtdStringCharEndWith(
                varDlgClsData.vtvDlgClsDataFolderRegistry, "\")
            ' A folder already in the data wins outright, so the registry and the later fallbacks
            ' are consulted only when it is empty, under Program Files, or does not exist.
            If mtdDlgFolderCheck(varDlgClsData.vtvDlgClsDataFolderName) Then
                ' klaar
                Exit Sub
            End If

            ' The read must use the same HKLM key, subkey and "Folder" value name as the write on
            ' close, or a saved choice is never found again.
            If varDlgClsData.vtvDlgClsDataFolderRegistry <> "" Then
                varDlgClsData.vtvDlgClsDataFolderName =
                    clsMtdRegistry.mtdRegistryValueGet(clsMtdRegistry.enmBaseRegistryKey.encLocalMachine,
                                        "Software\FendaVel\v7\",
                                        varDlgClsData.vtvDlgClsDataFolderRegistry,
                                        "Folder",
                                        "")
                If mtdDlgFolderCheck(varDlgClsData.vtvDlgClsDataFolderName) Then
                    ' klaar
                    Exit Sub
                End If
            End If

            ' The caller's initial default is tried only after the registry, so a folder saved on
            ' an earlier OK overrides it.
            If varDlgClsData.vtvDlgClsDataFolderDefaultInitial <> "" Then
                ' bepaal folder overeenkomstig opgegeven default
                varDlgClsData.vtvDlgClsDataFolderName = varDlgClsData.vtvDlgClsDataFolderDefaultInitial
                If mtdDlgFolderCheck(varDlgClsData.vtvDlgClsDataFolderName) Then
                    ' gevonden
                    Exit Sub
                End If
            End If

            varDlgClsData.vtvDlgClsDataFolderName = clsFileFolderTools.mtdFendavelFolderFind(False)
            If varDlgClsData.vtvDlgClsDataFolderName <> "" Then
                varDlgClsData.vtvDlgClsDataFolderName = clsMtdString.mtdStringCharEndWith(
                    varDlgClsData.vtvDlgClsDataFolderName, "\")
                If mtdDlgFolderCheck(varDlgClsData.vtvDlgClsDataFolderName) Then
                    ' gevonden, exit
                    Exit Sub
                End If
            End If


            ' GetFolderPath returns an empty string when the desktop folder does not exist, which
            ' the next check guards against.
            varDlgClsData.vtvDlgClsDataFolderName =
                System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
            If varDlgClsData.vtvDlgClsDataFolderName <> "" Then
                varDlgClsData.vtvDlgClsDataFolderName = clsMtdString.mtdStringCharEndWith(
                    varDlgClsData.vtvDlgClsDataFolderName, "\")
                If mtdDlgFolderCheck(varDlgClsData.vtvDlgClsDataFolderName) Then
                    ' gevonden, exit
                    Exit Sub
                End If
            End If
            ' ten minste de root
            varDlgClsData.vtvDlgClsDataFolderName = (New IO.DirectoryInfo(CurDir)).Root.FullName
            ' The root of the current directory, for example "C:\", is the last candidate. If it
            ' also fails the check, the folder is left empty.
            If varDlgClsData.vtvDlgClsDataFolderName <> "" Then
                varDlgClsData.vtvDlgClsDataFolderName = clsMtdString.mtdStringCharEndWith(
                    varDlgClsData.vtvDlgClsDataFolderName, "\")
                If mtdDlgFolderCheck(varDlgClsData.vtvDlgClsDataFolderName) Then
                    ' gevonden, exit
                    Exit Sub
                End If
            End If

            ' nergens, nog steeds niets, laat maar leeg
            varDlgClsData.vtvDlgClsDataFolderName = ""

        Catch ex As Exception
            ' dan de waarden niet vastgelegd
        End Try
    End Sub

    '*******************************************************************************************
    ' mtdDlgFolderCheck()
    '
    ' Tak        : controleer of de folder gebruikt mag worden
    ' Returns    : False bij geen folder of folder onder Program Files, anders true
    '              Indien nodig wordt de servernaam toegevoegd.
    '******************************************************************************************
    ''' <summary>
    ''' check folder
    ''' </summary>
    ''' <param name="parFolderName"></param>
    Private Function mtdDlgFolderCheck(ByRef parFolderName As String) As Boolean
        Dim objNetMtd As DorbeRel.ssNetwerk1000.clsNetMethods = New DorbeRel.ssNetwerk1000.clsNetMethodsClass()

        ' om te checken of we hier mogen zitten
        If parFolderName <> "" Then
            ' The test is a case-insensitive substring match, so any path containing "\program
            ' files", including "Program Files (x86)", is rejected before any existence check.
            If (Not (InStr(LCase(parFolderName), "\program files") > 0)) Then
                If usrTvwFolder.mtdTvwFolderExists(parFolderName, varDlgClsData.vtvDlgDbLoginSettings) Then
                    ' ok
                    Return True
                Else
                    ' voeg server toe indien mogelijk
                    parFolderName = objNetMtd.mtdStringServerNameGet(parFolderName)
                    ' The server-name lookup can yield an empty string, and an empty name must not
                    ' reach the existence check.
                    If parFolderName <> "" Then
                        If usrTvwFolder.mtdTvwFolderExists(parFolderName, varDlgClsData.vtvDlgDbLoginSettings) _
                        Then
                            Return True
                        End If
                    End If
                End If
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' These enums are 16-bit (Short), which sets their size inside the marshalled structures.
    ''' </summary>
    Public Enum enmDlgDialogType As Short
        encDlgDialogTypeFolderSelect = 0
        encDlgDialogTypeFileOpen = 1
        encDlgDialogTypeFileSave = 2
    End Enum

    Public Enum enmDlgFileExistsSave As Short
        encDlgFileExistsSaveMessage = 0
        encDlgFileExistsSaveNot = 1
        encDlgFileExistsSaveSilent = 2
    End Enum

    ''' <summary>
    ''' encDlgResultOk is 0, so a zero-initialised vtpDlgClsDataExtra reports success.
    ''' </summary>
    Public Enum enmDlgResult As Short
        encDlgResultOk = 0
        encDlgResultCancelled = 1
        encDlgResultError = 2
    End Enum

    ''' <summary>
    ''' Sequential layout with Pack 4 and BStr strings defines what COM clients see, so fields must
    ''' not be reordered, inserted or retyped.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=4)>
    Public Structure vtpDlgClsData
        <MarshalAs(UnmanagedType.BStr)>
        Public vtvDlgClsDataDialogTitle As String
        <MarshalAs(UnmanagedType.BStr)>
        Public vtvDlgClsDataButtonOkText As String
        <MarshalAs(UnmanagedType.BStr)>
        Public vtvDlgClsDataLabelBestand As String
        Public vtvDlgClsDataDialogType As clsDlgFolder.enmDlgDialogType
        Public vtvDlgClsDataFileExistsSave As clsDlgFolder.enmDlgFileExistsSave
        Public vtvDlgClsDataSqlSupport As usrTvwFolder.enmTvwSqlSupport
        Public vtvDlgClsDataSqlSupportAttach As usrTvwFolder.enmTvwSqlSupportAttach
        <MarshalAs(UnmanagedType.BStr)>
        Public vtvDlgClsDataFolderRegistry As String
        <MarshalAs(UnmanagedType.BStr)>
        Public vtvDlgClsDataFolderDefaultInitial As String
        Public vtvDlgClsDataFileHideAttributes As usrLvwFile.enmLvwFileAttHide
        Public vtvDlgClsDataFolderHideAttributes As usrTvwFolder.enmTvwFolderAttHide
        Public vtvDlgClsDataExtEnable As Boolean
        <MarshalAs(UnmanagedType.BStr)>
        Public vtvDlgClsDataExtRange As String
        Public vtvDlgClsDataExtIndex As Integer
        Public vtvDlgClsDataFolderSelectedType As usrTvwFolder.enmTvwFolderSelectedType
        <MarshalAs(UnmanagedType.BStr)>
        Public vtvDlgClsDataFolderName As String
        <MarshalAs(UnmanagedType.BStr)>
        Public vtvDlgClsDataFileExtName As String
        Public vtvDlgDbLoginSettings As DorbeRel.ssDbToegang1000.clsDbLoginSettings
    End Structure

    <StructLayout(LayoutKind.Sequential, Pack:=4)>
    Public Structure vtpDlgClsDataExtra
        Public vtvDlgClsDataExtraResult As clsDlgFolder.enmDlgResult
        <MarshalAs(UnmanagedType.BStr)>
        Public vtvDlgClsDataExtraErrMsg As String
    End Structure
End Class
