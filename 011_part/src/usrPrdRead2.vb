' Lets the user pick an administration folder and shows the *.mdb files in it, in a file list view
' fed by a folder-selection dialog control. The constructor sets up both controls. Picking a
' folder reloads the list for that folder. The refresh button and the list's own refresh event
' both go through mtdVerversen, which reloads the list but keeps the user's file selection. Most
' paths end in mtdBupDataUpdate, which puts focus on the list.
Imports DorbeRel.Controls.SystemSteunen.Folder1000
Imports DorbeRel.Controls.SystemSteunen.ListView1000

Public Class usrPrdRead2

    '------------------------------------------------------------------------------------------------------------------------------------------
    ' File             : usrPrdRead2.vb
    ' Purpose          : Periode1000: User Control Periode Backup Reading 2
    ' Params           : -
    '------------------------------------------------------------------------------------------------------------------------------------------
    ' Library          : ssnPeriode1000
    ' File Name        : usrPrdRead2.vb
    ' Purpose          : Periode1000: User Control Periode Backup Reading 2
    '------------------------------------------------------------------------------------------------------------------------------------------


    '------------------------------------------------------------------------------------------------------------------------------------------
    '   METHODES
    '------------------------------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------------------------------
    ' Contstructor
    '------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub New(ByVal parFolderName As String)

        'Call to Windows Form Designer
        InitializeComponent()

        ' Must follow InitializeComponent, because mtdNew works on the designer-created list view
        ' and dialog controls.
        Call mtdNew(parFolderName)

    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------------
    ' New-Methode
    ' parFolderName:   administratie map
    '------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub mtdNew(ByVal parFolderName As String)

        ' Private Members
        Dim vlsDlgClsData As clsDlgFolder.vtpDlgClsData
        Dim vlsDlgUsrData As usrDlgFolder.vtpDlgUsrData

        With usrLvwPrdReadAdmi
            ' The list is loaded with its own current folder, not parFolderName, filtered to
            ' *.mdb, with hidden and system files left out.
            .mtdLvwFileDataSet(.prpLvwFileFolderNameGet, "*.mdb", usrLvwFile.enmLvwFileAttHide.encLvwFileAttHideHidden Or usrLvwFile.enmLvwFileAttHide.encLvwFileAttHideSystem)
        End With

        ' The dialog settings are filled into a local record and handed over in one assignment at
        ' the end; changes to the record after that point would not reach the control.
        With usrDlgFolderAdmiRead
            vlsDlgClsData.vtvDlgClsDataDialogTitle = "Selectie administratie map"
            vlsDlgClsData.vtvDlgClsDataSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupportNot
            vlsDlgClsData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFolderSelect
            ' The file hide flags are copied from the list view, so this has to run after the list
            ' was set up above; both controls then hide the same files.
            vlsDlgClsData.vtvDlgClsDataFileHideAttributes = usrLvwPrdReadAdmi.prpLvwFileAttHideGet
            vlsDlgClsData.vtvDlgClsDataFolderHideAttributes = usrTvwFolder.enmTvwFolderAttHide.encTvwFolderAttHideHidden Or usrTvwFolder.enmTvwFolderAttHide.encTvwFolderAttHideSystem
            vlsDlgClsData.vtvDlgClsDataExtEnable = False
            vlsDlgClsData.vtvDlgClsDataExtIndex = 0
            vlsDlgClsData.vtvDlgClsDataExtRange = "Administratie-files (*.mdb)|*.mdb"
            ' parFolderName is used only as the dialog's starting folder.
            vlsDlgClsData.vtvDlgClsDataFolderName = parFolderName
            ' The two parts join to the registry subpath Folder\Accnt\.
            vlsDlgClsData.vtvDlgClsDataFolderRegistry = "Folder\" & "Accnt\"
            vlsDlgUsrData.vtvDlgUsrDataDlgClsData = vlsDlgClsData
            vlsDlgUsrData.vtvDlgUsrDataLabelText = "Administratie map:"
            .prpDlgUsrDataSet = vlsDlgUsrData
        End With

    End Sub

    '---------------------------------------------------------------------------------------------------------------
    ' METHODE       : mtdBupDataUpdate()
    '---------------------------------------------------------------------------------------------------------------
    Public Sub mtdBupDataUpdate()

        ' Leaves the selection untouched and only moves focus to the list.
        With usrLvwPrdReadAdmi
            .Focus()
        End With

    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------------
    '   EVENTS
    '------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub usrDlgFolderAdmiRead_evtDlgFolderSelected(ByVal parDlgBrowseFolder As String) Handles usrDlgFolderAdmiRead.evtDlgFolderSelected

        With usrLvwPrdReadAdmi
            ' The list keeps its current extension filter (*.mdb from setup) while it switches to
            ' the chosen folder.
            .mtdLvwFileDataSet(parDlgBrowseFolder, .prpLvwFileExtShowGet)
            Call mtdBupDataUpdate()
        End With

    End Sub

    ''' <summary>
    ''' The button and the list's refresh event share the same reload in mtdVerversen.
    ''' </summary>
    Private Sub usrBtnPrdRead2Verversen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrBtnPrdRead2Verversen.Click
        Call mtdVerversen()
    End Sub

    Private Sub usrLvwPrdReadAdmi_evtLvwRefresh() Handles usrLvwPrdReadAdmi.evtLvwRefresh
        Call mtdVerversen()
    End Sub

    Private Sub usrLvwPrdReadAdmi_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrLvwPrdReadAdmi.Enter

        ' Any error is ignored, for example when GetNextControl returns Nothing because no control
        ' follows the list.
        Try
            ' On entering the list, every item is deselected before focus moves on to the next
            ' control in tab order.
            usrLvwPrdReadAdmi.mtdLvwSelectedValueAll(False)
            Me.GetNextControl(usrLvwPrdReadAdmi, True).Focus()
        Catch
        End Try

    End Sub

    Private Sub mtdVerversen()
        ' The selection is read before the reload rebuilds the list, so it can be put back
        ' afterwards.
        Dim vlsLvwFileSelectedFiles() As String = usrLvwPrdReadAdmi.prpLvwFileSelectedArrayGet
        ' Without arguments, the list reloads using the folder and filter it already holds.
        Call usrLvwPrdReadAdmi.mtdLvwFileDataSet()
        usrLvwPrdReadAdmi.prpLvwFileSelectedArraySet = vlsLvwFileSelectedFiles
        Call mtdBupDataUpdate()
    End Sub

End Class
