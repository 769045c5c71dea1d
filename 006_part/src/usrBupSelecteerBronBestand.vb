' Wizard page control that lets the user pick what to back up or which file to restore, and keeps
' the wizard's Next button in step with that choice through evtButtonEnable. The constructor's
' mode (making or restoring) decides, in mtdNew, whether the list shows databases with multi-check
' or backup files with a single check, and whether the tree offers SQL servers. Selecting a tree
' node refills the list through AfterSelect. Every check change runs LvwDataSelect_ItemCheck,
' which records the pending check in the varFuter* fields so mtdBupDataUpdate and its helpers see
' the list as it will be. On restore, mtdCheckSelectedItem inspects the chosen file and may ask
' for a password, while the shared varBupData carries the selected tree type, login settings and
' administration name between handlers.
Option Strict On
Option Explicit On

Public Class usrBupSelecteerBronBestand

#Region "Members"
    Private varTvwFolderSelectedType As usrTvwFolder.enmTvwFolderSelectedType
    Private Property prpTvwFolderSelectedType() As usrTvwFolder.enmTvwFolderSelectedType
        Get
            Return varTvwFolderSelectedType
        End Get
        Set(ByVal value As usrTvwFolder.enmTvwFolderSelectedType)
            varTvwFolderSelectedType = value
        End Set
    End Property

    Friend Event evtButtonEnable(ByVal parEnable As Boolean, ByVal parBupButton As frmCtrWizard.enmCtrWizardButton)
    Friend Event evtButtonVolgendeDisable()
    Friend Event evtSetFocusBtnVolgende()

    Private varKeuzeBackup As usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup
    Private varSrcFileType As clsFrkSupport.enmFrkFileType
    Private varTrgNrOfFiles As Integer
    Private varWachtWoord As String
    Private varBronFolder As String

    ''' <summary>
    ''' Appended to the 'teruggezet' warning only when the selected node's parent is not the
    ''' SQL-servers node; LvwDataSelect_GotFocus recognises the warning by this ending and re-runs
    ''' mtdBupDataUpdate so a rename is picked up.
    ''' </summary>
    Private Const conNaamWijzigenText As String = " U kunt de naam wijzigen door op F2 te drukken."
#End Region

    ''' <summary>
    ''' The mode and start folder are stored here before Load runs, because the Load handler uses
    ''' both to expand the tree and preselect the administration.
    ''' </summary>
    Public Sub New(ByVal parBackupMakenOfTerug As usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup, ByVal parBackupBronFolder As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Call Me.mtdNew(parBackupMakenOfTerug, parBackupBronFolder)

    End Sub

#Region "Properties"
    ''' <summary>
    ''' Exposes varSrcFileType, which mtdCheckSelectedItem hands to the file-info read and then
    ''' branches on.
    ''' </summary>
    Public ReadOnly Property prpSrcFileTypeGet() As clsFrkSupport.enmFrkFileType
        Get
            prpSrcFileTypeGet = varSrcFileType
        End Get
    End Property

    ''' <summary>
    ''' Backed by varTrgNrOfFiles, which mtdCheckSelectedItem passes to the same file-info read.
    ''' </summary>
    Public ReadOnly Property prpAantalAdmisInBackupGet() As Integer
        Get
            prpAantalAdmisInBackupGet = varTrgNrOfFiles
        End Get
    End Property

    ''' <summary>
    ''' Returns the password last taken from edtWachtwoord by mtdCheckSelectedItem, or an empty
    ''' string while the box is hidden.
    ''' </summary>
    Public ReadOnly Property prpWachtWoordGet() As String
        Get
            prpWachtWoordGet = varWachtWoord
        End Get
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' The password box starts hidden because it is only shown after a restore file reports a wrong
    ''' password.
    ''' </summary>
    Private Sub mtdNew(ByVal parBackupMakenOfTerug As usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup, ByVal parBackupBronFolder As String)
        varKeuzeBackup = parBackupMakenOfTerug
        varBronFolder = parBackupBronFolder
        edtWachtwoord.Visible = False
        lblWachtwoord.Visible = False
        RaiseEvent evtButtonEnable(False, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)

        With LvwDataSelect
            ' Making a backup allows several entries to be checked; the list content depends on
            ' whether the stored tree selection is a folder or an SQL server.
            If parBackupMakenOfTerug = usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupMaken Then
                LvwDataSelect.MultiSelect = True
                If varBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder Then
                    'Is het een folder dan alleen de database(s) in de folder zoals gezien in de explorer weergeven
                    .mtdLvwFileDataSet(.prpLvwFileFolderNameGet, "*.mdb", usrLvwFile.enmLvwFileAttHide.encLvwFileAttHideNone)
                Else
                    ' Een SQL-server is geselecteerd en daarvan alle databases weergeven.
                    .mtdLvwSqlDatabaseDataSet(varBupData.vtvBupDataFolderAdmi, varBupData.vtvBupDbLoginSettings)
                End If
            Else
                'Alleen een te backuppen en terug te zetten bestand mag geselecteerd worden.
                LvwDataSelect.MultiSelect = False
                ' Restore lists three backup-related extensions so one file can be chosen;
                ' mtdCheckSelectedItem later tells them apart by extension.
                .mtdLvwFileDataSet(.prpLvwFileFolderNameGet, "*.ssb;*.mdb;*.sbk", usrLvwFile.enmLvwFileAttHide.encLvwFileAttHideNone)
            End If
        End With

        With tvwFolderSelect
            If parBackupMakenOfTerug = usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupMaken Then
                btnAllesSelecteren.Visible = True
                btnNietsSelecteren.Visible = True
                btnSQLservers.Visible = True
                .mtdTvwFolderDataSet(varBupData.vtvBupDataSqlSupport, usrTvwFolder.enmTvwFolderAttHide.encTvwFolderAttHideNone, usrTvwFolder.enmTvwSqlSupportAttach.encTvwSqlSupportAttach, varBupData.vtvBupDbLoginSettings)
            Else
                btnAllesSelecteren.Visible = False
                btnNietsSelecteren.Visible = False
                ' With the selection buttons hidden, the list is given the tree's full height.
                LvwDataSelect.Height = tvwFolderSelect.Height
                btnSQLservers.Visible = False
                ' Restore never offers SQL servers in the tree, whatever varBupData's SQL support
                ' says.
                .mtdTvwFolderDataSet(usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupportNot, usrTvwFolder.enmTvwFolderAttHide.encTvwFolderAttHideNone, usrTvwFolder.enmTvwSqlSupportAttach.encTvwSqlSupportAttachNot, varBupData.vtvBupDbLoginSettings)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Expansion is done on Load rather than in mtdNew; after expanding, the administration file is
    ''' preselected in the list.
    ''' </summary>
    Private Sub usrBupSelecteerBronBestand_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If varKeuzeBackup = usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupMaken Then
            ' Voor de database backupspecificaties bij SQL serverselectie alle SQL-servers zichtbaar maken op het netwerk
            If varBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer Then
                tvwFolderSelect.mtdTvwExpandSqlServers()
            Else
                tvwFolderSelect.mtdTvwExpand(varBronFolder)
            End If


        Else
            ' Voor het terugzetten van een backupspecificatie toegangsadministratie aangeven
            tvwFolderSelect.mtdTvwExpand(varBronFolder)

        End If
        ' In de backupselectielijst van administratie(s) de backup van de toegangsadministratie aanduiden.
        Dim tmpBupFileNames(1) As String
        ' Joins the start folder, passed through clsMtdString.mtdStringCharEndWith with a
        ' backslash, to the administration name from varBupData, and hands that path to the list
        ' as its selection.
        tmpBupFileNames(0) = clsMtdString.mtdStringCharEndWith(varBronFolder, "\") & varBupData.vtvBupDataAdministratieNaam
        LvwDataSelect.prpLvwFileSelectedArraySet = tmpBupFileNames
    End Sub

    ''' <summary>
    ''' Copies selection into check state item by item; each change of Checked raises
    ''' LvwDataSelect_ItemCheck, so mtdBupDataUpdate runs once per changed item.
    ''' mtdListViewSelectedCheckSync does the reverse.
    ''' </summary>
    Friend Sub mtdListViewSelectedIndexSet()
        Dim tmpViewItemIndex As Integer

        ' Handmatige selectie van een aantal ListViewItems synchroniseren met de checkboxes in de LvwDataSelect
        For tmpViewItemIndex = 0 To LvwDataSelect.Items.Count - 1
            LvwDataSelect.Items(tmpViewItemIndex).Checked = LvwDataSelect.Items(tmpViewItemIndex).Selected
        Next
    End Sub

    ''' <summary>
    ''' Branches on the type last stored by tvwFolderSelect_evtTvwFolderSelected, so the branch is
    ''' only right if that value already matches the node just selected.
    ''' </summary>
    Private Sub tvwFolderSelect_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwFolderSelect.AfterSelect
        If varBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder Then
            Dim tmpFolderName As String
            ' A DirectoryInfo tag gives the real disk path; otherwise the node's tree path is used
            ' as the folder name.
            If TypeOf e.Node.Tag Is System.IO.DirectoryInfo Then
                tmpFolderName = CType(e.Node.Tag, System.IO.DirectoryInfo).FullName
            Else
                tmpFolderName = e.Node.FullPath
            End If

            'Is het een folder dan alleen de database(s) in de folder zoals gezien in de explorer in de lijst zetten
            LvwDataSelect.mtdLvwFileDataSet(tmpFolderName, LvwDataSelect.prpLvwFileExtShowGet)
            mtdBupDataUpdate()

        ElseIf varBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer Or varBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlFolder Then
            ' Login settings are loaded first because the database listing on the next line uses
            ' them.
            mtdLoginDbSettingsLoad(e.Node.Text)
            LvwDataSelect.mtdLvwSqlDatabaseDataSet(e.Node.Text, varBupData.vtvBupDbLoginSettings)
            mtdBupDataUpdate()
        ElseIf varBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeNone Then
            ' An empty folder and filter empty the list; mtdBupDataUpdate then finds nothing
            ' checked and disables Next.
            Call LvwDataSelect.mtdLvwFileDataSet("", "")
            mtdBupDataUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Ensures varBupData holds login settings for parServerName: a fresh settings object replaces
    ''' any held for another server, then the registry is tried. Only when that read fails and the
    ''' server is found on the network is the login dialog shown, and after a save the registry is
    ''' read again.
    ''' </summary>
    Private Sub mtdLoginDbSettingsLoad(ByVal parServerName As String)
        Dim mvrfrmSqlLoginSettings As New frmSqlLoginSettings

        ' OrElse stops the server-name comparison from running on Nothing.
        If varBupData.vtvBupDbLoginSettings Is Nothing OrElse varBupData.vtvBupDbLoginSettings.prpDbtSQLServerNameGet <> parServerName Then
            Dim tmpBupDbLoginSettings As DorbeRel.ssDbToegang1000.clsDbLoginSettings
            tmpBupDbLoginSettings = New DorbeRel.ssDbToegang1000.clsDbLoginSettings
            varBupData.vtvBupDbLoginSettings = tmpBupDbLoginSettings
        End If

        'Probeerde gegevens over sql server login op de Windows registry te besaan en weer in
        ' het systeem te laden.
        If Not varBupData.vtvBupDbLoginSettings.mtdDbSQLLoginSettingsFromRegistryReadNET(parServerName) Then
            ' Alleen als een SQL Server is gevonden deze introduceren als input voor de parameters van de SQL-Server
            ' Indien geen SQL Server is gevonden dan ook geen inputkader wegschrijven naar infrastructuur
            If varNetMethods.mtdNetSqlServerExists(parServerName) Then
                mvrfrmSqlLoginSettings.prpServerAdresSet = parServerName
                mvrfrmSqlLoginSettings.ShowDialog()
                If mvrfrmSqlLoginSettings.prpSettingsSavedGet Then
                    'Overnieuw van de register inladen in de infrastructuur
                    varBupData.vtvBupDbLoginSettings.mtdDbSQLLoginSettingsFromRegistryReadNET(parServerName)
                End If
                mvrfrmSqlLoginSettings.Dispose()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Only records the selection type in the shared varBupData; AfterSelect acts on it.
    ''' </summary>
    Private Sub tvwFolderSelect_evtTvwFolderSelected(ByVal parTvwFolderSelected As String, ByVal parTvwFolderSelectedType As usrTvwFolder.enmTvwFolderSelectedType) Handles tvwFolderSelect.evtTvwFolderSelected
        varBupData.vtvBupDataFolderSelectedType = parTvwFolderSelectedType
    End Sub


    ''' <summary>
    ''' Recomputes the status message and Next from the pending check state: nothing checked
    ''' disables Next, and any checked name containing '- teruggezet' shows a tip and disables Next.
    ''' Otherwise Next is enabled.
    ''' </summary>
    Public Sub mtdBupDataUpdate()

        Dim tmpBupFile As String
        lblSelectieMelding.Visible = True

        ' Empty means no item will be checked once the pending change lands; one checked item
        ' gives its text, several give 'Backup'.
        tmpBupFile = mtdBupFileNameGetPartial()

        If tmpBupFile = "" Then
            lblSelectieMelding.Text = ""
            lblSelectieMelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)
            RaiseEvent evtButtonEnable(False, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
        ElseIf mtdLvwCheckedItemStringFind(Me.LvwDataSelect, "- teruggezet") Then
            lblSelectieMelding.Text = "De naam van een van de geselecteerde administratie(s) bevat de term 'teruggezet'."
            ' The F2 rename hint is added only when the selected tree node's parent text does not
            ' end with '<SQL-servers>'.
            If Not CType(tvwFolderSelect.SelectedNode, TreeNode).Parent.Text.EndsWith("<SQL-servers>") Then
                lblSelectieMelding.Text &= conNaamWijzigenText
            End If
            lblSelectieMelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusTip)
            RaiseEvent evtButtonEnable(False, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)

        Else
            ' The label is hidden in this branch, yet its text is set to a proposed backup name:
            ' the partial name, a timestamp and ' Bestand 1 van 1 .ssb'. For one checked item Adm
            ' this reads 'Adm <timestamp> Bestand 1 van 1 .ssb'.
            lblSelectieMelding.Visible = False
            lblSelectieMelding.Text = tmpBupFile & " " & clsMtdString.mtdStringDateTime(Now, clsMtdString.enmDateTimeFormat.encDateTimeFormatYMDHMSEnkPnt) & " Bestand 1 van 1 .ssb"
            lblSelectieMelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)
            RaiseEvent evtButtonEnable(True, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
        End If

    End Sub

    ''' <summary>
    ''' Reports whether any item that will be checked contains parString. The item in the middle of
    ''' an ItemCheck is judged by its pending value, since its Checked property still shows the old
    ''' state; any exception yields False.
    ''' </summary>
    Function mtdLvwCheckedItemStringFind(ByVal parLvwDataSelect As usrLvw, ByVal parString As String) As Boolean
        Try
            If varFuterCheckSelectItem IsNot Nothing Then
                ' The pending item counts when it is about to be checked and its text holds the
                ' fixed text '- teruggezet'.
                If varFuterCheckValue And varFuterCheckSelectItem.Text.IndexOf("- teruggezet") <> -1 Then
                    Return True
                End If
            End If
            For Each mvrLvwItem As ListViewItem In parLvwDataSelect.CheckedItems
                If InStr(mvrLvwItem.Text, parString) > 0 Then
                    ' The pending item is skipped here because CheckedItems still reflects its
                    ' state before the change.
                    If varFuterCheckSelectItem Is Nothing OrElse mvrLvwItem IsNot varFuterCheckSelectItem Then
                        Return True
                    End If
                End If
            Next
            Return False

        Catch ex As Exception

            mtdLvwCheckedItemStringFind = False

        End Try
    End Function

    ''' <summary>
    ''' Pending-check state, filled by LvwDataSelect_ItemCheck while a check change is in progress
    ''' and cleared when it ends; Nothing in varFuterCheckSelectItem means no change is pending.
    ''' </summary>
    Private varFuterCheckSelectList As ListView.SelectedListViewItemCollection
    Private varFuterCheckSelectItem As ListViewItem
    Private varFuterCheckValue As Boolean

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so the handler first records the item, the
    ''' new value and, if the item is selected, the whole selection, letting later calls read the
    ''' future state.
    ''' </summary>
    Private Sub LvwDataSelect_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles LvwDataSelect.ItemCheck
        Dim resetFuturebecauseCheckChangeIsDirect As Boolean = False

        ' Only the outermost call records and later clears the pending state. Unchecking the
        ' earlier item in restore mode raises this handler again inside itself; that nested call
        ' sees varFuterCheckSelectItem already set and leaves both the record and its reset to the
        ' outer call.
        If varFuterCheckSelectItem Is Nothing Then
            resetFuturebecauseCheckChangeIsDirect = True
            varFuterCheckSelectItem = LvwDataSelect.Items(e.Index)
            If LvwDataSelect.SelectedItems.Contains(varFuterCheckSelectItem) Then
                varFuterCheckSelectList = LvwDataSelect.SelectedItems
            Else
                varFuterCheckSelectList = Nothing
            End If
            ' Assigns the comparison's result: True when the item is being checked.
            varFuterCheckValue = e.NewValue = CheckState.Checked
        End If


        ' Restore allows a single check: checking an item unchecks the first item already checked,
        ' which re-enters this handler.
        If varKeuzeBackup = usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupTerugzetten Then
            If e.NewValue = CheckState.Checked Then
                If LvwDataSelect.CheckedItems.Count > 0 Then
                    LvwDataSelect.Items(LvwDataSelect.CheckedIndices(0)).Checked = False
                End If
            End If
        End If

        ' Knop Volgende verstelbaar (Enable) maken.
        If LvwDataSelect.CheckedItems.Count = 0 And e.NewValue = CheckState.Checked Then
            ' Als geen enkele checkbox een vinkje heeft en er wordt een vinkje geplaatst.
            RaiseEvent evtButtonEnable(True, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
        ElseIf LvwDataSelect.CheckedItems.Count = 1 And e.NewValue = CheckState.Unchecked Then
            ' Een laatste enkele vinkje wordt verwijderd
            RaiseEvent evtButtonEnable(False, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
        ElseIf LvwDataSelect.CheckedItems.Count = 1 And e.NewValue = CheckState.Checked Then
            ' De tweede enkele vinkje wordt toegevoegd.
            RaiseEvent evtButtonEnable(True, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
        ElseIf LvwDataSelect.CheckedItems.Count > 1 Then
            ' Als er meer dan 2 zijn angevinkt en er wordt nog een andere gewijzigd
            RaiseEvent evtButtonEnable(True, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
        End If

        ' CheckedItems still holds the count from before this change, so the branches above judge
        ' by the old count plus e.NewValue; for example, one item checked and being unchecked
        ' disables Next. mtdBupDataUpdate then raises evtButtonEnable again from the pending
        ' state, after the branches above.
        mtdBupDataUpdate()

        ' Only a restore check inspects the chosen file; any other change hides the password box.
        If varKeuzeBackup = usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupTerugzetten And e.NewValue = CheckState.Checked Then
            ' De backupspecificatie laten opzoeken en de gebruiker laten wachtwoord ingeven bij versleuteling.
            Call mtdCheckSelectedItem(varFuterCheckSelectItem)

        Else
            edtWachtwoord.Visible = False
            lblWachtwoord.Visible = False
        End If
        ' Rest DirectSelectList waarden
        If resetFuturebecauseCheckChangeIsDirect Then
            ' Cleared only by the call that set it, so the pending state never outlives the
            ' outermost ItemCheck.
            varFuterCheckSelectList = Nothing
            varFuterCheckSelectItem = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Derives the path of the chosen restore file and decides Next from its type. parItem is the
    ''' item being checked during ItemCheck, or Nothing when called from the password box.
    ''' </summary>
    Private Sub mtdCheckSelectedItem(ByVal parItem As ListViewItem)

        Dim tmpNewBupDataID As Guid
        Dim tmpNewBupDataFrkOptions As Byte
        Dim frkSrcFileInfo As New clsFrkRead

        ' The password is only read once the box has been shown, so the first read of a
        ' specification goes with an empty password.
        If edtWachtwoord.Visible Then
            varWachtWoord = edtWachtwoord.Text
        Else
            varWachtWoord = ""
        End If
        Dim tempFileName As String
        ' With no checked file name from the list, the pending item's text and second column are
        ' joined to the folder, because during ItemCheck that item is not yet checked; if the
        ' column is missing, the folder alone is used.
        If LvwDataSelect.prpLvwFileCheckedFileExtNameGet Is Nothing Then
            If parItem IsNot Nothing AndAlso Not parItem.Checked Then
                Try
                    tempFileName = LvwDataSelect.prpLvwFileFolderNameGet & parItem.Text & parItem.SubItems(1).Text
                Catch ex As Exception
                    tempFileName = LvwDataSelect.prpLvwFileFolderNameGet
                End Try

            Else
                tempFileName = LvwDataSelect.prpLvwFileFolderNameGet
            End If
        Else
            ' Otherwise the list's checked name is joined to the folder path.
            tempFileName = LvwDataSelect.prpLvwFileFolderNameGet & LvwDataSelect.prpLvwFileCheckedFileExtNameGet
        End If

        ' Extensions are compared case-insensitively through ToLower. A .mdb enables Next without
        ' reading the file. Only an .sbk leaves the version 6 flag set.
        varBupVersie6 = False
        If System.IO.Path.GetExtension(tempFileName).ToLower = ".mdb" Then
            varBupAdmFile = True
            ' Geselecteerd bronbestand is een administratie
            lblSelectieMelding.Text = "Het terug te zetten bestand is een administratie."
            RaiseEvent evtButtonEnable(True, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)

        ElseIf System.IO.Path.GetExtension(tempFileName).ToLower = ".sbk" Then
            ' Geselecteerd bronbestand is een versie 6 backup dus zeer eenvoudig terug te zetten
            lblSelectieMelding.Text = "De terug te zetten back-up is gemaakt in FendaVel versie 6."
            varBupVersie6 = True
            varBupAdmFile = False

        Else
            ' Any other extension is read as a backup specification with the current password;
            ' varSrcFileType and varTrgNrOfFiles are passed to the read, and the file type is then
            ' branched on.
            varBupAdmFile = False
            ' Geselecteerd bronbestand is een backupspecificatie
            Select Case frkSrcFileInfo.mtdFrkSrcFileInfoRead(tempFileName, varWachtWoord, varSrcFileType _
               , tmpNewBupDataID, varTrgNrOfFiles, Nothing, tmpNewBupDataFrkOptions)

                ' A wrong-password result shows the password box and raises
                ' evtButtonVolgendeDisable; focus moves to the box only while it is still empty.
                Case clsFrkRead.enmFrkFileResult.encFrkFileResultErrorWrongPassword
                    ' Wachtwoord ingeven aangezien de backupspecificatie versleuteld aftastbaar is.
                    edtWachtwoord.Visible = True
                    lblWachtwoord.Visible = True

                    RaiseEvent evtButtonVolgendeDisable()
                    If varWachtWoord = "" Then
                        edtWachtwoord.Focus()
                    End If

                ' On success Next follows the file type; a type not listed raises nothing and
                ' leaves Next as it was.
                Case clsFrkRead.enmFrkFileResult.encFrkFileResultOk
                    Select Case varSrcFileType
                        Case clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpAccess
                            RaiseEvent evtButtonEnable(True, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)

                        Case clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpAccess
                            If varBupData.vtvBupDataSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupport Then
                                RaiseEvent evtButtonEnable(True, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
                            Else
                                RaiseEvent evtButtonEnable(False, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
                                lblSelectieMelding.Text = "Deze back-up kan niet terug gezet worden omdat u geen SQL ondersteuning hebt. "
                                lblSelectieMelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusTip)
                            End If

                        Case clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpSql
                            RaiseEvent evtButtonEnable(True, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
                    End Select

                ' Any other read result disables Next.
                Case Else
                    RaiseEvent evtButtonEnable(False, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
            End Select
        End If

    End Sub


    ''' <summary>
    ''' Returns the check state an item will have once the pending ItemCheck completes: members of
    ''' the recorded selection and the pending item take varFuterCheckValue, and every other item
    ''' keeps its current Checked.
    ''' </summary>
    Private Function mtdGetFutureCheckState(ByVal mvrListViewItem As ListViewItem) As Boolean
        If varFuterCheckSelectList IsNot Nothing Then
            If varFuterCheckSelectList.Contains(mvrListViewItem) Then
                Return varFuterCheckValue
            End If
        End If
        If varFuterCheckSelectItem Is mvrListViewItem Then
            Return varFuterCheckValue
        End If
        Return mvrListViewItem.Checked
    End Function

    ''' <summary>
    ''' Scans the items in list order using the pending check state and stops at the second checked
    ''' one. For example, items A and B both checked give 'Backup', only B gives 'B', and none gives
    ''' an empty string.
    ''' </summary>
    Friend Function mtdBupFileNameGetPartial() As String
        Dim tmpPartialFileName As String = ""

        For Each mvrListViewItem As ListViewItem In Me.LvwDataSelect.Items
            If mtdGetFutureCheckState(mvrListViewItem) Then
                If tmpPartialFileName = "" Then
                    tmpPartialFileName = mvrListViewItem.Text
                Else
                    tmpPartialFileName = "Backup"
                    Exit For

                End If

            End If

        Next

        Return tmpPartialFileName

    End Function

    ''' <summary>
    ''' Each change of the password re-runs the check with no pending item, so the path comes from
    ''' the list's checked name, or the folder alone when there is none.
    ''' </summary>
    Private Sub edtWachtwoord_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edtWachtwoord.ValueChanged
        Call mtdCheckSelectedItem(Nothing)
    End Sub

    ''' <summary>
    ''' Expands the SQL-server node returned by the tree, or tells the user when none was found.
    ''' </summary>
    Private Sub btnSQLservers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSQLservers.Click
        Dim tmpSqlServersTvwNode As TreeNode
        tmpSqlServersTvwNode = tvwFolderSelect.mtdTvwExpandSqlServers
        If tmpSqlServersTvwNode Is Nothing Then
            MsgBox("Er is geen SQL Server in uw netwerk aangetroffen.", MsgBoxStyle.OkOnly, "FendaVel")
        Else
            tmpSqlServersTvwNode.Expand()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors check state into selection, the reverse of mtdListViewSelectedIndexSet.
    ''' </summary>
    Public Sub mtdListViewSelectedCheckSync()
        For Each mvrListViewItem As ListViewItem In LvwDataSelect.Items
            mvrListViewItem.Selected = mvrListViewItem.Checked
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Re-evaluates when the message ends with the rename hint, so a name changed with F2 is
    ''' checked again.
    ''' </summary>
    Private Sub LvwDataSelect_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LvwDataSelect.GotFocus
        If lblSelectieMelding.Text.EndsWith(conNaamWijzigenText) Then
            mtdBupDataUpdate()
        End If
    End Sub

    Private Sub LvwDataSelect_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LvwDataSelect.LostFocus
    End Sub

    ''' <summary>
    ''' Each assignment goes through LvwDataSelect_ItemCheck, so the status and Next are recomputed
    ''' as items are checked.
    ''' </summary>
    Private Sub btnAllesSelecteren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAllesSelecteren.Click
        Dim tmpLvwIndex As Integer
        For tmpLvwIndex = 0 To LvwDataSelect.Items.Count - 1
            LvwDataSelect.Items(tmpLvwIndex).Checked = True
        Next

    End Sub

    ''' <summary>
    ''' As with select-all, each change goes through LvwDataSelect_ItemCheck and ends with Next
    ''' disabled once nothing is checked.
    ''' </summary>
    Private Sub btnNietsSelecteren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNietsSelecteren.Click
        Dim tmpLvwIndex As Integer
        For tmpLvwIndex = 0 To LvwDataSelect.Items.Count - 1
            LvwDataSelect.Items(tmpLvwIndex).Checked = False
        Next
    End Sub
End Class
