''' <summary>
''' A user control for choosing an exported period file in a folder, entering a password if needed,
''' and checking the file before the next step is allowed. mtdPrdDataAdjust must run first. It
''' stores the caller's period data and, based on the action, sets the file filter and the folder
''' dialog. After that, the dialog event, the list events, the refresh button and each password
''' keystroke all call mtdPrdDataUpdate. That method reads the selected file's header, runs the
''' type, version and export code checks, and enables usrBtnPrdRead1ToRead2Of3 only when every
''' blocking check passes. The two read-only properties return what was taken from the file.
''' </summary>
Public Class usrPrdRead1
    Inherits System.Windows.Forms.UserControl
#Region " Class Members "
    '-------------------------------------------------------------------------
    ' class members
    '-------------------------------------------------------------------------
    Dim varDoelPcFileName As String             'VAR: Naam File
    ''' <summary>
    ''' Input from the caller, set by mtdPrdDataAdjust. Its action decides the extension and which
    ''' checks apply, and its version numbers are compared with the file's.
    ''' </summary>
    Dim varPrdDataAccntSet As clsPrdObjectAccnt.vtpPrdDataAccnt     'VAR: Opbouw data Periode
    ''' <summary>
    ''' Period data taken from the selected file by mtdPrdHeaderSplit. It is shown in the labels and
    ''' returned by prpPrdDataAccntGet.
    ''' </summary>
    Dim varPrdDataAccntGet As clsPrdObjectAccnt.vtpPrdDataAccnt     'VAR: Opbouw data Periode
#End Region

#Region " Constructor "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region

#Region " Class Methods "
    ''' <summary>
    ''' Must be called before any file is chosen, because mtdPrdDataUpdate relies on
    ''' varPrdDataAccntSet for its checks. It sets the list filter and fills the folder dialog,
    ''' which then takes over through evtDlgFolderSelected.
    ''' </summary>
    Public Sub mtdPrdDataAdjust(ByVal parPrdDataSet As clsPrdObjectAccnt.vtpPrdDataAccnt)
        '--------------------------------------------------------------------
        ' Doel:   Ophalen Variabelen
        ' Pre:    De user control moet gevuld zijn.
        '--------------------------------------------------------------------
        Const cnsSubNaam As String = "mtdPrdDataAdjust"
        Dim DlgClsData As clsDlgFolder.vtpDlgClsData
        Dim UsrDlgFolderData As usrDlgFolder.vtpDlgUsrData
        Dim StrFileExt As String            'VAR: extensie van de files

        '-- Houd gegevens vast in lokaal variabelen
        varPrdDataAccntSet = parPrdDataSet

        ' The import action lists *.ssc files, and every other action lists *.ssa files.
        If varPrdDataAccntSet.vtvPrdDataAccntAction = clsPrdObjectAccnt.enmPrdActionAccnt.encPrdActionAccntImport Then
            StrFileExt = "*.ssc"
        Else
            StrFileExt = "*.ssa"
        End If

        '-- Specificaties voor de listview instellen
        With usrLvwPrdFrom
            ' The hide flags are combined with Or, which keeps the enum type for the overload.
            .mtdLvwFileDataSet(.prpLvwFileFolderNameGet, StrFileExt, usrLvwFile.enmLvwFileAttHide.encLvwFileAttHideDirectory Or usrLvwFile.enmLvwFileAttHide.encLvwFileAttHideReadOnly Or usrLvwFile.enmLvwFileAttHide.encLvwFileAttHideSystem)
        End With

        '-- Specificaties voor de dialoog instellen
        With usrDlgFolderPrdRead
            '-- vaste waarden instellen
            DlgClsData.vtvDlgClsDataDialogTitle = "Selectie map waarin de periode(s) staan"
            DlgClsData.vtvDlgClsDataSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupportNot
            DlgClsData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFolderSelect
            DlgClsData.vtvDlgClsDataFileHideAttributes = usrLvwPrdFrom.prpLvwFileAttHideGet
            DlgClsData.vtvDlgClsDataFolderHideAttributes = usrTvwFolder.enmTvwFolderAttHide.encTvwFolderAttHideDirectory + usrTvwFolder.enmTvwFolderAttHide.encTvwFolderAttHideReadOnly + usrTvwFolder.enmTvwFolderAttHide.encTvwFolderAttHideSystem
            DlgClsData.vtvDlgClsDataExtEnable = False
            DlgClsData.vtvDlgClsDataExtIndex = 0
            ' Builds a single-entry filter such as "Import-files (*.ssc)|*.ssc". Because
            ' vtvDlgClsDataExtEnable is False, the user cannot pick another extension.
            DlgClsData.vtvDlgClsDataExtRange = "Import-files (" + StrFileExt + ")|" + StrFileExt
            DlgClsData.vtvDlgClsDataFolderName = ""
            DlgClsData.vtvDlgClsDataFolderRegistry = "Folder\Client\"

            '-- Data vullen
            UsrDlgFolderData.vtvDlgUsrDataDlgClsData = DlgClsData
            UsrDlgFolderData.vtvDlgUsrDataLabelText = "Import map:"

            '-- Data doorgeven naar Usercontrol
            .prpDlgUsrDataSet = UsrDlgFolderData

            ' Lines up the right edge of the password label with the right edge of the folder
            ' label. For example, with a dialog Left of 10, label Left of 5, label Width of 60 and
            ' password label Width of 70, the result is 10+5+60-70 = 5, so the right edge is at
            ' 75.
            lblWachtwoord.Left = .Left + .lblDlgFolderLabel.Left + .lblDlgFolderLabel.Width - lblWachtwoord.Width
            ' Gives the password box the same left edge and width as the folder text box, so the
            ' two fields line up in one column.
            usrTxtWachtwoord.Left = .Left + .usrTxtDlgFolder.Left
            usrTxtWachtwoord.Width = .usrTxtDlgFolder.Width
        End With
    End Sub

    ''' <summary>
    ''' Runs from scratch on every trigger. It first disables the next button and hides the message,
    ''' so any early Exit Sub leaves the step blocked. Only a file that passes all blocking checks
    ''' re-enables the button.
    ''' </summary>
    Public Sub mtdPrdDataUpdate()
        '--------------------------------------------------------------------
        ' Doel:   Set alle velden
        ' Pre:
        '--------------------------------------------------------------------
        Const cnsSubNaam As String = "mtdPrdDataUpdate"
        Dim CnvGegBytArr() As Byte           'VAR: bytearray
        Dim RdsFrkRead As clsFrkRead            'declareer FrkRead
        Dim EnmFrkBoudsResult As clsFrkRead.enmFrkFileResult         'enumeratie: CheckSum op soort bou
        Dim GuiCnvFrkPrgCode As System.Guid         'VAR: GUID programma
        Dim EnmFrkFileType As clsFrkSupport.enmFrkFileType          'VAR: soort file
        Dim StrCnvFileName As String            'VAR file Naam
        Dim IntCnvFrkInfo As Integer            'VAR: info uit de file
        Dim BytCnvFrkHeader As Byte             'VAR: header uit de file

        '-- Buttons afsluiten
        usrBtnPrdRead1ToRead2Of3.Enabled = False

        '-- Message rechtsonder
        usrLblFoutmelding.Visible = False

        '-- kijk of er een file is geselecteerd
        If usrLvwPrdFrom.prpLvwFileSelectedFileExtNameGet = "" Then Exit Sub

        '-- Btn zonder file bestand
        StrCnvFileName = usrLvwPrdFrom.prpLvwFileFolderNameGet + usrLvwPrdFrom.prpLvwFileSelectedFileExtNameGet

        ' The file is opened and read again each time this runs, which includes every keystroke in
        ' the password box.
        RdsFrkRead = New clsFrkRead
        ' Returns a result code and fills, through its arguments, the file type, program GUID,
        ' info value, data bytes and header byte. The checks below use these values.
        EnmFrkBoudsResult = RdsFrkRead.mtdFrkSrcFileInfoRead(StrCnvFileName, usrTxtWachtwoord.Text, EnmFrkFileType, GuiCnvFrkPrgCode, IntCnvFrkInfo, CnvGegBytArr, BytCnvFrkHeader)

        ' The wrong-password case is tested first so it gets its own message. Any other result
        ' that is not Ok falls into the generic message.
        Select Case EnmFrkBoudsResult
            Case clsFrkRead.enmFrkFileResult.encFrkFileResultErrorWrongPassword
                usrLblFoutmelding.Text = "Foutief wachtwoord ingevuld"
                usrLblFoutmelding.Visible = True
                usrLblFoutmelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
                Exit Sub
            Case Is <> clsFrkRead.enmFrkFileResult.encFrkFileResultOk
                usrLblFoutmelding.Text = "De geselecteerde file kan niet geïmporteerd worden"
                usrLblFoutmelding.Visible = True
                usrLblFoutmelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
                Exit Sub
        End Select

        '-- Controleer dat de juiste partij de periode heeft geëxporteerd
        If varPrdDataAccntSet.vtvPrdDataAccntAction = clsPrdObjectAccnt.enmPrdActionAccnt.encPrdActionAccntImport Then
            ' For import, the file must have been exported by the client's side; the
            ' accountant-export type is accepted only for the other action.
            If EnmFrkFileType <> clsFrkSupport.enmFrkFileType.encFrkFileTypeKlantExportAccess Then
                usrLblFoutmelding.Text = "De geselecteerde file is niet door uw cliënt geëxporteerd"
                usrLblFoutmelding.Visible = True
                usrLblFoutmelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
                Exit Sub
            End If
        Else
            ' For the non-import action, only the accountant-export file type is accepted.
            If EnmFrkFileType <> clsFrkSupport.enmFrkFileType.encFrkFileTypeAccntExportAccess Then
                usrLblFoutmelding.Text = "De geselecteerde file is niet door uw accountant geëxporteerd"
                usrLblFoutmelding.Visible = True
                usrLblFoutmelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
                Exit Sub
            End If
        End If

        '-- Split
        If mtdPrdHeaderSplit(CnvGegBytArr, BytCnvFrkHeader, varDoelPcFileName, varPrdDataAccntGet) = True Then
            '-- Vul de userform
            lblPeriodeTotEnMet.Text = clsMtdString.mtdStringDateTime(varPrdDataAccntGet.vtvPrdDataAccntExportDatumTotEnMet, clsMtdString.enmDateTimeFormat.encDateTimeFormatYMDHMSDblPnt)
            lblDatumExport.Text = clsMtdString.mtdStringDateTime(varPrdDataAccntGet.vtvPrdDataAccntExportDatum, clsMtdString.enmDateTimeFormat.encDateTimeFormatYMDHMSDblPnt)
            lblPeriodeNummer.Text = varPrdDataAccntGet.vtvPrdDataAccntExportId.ToString

            If varPrdDataAccntSet.vtvPrdDataAccntAction = clsPrdObjectAccnt.enmPrdActionAccnt.encPrdActionAccntImport Then
                ' The group caption depends on the action. It is only set after the file passes
                ' the header split.
                grpPrdRead1.Text = "Klantperiode selecteren, eventueel wachtwoord invoeren"
                'controle: accountant moet nieuwe periode exporteren...
                If varPrdDataAccntGet.vtvPrdDataAccntMinVersieUitwisseling < varPrdDataAccntSet.vtvPrdDataAccntMinVersieUitwisseling Then
                    ' For import, a file whose minimum exchange version is lower than the caller's
                    ' only produces a tip. The button is still enabled, because no Exit Sub
                    ' follows.
                    usrLblFoutmelding.Text = "Tip: Uw cliënt dient minimaal " + clsMtdString.mtdStringVersieNummer(varPrdDataAccntSet.vtvPrdDataAccntMinVersieUitwisseling) + " te installeren om de door u gecontroleerde periode weer in te kunnen lezen."
                    usrLblFoutmelding.Visible = True
                    usrLblFoutmelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
                    usrBtnPrdRead1ToRead2Of3.Enabled = True
                End If
            Else
                grpPrdRead1.Text = "Accountantperiode selecteren, eventueel wachtwoord invoeren"
                'controle: accountant moet nieuwe periode controleren
                If varPrdDataAccntGet.vtvPrdDataAccntMinVersieUitwisseling > varPrdDataAccntSet.vtvPrdDataAccntProgrammaVersie Then
                    usrLblFoutmelding.Text = "Om de gecontroleerde periode in te kunnen lezen dient u minimaal " + clsMtdString.mtdStringVersieNummer(varPrdDataAccntGet.vtvPrdDataAccntMinVersieUitwisseling) + " te installeren."
                    usrLblFoutmelding.Visible = True
                    usrLblFoutmelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
                    Exit Sub
                End If

                ' Only a tip. The method goes on to the export code check.
                If varPrdDataAccntGet.vtvPrdDataAccntMinVersieUitwisseling < varPrdDataAccntSet.vtvPrdDataAccntMinVersieUitwisseling Then
                    usrLblFoutmelding.Text = "Tip: Uw accountant dient minimaal " + clsMtdString.mtdStringVersieNummer(varPrdDataAccntSet.vtvPrdDataAccntMinVersieUitwisseling) + " te installeren om een volgende periode te kunnen controleren."
                    usrLblFoutmelding.Visible = True
                    usrLblFoutmelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
                End If

                ' The comparison ignores case, so "AB12" and "ab12" are treated as a match. A
                ' mismatch blocks the file.
                If LCase(varPrdDataAccntGet.vtvPrdDataAccntExportCode) <> LCase(varPrdDataAccntSet.vtvPrdDataAccntExportCode) Then
                    usrLblFoutmelding.Text = "Er kan niet geïmporteerd worden, omdat het gekozen bestand niet bij de actuele uitwisseling hoort."
                    usrLblFoutmelding.Visible = True
                    usrLblFoutmelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
                    Exit Sub
                End If
            End If
        Else
            ' Reached when mtdPrdHeaderSplit returns anything but True.
            usrLblFoutmelding.Text = "De geselecteerde file kan niet geïmporteerd worden"
            usrLblFoutmelding.Visible = True
            usrLblFoutmelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
            Exit Sub
        End If
        ' Reached only when no blocking check exited early. A tip message may still be visible.
        usrBtnPrdRead1ToRead2Of3.Enabled = True
    End Sub
#End Region

#Region " Class Properties "
    ''' <summary>
    ''' Holds whatever value mtdPrdHeaderSplit last left in varDoelPcFileName. Read it only while
    ''' the next button is enabled.
    ''' </summary>
    Public ReadOnly Property prpPrdDoelPcFileNameGet() As String
        Get
            prpPrdDoelPcFileNameGet = varDoelPcFileName
        End Get
    End Property

	''' <summary>
	''' Returns the period data taken from the file, so it is meaningful once mtdPrdDataUpdate has
	''' enabled the next button.
	''' </summary>
	Public ReadOnly Property prpPrdDataAccntGet() As clsPrdObjectAccnt.vtpPrdDataAccnt
		Get
			prpPrdDataAccntGet = varPrdDataAccntGet
		End Get
	End Property
#End Region

#Region " Class Events "
    ''' <summary>
    ''' Lists the new folder using the current extension filter, then re-checks the selection. This
    ''' runs both at first start-up and whenever another folder is chosen.
    ''' </summary>
    Private Sub usrDlgFolderPrdRead_evtDlgFolderSelected(ByVal parDlgBrowseFolder As String) Handles usrDlgFolderPrdRead.evtDlgFolderSelected
        '------------------------------------------------------------------------------------------------
        ' Doel:   Event van usrDlgFolder
        '         Gebruikt bij eerste opstarten en als er een andere map geselecteerd is
        ' Pre:    Dialogsselectie is uitgevoerd
        '------------------------------------------------------------------------------------------------
        usrLvwPrdFrom.mtdLvwFileDataSet(parDlgBrowseFolder, usrLvwPrdFrom.prpLvwFileExtShowGet)
        mtdPrdDataUpdate()
    End Sub

    ''' <summary>
    ''' The refresh button and the list's own refresh event both go through mtdVerversen, so the
    ''' selection is kept in both cases.
    ''' </summary>
    Private Sub usrBtnPrdRead1Verversen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrBtnPrdRead1Verversen.Click
        mtdVerversen()
    End Sub

    Private Sub usrLvwPrdFrom_evtLvwRefresh() Handles usrLvwPrdFrom.evtLvwRefresh
        mtdVerversen()
    End Sub

    ''' <summary>
    ''' A click, a selection change and a password change each re-run the full file check, so the
    ''' button state always matches the current selection and password.
    ''' </summary>
    Private Sub usrLvwPrdFrom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrLvwPrdFrom.Click
        mtdPrdDataUpdate()
    End Sub

    Private Sub usrLvwPrdFrom_evtLvwItemSelectionChanged() Handles usrLvwPrdFrom.evtLvwItemSelectionChanged
        mtdPrdDataUpdate()
    End Sub

    Private Sub usrTxtWachtwoord_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrTxtWachtwoord.TextChanged
        mtdPrdDataUpdate()
    End Sub

    ''' <summary>
    ''' Reloading the list would lose the selection. So the selected names are saved first, restored
    ''' after mtdLvwFileDataSet, and only then is the file check run.
    ''' </summary>
    Private Sub mtdVerversen()
        '-- Rewrite van usrlvwFile.mtdLvwRefresh
        Dim StrSelectedFiles() As String

        StrSelectedFiles = usrLvwPrdFrom.prpLvwFileSelectedArrayGet
        usrLvwPrdFrom.mtdLvwFileDataSet()
        ' Must come after the reload. Restoring earlier would be undone by the reload, and
        ' mtdPrdDataUpdate would then find no selected file.
        usrLvwPrdFrom.prpLvwFileSelectedArraySet = StrSelectedFiles
        mtdPrdDataUpdate()
    End Sub
#End Region

End Class
