''' <summary>
''' Works as a modal folder, file-open and file-save picker whose behaviour depends on the dialog
''' type in varDlgFrmData. The caller must supply that data through prpDlgFrmDataSet before Load
''' runs, or at the latest in a handler of evtFormLoad, because Load raises that event before it
''' reads anything. Load applies the titles, filters and recent-folder list and restores the saved
''' layout. The first Activated passes the settings to the tree and the list, expands the start
''' folder and preselects the start file. From then on the tree's selection event drives the folder
''' box, the file list and the OK button. OK validates the name for the current folder type and
''' writes the choice back into varDlgFrmData, and the Closed handler saves the layout and returns
''' both data structures through evtFormClosed.
''' </summary>
Public Class frmDlgFolder

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The two tree handlers are attached with AddHandler rather than Handles clauses, so this has
    ''' to come after InitializeComponent, which creates usrTvwFolder1.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        AddHandler usrTvwFolder1.AfterCollapse, AddressOf usrTvwFolder1_AfterCollapse
        AddHandler usrTvwFolder1.evtTvwFolderSelected, AddressOf usrTvwFolder1_evtTvwFolderSelected

    End Sub

#Region " Variable Declaratiion "

    ''' <summary>
    ''' Raised at the start of Load, before any field of varDlgFrmData is read, so a handler can
    ''' still set prpDlgFrmDataSet.
    ''' </summary>
    Public Event evtFormLoad()
    ''' <summary>
    ''' Raised only from the Closed handler; it carries the chosen folder, name, type and login
    ''' settings together with the result and any error text.
    ''' </summary>
    Public Event evtFormClosed(ByVal parDlgFrmData As clsDlgFolder.vtpDlgClsData, ByVal parDlgFrmDataExtra As clsDlgFolder.vtpDlgClsDataExtra)

    ''' <summary>
    ''' Holds the caller's settings on the way in. On OK it is overwritten with the chosen folder,
    ''' file name, folder type and database login settings.
    ''' </summary>
    Private varDlgFrmData As clsDlgFolder.vtpDlgClsData
    ''' <summary>
    ''' Holds the dialog result and any error message. Load sets it to Ok, and a Load exception
    ''' changes it to Error. Cancel and any close that bypasses mtdFormClose set it to Cancelled.
    ''' </summary>
    Private varDlgFrmDataExtra As clsDlgFolder.vtpDlgClsDataExtra
    ''' <summary>
    ''' Makes the body of Activated run only on the first activation; later activations after
    ''' switching windows leave the selection alone.
    ''' </summary>
    Private varFormActivated As Boolean
    ''' <summary>
    ''' Stays True unless mtdFormClose ran, so closing through the title bar or the system menu is
    ''' reported as Cancelled by the Closed handler.
    ''' </summary>
    Private varFormClosedByX As Boolean = True
    ''' <summary>
    ''' The type of the node currently chosen in the tree. Change it only through
    ''' prpFolderSelectedTypeSet, which also adjusts the name box when the type changes.
    ''' </summary>
    Private varFolderSelectedType As usrTvwFolder.enmTvwFolderSelectedType
    ''' <summary>
    ''' True only while the tree is being expanded from text typed in the recent-folder box, so the
    ''' selection event does not overwrite that text while the user is still typing.
    ''' </summary>
    Private varDlgTvwExpandedByCmbRecent As Boolean
    ''' <summary>
    ''' Guards against reentry, because the TextChanged handler writes the cleaned text back into
    ''' the same box, and that raises TextChanged again.
    ''' </summary>
    Private varTxtFileExtGeselecteerdTextChangedBusy As Boolean = False


#End Region

#Region " Property Declaration "

    ''' <summary>
    ''' Write-only input; Load and Activated read it, so it must be set before the form is shown.
    ''' </summary>
    Public WriteOnly Property prpDlgFrmDataSet() As clsDlgFolder.vtpDlgClsData
        Set(ByVal Value As clsDlgFolder.vtpDlgClsData)
            varDlgFrmData = Value
        End Set
    End Property

#End Region

#Region " Form Methods "

    Private Sub frmDlgFolder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any exception in this block is kept as the error result, and Activated then closes the
        ' form automatically.
        Try
            ' Set Buttons
            Me.AcceptButton = usrBtnFolderOk
            ' Escape clicks the Annuleren button, so that route also goes through mtdFormClose
            ' with a Cancelled result.
            Me.CancelButton = usrBtnFolderAnnuleren

            ' Raise Form Load Event 
            RaiseEvent evtFormLoad()

            ' Set Form Data Extra Variables
            varDlgFrmDataExtra.vtvDlgClsDataExtraResult = clsDlgFolder.enmDlgResult.encDlgResultOk

            ' Set Dialog Title
            Call mtdDlgShowDialogTitle(varDlgFrmData.vtvDlgClsDataDialogTitle)

            ' Set Recent Folders
            usrCmbFolderGeselecteerd.mtdCmbRecentDataSet(varDlgFrmData.vtvDlgClsDataFolderRegistry, "Recent", 9, "[]`!'""|<>*?", 1)
            ' The recent list is stored under the caller's registry key and has to be configured
            ' before it can be filled.
            usrCmbFolderGeselecteerd.mtdCmbRecentFill()

            ' Set OK Button
            If varDlgFrmData.vtvDlgClsDataButtonOkText <> "" Then
                ' An empty text keeps the button caption that the designer set.
                usrBtnFolderOk.Text = varDlgFrmData.vtvDlgClsDataButtonOkText
            End If

            ' Set label extentie
            If varDlgFrmData.vtvDlgClsDataLabelBestand <> "" Then
                lblFileExtName.Text = varDlgFrmData.vtvDlgClsDataLabelBestand
                ' The lower-cased label text is also handed to the file list for its rename text.
                usrLvwFile1.prpLvrFileRenameText = LCase(varDlgFrmData.vtvDlgClsDataLabelBestand)
            End If

            'Set Extension ComboBox
            usrCmbExt1.Enabled = varDlgFrmData.vtvDlgClsDataExtEnable

            ' Open and save dialogs without an extension range fall back to an all-files filter,
            ' while a folder-select dialog keeps its empty range.
            If varDlgFrmData.vtvDlgClsDataDialogType <> clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFolderSelect AndAlso varDlgFrmData.vtvDlgClsDataExtRange = "" Then
                varDlgFrmData.vtvDlgClsDataExtRange = "(*.*)|*.*"
            End If

            ' Set Sql Button
            usrBtnSqlServers.Visible = (varDlgFrmData.vtvDlgClsDataSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupport)
            usrCmbExt1.mtdCmbExtDataSet(varDlgFrmData.vtvDlgClsDataExtRange, varDlgFrmData.vtvDlgClsDataExtIndex)

            ' Set the fielname visible and enabled
            usrTxtFileExtGeselecteerd.Enabled = varDlgFrmData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileSave

            ' Save shows an editable name box. Open shows the box, but Enabled was set False just
            ' above, so it is read-only there. Folder select and any other type hide and disable
            ' both the box and its label.
            Select Case varDlgFrmData.vtvDlgClsDataDialogType

                Case clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileOpen

                    lblFileExtName.Visible = True
                    usrTxtFileExtGeselecteerd.Visible = True

                Case clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileSave

                    lblFileExtName.Visible = True
                    usrTxtFileExtGeselecteerd.Visible = True

                Case Else

                    lblFileExtName.Visible = False
                    usrTxtFileExtGeselecteerd.Enabled = False
                    usrTxtFileExtGeselecteerd.Visible = False

            End Select

            ' Recall from Registry
            Call mtdDlgFormDataRecall()

        Catch exc As Exception

            ' The full exception text goes to the caller, and the Error result makes Activated
            ' start the 500 ms close timer.
            varDlgFrmDataExtra.vtvDlgClsDataExtraErrMsg = exc.ToString
            varDlgFrmDataExtra.vtvDlgClsDataExtraResult = clsDlgFolder.enmDlgResult.encDlgResultError

        End Try

    End Sub

    ''' <summary>
    ''' Does the work that needs the shown form: it feeds the settings to the list and the tree,
    ''' expands the start folder, preselects the start file and sets focus according to the dialog
    ''' type.
    ''' </summary>
    Private Sub frmDlgFolder_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' The list's selection setter takes an array, so the single start file is wrapped in a
        ' one-element array.
        Dim strFileExtSelect(0) As String

        ' Can only happen once
        If varFormActivated = True Then
            ' Every activation after the first stops here.
            Exit Sub
        End If

        ' If form load resulted to error, close it automatically
        If varDlgFrmDataExtra.vtvDlgClsDataExtraResult = clsDlgFolder.enmDlgResult.encDlgResultError Then
            ' The timer closes through mtdFormClose, which clears varFormClosedByX, so the Error
            ' result is not replaced by Cancelled in the Closed handler.
            tmrFormClose.Interval = 500
            tmrFormClose.Enabled = True
        End If

        ' Set Flag
        varFormActivated = True

        ' Set Data
        usrLvwFile1.mtdLvwFileDataSet(varDlgFrmData.vtvDlgClsDataFileHideAttributes)
        ' The tree receives the SQL support mode, the hide attributes, the attach option and the
        ' login settings before it is expanded, because the expand depends on them.
        usrTvwFolder1.mtdTvwFolderDataSet(varDlgFrmData.vtvDlgClsDataSqlSupport, varDlgFrmData.vtvDlgClsDataFolderHideAttributes, varDlgFrmData.vtvDlgClsDataSqlSupportAttach, varDlgFrmData.vtvDlgDbLoginSettings)

        ' Expand Treeview
        usrTvwFolder1.mtdTvwExpand(varDlgFrmData.vtvDlgClsDataFolderName)

        ' Desktop als foldername is String.Empty
        If clsMtdString.mtdStringCharEndRemove(varDlgFrmData.vtvDlgClsDataFolderName, "\").ToUpper().EndsWith(clsMtdString.mtdStringCharEndRemove(usrTvwFolder1.Nodes(0).Tag.ToString, "\").ToUpper()) Then
            ' Both paths lose a trailing backslash and are compared upper-cased. For example, a
            ' start folder "c:\a\b\" becomes "C:\A\B", which ends with a root Tag of "B\"
            ' (becoming "B"), so the tree selection is cleared.
            usrTvwFolder1.mtdTvwSetSelectedNodeNul()
        End If

        ' Select File
        Select Case varDlgFrmData.vtvDlgClsDataDialogType
            Case clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileOpen
                If varDlgFrmData.vtvDlgClsDataFileExtName <> "" Then
                    If varFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer Then
                        ' A server name gets a backslash before the database name: "SRV1" and
                        ' "Sales" become "SRV1\Sales". A file-system folder is joined directly,
                        ' which relies on its trailing backslash: "C:\Data\" and "a.txt" become
                        ' "C:\Data\a.txt".
                        strFileExtSelect(0) = varDlgFrmData.vtvDlgClsDataFolderName & "\" & varDlgFrmData.vtvDlgClsDataFileExtName
                    Else
                        strFileExtSelect(0) = varDlgFrmData.vtvDlgClsDataFolderName & varDlgFrmData.vtvDlgClsDataFileExtName
                    End If
                    usrLvwFile1.prpLvwFileSelectedArraySet = strFileExtSelect
                End If

            Case clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileSave
                If varDlgFrmData.vtvDlgClsDataFileExtName <> "" Then
                    If varFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer Then
                        strFileExtSelect(0) = varDlgFrmData.vtvDlgClsDataFolderName & "\" & varDlgFrmData.vtvDlgClsDataFileExtName
                    Else
                        strFileExtSelect(0) = varDlgFrmData.vtvDlgClsDataFolderName & varDlgFrmData.vtvDlgClsDataFileExtName
                    End If
                    usrLvwFile1.prpLvwFileSelectedArraySet = strFileExtSelect
                    ' A name the user already typed is kept. For an SQL server the extension is
                    ' dropped, so "Sales.mdf" becomes "Sales", which matches what
                    ' prpFolderSelectedTypeSet does for that type.
                    If usrTxtFileExtGeselecteerd.Text = "" Then
                        If varFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer Then
                            usrTxtFileExtGeselecteerd.Text = System.IO.Path.GetFileNameWithoutExtension(varDlgFrmData.vtvDlgClsDataFileExtName)
                        Else
                            usrTxtFileExtGeselecteerd.Text = varDlgFrmData.vtvDlgClsDataFileExtName
                        End If
                    End If
                End If

        End Select

        ' Focus goes to the control that each dialog type needs first: the tree for a folder, the
        ' name box for save, the list for open.
        Select Case varDlgFrmData.vtvDlgClsDataDialogType

            Case clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFolderSelect
                usrTvwFolder1.Focus()
            Case clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileSave
                usrTxtFileExtGeselecteerd.Focus()
            Case clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileOpen
                usrLvwFile1.Focus()
        End Select

    End Sub

    Private Sub tmrFormClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFormClose.Tick

        Call mtdFormClose()

    End Sub

    ''' <summary>
    ''' A caller-supplied title wins. Otherwise the title follows the dialog type, and any type
    ''' other than open or save gets the folder-selection title.
    ''' </summary>
    Private Sub mtdDlgShowDialogTitle(ByVal parDialogTitle As String)

        '   Doel         : Set the Dialog Title
        '   Updatehistory: 17/12/2003: Creation

        If parDialogTitle <> "" Then

            Me.Text = parDialogTitle
        Else
            Select Case varDlgFrmData.vtvDlgClsDataDialogType
                Case clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileOpen
                    Me.Text = "Bestand selecteren"
                Case clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileSave
                    Me.Text = "Bestand opslaan"
                Case Else
                    Me.Text = "Map selecteren"
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Keeps the splitter inside the client area: the folder panel is never narrower than MinSize,
    ''' and at least MinExtra is left on the right. For example, with a client width of 600, a
    ''' MinExtra of 200 and a splitter width of 4, a splitter Left beyond 396 shrinks the panel to
    ''' 396.
    ''' </summary>
    Private Sub frmDlgFolder_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        '   Doel         : Correct Client Size
        '   Updatehistory: 19/04/2005: Creation

        If pnlFolder.Width < splVerticaal.MinSize Then
            pnlFolder.Width = splVerticaal.MinSize
        End If
        If splVerticaal.Left > (Me.ClientSize.Width - splVerticaal.MinExtra - splVerticaal.Width) Then
            pnlFolder.Width = (Me.ClientSize.Width - splVerticaal.MinExtra - splVerticaal.Width)
        End If

    End Sub

    ''' <summary>
    ''' Text typed in the recent-folder box moves the tree only when the folder exists. Otherwise
    ''' the list is emptied and OK disabled until a valid folder is entered or chosen.
    ''' </summary>
    Private Sub usrCmbFolderGeselecteerd_evtCmbRecentTextChangedInternal(ByVal parText As String) Handles usrCmbFolderGeselecteerd.evtCmbRecentTextChangedInternal

        If usrTvwFolder1.mtdTvwFolderExists(parText) Then
            ' The flag is set only around the expand, so the selection event it triggers leaves
            ' the combo text the user is typing untouched.
            varDlgTvwExpandedByCmbRecent = True
            usrTvwFolder1.mtdTvwExpand(parText)
            varDlgTvwExpandedByCmbRecent = False
        Else
            usrLvwFile1.mtdLvwFileClear()
            usrBtnFolderOk.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Collapsing a node clears its children (usrTvwFolder's BeforeCollapse). When the selection
    ''' was one of them it is gone, so the collapsed node takes it and the folder box, the list and
    ''' OK follow it through evtTvwFolderSelected.
    ''' </summary>
    Private Sub usrTvwFolder1_AfterCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)

        If usrTvwFolder1.SelectedNode Is Nothing OrElse usrTvwFolder1.SelectedNode.TreeView Is Nothing Then
            usrTvwFolder1.SelectedNode = e.Node
        End If

    End Sub

    ''' <summary>
    ''' The folder chosen in the tree becomes the dialog's folder: it goes into the recent-folder box
    ''' (unless the tree was expanded from that box's own text), sets the selected type, fills the
    ''' list with the folder's files, the server's databases or the SQL folder's files, and decides
    ''' OK: a folder is enough to select a folder, open and save also need a name.
    ''' </summary>
    Private Sub usrTvwFolder1_evtTvwFolderSelected(ByVal parTvwFolderSelected As String, ByVal parTvwFolderSelectedType As usrTvwFolder.enmTvwFolderSelectedType)

        ' A fresh settings object is created on each selection; it is filled only for the two SQL
        ' types.
        Dim lokDbLoginSettings As DorbeRel.ssDbToegang1000.clsDbLoginSettings = New DorbeRel.ssDbToegang1000.clsDbLoginSettingsClass

        If Not varDlgTvwExpandedByCmbRecent Then
            usrCmbFolderGeselecteerd.Text = parTvwFolderSelected
        End If
        ' Set before the list is refilled, so a type change has already adjusted the name box.
        prpFolderSelectedTypeSet = parTvwFolderSelectedType

        Select Case parTvwFolderSelectedType
            Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder
                ' The current extension filter of the list is kept when it is filled with the new
                ' folder.
                usrLvwFile1.mtdLvwFileDataSet(parTvwFolderSelected, usrLvwFile1.prpLvwFileExtShowGet)
            Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer
                Call mtdLoginDbSettingsLoad(lokDbLoginSettings)
                usrLvwFile1.mtdLvwSqlDatabaseDataSet(parTvwFolderSelected, lokDbLoginSettings)
            Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlFolder
                Call mtdLoginDbSettingsLoad(lokDbLoginSettings)
                usrLvwFile1.mtdLvwSqlFileDataSet(parTvwFolderSelected, lokDbLoginSettings)
            Case Else
                usrLvwFile1.mtdLvwFileClear()
        End Select

        If varDlgFrmData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFolderSelect Then
            ' With a name of ".txt", GetFileNameWithoutExtension returns "", so OK stays disabled
            ' for open and save until a real base name is present.
            usrBtnFolderOk.Enabled = parTvwFolderSelected <> ""
        Else
            usrBtnFolderOk.Enabled = parTvwFolderSelected <> "" And Not System.IO.Path.GetFileNameWithoutExtension(usrTxtFileExtGeselecteerd.Text) = ""
        End If

    End Sub

    ''' <summary>
    ''' Refills the list with the new filter. In save mode it also makes the typed name carry the
    ''' new extension, except when the filter is "*.*".
    ''' </summary>
    Private Sub usrCmbExt1_evtCmbExtShow(ByVal parCmbExtShow As String, ByVal parCmbExtShowPrevious As String) Handles usrCmbExt1.evtCmbExtShow

        ' Fill file list
        usrLvwFile1.mtdLvwFileDataSet(parCmbExtShow)

        Dim strFileExt As String

        ' Example: with the filter going from "*.txt" to "*.csv", "report.txt" has the previous
        ' extension and becomes "report.csv", while "report" has a different one and has ".csv"
        ' appended. This comparison is case-sensitive, unlike the one in the OK handler.
        strFileExt = System.IO.Path.GetExtension(usrTxtFileExtGeselecteerd.Text)

        ' Set filename extension
        If varDlgFrmData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileSave AndAlso usrTxtFileExtGeselecteerd.Text <> "" AndAlso parCmbExtShow <> "*.*" AndAlso strFileExt <> Mid$(parCmbExtShow, 2) Then
            If strFileExt = Mid$(parCmbExtShowPrevious, 2) Then
                usrTxtFileExtGeselecteerd.Text = System.IO.Path.GetFileNameWithoutExtension(usrTxtFileExtGeselecteerd.Text) & Mid$(parCmbExtShow, 2)
            Else
                usrTxtFileExtGeselecteerd.Text = usrTxtFileExtGeselecteerd.Text & Mid$(parCmbExtShow, 2)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the settings for the server named in the folder box from the registry. If none are
    ''' stored, it shows the login form for that server and reads the registry again only when the
    ''' user saved there.
    ''' </summary>
    Private Sub mtdLoginDbSettingsLoad(ByRef parDbLoginSettings As DorbeRel.ssDbToegang1000.clsDbLoginSettings)

        Dim frmTmp As New frmSqlLoginSettings

        ' The read result decides whether the login form is needed; settings read successfully are
        ' used as they are.
        If Not parDbLoginSettings.mtdDbSQLLoginSettingsFromRegistryReadNET(usrCmbFolderGeselecteerd.Text) Then
            frmTmp.prpServerAdresSet = usrCmbFolderGeselecteerd.Text
            frmTmp.ShowDialog()

            If frmTmp.prpSettingsSavedGet Then

                parDbLoginSettings.mtdDbSQLLoginSettingsFromRegistryReadNET(usrCmbFolderGeselecteerd.Text)

            End If
            ' The login form is disposed only in the branch that created it.
            frmTmp.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Handles a refresh request from the list. A file folder is reloaded with its current filter,
    ''' and an SQL server's databases are reloaded with login settings read from the registry. Other
    ''' types, including SQL folders, are not reloaded here.
    ''' </summary>
    Private Sub usrLvwFile1_evtLvwRefresh() Handles usrLvwFile1.evtLvwRefresh

        '   Doel         : Refresh the Ext CmbFiles
        '   Updatehistory: 30/05/2005: Creatie

        Dim parDbLoginSettings As DorbeRel.ssDbToegang1000.clsDbLoginSettings = New DorbeRel.ssDbToegang1000.clsDbLoginSettingsClass

        Select Case usrLvwFile1.prpLvwFolderSelectedTypeGet
            Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder

                usrLvwFile1.mtdLvwFileDataSet(usrCmbFolderGeselecteerd.Text, usrLvwFile1.prpLvwFileExtShowGet)

            Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer

                ' Set Sql Login
                parDbLoginSettings.mtdDbSQLLoginSettingsFromRegistryRead(Nothing)

                usrLvwFile1.mtdLvwSqlDatabaseDataSet(usrCmbFolderGeselecteerd.Text, parDbLoginSettings)

        End Select

    End Sub

    ''' <summary>
    ''' In folder selection the list is display only, so focus is handed straight back to the tree.
    ''' </summary>
    Private Sub usrLvwFile1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrLvwFile1.Enter

        '   Doel         : Set focus to Tree when selecting a folder
        '   Updatehistory: 30/05/2005: Creatie

        If varDlgFrmData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFolderSelect Then
            usrTvwFolder1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The selected item's text plus its second column, the extension, becomes the name. For
    ''' example, "Sales" with ".mdf" gives "Sales.mdf".
    ''' </summary>
    Private Sub usrLvwFile1_evtLvwItemSingleLineUpdate() Handles usrLvwFile1.evtLvwItemSingleLineUpdate

        '   Updatehistory: 2005 - Creatie
        '                  19/04/2005 - Toegevoegd extension aan name voor sql-files

        Dim lviListViewItem As ListViewItem

        ' Only happens on FileSelect or FolderSelect
        If varDlgFrmData.vtvDlgClsDataDialogType <> clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFolderSelect Then
            ' Runs only for open and save; folder selection never copies an item into the name
            ' box.
            lviListViewItem = usrLvwFile1.SelectedItems(0)
            usrTxtFileExtGeselecteerd.Text = lviListViewItem.Text & lviListViewItem.SubItems(1).Text
            lviListViewItem = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Cleans the typed name in save mode and then re-evaluates OK. OK needs a folder text and a
    ''' base name that is not empty once the extension is removed.
    ''' </summary>
    Private Sub usrTxtFileExtGeselecteerd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usrTxtFileExtGeselecteerd.TextChanged

        '   Doel         : enabling button when textchange
        '   Updatehistory: 20030131 - Creation

        If varTxtFileExtGeselecteerdTextChangedBusy = True Then
            Exit Sub
        End If

        ' On Save as you can not enter any special character
        If varDlgFrmData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileSave Then

            ' The write-back below raises TextChanged again; this flag makes that nested call
            ' return at once.
            varTxtFileExtGeselecteerdTextChangedBusy = True

            Dim strText As String
            Dim intTextStart As Integer

            ' The text and caret before cleaning are kept so the caret can be put back where the
            ' user was typing.
            strText = usrTxtFileExtGeselecteerd.Text ' Reset when needed
            intTextStart = usrTxtFileExtGeselecteerd.SelectionStart

            ' delete illegal characters
            usrTxtFileExtGeselecteerd.Text = LTrim(clsMtdString.mtdStringCharsDelete(usrTxtFileExtGeselecteerd.Text, "/\:[]`!" & Chr(34) & "|<>*?"))

            ' correct caretposition
            If strText <> usrTxtFileExtGeselecteerd.Text And intTextStart >= 1 Then
                ' Typing ":" into "ab" with the caret at 3 gives "ab" with the caret moved back to
                ' 2, so the caret stays where the removed character was.
                usrTxtFileExtGeselecteerd.SelectionStart = intTextStart - 1
            End If

            varTxtFileExtGeselecteerdTextChangedBusy = False

        End If

        ' `And` evaluates both sides; the result matches the tree handler's rule for open and
        ' save.
        usrBtnFolderOk.Enabled = usrCmbFolderGeselecteerd.Text <> "" And Not System.IO.Path.GetFileNameWithoutExtension(usrTxtFileExtGeselecteerd.Text) = ""

    End Sub

    ''' <summary>
    ''' Turning the timer off and on restarts its interval, so the tick comes only after the input
    ''' has been left alone for a full interval.
    ''' </summary>
    Private Sub usrTxtLogInName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        tmrInvoer.Enabled = False
        tmrInvoer.Enabled = True

    End Sub

    Private Sub usrTxtPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        tmrInvoer.Enabled = False
        tmrInvoer.Enabled = True

    End Sub

    ''' <summary>
    ''' The timer is disabled first so that each pause in typing processes the change only once.
    ''' </summary>
    Private Sub tmrInvoer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrInvoer.Tick

        'tmrInvoer is disabled
        '*********************
        tmrInvoer.Enabled = False
        Call mtdFldInvoerChanged()

    End Sub

    ''' <summary>
    ''' Applies changed login input. For a server it reloads the database list and the tree's login;
    ''' for an SQL folder it reloads only the tree's login. Other folder types do nothing.
    ''' </summary>
    Private Sub mtdFldInvoerChanged()

        Dim tmpDbLoginSettings As DorbeRel.ssDbToegang1000.clsDbLoginSettings = New DorbeRel.ssDbToegang1000.clsDbLoginSettingsClass

        Select Case varFolderSelectedType

            Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer
                ' Show Lbl
                usrLblMessage.Text = "  Bezig met uitlezen SQL-databases, dit kan even duren..."
                usrLblMessage.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusActive)
                usrLblMessage.Visible = True
                ' Refresh paints the busy label before the slow database query, because that query
                ' blocks the UI thread.
                Me.Refresh()
                ' Set Lvr
                usrLvwFile1.mtdLvwSqlDatabaseDataSet(usrCmbFolderGeselecteerd.Text, tmpDbLoginSettings)
                'Set Tvw
                usrTvwFolder1.mtdTvwSqlLoginChange(tmpDbLoginSettings)
                usrLblMessage.Visible = False
                ' Repaints after the label is hidden so that it disappears before control returns.
                Me.Refresh()

            Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlFolder

                ' Set Tvw
                usrTvwFolder1.mtdTvwSqlLoginChange(tmpDbLoginSettings)

        End Select

    End Sub

    ''' <summary>
    ''' Reacts only to an actual change of type. An SQL server keeps only the base name ("Sales.mdf"
    ''' becomes "Sales"), a file or SQL folder keeps the text, and any other type clears the name.
    ''' </summary>
    Private WriteOnly Property prpFolderSelectedTypeSet() As usrTvwFolder.enmTvwFolderSelectedType

        Set(ByVal Value As usrTvwFolder.enmTvwFolderSelectedType)

            If varFolderSelectedType <> Value Then

                varFolderSelectedType = Value

                Select Case varFolderSelectedType

                    Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder
                        usrTxtFileExtGeselecteerd.Text = usrTxtFileExtGeselecteerd.Text
                    Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer
                        usrTxtFileExtGeselecteerd.Text = System.IO.Path.GetFileNameWithoutExtension(usrTxtFileExtGeselecteerd.Text)
                    Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlFolder
                        usrTxtFileExtGeselecteerd.Text = usrTxtFileExtGeselecteerd.Text
                    Case Else
                        usrTxtFileExtGeselecteerd.Text = ""
                End Select

            End If

        End Set

    End Property

    ''' <summary>
    ''' Double-clicking an item acts as OK only for open and save, and only when OK is enabled, so
    ''' the same checks apply.
    ''' </summary>
    Private Sub usrLvwFile1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usrLvwFile1.DoubleClick

        If usrBtnFolderOk.Enabled AndAlso (varDlgFrmData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileOpen Or varDlgFrmData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileSave) Then
            Call btnDlgFolderOk_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Validates the choice according to the current folder type, then stores the folder, name,
    ''' type and matching login settings in varDlgFrmData, adds the folder to the recent list and
    ''' closes with Ok. Any Exit Sub below keeps the dialog open.
    ''' </summary>
    Private Sub btnDlgFolderOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usrBtnFolderOk.Click

        '   Doel         : Check is file bestaat
        '   Updatehistory: 20040518 - Creatie
        '                  20050224 - vbYesNoCancel toegevoegd
        '                  20050224 - Pheader toegevoegd
        '                  20050530 - Ophalen Login Settings uit Registry
        '                  20051009 - Extensie toevoegen als naam niet eindigt op extensie

        Dim parDbLoginSettings As DorbeRel.ssDbToegang1000.clsDbLoginSettings
        ' Used only to reduce an SQL folder path to its server name before that path is stored in
        ' the recent list.
        Dim tmpNetMethods As DorbeRel.ssNetwerk1000.clsNetMethods = New DorbeRel.ssNetwerk1000.clsNetMethodsClass

        parDbLoginSettings = New DorbeRel.ssDbToegang1000.clsDbLoginSettingsClass

        ' status check
        Select Case varFolderSelectedType

            Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer
                ' save or open
                If varDlgFrmData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileSave Then
                    ' Only save is checked against the server. A missing or reserved name, a read
                    ' error or missing permission stops the dialog with a message. An existing
                    ' name follows vtvDlgClsDataFileExistsSave: Message asks, Silent continues,
                    ' and Not refuses.
                    Select Case usrLvwFile1.mtdLvwSQLDatabaseNameCheck(usrTxtFileExtGeselecteerd.Text)
                        Case usrLvwFile.enmDatabaseName.encDatabaseNameMissing
                            MsgBox("U heeft nog geen bestandsnaam opgegeven.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, varDlgFrmData.vtvDlgClsDataDialogTitle)
                            Exit Sub
                        Case usrLvwFile.enmDatabaseName.encDatabaseNameReserved
                            MsgBox("De door u opgegeven bestandsnaam is gereserveerd. Geef een andere naam op.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, varDlgFrmData.vtvDlgClsDataDialogTitle)
                            Exit Sub
                        Case usrLvwFile.enmDatabaseName.encDatabaseNameError
                            MsgBox("Er is een fout opgetreden bij het uitlezen van de bestandsnamen in de server.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, varDlgFrmData.vtvDlgClsDataDialogTitle)
                            Exit Sub
                        Case usrLvwFile.enmDatabaseName.encDatabaseNameExists
                            Select Case varDlgFrmData.vtvDlgClsDataFileExistsSave
                                Case clsDlgFolder.enmDlgFileExistsSave.encDlgFileExistsSaveMessage
                                    If MsgBox("De door u opgegeven bestandsnaam bestaat al. Wilt u deze overschrijven ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton1, varDlgFrmData.vtvDlgClsDataDialogTitle) = MsgBoxResult.No Then
                                        Exit Sub
                                    End If
                                Case clsDlgFolder.enmDlgFileExistsSave.encDlgFileExistsSaveSilent
                                    ' DoNothing
                                Case clsDlgFolder.enmDlgFileExistsSave.encDlgFileExistsSaveNot
                                    MsgBox("De door u opgegeven bestandsnaam bestaat al. Dit bestand mag niet overschreven worden.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, varDlgFrmData.vtvDlgClsDataDialogTitle)
                                    Exit Sub
                                Case Else
                                    'DoSomethingElse
                            End Select
                        Case usrLvwFile.enmDatabaseName.encDatabaseNameExistsNot
                            'Doenothing
                        Case usrLvwFile.enmDatabaseName.encDatabaseNameNoPermission
                            MsgBox("U heeft onvoldoende rechten om de server te benaderen.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, varDlgFrmData.vtvDlgClsDataDialogTitle)
                            Exit Sub
                    End Select
                End If

            Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlFolder
                ' geselecteerde lbr invullen in txtb
                usrTxtFileExtGeselecteerd.Text = usrLvwFile1.prpLvwFileSelectedFileExtNameGet


            Case Else

                ' save or open
                If varDlgFrmData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileSave Then

                    ' The compare ignores case, so "Report.CSV" with the filter "*.csv" is kept,
                    ' while "Report" becomes "Report.csv"; Refresh shows the added extension
                    ' before any message box.
                    If usrCmbExt1.prpCmbExtSelectedGet <> "*.*" AndAlso _
                       String.Compare(System.IO.Path.GetExtension(usrTxtFileExtGeselecteerd.Text), Mid$(usrCmbExt1.prpCmbExtSelectedGet, 2), True) <> 0 Then

                        usrTxtFileExtGeselecteerd.Text = usrTxtFileExtGeselecteerd.Text & Mid$(usrCmbExt1.prpCmbExtSelectedGet, 2)
                        Me.Refresh()
                    End If

                    ' The path is the folder text and the name joined without a separator, so this
                    ' relies on the folder text ending with a backslash.
                    Select Case clsMtdFile.mtdFileExtNameCheck(usrCmbFolderGeselecteerd.Text & usrTxtFileExtGeselecteerd.Text)
                        Case clsMtdFile.enmFileExtName.encFileExtNameMissing
                            MsgBox("U heeft nog geen bestandsnaam opgegeven.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, varDlgFrmData.vtvDlgClsDataDialogTitle)
                            Exit Sub
                        Case clsMtdFile.enmFileExtName.encFileExtNameError
                            MsgBox("Er is een fout opgetreden bij het uitlezen van de bestandsnamen in de map.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, varDlgFrmData.vtvDlgClsDataDialogTitle)
                            Exit Sub
                        Case clsMtdFile.enmFileExtName.encFileExtNameExists
                            Select Case varDlgFrmData.vtvDlgClsDataFileExistsSave
                                Case clsDlgFolder.enmDlgFileExistsSave.encDlgFileExistsSaveMessage
                                    If MsgBox("De door u opgegeven bestandsnaam bestaat al. Wilt u deze overschrijven ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton1, varDlgFrmData.vtvDlgClsDataDialogTitle) = MsgBoxResult.No Then
                                        Exit Sub
                                    End If
                                Case clsDlgFolder.enmDlgFileExistsSave.encDlgFileExistsSaveSilent
                                    ' DoNothing
                                Case clsDlgFolder.enmDlgFileExistsSave.encDlgFileExistsSaveNot
                                    MsgBox("De door u opgegeven bestandsnaam bestaat al. Dit bestand mag niet overschreven worden.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, varDlgFrmData.vtvDlgClsDataDialogTitle)
                                    Exit Sub
                                Case Else
                                    'DoSomethingElse
                            End Select
                        Case clsMtdFile.enmFileExtName.encFileExtNameExistsNot
                            ' Do Nothing
                        Case Else
                            ' Do Nothing
                    End Select

                    ' geselecteerde lbr invullen in txtb
                ElseIf varDlgFrmData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFolderSelect Then
                    ' Folder selection takes the list's selected entry as the name.
                    usrTxtFileExtGeselecteerd.Text = usrLvwFile1.prpLvwFileSelectedFileExtNameGet
                End If
        End Select

        ' store values
        varDlgFrmData.vtvDlgClsDataFolderName = usrCmbFolderGeselecteerd.Text
        varDlgFrmData.vtvDlgClsDataFileExtName = usrTxtFileExtGeselecteerd.Text
        varDlgFrmData.vtvDlgClsDataFolderSelectedType = varFolderSelectedType
        ' The SQL types get SQL login settings for the server in the folder box, read from the
        ' registry. Every other type gets JET settings pointing at the folder.
        If varFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlFolder Or varFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer Then
            parDbLoginSettings.prpDbTypeSet = DorbeRel.quavoRix.enmDbType.encDbTypeSQL
            parDbLoginSettings.prpDbtSQLServerNameSet = usrCmbFolderGeselecteerd.Text
            parDbLoginSettings.mtdDbSQLLoginSettingsFromRegistryReadNET(usrCmbFolderGeselecteerd.Text)
        Else
            parDbLoginSettings.prpDbTypeSet = DorbeRel.quavoRix.enmDbType.encDbTypeJET
            parDbLoginSettings.prpJETFolderSet = usrCmbFolderGeselecteerd.Text
        End If
        varDlgFrmData.vtvDlgDbLoginSettings = parDbLoginSettings

        ' if SqlServer -> malformed
        If varFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlFolder Then
            ' An SQL folder path is reduced to its server name before it goes into the recent
            ' list; other folders are stored as shown.
            usrCmbFolderGeselecteerd.mtdCmbRecentStore(tmpNetMethods.mtdStringServerNameGet(usrCmbFolderGeselecteerd.Text))
        Else
            usrCmbFolderGeselecteerd.mtdCmbRecentStore(usrCmbFolderGeselecteerd.Text)
        End If

        ' Close form
        varDlgFrmDataExtra.vtvDlgClsDataExtraResult = clsDlgFolder.enmDlgResult.encDlgResultOk
        ' Closing through mtdFormClose keeps the Ok result and lets the Closed handler copy the
        ' name and type.
        Call mtdFormClose()

    End Sub

    Private Sub usrBtnFolderAnnuleren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usrBtnFolderAnnuleren.Click

        '   Doel         : set result to cancelled
        '   Updatehistory: 20040229 - creatie

        varDlgFrmDataExtra.vtvDlgClsDataExtraResult = clsDlgFolder.enmDlgResult.encDlgResultCancelled
        ' The Cancelled result is kept because mtdFormClose clears the X flag.
        Call mtdFormClose()

    End Sub

    ''' <summary>
    ''' Every deliberate close goes through here. The flag has to be cleared before Close, because
    ''' the Closed handler checks it while Close is still running.
    ''' </summary>
    Private Sub mtdFormClose()

        '   Doel         : Close down the form
        '   Updatehistory: 20030120 - Creation

        varFormClosedByX = False
        Me.Close()

    End Sub

    ''' <summary>
    ''' The layout is written first, on every kind of close. A failure of that write is ignored.
    ''' Any other exception is swallowed by the empty Catch and skips the rest, evtFormClosed included.
    ''' </summary>
    Private Sub mtdFormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        '   Doel         : Fire Event when Form Closed
        '   Updatehistory: 28/04/2003: Creation

        Try
            ' Save to registry
            Try
                Call mtdDlgFormDataStore()
            Catch
                ' Leeg
            End Try

            ' Save only Data to Memory
            If varFormClosedByX Then
                ' A close without mtdFormClose counts as a cancel, and the data is returned
                ' unchanged. Any other close copies the current name box text and folder type
                ' again.
                varDlgFrmDataExtra.vtvDlgClsDataExtraResult = clsDlgFolder.enmDlgResult.encDlgResultCancelled
            Else
                varDlgFrmData.vtvDlgClsDataFileExtName = usrTxtFileExtGeselecteerd.Text
                varDlgFrmData.vtvDlgClsDataFolderSelectedType = varFolderSelectedType
            End If

            ' Raised for Ok, Cancelled and Error closes alike; the listener has to check the
            ' result in the extra data.
            RaiseEvent evtFormClosed(varDlgFrmData, varDlgFrmDataExtra)

        Catch
            ' Leeg
        End Try

    End Sub

    ''' <summary>
    ''' Writes position, size and panel width as text under the caller's registry key below
    ''' LocalMachine; mtdDlgFormDataRecall reads the same five values.
    ''' </summary>
    Private Sub mtdDlgFormDataStore()

        '   Doel         : Store Form Position
        '   Updatehistory: 20030120 - Creation

        clsMtdRegistry.mtdRegistryValueSet(clsMtdRegistry.enmBaseRegistryKey.encLocalMachine, "Software\FendaVel\v7\", varDlgFrmData.vtvDlgClsDataFolderRegistry, "FormLeft", Me.Left.ToString)
        clsMtdRegistry.mtdRegistryValueSet(clsMtdRegistry.enmBaseRegistryKey.encLocalMachine, "Software\FendaVel\v7\", varDlgFrmData.vtvDlgClsDataFolderRegistry, "FormTop", Me.Top.ToString)
        clsMtdRegistry.mtdRegistryValueSet(clsMtdRegistry.enmBaseRegistryKey.encLocalMachine, "Software\FendaVel\v7\", varDlgFrmData.vtvDlgClsDataFolderRegistry, "FormWidth", Me.Width.ToString)
        clsMtdRegistry.mtdRegistryValueSet(clsMtdRegistry.enmBaseRegistryKey.encLocalMachine, "Software\FendaVel\v7\", varDlgFrmData.vtvDlgClsDataFolderRegistry, "FormHeight", Me.Height.ToString)
        clsMtdRegistry.mtdRegistryValueSet(clsMtdRegistry.enmBaseRegistryKey.encLocalMachine, "Software\FendaVel\v7\", varDlgFrmData.vtvDlgClsDataFolderRegistry, "FormPanel", pnlFolder.Width.ToString)

    End Sub

    ''' <summary>
    ''' The current values serve as defaults, so missing entries leave the designer layout. It runs
    ''' last in Load, so a stored value that CInt cannot convert ends in Load's Catch and gives an
    ''' Error result.
    ''' </summary>
    Private Sub mtdDlgFormDataRecall()

        '   Doel         : Recall Form Position
        '   Updatehistory: 20040701 - Created

        Me.Left = CInt(clsMtdRegistry.mtdRegistryValueGet(clsMtdRegistry.enmBaseRegistryKey.encLocalMachine, "Software\FendaVel\v7\", varDlgFrmData.vtvDlgClsDataFolderRegistry, "FormLeft", Me.Left.ToString))
        Me.Top = CInt(clsMtdRegistry.mtdRegistryValueGet(clsMtdRegistry.enmBaseRegistryKey.encLocalMachine, "Software\FendaVel\v7\", varDlgFrmData.vtvDlgClsDataFolderRegistry, "FormTop", Me.Top.ToString))
        Me.Width = CInt(clsMtdRegistry.mtdRegistryValueGet(clsMtdRegistry.enmBaseRegistryKey.encLocalMachine, "Software\FendaVel\v7\", varDlgFrmData.vtvDlgClsDataFolderRegistry, "FormWidth", Me.Width.ToString))
        Me.Height = CInt(clsMtdRegistry.mtdRegistryValueGet(clsMtdRegistry.enmBaseRegistryKey.encLocalMachine, "Software\FendaVel\v7\", varDlgFrmData.vtvDlgClsDataFolderRegistry, "FormHeight", Me.Height.ToString))
        pnlFolder.Width = CInt(clsMtdRegistry.mtdRegistryValueGet(clsMtdRegistry.enmBaseRegistryKey.encLocalMachine, "Software\FendaVel\v7\", varDlgFrmData.vtvDlgClsDataFolderRegistry, "FormPanel", pnlFolder.Width.ToString))

    End Sub

#End Region

    ''' <summary>
    ''' Asks the tree for its SQL servers node and expands it. When no node is found, a message
    ''' tells the user how to browse to a server by hand.
    ''' </summary>
    Private Sub usrBtnSqlServers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usrBtnSqlServers.Click

        ' Doel          : Uitvouwen SQL Servers node va Netwerklocaties
        ' Gewijzigd     : 18/01/2005 : Verplaatst Deze Computer Node voor Netwerklocaties
        '               : 06/05/2005 : Gebruik van functie mtdTvwExpandSqlServers

        Dim nodSqlServer As System.Windows.Forms.TreeNode

        nodSqlServer = usrTvwFolder1.mtdTvwExpandSqlServers()

        If nodSqlServer Is Nothing Then
            MsgBox("FendaVel heeft geen SQL Server in uw netwerk gevonden." & vbCrLf + vbCrLf + "Blader in de mappenlijst hierboven via Deze Computer, Mijn Netwerklocaties, Volledig netwerk, Microsoft Windows-netwerk, Netwerknaam <SQL-Servers>" & vbCrLf & "naar de gewenste SQL server.", MsgBoxStyle.OkOnly, Nothing)
        Else
            nodSqlServer.Expand()
        End If

    End Sub

End Class
