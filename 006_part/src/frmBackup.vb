Option Explicit On 
Option Strict On

Imports DorbeRel.ssDbToegang1000
Imports DorbeRel.ssNetwerk1000

Public Class frmBackup
#Region "Form variabelen"
    Public Event evtFormLoad()
    Public Event evtFormClosed()
    Private varFormActivated As Boolean
    Private varPhsDiagram As clsPhsDiagram

    ''' <summary>
    ''' Set to True before every transition. Begin procedures read it to choose which button gets
    ''' the focus.
    ''' </summary>
    Private varPhsVerder As Boolean

#Region "Formulier wizard"
    Private varUsrBupF0MakenOfTerugZetten As usrBupF0MakenOfTerugZetten
    Private WithEvents varUsrBupF1SelecteerBronBestand As usrBupSelecteerBronBestand
    Private WithEvents varUsrBupF2SelecteerDoelMap As usrBupSelecteerDoelMap
    Private WithEvents varUsrBupF3WachtwoordInstellen As usrBupF3WachtwoordInstellen
    Private varUsrBupF4Overzicht As usrBupOverzicht
    Private varUsrBupF5En6En7StatusBackup As usrBupStatus
    Private WithEvents varUsrBupF6VerwijderenOudeBups As usrBupF6VerwijderenOudeBups
    Private varUsrBupResultaat As usrBupResultaat
    Private WithEvents varUsrBupF10SelecteerBronBestand As usrBupSelecteerBronBestand
    Private WithEvents varUsrBupF11AdminsInBackupSelect As usrBupF12AdminsInBackupSelect
    Private WithEvents varUsrBupF12SelecteerDoelMap As usrBupSelecteerDoelMap
    Private varUsrBupF14Overzicht As usrBupOverzicht
    Private varUsrBupF15En16StatusBackup As usrBupStatus
#End Region

    Private varBupKeuzeBackup As usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup
    Private WithEvents varBupObject As clsBupObject

    Private varBupDataInternMaken As clsBupObject.vtpBupDataInternMaken
    Private varBupDataInternTerugZetten As clsBupObject.vtpBupDataInternTerugZetten

#End Region

#Region "Form constanten"
    Private Const conBupPrgVersionNumber As Byte = 2

#End Region

#Region "Form variabelen"
    'Ophalen van de opgeslagen sorteer volgorde
    '=================================================================================================================
    ' Advies regel 12, Variabelen moeten minimaal een impliciete toegangsmodifie hebben.
    Private varWrite1SorteerKolom As clsLvwFileSort.enmLvwFileKolom
    ' Advies regel 12, Variabelen moeten minimaal een impliciete toegangsmodifie hebben.
    Private varWrite1SorteerMethode As clsLvwFileSort.enmLvwFileSorteerMethode
    'Data van de majorStatus van het comprimeren van de bronster admin bestand
    ' Advies regel 12, Variabelen moeten minimaal een impliciete toegangsmodifie hebben.
    Private varZupMajorPercentage As Integer
#End Region

#Region "Form Eigendommen"
    ''' <summary>
    ''' Lets the caller read the restore settings after the wizard closes.
    ''' </summary>
    Friend ReadOnly Property prpBupDataInternTerugZetten() As clsBupObject.vtpBupDataInternTerugZetten
        Get
            Return varBupDataInternTerugZetten
        End Get
    End Property

#End Region

#Region "New"
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        mtdNew()

    End Sub

    Private Sub mtdNew()

        varBupDataInternMaken.vtvBupMakenWachtwoord = ""
        varBupDataInternMaken.vtvBupMakenFileExtNameSqlTempFile = New String(0) {}

    End Sub
#End Region

#Region "Tijdens ophalen backup"
    ''' <summary>
    ''' Called from outside before the form is shown: it presets the "make backup" choice and uses
    ''' the caller's administration folder as both the backup source and the restore target.
    ''' </summary>
    Public Sub mtdBupDataOvernemen()

        varBupKeuzeBackup = usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupMaken
        varBupDataInternMaken.vtvBupMakenBronFolder = varBupData.vtvBupDataFolderAdmi
        varBupDataInternTerugZetten.vtvBupTerugzettenDoelFolderName = varBupData.vtvBupDataFolderAdmi

    End Sub
#End Region

#Region "BupObject"
    ''' <summary>
    ''' Must be set before the first phase that uses varBupObject (the registry reads and writes at
    ''' 304 and 614) and before the form closes (2218). Because the field is WithEvents, assigning
    ''' it also hooks its progress events.
    ''' </summary>
    Friend WriteOnly Property prpBupObjectSet() As clsBupObject
        Set(ByVal Value As clsBupObject)
            varBupObject = Value
        End Set
    End Property

#End Region

#Region "Form LOAD"
    Private Sub frmBackup_Load( _
                ByVal sender As Object, _
                ByVal e As System.EventArgs) _
     Handles MyBase.Load

        Try

            RaiseEvent evtFormLoad()

            ' The phase diagram must exist before any mtdPhsFaseInitial or mtdPhsOver call below.
            Call mtdBupFaseDiagramCreate()

            varPhsVerder = True

            ' With "DOEL" the caller hands over a backup file to restore, so the choice phase is
            ' skipped and the start phase is decided by mtdBupReadBackupFile.
            If varBupData.vtvBupDataStartFase = "DOEL" Then

                varBupKeuzeBackup = usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupTerugzetten
                varBupDataInternTerugZetten.vtvBupTerugzettenBronFolderName = varBupData.vtvBupDataFolderAdmi.ToLower
                ' Folder and administration name are concatenated as given, so the folder must
                ' already end with a separator.
                varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName = varBupData.vtvBupDataFolderAdmi & varBupData.vtvBupDataAdministratieNaam

                Call mtdBupReadBackupFile()

            Else

                varPhsDiagram.mtdPhsFaseInitial("BupKeuzeBackup")
                varUsrBupF0MakenOfTerugZetten.prpBupBackupMakenOfTerugzetten = varBupKeuzeBackup

            End If

        Catch ex As Exception
            ' Any failure during load is rethrown as this single message; the original exception
            ' is not attached.
            Throw New Exception("Beginfase niet bepaald in frmBackup_load.")
        End Try

    End Sub
    Private Sub frmBackup_Activated( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
     Handles MyBase.Activated


        If Not varFormActivated Then

            varFormActivated = True

        End If

    End Sub
#End Region

#Region "Fase 1 Keuze backup"

#Region "Keuze backup Begin"
    ''' <summary>
    ''' Each Begin procedure adds its button handlers, and the matching Einde removes exactly the
    ''' same ones. A handler added twice would run twice per click, for example closing twice or
    ''' making a double transition.
    ''' </summary>
    Private Sub mtdPhsBupKeuzeBackupBegin()

        '***********************************************************************
        'Algemene instellingen van de vensters
        '**********************************************************************
        Me.prpKopTitelSet = "Keuze actie"
        Me.prpKopTekstSet = "Geef aan of u een back-up wilt maken of een gemaakte back-up terug wilt zetten."
        Me.prpBtnAnnulerenVisibleSet = True

        Me.prpBtnVolgendeVisibleSet = True

        Me.prpBtnVorigeVisibleSet = False
        Me.prpBtnVoltooienVisibleSet = False
        Me.AcceptButton = btnVolgende
        Me.CancelButton = btnAnnuleren

        '***********************************************************************
        ' Maak instantie van de USR en laat het op het juiste plaatsje zien.
        '***********************************************************************
        varUsrBupF0MakenOfTerugZetten = New usrBupF0MakenOfTerugZetten()

        With varUsrBupF0MakenOfTerugZetten
            'Elk form wil de parent form zijn van zichzelf 
            .Parent = Me
            'Elk form wil een naam krijgen zodat het herkend kan worden in de code
            .Name = "varUsrBupF0MakenOfTerugZetten"
            .Location = New System.Drawing.Point(0, Me.prpUserControlsTop)
            .Size = New System.Drawing.Size(Me.Width - 3, Me.prpUserControlsHeigt)
            ' TabIndex is belangrijk voor de volgorde van de tab
            .TabIndex = 1
            .prpBupBackupMakenOfTerugzetten = varBupKeuzeBackup
        End With

        '***********************************************************************
        ' Bekabel de events
        '**********************************************************************

        AddHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
        AddHandler btnVolgende.Click, AddressOf mtdBupKeuzeBackupToBronSelectOrToBupReadBronSelect

        '***********************************************************************
        ' Initialiseer de gebruiks omgeving op het juiste plaatsje.
        '**********************************************************************
        Me.prpbtnVolgendeEnableSet = True
        Me.prpBtnVolgendeFocusSet = True

    End Sub

#End Region

#Region "Naar volgende fase"
    Private Sub mtdBupKeuzeBackupToBronSelectOrToBupReadBronSelect( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs)

        varPhsVerder = True
        If varUsrBupF0MakenOfTerugZetten.prpBupBackupMakenOfTerugzetten = usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupMaken Then

            varPhsDiagram.mtdPhsOver("BupKeuzeBackupToBupWriteBronSelect")

        Else

            varPhsDiagram.mtdPhsOver("BupKeuzeBackupToBupReadBronSelect")

        End If

    End Sub

#End Region

#Region "Keuze backup Einde"
    Private Sub mtdPhsBupKeuzeBackupEinde()

        ' De usr terug plaatsen vanwaar hij kwam.
        varUsrBupF0MakenOfTerugZetten.Parent = Nothing

        varBupKeuzeBackup = varUsrBupF0MakenOfTerugZetten.prpBupBackupMakenOfTerugzetten
        If varBupKeuzeBackup = usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupMaken Then
            varBupDataInternMaken.vtvBupMakenDoelFolder = varBupObject.mtdBupDataReadBackupMapFromRegistry
        Else
            varBupDataInternTerugZetten.vtvBupTerugzettenBronFolderName = _
                 varBupObject.mtdBupDataReadBackupMapFromRegistry()
        End If

        '***********************************************************************
        ' Verwijderen van de gebruikte gebeurtenissen.
        '**********************************************************************
        RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
        RemoveHandler btnVolgende.Click, AddressOf mtdBupKeuzeBackupToBronSelectOrToBupReadBronSelect

        ' The control is rebuilt on every visit to the phase, and the choice survives in
        ' varBupKeuzeBackup.
        varUsrBupF0MakenOfTerugZetten = Nothing

    End Sub

#End Region

#End Region

#Region "Fase 2 Backup maken bronbestand"

#Region "Bron bestand Begin"
    Private Sub mtdPhsBupWriteBronSelectBegin()

        Dim varCursor As System.Windows.Forms.Cursor
        'set het MousePoint
        varCursor = System.Windows.Forms.Cursor.Current

        ' DoEvents lets the wait cursor appear before the list loads. The Finally block always
        ' restores the previous cursor.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        Try

            '***********************************************************************
            'Algemene instellingen van de vensters
            '**********************************************************************
            Me.prpKopTitelSet = "Back-up maken"

            Me.prpKopTekstSet = "Kies de administratie(s) waarvan u een back-up wilt maken. "

            Me.prpBtnAnnulerenVisibleSet = True

            Me.prpBtnVolgendeVisibleSet = True

            Me.prpBtnVorigeVisibleSet = True
            Me.prpBtnVoltooienVisibleSet = False

            Me.AcceptButton = btnVolgende

            Me.CancelButton = btnAnnuleren

            ' Volgende stays disabled until the source control raises evtButtonEnable for a valid
            ' selection.
            Me.prpbtnVolgendeEnableSet = False

            '***********************************************************************
            ' Maak instantie van de USR en laat het op het juiste plaatsje zien.
            '***********************************************************************
            varUsrBupF1SelecteerBronBestand = New usrBupSelecteerBronBestand(varBupKeuzeBackup, varBupDataInternMaken.vtvBupMakenBronFolder)

            With varUsrBupF1SelecteerBronBestand

                'Elk form wil de parent form zijn van zichzelf 
                .Parent = Me

                'Elk form wil een naam krijgen zodat het herkend kan worden in de code
                .Name = "varUsrBupF2SelecteerDoelMap"

                'Positionering
                .Location = New System.Drawing.Point(0, Me.prpUserControlsTop)
                .Size = New System.Drawing.Size(Me.Width - 3, Me.prpUserControlsHeigt)

                ' TabIndex is belangrijk voor de volgorde van de tab
                .TabIndex = 1

                .Anchor = System.Windows.Forms.AnchorStyles.Top Or _
                          System.Windows.Forms.AnchorStyles.Bottom Or _
                          System.Windows.Forms.AnchorStyles.Left Or _
                          System.Windows.Forms.AnchorStyles.Right

            End With

            '***********************************************************************
            ' Initialiseer de gebruiks omgeving op het juiste plaatsje.
            '**********************************************************************

            ' Was er daadwerkelijk een selectie
            If IsNothing(varBupDataInternMaken.vtvBupMakenFolderFileExtNameAdmiesToZip) Then
                ' First visit: the selection is built from the caller's folder and administration
                ' name.
                Dim varArray() As String = New String(0) {}
                If varBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder Then

                    ' The drive backslash is only doubled when the folder does not already contain
                    ' ":\\"; otherwise a second Replace would give ":\\\". In that case element 0
                    ' stays unset.
                    If InStr(varBupData.vtvBupDataFolderAdmi, ":\\") = 0 Then varArray(0) = Replace(varBupData.vtvBupDataFolderAdmi, ":\", ":\\") & varBupData.vtvBupDataAdministratieNaam
                Else
                    varArray(0) = clsMtdString.mtdStringCharEndWith(varBupData.vtvBupDataFolderAdmi, "\") & _
                                  varBupData.vtvBupDataAdministratieNaam
                End If
                varUsrBupF1SelecteerBronBestand.LvwDataSelect.prpLvwFileSelectedArraySet = varArray
            Else
                varUsrBupF1SelecteerBronBestand.LvwDataSelect.prpLvwFileSelectedArraySet = varBupDataInternMaken.vtvBupMakenFolderFileExtNameAdmiesToZip
            End If


            ' This must run after the selected array is set, because it applies that array to the
            ' list.
            varUsrBupF1SelecteerBronBestand.mtdListViewSelectedIndexSet()

            '***********************************************************************
            ' Bekabel de events
            '**********************************************************************
            AddHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
            AddHandler btnVolgende.Click, AddressOf mtdBupWriteBronSelectToBupWriteDoelSelect
            AddHandler btnVorige.Click, AddressOf mtdBupWriteBronSelectToBupKeuzeBackup

        Catch ex As Exception
            Throw ex
        Finally
            System.Windows.Forms.Cursor.Current = varCursor
        End Try
    End Sub

#End Region

#Region "Naar doelmap"
    Private Sub mtdBupWriteBronSelectToBupWriteDoelSelect( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs)

        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("BupWriteBronSelectToBupWriteDoelSelect")

    End Sub

#End Region

#Region "Terug naar keuze backup"
    Private Sub mtdBupWriteBronSelectToBupKeuzeBackup( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs)

        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("BupWriteBronSelectToBupKeuzeBackup")
        varBupKeuzeBackup = usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupMaken

    End Sub

#End Region

#Region "Bron bestand Einde"
    Private Sub mtdPhsBupWriteBronSelectEinde()
        With varUsrBupF1SelecteerBronBestand
            '**************************************************************************************
            ' Sorteer gegevens van de Listview controleren op veranderingen lijst van admin bewaren
            '*************************************************************************************
            varWrite1SorteerMethode = .LvwDataSelect.prpLvwFileSorteerMethodeGet
            varWrite1SorteerKolom = .LvwDataSelect.prpLvwFileSorteerKolomGet
            ' The checked and selected states are synchronised before the selected array is read.
            .mtdListViewSelectedCheckSync()

            varBupDataInternMaken.vtvBupMakenFolderFileExtNameAdmiesToZip = .LvwDataSelect.prpLvwFileSelectedArrayGet
            varBupDataInternMaken.vtvBupMakenBronFolder = .LvwDataSelect.prpLvwFileFolderNameGet
            varBupDataInternMaken.vtvBupMakenBackupName = .lblSelectieMelding.Text
            varBupDataInternMaken.vtvBupMakenAdministratieNaam = .mtdBupFileNameGetPartial()

            varBupData.vtvBupDataFolderSelectedType = .LvwDataSelect.prpLvwFolderSelectedTypeGet
            '****************************************************************************************************************
            ' Geef waarde aan collectie.
            ' [08-01-2005] Geef wat dieper folder slot aan Administratie.
            '****************************************************************************************************************
            Select Case varBupData.vtvBupDataFolderSelectedType

                ' For a network folder the stored folder is passed through mtdStringCharEndRemove
                ' with "\"; other folder types are stored as selected.
                Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer
                    varBupData.vtvBupDataFolderAdmi = clsMtdString.mtdStringCharEndRemove(varBupDataInternMaken.vtvBupMakenBronFolder, "\")
                Case Else
                    varBupData.vtvBupDataFolderAdmi = varBupDataInternMaken.vtvBupMakenBronFolder

            End Select

            '**************************************
            'Bevestig wachtwoord activeren via Knop
            '**************************************
            Me.prpbtnVolgendeEnableSet = True

            '***********************************************************************
            ' Verwijderen van de gebruikte gebeurtenissen.
            '**********************************************************************
            RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
            RemoveHandler btnVolgende.Click, AddressOf mtdBupWriteBronSelectToBupWriteDoelSelect
            RemoveHandler btnVorige.Click, AddressOf mtdBupWriteBronSelectToBupKeuzeBackup

            .Parent = Nothing
        End With ' Einde set parameters
        varUsrBupF1SelecteerBronBestand = Nothing

    End Sub

#End Region

#End Region

#Region "Fase Doelmap"

#Region "Doelmap Begin"

    Private Sub mtdPhsBupWriteDoelSelectBegin()

        '***********************************************************************
        'Algemene instellingen van de vensters
        '**********************************************************************
        Me.prpKopTitelSet = "Doelmap"

        Me.prpKopTekstSet = "Geef aan waar u wilt dat het back-up bestand moet worden opgeslagen. Als u dit wilt kunt u dit bestand beveiligen met een wachtwoord."

        Me.prpBtnAnnulerenVisibleSet = True

        Me.prpBtnVolgendeVisibleSet = True

        Me.prpBtnVorigeVisibleSet = True
        Me.prpBtnVoltooienVisibleSet = False

        Me.AcceptButton = btnVolgende
        Me.CancelButton = btnAnnuleren

        '***********************************************************************
        ' Maak instantie van de USR en laat het op het juiste plaatsje zien.
        '***********************************************************************
        varUsrBupF2SelecteerDoelMap = New usrBupSelecteerDoelMap(varBupDataInternMaken.vtvBupMakenDoelFolder, usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupMaken, clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpAccess)

        varUsrBupF2SelecteerDoelMap.prpBupMakenNaamBackupSet = _
                varBupDataInternMaken.vtvBupMakenBackupName

        With varUsrBupF2SelecteerDoelMap

            'Elk form wil de parent form zijn van zichzelf 
            .Parent = Me

            'Elk form wil een naam krijgen zodat het herkend kan worden in de code
            .Name = "varUsrBupF2SelecteerDoelMap"

            'Positionering
            .Location = New System.Drawing.Point(0, Me.prpUserControlsTop)
            .Size = New System.Drawing.Size(Me.Width - 3, Me.prpUserControlsHeigt)

            ' TabIndex is belangrijk voor de volgorde van de tab
            .TabIndex = 1

            .Anchor = System.Windows.Forms.AnchorStyles.Top Or _
                      System.Windows.Forms.AnchorStyles.Bottom Or _
                      System.Windows.Forms.AnchorStyles.Left Or _
                      System.Windows.Forms.AnchorStyles.Right

        End With

        ' Initialiseer de gebruiks omgeving op het juiste plaatsje.
        '**********************************************************************

        'Formulier keuze terug zetten ophalen.
        '**********************************************************************
        If varBupDataInternMaken.vtvBupMakenWachtwoord <> System.String.Empty Then _
           varUsrBupF2SelecteerDoelMap.prpWachtWoord = varBupDataInternMaken.vtvBupMakenWachtwoord

        ' Bekabel de events
        '**********************************************************************
        AddHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren

        AddHandler varUsrBupF2SelecteerDoelMap.btnExtraOpties.Click, AddressOf mtdBupWriteDoelSelectToBupWriteWachtwoordInstellen

        AddHandler btnVolgende.Click, AddressOf mtdBupWriteDoelSelectToBupWriteOverzichtEnVoltooien

        AddHandler btnVorige.Click, AddressOf mtdBupWriteDoelSelectToBupWriteBronSelect

    End Sub

#End Region

#Region "Wachtwoord instellen"
    Private Sub mtdBupWriteDoelSelectToBupWriteWachtwoordInstellen( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs)

        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("BupWriteDoelSelectToBupWriteWachtwoordInstellen")

    End Sub

#End Region

#Region "Naar overzicht"
    Private Sub mtdBupWriteDoelSelectToBupWriteOverzichtEnVoltooien( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs)

        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("BupWriteDoelSelectToBupWriteOverzichtEnVoltooien")

    End Sub
#End Region

#Region "Terug naar doelbestand selecteren"
    Private Sub mtdBupWriteDoelSelectToBupWriteBronSelect( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs)

        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("BupWriteDoelSelectToBupWriteBronSelect")

    End Sub

#End Region

#Region "Doelmap Einde"
    Private Sub mtdPhsBupWriteDoelSelectEinde()

        With varUsrBupF2SelecteerDoelMap
            varBupDataInternMaken.vtvBupMakenDoelFolder = .prpDoelFolderNameGet
            varBupObject.mtdBupDataWriteBackupMapToRegistry(varBupDataInternMaken.vtvBupMakenDoelFolder)
            varBupDataInternMaken.vtvBupMakenWachtwoord = .prpWachtWoord
            varBupDataInternMaken.vtvBupMakenBupsInBupFolderAanwezig = System.IO.Directory.Exists(varBupDataInternMaken.vtvBupMakenDoelFolder) AndAlso System.IO.Directory.GetFiles(varBupDataInternMaken.vtvBupMakenDoelFolder, conBupExtBupFileAll).Length > 0
            clsMtdDrive.mtdDriveInfoGet(varBupDataInternMaken.vtvBupMakenDoelFolder, varBupDataInternMaken.vtvBupMakenDriveLetter, _
                                        clsMtdDrive.enmDriveType.encDriveTypeUnknownType, False, False, 0L, 0L)
            .Parent = Nothing
        End With ' Einde set parameters

        '***********************************************************************
        ' Verwijderen van de gebruikte events
        '**********************************************************************
        RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
        RemoveHandler varUsrBupF2SelecteerDoelMap.btnExtraOpties.Click, AddressOf mtdBupWriteDoelSelectToBupWriteWachtwoordInstellen
        RemoveHandler btnVolgende.Click, AddressOf mtdBupWriteDoelSelectToBupWriteOverzichtEnVoltooien
        RemoveHandler btnVorige.Click, AddressOf mtdBupWriteDoelSelectToBupWriteBronSelect

    End Sub

#End Region

#End Region

#Region "Fase Overzicht"

#Region "Overzicht maken Begin"

    Private Sub mtdPhsBupWriteOverzichtEnVoltooienBegin()

        '***********************************************************************
        'Algemene instellingen van de vensters
        '**********************************************************************
        Me.prpKopTitelSet = "Back-up maken"

        Me.prpKopTekstSet = "Overzicht van de instellingen."

        Me.prpBtnAnnulerenVisibleSet = True

        ' Volgende button is niet aktief deze is maar tijdelijk bedoeld om alle velden in te vullen.
        Me.prpBtnVolgendeVisibleSet = False

        Me.prpBtnVorigeVisibleSet = True
        Me.prpBtnVoltooienVisibleSet = True

        Me.AcceptButton = btnVolgende
        Me.CancelButton = btnAnnuleren

        '***********************************************************************
        ' Maak instantie van de USR en laat het op het juiste plaatsje zien.
        '***********************************************************************
        varUsrBupF4Overzicht = New usrBupOverzicht(usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupMaken)

        With varUsrBupF4Overzicht


            'Elk form wil de parent form zijn van zichzelf 
            .Parent = Me

            'Elk form wil een naam krijgen zodat het herkend kan worden in de code
            .Name = "varUsrBupF4Status"

            'Positionering
            .Location = New System.Drawing.Point(0, Me.prpUserControlsTop)
            .Size = New System.Drawing.Size(Me.Width - 3, (Me.prpUserControlsTop + Me.prpUserControlsHeigt))

            .TabIndex = 1

            .Anchor = System.Windows.Forms.AnchorStyles.Top Or _
                      System.Windows.Forms.AnchorStyles.Bottom Or _
                      System.Windows.Forms.AnchorStyles.Left Or _
                      System.Windows.Forms.AnchorStyles.Right

            If Me.varBupDataInternMaken.vtvBupMakenFolderFileExtNameAdmiesToZip.Length > 1 Then
                .prpBronNaamSet = "Er zijn meerdere administraties geselecteerd. "
            Else
                .prpBronNaamSet = Me.varBupDataInternMaken.vtvBupMakenAdministratieNaam
            End If

            .prpBeschrijvingSet = "Set gemaakt op " & clsMtdString.mtdStringDateTime(Now(), clsMtdString.enmDateTimeFormat.encDateTimeFormatDMY) & _
                                  " om " & Hour(Now()) & ":" & Minute(Now())
            ' The content line shows the number of selected administrations, for example "3".
            .prpInhoudSet = Me.varBupDataInternMaken.vtvBupMakenFolderFileExtNameAdmiesToZip.Length.ToString
            .prpDoelLocatieSet = Me.varBupDataInternMaken.vtvBupMakenDoelFolder
            .prpDoelNaamSet = Me.varBupDataInternMaken.vtvBupMakenBackupName

        End With ' Einde set gebruiks omgeving

        '***********************************************************************
        ' Bekabel de events
        '**********************************************************************
        AddHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
        AddHandler btnVoltooien.Click, AddressOf mtdBupWriteOverzichtEnVoltooienToBupWriteBronCompri
        AddHandler btnVorige.Click, AddressOf mtdBupWriteOverzichtEnVoltooienToBupWriteDoelSelect

        '***********************************************************************
        ' Voltooien button  
        '***********************************************************************
        Me.prpBtnFocusSet = frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVoltooien
    End Sub

#End Region

#Region "Naar backup maken"
    Private Sub mtdBupWriteOverzichtEnVoltooienToBupWriteBronCompri( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs)

        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("BupWriteOverzichtEnVoltooienToBupWriteBronCompri")

    End Sub

#End Region

#Region "Terug naar doelmap"
    Private Sub mtdBupWriteOverzichtEnVoltooienToBupWriteDoelSelect( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs)

        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("BupWriteOverzichtEnVoltooienToBupWriteDoelSelect")

    End Sub

#End Region

#Region "Overzicht maken Einde"
    Private Sub mtdPhsBupWriteOverzichtEnVoltooienEinde()

        ' Permanent de picturebox de geselecteerde selectie weer beeldend laten zijn.
        Me.prpPicBupKeuzeVisible = True
        varUsrBupF4Overzicht.Parent = Nothing
        '***********************************************************************
        ' Verwijderen van de gebruikte events
        '**********************************************************************

        RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
        RemoveHandler btnVoltooien.Click, AddressOf mtdBupWriteOverzichtEnVoltooienToBupWriteBronCompri
        RemoveHandler btnVorige.Click, AddressOf mtdBupWriteOverzichtEnVoltooienToBupWriteDoelSelect
        varUsrBupF4Overzicht = Nothing

    End Sub

#End Region

#End Region

#Region "Fase Gegevens comprimeren"

#Region "Gegevens comprimeren Begin"
    Private Sub mtdPhsBupWriteBronCompriBegin()

        '***********************************************************************
        'Algemene instellingen van de vensters
        '**********************************************************************
        Me.prpKopTitelSet = "Back-up maken"

        Me.prpKopTekstSet = "De back-up wordt gemaakt."

        Me.prpBtnAnnulerenVisibleSet = False

        Me.prpBtnVolgendeVisibleSet = False

        Me.prpBtnVorigeVisibleSet = False
        Me.prpBtnVoltooienVisibleSet = False

        ' The whole button bar is hidden while the zip file is written, so the user cannot leave
        ' the phase halfway. mtdPhsBupWriteBronCompriEinde shows it again.
        Me.grpButtons.Visible = False

        '***********************************************************************
        ' Maak instantie van de USR en laat het op het juiste plaatsje zien.
        '***********************************************************************

        'Kies voor een dubbele back-up melding
        varUsrBupF5En6En7StatusBackup = New usrBupStatus(varBupKeuzeBackup, varBupDataInternMaken.vtvBupMakenBackupName, varBupDataInternMaken.vtvBupMakenDoelFolder, _
                                                        "", "")

        With varUsrBupF5En6En7StatusBackup
            'Elk form wil de parent form zijn van zichzelf 
            .Parent = Me

            'Elk form wil een naam krijgen zodat het herkend kan worden in de code
            .Name = "varUsrBupF5En6en7StatusBackup"

            'Positionering
            .Location = New System.Drawing.Point(0, Me.prpUserControlsTop)
            .Size = New System.Drawing.Size(Me.Width - 3, Me.prpUserControlsHeigt)

            ' TabIndex is belangrijk voor de volgorde van de tab
            .TabIndex = 1

            .Anchor = System.Windows.Forms.AnchorStyles.Top Or _
                      System.Windows.Forms.AnchorStyles.Bottom Or _
                      System.Windows.Forms.AnchorStyles.Left Or _
                      System.Windows.Forms.AnchorStyles.Right

        End With


        ' Schrijf het Zip bestand naar het Backup Doel. The zip step sets varPhsVerder only when it
        ' succeeds.
        varPhsVerder = False
        varUsrBupF5En6En7StatusBackup.mtdBackupZipToTempFile(varBupDataInternMaken, varPhsVerder)


        '***********************************************************************
        '  Plaats alle gegevens voor de backup door naar het doelbestand.
        '***********************************************************************
        If varPhsVerder And varBupDataInternMaken.vtvBupMakenBupsInBupFolderAanwezig Then

            'indien OK  dan de volgende fase uitvoeren
            varPhsDiagram.mtdPhsOver("BupWriteBronCompriToBupWriteDoelDelete")
        ElseIf varPhsVerder And Not varBupDataInternMaken.vtvBupMakenBupsInBupFolderAanwezig Then
            ' Reached when the zip step succeeded and no earlier backups are in the target folder.
            varPhsDiagram.mtdPhsOver("BupWriteBronCompriToBupWriteDoelAction")
        Else
            ' The zip step failed: the result phase shows its error text.
            varPhsVerder = True
            varPhsDiagram.mtdPhsOver("BupWriteBronCompriToBupWriteResultaat")
        End If
    End Sub

#End Region

#Region "Gegevens comprimeren Einde"
    Private Sub mtdPhsBupWriteBronCompriEinde()

        varUsrBupF5En6En7StatusBackup.Parent = Nothing
        varUsrBupF5En6En7StatusBackup = Nothing
        ' Restores the button bar hidden in mtdPhsBupWriteBronCompriBegin; each following phase
        ' sets which buttons are visible.
        Me.grpButtons.Visible = True

    End Sub

#End Region

#End Region

#Region "Fase Verwijderen bestanden"

#Region "Verwijderen bestanden begin"
    Private Sub mtdPhsBupWriteDoelDeleteBegin()

        Me.prpKopTitelSet = "Verwijderen van oude back-ups "

        Me.prpKopTekstSet = "Er is te weinig ruimte in de doelfolder. Hieronder kunt u de te deleten back-ups selecteren. "

        Me.prpBtnAnnulerenVisibleSet = True

        'Afhankelijk van de selectie van de bestanden om te backuppen 's of de volgende knop enabled is of niet.
        Me.prpBtnVolgendeVisibleSet = True
        Me.prpBtnVorigeVisibleSet = True
        Me.prpBtnVoltooienVisibleSet = False
        Me.prpPicBupKeuzeVisible = True

        Me.AcceptButton = btnVolgende
        Me.CancelButton = btnAnnuleren

        varUsrBupF6VerwijderenOudeBups = New usrBupF6VerwijderenOudeBups()

        With varUsrBupF6VerwijderenOudeBups


            'Elk form wil de parent form zijn van zichzelf 
            .Parent = Me

            'Elk form wil een naam krijgen zodat het herkend kan worden in de code
            .Name = "varUsrBupF6VerwijderenOudeBups"

            'Positionering
            .Location = New System.Drawing.Point(0, Me.prpUserControlsTop)
            .Size = New System.Drawing.Size(Me.Width - 3, Me.prpUserControlsHeigt)

            .TabIndex = 1

            .Anchor = System.Windows.Forms.AnchorStyles.Top Or _
                      System.Windows.Forms.AnchorStyles.Bottom Or _
                      System.Windows.Forms.AnchorStyles.Left Or _
                      System.Windows.Forms.AnchorStyles.Right

            '****************************************************************************************************************
            ' Overnemen van de admin bron hlist.
            '****************************************************************************************************************
            .prpFrkWriteSet = varBupDataInternMaken.vtvBupMakenFrkWrite

            '****************************************************************************************************************
            ' Bepaal te benutten schijf bestanden size kijken of er voldoende plek is.
            '****************************************************************************************************************
            .lblBupSpaceRequired.Text = _
                varBupDataInternMaken.vtvBupMakenFrkWrite.prpFrkTrgFileSizeGet.ToString("N0")

            '****************************************************************************************************************
            ' Ophalen van de afmetingen teruggeven.
            '****************************************************************************************************************
            .LvwBupDel.mtdLvwFileDataSet(varBupDataInternMaken.vtvBupMakenDoelFolder, _
                                         varBupDataInternMaken.vtvBupMakenDeleteSorteerMethode, _
                                         varBupDataInternMaken.vtvBupMakenDeleteSorteerKolom)
            ' The list is filled from the target folder before the earlier delete selection is
            ' applied, so that selection matches loaded items.
            .lblBupSpaceAvailable.Text = .LvwBupDel.prpLvwFileDriveSpaceFreeGet.ToString("N0")

            '****************************************************************************************************************
            ' Aanvullen van de bron selectie opnieuw.
            '****************************************************************************************************************
            .LvwBupDel.prpLvwFileSelectedArraySet = varBupDataInternMaken.vtvBupMakenDeleteFolderFileExtArray

        End With ' Einde set gebruiks omgeving

        ' Bekabel de events
        AddHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
        AddHandler btnVolgende.Click, AddressOf mtdBupWriteDoelDeleteToBupWriteDoelAction
        AddHandler btnVorige.Click, AddressOf mtdBupWriteDoelDeleteToBupWriteDoelSelect

        ' Volgende only gets the focus when the phase is entered moving forward.
        If varPhsVerder Then Me.prpBtnVolgendeFocusSet = True

    End Sub

#End Region

#Region "Backup maken volgende fase"
    Private Sub mtdBupWriteDoelDeleteToBupWriteDoelAction( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs)


        'Als en wat geselecteerd  en op delete is geklikt dan
        ' Wordt er gevraagd of deze geschrapt mogen worden.
        If varUsrBupF6VerwijderenOudeBups.LvwBupDel.SelectedItems.Count > 0 AndAlso _
           MsgBox("Wilt u de geselecteerde back-up(s) wissen?", MsgBoxStyle.YesNo, "FendaVel") = MsgBoxResult.No Then

            ' Answering No keeps the user on this phase with the selection intact.
            Exit Sub

        End If

        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("BupWriteDoelDeleteToBupWriteDoelAction")

    End Sub

#End Region

#Region "Backup maken terug naar aanpassen methode."
    Private Sub mtdBupWriteDoelDeleteToBupWriteDoelSelect( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs)

        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("BupWriteDoelDeleteToBupWriteDoelSelect")

    End Sub

#End Region

#Region "Verwijderen bestanden einde"
    Private Sub mtdPhsBupWriteDoelDeleteEinde()

        With varUsrBupF6VerwijderenOudeBups
            '****************************************************************************************************************
            ' Sorteer gegevens is overgenomen deze alleen bewaren.
            '****************************************************************************************************************
            varBupDataInternMaken.vtvBupMakenDeleteFolderFileExtArray = .LvwBupDel.prpLvwFileSelectedArrayGet()
            ' Sort order and selection are saved so a return to this phase shows the same state.
            varBupDataInternMaken.vtvBupMakenDeleteSorteerKolom = .LvwBupDel.prpLvwFileSorteerKolomGet()
            varBupDataInternMaken.vtvBupMakenDeleteSorteerMethode = .LvwBupDel.prpLvwFileSorteerMethodeGet()

            ' Verwijderen van de gebruikte events
            RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
            RemoveHandler btnVolgende.Click, AddressOf mtdBupWriteDoelDeleteToBupWriteDoelAction
            RemoveHandler btnVorige.Click, AddressOf mtdBupWriteDoelDeleteToBupWriteDoelSelect

            .Parent = Nothing
        End With ' Einde set gebruiks omgeving
        varUsrBupF6VerwijderenOudeBups = Nothing

    End Sub

#End Region

#End Region

#Region "Fase Plaatsen bestand op doellocatie"

#Region "Plaatsen bestand begin"
    Private Sub mtdPhsBupWriteDoelActionBegin()


        '***********************************************************************
        'Algemene instellingen van de vensters
        '**********************************************************************
        Me.prpKopTitelSet = "Back-up maken "

        Me.prpKopTekstSet = "De back-up wordt gemaakt."

        Me.prpBtnAnnulerenVisibleSet = False

        Me.prpBtnVolgendeVisibleSet = False

        Me.prpBtnVorigeVisibleSet = False
        Me.prpBtnVoltooienVisibleSet = False
        Me.grpButtons.Visible = False



        'Plaatsen bestand op doellocatie
        '**********************************************************************
        '[06/09/2006] Geef geen naam mee antwoord op melding kan nooit anders zijn dan ja.
        varUsrBupF5En6En7StatusBackup = New usrBupStatus(varBupKeuzeBackup, varBupDataInternMaken.vtvBupMakenBackupName, varBupDataInternMaken.vtvBupMakenDoelFolder, "", "")
        With varUsrBupF5En6En7StatusBackup
            'Elk form wil de parent form zijn van zichzelf 
            .Parent = Me

            'Elk form wil een naam krijgen zodat het herkend kan worden in de code
            .Name = "varUsrBupF5En6en7StatusBackup"

            'Positionering
            .Location = New System.Drawing.Point(0, Me.prpUserControlsTop)
            .Size = New System.Drawing.Size(Me.Width - 3, Me.prpUserControlsHeigt)

            ' TabIndex is belangrijk voor de volgorde van de tab
            .TabIndex = 1

            .Anchor = System.Windows.Forms.AnchorStyles.Top Or _
                      System.Windows.Forms.AnchorStyles.Bottom Or _
                      System.Windows.Forms.AnchorStyles.Left Or _
                      System.Windows.Forms.AnchorStyles.Right

            .lblBackupStatus.Text = "Status van het backuppen"

        End With


        '***********************************************************************
        '  Plaats alle gegevens voor de backup door naar het doelbestand.
        '***********************************************************************

        If varUsrBupF5En6En7StatusBackup.mtdBupWriteVanTempNaarDoelFile(varBupDataInternMaken) Then
            'indien OK  dan de volgende fase uitvoeren
            varPhsVerder = True
            varPhsDiagram.mtdPhsOver("BupWriteDoelActionToBupWriteResultaat")
        Else
            varPhsVerder = True
            varPhsDiagram.mtdPhsOver("BupWriteDoelActionToBupWriteResultaat")

            varBupDataInternMaken.vtvBupMakenBackUpFoutBericht = "Het schrijven naar het doel bestand is niet gelukt. "
        End If

    End Sub

#End Region

#Region "Plaatsen bestand einde"
    Private Sub mtdPhsBupWriteDoelActionEinde()

        varUsrBupF5En6En7StatusBackup.Parent = Nothing
        varUsrBupF5En6En7StatusBackup = Nothing
        Me.grpButtons.Visible = True

    End Sub

#End Region

#End Region

#Region "Fase resultaat"

#Region "Resultaat backup begin"

    Private Sub mtdPhsBupWriteResultaatBegin()
        varBupDataExtra.vtvBupDataExtraErrMsg = varBupDataInternMaken.vtvBupMakenBackUpFoutBericht
        varBupDataExtra.vtvBupDataExtraResult = If(varBupDataInternMaken.vtvBupMakenBackUpFoutBericht = System.String.Empty, clsBupObject.enmBupResult.encBupResultOk, clsBupObject.enmBupResult.encBupResultError)

        '***********************************************************************
        'Algemene instellingen van de vensters
        '**********************************************************************
        Me.prpKopTitelSet = "Back-up maken voltooid"

        Me.prpKopTekstSet = "Kies voor ""Bladeren"" om de back-up in de map te bekijken of sluit het venster met de knop ""Sluiten""."

        Me.prpBtnAnnulerenVisibleSet = False

        '***************************************************
        'Tijdelijk volgende button enabled om alle
        'velden in te vullen in laatste scherm.
        '***************************************************
        Me.prpBtnVolgendeVisibleSet = False

        Me.prpBtnVorigeVisibleSet = False
        Me.prpBtnVoltooienVisibleSet = True
        Me.prpBtnVoltooienTextSet = "&Sluiten"
        Me.prpBtnFocusSet = frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVoltooien
        Me.AcceptButton = btnVolgende
        Me.CancelButton = btnAnnuleren

        '***********************************************************************
        ' Maak instantie van de USR en laat het op het juiste plaatsje zien.
        '***********************************************************************
        varUsrBupResultaat = New usrBupResultaat()

        With varUsrBupResultaat

            'Elk form wil de parent form zijn van zichzelf 
            .Parent = Me

            'Elk form wil een naam krijgen zodat het herkend kan worden in de code
            .Name = "varUsrBupResultaat"

            'Positionering
            .Location = New System.Drawing.Point(0, Me.prpUserControlsTop)
            .Size = New System.Drawing.Size(Me.Width - 3, (Me.prpUserControlsTop + Me.prpUserControlsHeigt))

            .TabIndex = 1

            .Anchor = System.Windows.Forms.AnchorStyles.Top Or _
                      System.Windows.Forms.AnchorStyles.Bottom Or _
                      System.Windows.Forms.AnchorStyles.Left Or _
                      System.Windows.Forms.AnchorStyles.Right

            'Initieel zijn de titel en tekst niet zichtbaar.
            .lblResultaatTitle.Visible = False
            .lblResultaatTekst.Visible = False

            ' An empty error message means success; otherwise the details are hidden and the
            ' message is shown.
            If varBupDataInternMaken.vtvBupMakenBackUpFoutBericht = System.String.Empty Then
                .mtdDoelFolderFile(varBupDataInternMaken.vtvBupMakenDoelFolder, varBupDataInternMaken.vtvBupMakenAdministratieNaam, True)
            Else
                .lblResultaatTitle.Text = "Tijdens het maken van de back-up is onderstaande fout opgetreden: "
                .mtdDoelFolderFile(System.String.Empty, System.String.Empty, False)
                mtdBupResultaatFoutiefEinde()
            End If
            .lblInstellingenKeuze.Text = "De volgende back-up is gemaakt:"

            'Opmaken van de op te slaan titel grid
            .mtdDoelFolderFile(varBupDataInternMaken.vtvBupMakenDoelFolder, _
                               varBupDataInternMaken.vtvBupMakenBackupName, True)
            'de nieuwe terug zetten admin als laatste overzicht grid opslaan.

            If Me.varBupDataInternMaken.vtvBupMakenFolderFileExtNameAdmiesToZip.Length > 1 Then
                .prpBronNaamSet = "Er zijn meerdere administraties geselecteerd. "
            Else
                .prpBronNaamSet = Me.varBupDataInternMaken.vtvBupMakenAdministratieNaam
            End If

            .prpBeschrijvingSet = "Set gemaakt op " & clsMtdString.mtdStringDateTime(Now(), clsMtdString.enmDateTimeFormat.encDateTimeFormatDMY) & _
                                  " om " & Hour(Now()) & ":" & Minute(Now())
            .prpInhoudSet = Me.varBupDataInternMaken.vtvBupMakenFolderFileExtNameAdmiesToZip.Length.ToString
            .prpDoelNaamSet = Me.varBupDataInternMaken.vtvBupMakenBackupName

        End With ' Einde set gebruiks omgeving

        '***********************************************************************
        ' Bekabel de events
        '**********************************************************************
        AddHandler btnVoltooien.Click, AddressOf mtdBtnAnnuleren

    End Sub

#End Region

#Region "Resultaat backup einde"

    Private Sub mtdPhsBupWriteResultaatEinde()

        With varUsrBupResultaat
            .Parent = Nothing
        End With
        varUsrBupResultaat = Nothing

        '***********************************************************************
        ' Verwijderen van de gebruikte events
        '**********************************************************************
        RemoveHandler btnVoltooien.Click, AddressOf mtdBtnAnnuleren
        Me.prpBtnVoltooienTextSet = "Vo&ltooien"

    End Sub
#End Region

#End Region

#Region "Fase 1 Lees Backup maken bronbestand"
    Private Sub mtdPhsBupReadBronSelectBegin()

        '***********************************************************************
        'Algemene instellingen van de vensters
        '**********************************************************************
        Me.prpKopTitelSet = "Back-up terugzetten"

        Me.prpKopTekstSet = "Selectie van de back-up die teruggezet moet worden. "

        Me.prpBtnAnnulerenVisibleSet = True

        '*****************************************************************
        'Visible
        '*****************************************************************

        Me.prpBtnVolgendeVisibleSet = True
        Me.prpBtnVorigeVisibleSet = True
        Me.prpBtnVoltooienVisibleSet = False

        Me.AcceptButton = btnVolgende
        Me.CancelButton = btnAnnuleren

        '***********************************************************************
        ' Maak instantie van de USR en laat het op het juiste plaatsje zien.
        '***********************************************************************
        varUsrBupF10SelecteerBronBestand = New usrBupSelecteerBronBestand(varBupKeuzeBackup, varBupDataInternTerugZetten.vtvBupTerugzettenBronFolderName)

        With varUsrBupF10SelecteerBronBestand

            'Elk form wil de parent form zijn van zichzelf 
            .Parent = Me

            'Elk form wil een naam krijgen zodat het herkend kan worden in de code
            .Name = "varUsrBupF10SelecteerBronBestand"

            'Positionering
            .Location = New System.Drawing.Point(0, Me.prpUserControlsTop)
            .Size = New System.Drawing.Size(Me.Width - 3, Me.prpUserControlsHeigt)

            ' TabIndex is belangrijk voor de volgorde van de tab
            .TabIndex = 1

            .Anchor = System.Windows.Forms.AnchorStyles.Top Or _
                      System.Windows.Forms.AnchorStyles.Bottom Or _
                      System.Windows.Forms.AnchorStyles.Left Or _
                      System.Windows.Forms.AnchorStyles.Right
        End With


        '***********************************************************************
        ' Bekabel de events
        '**********************************************************************
        ' Was er daadwerkelijk een selectie
        If varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName <> System.String.Empty Then
            ' A single-entry array, so the list view preselects just the backup that was passed
            ' in.
            Dim varArray() As String = New String(0) {}
            '28-4-2003 Aanpassing component admi creator en frkwrite:
            'Bij het selecteren van een netwerk folder werd nog geen pad
            'gevonden; het pad krijgt dan een dubbele backslash.
            If varBupData.vtvBupDataStartFase = "DOEL" Then 'AANPASSING

                varArray(0) = Replace(varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName, ":\", ":\\")
            Else
                varArray(0) = varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName
            End If
            varUsrBupF10SelecteerBronBestand.LvwDataSelect.prpLvwFileSelectedArraySet = varArray
            varUsrBupF10SelecteerBronBestand.mtdListViewSelectedIndexSet()
            ' When started with "DOEL" the backup is already chosen, so the password box gets
            ' focus if it is enabled.
            If varUsrBupF10SelecteerBronBestand.edtWachtwoord.Enabled And varBupData.vtvBupDataStartFase = "DOEL" Then varUsrBupF10SelecteerBronBestand.edtWachtwoord.Focus()
        End If
        AddHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
        AddHandler btnVolgende.Click, AddressOf mtdBupReadBronSelectToBupReadBronAdminsOrToBupReadDoelSelect
        AddHandler btnVorige.Click, AddressOf mtdBupReadBronSelectToBupKeuzeBackup

    End Sub
    Private Sub mtdBupReadBronSelectToBupReadBronAdminsOrToBupReadDoelSelect(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' In the version 6 path the restore is handed to varBupObject and the wizard closes
        ' without going through the remaining phases.
        Try
            'Foutbericht :afkomstig van de frkRead validatie. Wat als er geen files in folder 
            'beschikbaar zijn ... dan is frkread ook niet beschikbaar -> menu aanwezig.

            'Aanpassing 13-3-2003 Component Wijziging Admicreator/frkwrite
            If varBupVersie6 Then
                '-Geef gewenste informatie mee.
                '-Geef doelfilenaam mee incl het folder naam

                varBupObject.mtbBupBackUpTerugzettenV6( _
                    varUsrBupF10SelecteerBronBestand.LvwDataSelect.prpLvwFileFolderNameGet(), _
                    System.IO.Path.GetFileNameWithoutExtension(varUsrBupF10SelecteerBronBestand.LvwDataSelect.prpLvwFileSelectedFileExtNameGet))

                '-bevestig scharminkel gebruik mij.
                RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
                ' The handlers are removed before the form closes, so no further click reaches
                ' this phase.
                RemoveHandler btnVolgende.Click, AddressOf mtdBupReadBronSelectToBupReadBronAdminsOrToBupReadDoelSelect

                'Herteken
                Me.Refresh()
                varBupDataExtra.vtvBupDataExtraResult = clsBupObject.enmBupResult.encBupResultOk

                '-ga naar doel selecteer of administratie selecteer.
                'Voor dat dit gebeurd moeten alle gegevens geïmporteerd worden
                'leg uit: sluit de applicatie daar administraties komen onder het beheer
                'van het sybase servers.

                mtdFormClose()

            Else

                ' varPhsVerder is set before either transition, so the next phase sees a forward
                ' move.
                varPhsVerder = True
                'Bij Backup van een bestand in het bestandsysteem
                'Dan hoef je geen selectie door te geven bij een backup
                'bestand uit ODBC // SQL-SERVER. is er een selectie aanwezig
                'Zoniee dan het eerste.
                If varBupAdmFile Then
                    'Ga naar fase waar je de doel geeft.

                    varPhsDiagram.mtdPhsOver("BupReadBronSelectToBupReadDoelSelect")
                Else
                    'Geef aan welk type bestand is aangegeven.
                    varBupDataInternTerugZetten.vtvBupTerugzettenSourceFileType = varUsrBupF10SelecteerBronBestand.prpSrcFileTypeGet

                    varBupDataInternTerugZetten.vtvBupTerugzettenBupBevat1Admi = Me.varUsrBupF10SelecteerBronBestand.prpAantalAdmisInBackupGet = 1

                    'Haal bronbestand op
                    varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName = _
                        Me.varUsrBupF10SelecteerBronBestand.LvwDataSelect.prpLvwFileCheckedArrayGet(0)

                    'Achterhalen indien aanwezig wachtwoord
                    varBupDataInternTerugZetten.vtvBupTerugzettenWachtwoord = _
                        Me.varUsrBupF10SelecteerBronBestand.prpWachtWoordGet

                    If varBupDataInternTerugZetten.vtvBupTerugzettenBupBevat1Admi Then

                        ' A single-entry array for the one administration. Its element 0 is filled
                        ' below with the backup's name plus ".sql" or ".mdb", for example
                        ' "Admin1.abc" becomes "Admin1.sql".
                        ReDim varBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray(0)

                        varBupDataInternTerugZetten.vtvBupTerugzettenFrkRead = New clsFrkRead
                        varBupDataInternTerugZetten.vtvBupTerugzettenFrkRead.mtdFrkTrgFileInfoSet(varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName, varBupDataInternTerugZetten.vtvBupTerugzettenWachtwoord)

                        'Ontwikkeling 2-12-2007 vanwege wijzingen. waarbij sql-server versie 6 en 7 back-ups voor administraties afgewezen moeten worden.
                        If varBupDataInternTerugZetten.vtvBupTerugzettenSourceFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpSql Then
                            ' Reloads the SQL Server login settings from the registry for the
                            ' server name already held in vtvBupDbLoginSettings, before the SQL
                            ' branch names the administration.
                            varBupData.vtvBupDbLoginSettings.mtdDbSQLLoginSettingsFromRegistryReadNET(varBupData.vtvBupDbLoginSettings.prpDbtSQLServerNameGet)
                            varBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray(0) = System.IO.Path.GetFileNameWithoutExtension(varBupDataInternTerugZetten.vtvBupTerugzettenFrkRead.prpFrkFileGet(clsFrkRead.enmFrkFile.encFrkFileBronZipDb).prpFrkFileExtNameGet) & ".sql"
                        Else
                            varBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray(0) = System.IO.Path.GetFileNameWithoutExtension(varBupDataInternTerugZetten.vtvBupTerugzettenFrkRead.prpFrkFileGet(clsFrkRead.enmFrkFile.encFrkFileBronZipDb).prpFrkFileExtNameGet) & ".mdb"
                        End If

                        varPhsDiagram.mtdPhsOver("BupReadBronSelectToBupReadDoelSelect")
                    Else
                        varPhsDiagram.mtdPhsOver("BupReadBronSelectToBupReadBronAdmins")
                    End If
                End If
            End If


        Catch ex As Exception
            ' The wizard stays on this phase, so another backup can be chosen.
            MsgBox("Het lezen van de back-up is niet gelukt. " & ex.Message, MsgBoxStyle.Information, "FendaVel")

        End Try
    End Sub
    Private Sub mtdBupReadBronSelectToBupKeuzeBackup( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs)

        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("BupReadBronSelectToBupKeuzeBackup")
        varBupKeuzeBackup = usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupTerugzetten

    End Sub
    ''' <summary>
    ''' Converts the ticks to a selection first, because the arrays read below come from the
    ''' selection.
    ''' </summary>
    Private Sub mtdPhsBupReadBronSelectEinde()

        varUsrBupF10SelecteerBronBestand.LvwDataSelect.mtdCheckedCollectionToSelection()

        ' Ophalen van de bron folder en de naam van de back-up.
        varBupDataInternTerugZetten.vtvBupTerugzettenBronFolderName = varUsrBupF10SelecteerBronBestand.LvwDataSelect.prpLvwFileFolderNameGet
        ' The backup name without its extension, for example "D:\Bup\Admin1.zip" gives "Admin1".
        varBupDataInternTerugZetten.vtvBupTerugzettenBackupName = System.IO.Path.GetFileNameWithoutExtension(varUsrBupF10SelecteerBronBestand.LvwDataSelect.prpLvwFileSelectedFileExtNameGet)
        ' The stored path is only replaced when a selection exists; otherwise the earlier value
        ' stays.
        If Not IsNothing(varUsrBupF10SelecteerBronBestand.LvwDataSelect.prpLvwFileSelectedArrayGet) Then
            varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName = varUsrBupF10SelecteerBronBestand.LvwDataSelect.prpLvwFileSelectedArrayGet(0)
        End If

        ' Sorteer gegevens bewaren.
        varBupDataInternTerugZetten.vtvBupTerugzettenBronSorteerKolom = varUsrBupF10SelecteerBronBestand.LvwDataSelect.prpLvwFileSorteerKolomGet
        varBupDataInternTerugZetten.vtvBupTerugzettenBronSorteerMethode = varUsrBupF10SelecteerBronBestand.LvwDataSelect.prpLvwFileSorteerMethodeGet
        varBupDataInternTerugZetten.vtvBupTerugzettenWachtwoord = varUsrBupF10SelecteerBronBestand.prpWachtWoordGet

        ' Records the folder type from the source file type, which mtdPhsBupReadBronAdminsBegin
        ' uses on a revisit to pick ".sql" or ".mdb".
        If varUsrBupF10SelecteerBronBestand.prpSrcFileTypeGet = clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpSql Then
            varBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer
        Else
            varBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder
        End If

        '***********************************************************************
        ' Verwijderen van de gebruikte events
        '**********************************************************************
        RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
        RemoveHandler btnVolgende.Click, AddressOf mtdBupReadBronSelectToBupReadBronAdminsOrToBupReadDoelSelect
        RemoveHandler btnVorige.Click, AddressOf mtdBupReadBronSelectToBupKeuzeBackup

        varUsrBupF10SelecteerBronBestand.Parent = Nothing
        varUsrBupF10SelecteerBronBestand = Nothing

    End Sub
    ''' <summary>
    ''' Used when the form is started with "DOEL". It reads the header of the given backup with an
    ''' empty password and picks the start phase: BupReadBronSelect if the header cannot be read,
    ''' otherwise BupReadDoelSelect, and for a backup with several administrations the transition to
    ''' the administration list.
    ''' </summary>
    Private Sub mtdBupReadBackupFile()
        Dim varFrkRead As New clsFrkRead
        Dim varGuid As System.Guid
        Dim varResult As clsFrkRead.enmFrkFileResult
        Dim varFileType As clsFrkSupport.enmFrkFileType
        Dim varVersie As Byte
        Dim varAantalAdmis As Integer
        Dim varWachtwoord As String = ""

        ' Reset, so that a backup handed in this way is never treated as a single administration
        ' file.
        varBupAdmFile = False

        Dim varArray() As String
        Dim varHeader() As Byte = Nothing

        ' Lees de gegevens van het back-up bestand.
        varResult = varFrkRead.mtdFrkSrcFileInfoRead(varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName, "", _
                                                     varFileType, varGuid, varAantalAdmis, varHeader, varVersie)

        ' If the file cannot be read, the user starts at backup selection instead, and nothing
        ' below is filled.
        If varResult <> clsFrkRead.enmFrkFileResult.encFrkFileResultOk Then
            varPhsDiagram.mtdPhsFaseInitial("BupReadBronSelect")
            Exit Sub
        End If

        varBupDataInternTerugZetten.vtvBupTerugzettenSourceFileType = varFileType
        ' This is a comparison: True only for exactly one administration in the backup.
        varBupDataInternTerugZetten.vtvBupTerugzettenBupBevat1Admi = varAantalAdmis = 1
        varBupDataInternTerugZetten.vtvBupTerugzettenWachtwoord = varWachtwoord
        ' The administration name without its extension, for example "Admin1.zip" gives "Admin1".
        varBupDataInternTerugZetten.vtvBupTerugzettenBackupName = System.IO.Path.GetFileNameWithoutExtension(varBupData.vtvBupDataAdministratieNaam)

        varPhsDiagram.mtdPhsFaseInitial("BupReadDoelSelect")

        ' With one administration the array is prepared here; with several, the user chooses in
        ' the administration phase.
        If varBupDataInternTerugZetten.vtvBupTerugzettenBupBevat1Admi Then

            ReDim varBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray(0)

            varBupDataInternTerugZetten.vtvBupTerugzettenFrkRead = New clsFrkRead
            varBupDataInternTerugZetten.vtvBupTerugzettenFrkRead.mtdFrkTrgFileInfoSet(varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName, varBupDataInternTerugZetten.vtvBupTerugzettenWachtwoord)

            If varBupDataInternTerugZetten.vtvBupTerugzettenSourceFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpSql Then
                ' For SQL Server the folder type is set to network folder.
                ' mtdPhsBupReadBronAdminsBegin and the unzip step read this type.
                varBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer
                varBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray(0) = System.IO.Path.GetFileNameWithoutExtension(varBupDataInternTerugZetten.vtvBupTerugzettenFrkRead.prpFrkFileGet(clsFrkRead.enmFrkFile.encFrkFileBronZipDb).prpFrkFileExtNameGet) & ".sql"
            Else
                varBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder
                varBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray(0) = System.IO.Path.GetFileNameWithoutExtension(varBupDataInternTerugZetten.vtvBupTerugzettenFrkRead.prpFrkFileGet(clsFrkRead.enmFrkFile.encFrkFileBronZipDb).prpFrkFileExtNameGet) & ".mdb"

                varArray = New String(0) {}
                varArray(0) = Replace(varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName, ":\", ":\\")
                varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName = varArray(0)
                varArray(0) = Replace(varBupDataInternTerugZetten.vtvBupTerugzettenBronFolderName, ":\", ":\\")
                varBupDataInternTerugZetten.vtvBupTerugzettenBronFolderName = varArray(0)
            End If
        Else
            varPhsDiagram.mtdPhsOver("BupReadDoelSelectToBupReadBronAdmins")
        End If

    End Sub
#End Region

#Region "Fase Selectie administratie"
    Private Sub mtdPhsBupReadBronAdminsBegin()
        Dim varCursor As System.Windows.Forms.Cursor

        varCursor = System.Windows.Forms.Cursor.Current

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        Try

            'Visible
            '*****************************************************************

            Me.prpKopTitelSet = "Administraties"

            Me.prpKopTekstSet = "Selecteer de gewenste administratie(s). "

            Me.prpBtnAnnulerenVisibleSet = True

            '*****************************************************************
            '   set gedrag van de component
            '*****************************************************************

            Me.prpBtnVolgendeVisibleSet = True

            Me.prpBtnVorigeVisibleSet = True

            Me.prpBtnVoltooienVisibleSet = False

            Me.AcceptButton = btnVolgende
            Me.CancelButton = btnAnnuleren


            '*****************************************************************

            '   Initialiseer de gebruiks omgeving op het juiste plaatsje.
            '*****************************************************************

            varUsrBupF11AdminsInBackupSelect = New usrBupF12AdminsInBackupSelect()

            With varUsrBupF11AdminsInBackupSelect

                'Elk form wil de parent form zijn van zichzelf 
                .Parent = Me

                'Elk form wil een naam krijgen zodat het herkend kan worden in de code
                .Name = "varUsrBupF11AdminsInBackupSelect"

                'Positionering
                .Location = New System.Drawing.Point(0, Me.prpUserControlsTop)
                .Size = New System.Drawing.Size(Me.Width - 3, Me.prpUserControlsHeigt)

                .TabIndex = 1

                .Anchor = System.Windows.Forms.AnchorStyles.Top Or _
                          System.Windows.Forms.AnchorStyles.Bottom Or _
                          System.Windows.Forms.AnchorStyles.Left Or _
                          System.Windows.Forms.AnchorStyles.Right
            End With

            ' An array that is Nothing means a first visit for this backup: the list is filled and
            ' every administration is ticked. Otherwise the saved sort order and selection are
            ' restored.
            If varBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray Is Nothing Then

                varUsrBupF11AdminsInBackupSelect.LvwFrkAdmisSelect.Sorting = SortOrder.Ascending
                '[AANPASSING] Sql-server versie 6 geen admi selectie.
                '[AANPASSING] Ophalen van de admins van een backup bestand gaat verschillend is er een file gegeven of directory.   

                If varBupDataInternTerugZetten.vtvBupTerugzettenSourceFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpSql Then
                    varUsrBupF11AdminsInBackupSelect.LvwFrkAdmisSelect.mtdLvwFrkDataSet(varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName, varBupDataInternTerugZetten.vtvBupTerugzettenWachtwoord, ".sql")
                Else
                    varUsrBupF11AdminsInBackupSelect.LvwFrkAdmisSelect.mtdLvwFrkDataSet(varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName, varBupDataInternTerugZetten.vtvBupTerugzettenWachtwoord, ".mdb")
                End If

                varBupDataInternTerugZetten.vtvBupTerugzettenFrkRead = varUsrBupF11AdminsInBackupSelect.LvwFrkAdmisSelect.prpLvwFrkReadGet
                ' Starts with all administrations in the backup selected.
                varUsrBupF11AdminsInBackupSelect.LvwFrkAdmisSelect.mtdLvwSelectedValueAll(True)

            Else
                varUsrBupF11AdminsInBackupSelect.LvwFrkAdmisSelect.Sorting = varBupDataInternTerugZetten.vtvBupTerugzettenBronSortOrder
                If varBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer Then
                    varUsrBupF11AdminsInBackupSelect.LvwFrkAdmisSelect.mtdLvwFrkDataSet(varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName, varBupDataInternTerugZetten.vtvBupTerugzettenWachtwoord, ".sql")
                Else
                    varUsrBupF11AdminsInBackupSelect.LvwFrkAdmisSelect.mtdLvwFrkDataSet(varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName, varBupDataInternTerugZetten.vtvBupTerugzettenWachtwoord, ".mdb")
                End If

                varBupDataInternTerugZetten.vtvBupTerugzettenFrkRead = varUsrBupF11AdminsInBackupSelect.LvwFrkAdmisSelect.prpLvwFrkReadGet
                If varBupDataInternTerugZetten.vtvBupTerugzettenFolderFileExtToZupPrevious <> _
                   varBupDataInternTerugZetten.vtvBupTerugzettenBronFolderName & _
                   System.IO.Path.GetFileName(varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName) Then

                    varBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray = Nothing
                End If

                varUsrBupF11AdminsInBackupSelect.LvwFrkAdmisSelect.prpLvwFrkSelectedFileExtArraySet = varBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray
                varUsrBupF11AdminsInBackupSelect.LvwFrkAdmisSelect.mtdSelectionToCheckedCollection()

            End If
            '***********************************************************************
            ' Achterhalen van de focus.
            '******************************************************************
            If varPhsVerder Then

                ' The focus goes to Volgende when the phase is entered moving forward, and to
                ' Vorige otherwise.
                Me.prpBtnFocusSet = frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende
            Else
                Me.prpBtnFocusSet = frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVorige
            End If

            '***********************************************************************
            ' Bekabel de events
            '**********************************************************************
            AddHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
            AddHandler btnVolgende.Click, AddressOf mtdBupReadBronAdminsToBupReadDoelSelect
            AddHandler btnVorige.Click, AddressOf mtdBupReadBronAdminsToBupReadBronSelect

        Catch ex As Exception
            Throw ex
        Finally
            System.Windows.Forms.Cursor.Current = varCursor
        End Try

    End Sub
    Private Sub mtdBupReadBronAdminsToBupReadDoelSelect( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs)

        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("BupReadBronAdminsToBupReadDoelSelect")

    End Sub
    Private Sub mtdBupReadBronAdminsToBupReadBronSelect( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs)

        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("BupReadBronAdminsToBupReadBronSelect")

    End Sub
    Private Sub mtdPhsBupReadBronAdminsEinde()


        '***********************************************************************
        ' Verwijderen van de gebruikte events
        '**********************************************************************
        RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
        RemoveHandler btnVolgende.Click, AddressOf mtdBupReadBronAdminsToBupReadDoelSelect
        RemoveHandler btnVorige.Click, AddressOf mtdBupReadBronAdminsToBupReadBronSelect

        ' The list is synchronised before the selection and sort order are read.
        varUsrBupF11AdminsInBackupSelect.mtdListViewSelectedCheckSync()

        ' Achterhalen van de sorteer volgorde.
        varBupDataInternTerugZetten.vtvBupTerugzettenBronSortOrder = _
                varUsrBupF11AdminsInBackupSelect.LvwFrkAdmisSelect.Sorting()

        varBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray = _
            varUsrBupF11AdminsInBackupSelect.LvwFrkAdmisSelect.prpLvwFrkSelectedFileExtArrayGet

        ' Remembers which backup this selection belongs to, in the same form that is compared at
        ' 1514.
        varBupDataInternTerugZetten.vtvBupTerugzettenFolderFileExtToZupPrevious = varBupDataInternTerugZetten.vtvBupTerugzettenBronFolderName & _
            System.IO.Path.GetFileName(varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName)


        With varUsrBupF11AdminsInBackupSelect
            .Parent = Nothing
        End With
        varUsrBupF11AdminsInBackupSelect = Nothing
    End Sub

#End Region

#Region "Fase Selectie doel map"
    Private Sub mtdPhsBupReadDoelSelectBegin()
        Me.prpPicBupKeuzeVisible = True
        '***********************************************************************
        'Algemene instellingen van de vensters
        '**********************************************************************
        Me.prpKopTitelSet = "Doelmap"

        Me.prpKopTekstSet = "De back-up wordt teruggezet naar de opgegeven locatie."

        Me.prpBtnAnnulerenVisibleSet = True

        Me.prpBtnVolgendeVisibleSet = True
        Me.prpBtnVorigeVisibleSet = True
        Me.prpBtnVoltooienVisibleSet = False

        Me.AcceptButton = btnVolgende
        Me.CancelButton = btnAnnuleren


        '***********************************************************************
        ' Achterhalen van de doel folder. voor de back-up
        '                  ----------------------------
        ' De initiele root is de doel die op het scherm wordt getoond.
        '***********************************************************************
        varUsrBupF12SelecteerDoelMap = New usrBupSelecteerDoelMap(varBupDataInternTerugZetten.vtvBupTerugzettenDoelFolderName, usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupTerugzetten, varBupDataInternTerugZetten.vtvBupTerugzettenSourceFileType)

        ' Puts the target folder control in restore mode.
        varUsrBupF12SelecteerDoelMap.prpBupTerugzettenSet = True

        With varUsrBupF12SelecteerDoelMap

            'Elk form wil de parent form zijn van zichzelf 
            .Parent = Me

            'Elk form wil een naam krijgen zodat het herkend kan worden in de code
            .Name = "varUsrBupF12SelecteerDoelMap"

            'Positionering
            .Location = New System.Drawing.Point(0, Me.prpUserControlsTop)
            .Size = New System.Drawing.Size(Me.Width - 3, Me.prpUserControlsHeigt)

            ' TabIndex is belangrijk voor de volgorde van de tab
            .TabIndex = 1

            .Anchor = System.Windows.Forms.AnchorStyles.Top Or _
                      System.Windows.Forms.AnchorStyles.Bottom Or _
                      System.Windows.Forms.AnchorStyles.Left Or _
                      System.Windows.Forms.AnchorStyles.Right

        End With

        ' Bekabel de events
        '**********************************************************************
        AddHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
        AddHandler btnVolgende.Click, AddressOf mtdBupReadDoelSelectToBupReadOverzichtEnVoltooien
        AddHandler btnVorige.Click, AddressOf mtdBupReadDoelSelectToBupReadBronSelectOrToBupReadBronAdmins

    End Sub
    Private Sub mtdBupReadDoelSelectToBupReadOverzichtEnVoltooien( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs)

        'Controleren indien Access database niet weg te zetten is op een samba folder
        '[19-11-2004] Probleem database wordt teruggezet naar een nieuwe inaccessible folder.
        '[19-11-2004] Oplossing / Geef melding indien mogelijk de folder aan te maken. zoniet wvb

        'Aanpassen [08-01-2005] banktransacties teruggezet zijn niet af te schrijven.
        '                       /kopieren beveilingd read / write KAN NIET

        If varUsrBupF12SelecteerDoelMap.prpDoelLoginSettingsGet IsNot Nothing Then
            ' Only Access targets are checked. The folder must already exist and must not carry
            ' the ReadOnly attribute.
            If varUsrBupF12SelecteerDoelMap.prpDoelLoginSettingsGet.prpDbTypeGet = DorbeRel.quavoRix.enmDbType.encDbTypeJET Then
                ' Is het pad aanwezig
                If Not System.IO.Directory.Exists(varUsrBupF12SelecteerDoelMap.prpDoelFolderNameGet) Then
                    MsgBox("Het terugzetten van MDB back-ups kan alleen naar een bestaande folder.", MsgBoxStyle.Information, "FendaVel")
                    ' Leaving here keeps the user on the target folder phase.
                    Exit Sub
                End If
                Dim varDirInfo As New System.IO.DirectoryInfo(varUsrBupF12SelecteerDoelMap.prpDoelFolderNameGet)
                If (varDirInfo.Attributes And IO.FileAttributes.ReadOnly) <> 0 Then
                    MsgBox("De doel folder is schrijf beveiligd de administratie kan hier niet worden terug gezet.", MsgBoxStyle.Information, "FendaVel")
                    Exit Sub
                End If

            End If
        End If


        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("BupReadDoelSelectToBupReadOverzichtEnVoltooien")
    End Sub
    Private Sub mtdBupReadDoelSelectToBupReadBronSelectOrToBupReadBronAdmins( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs)

        varPhsVerder = True
        ' Vorige always returns to backup file selection; the administration choice is made again
        ' from there.
        varPhsDiagram.mtdPhsOver("BupReadDoelSelectToBupReadBronSelect")

    End Sub
    Private Sub mtdPhsBupReadDoelSelectEinde()


        '***********************************************************************
        ' Ophalen settings DoelLoginSetting, DoelFolder Naam
        '**********************************************************************
        varBupDataInternTerugZetten.vtvBupTerugzettenDbLoginSettings = varUsrBupF12SelecteerDoelMap.prpDoelLoginSettingsGet()
        ' The target folder and login settings are read before the control is detached below.
        varBupDataInternTerugZetten.vtvBupTerugzettenDoelFolderName = varUsrBupF12SelecteerDoelMap.prpDoelFolderNameGet()

        ' Driveletter selecteren (Letter van c.q. A t/m Z).
        clsMtdDrive.mtdDriveInfoGet(Me.varBupDataInternTerugZetten.vtvBupTerugzettenDoelFolderName, Me.varBupDataInternTerugZetten.vtvBupTerugzettenDoelDriveLetter, _
                                    clsMtdDrive.enmDriveType.encDriveTypeUnknownType, False, False, 0L, 0L)

        With varUsrBupF12SelecteerDoelMap

            .Parent = Nothing

        End With
        varUsrBupF12SelecteerDoelMap = Nothing

        '***********************************************************************
        ' Verwijderen van de gebruikte events
        '**********************************************************************
        RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
        RemoveHandler btnVolgende.Click, AddressOf mtdBupReadDoelSelectToBupReadOverzichtEnVoltooien
        RemoveHandler btnVorige.Click, AddressOf mtdBupReadDoelSelectToBupReadBronSelectOrToBupReadBronAdmins

    End Sub

#End Region

#Region "Fase Overzicht"
    Private Sub mtdPhsBupReadOverzichtEnVoltooienBegin()

        '***********************************************************************
        'Algemene instellingen van de vensters
        '**********************************************************************
        Me.prpKopTitelSet = "Back-up terugzetten"

        Me.prpKopTekstSet = "Overzicht van de instellingen."

        ' Volgende button is niet aktief deze is maar tijdelijk bedoeld om alle velden in te vullen.
        Me.prpBtnAnnulerenVisibleSet = True
        Me.prpBtnVolgendeVisibleSet = False
        Me.prpBtnVorigeVisibleSet = True
        Me.prpBtnVoltooienVisibleSet = True

        Me.AcceptButton = btnVolgende
        Me.CancelButton = btnAnnuleren

        '***********************************************************************
        ' Maak instantie van de USR en laat het op het juiste plaatsje zien.
        '***********************************************************************
        varUsrBupF14Overzicht = New usrBupOverzicht(usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupTerugzetten)
        With varUsrBupF14Overzicht
            'Elk form wil de parent form zijn van zichzelf 
            .Parent = Me

            'Elk form wil een naam krijgen zodat het herkend kan worden in de code
            .Name = "varUsrBupF14Overzicht"

            'Positionering
            .Location = New System.Drawing.Point(0, Me.prpUserControlsTop)
            .Size = New System.Drawing.Size(Me.Width - 3, Me.prpUserControlsHeigt)

            ' TabIndex is belangrijk voor de volgorde van de tab
            .TabIndex = 1

            .Anchor = System.Windows.Forms.AnchorStyles.Top Or _
                      System.Windows.Forms.AnchorStyles.Bottom Or _
                      System.Windows.Forms.AnchorStyles.Left Or _
                      System.Windows.Forms.AnchorStyles.Right


            If varBupAdmFile Then
                .prpBronNaamSet = varBupDataInternTerugZetten.vtvBupTerugzettenBackupName
                .prpInhoudSet = "Deze administratie zal in de geselecteerde folder worden geplaatst"

                ' GetDirectoryName gives the parent, for example "D:\Data\Admin1" gives "D:\Data".
                .prpDoelLocatieSet = System.IO.Path.GetDirectoryName(varBupDataInternTerugZetten.vtvBupTerugzettenDoelFolderName)
                .prpDoelNaamSet = varBupDataInternTerugZetten.vtvBupTerugzettenBackupName

                ' Settings voor eventueel te starten applicatie.
                varBupData.vtvBupDataAdministratieNaam = varBupDataInternTerugZetten.vtvBupTerugzettenBackupName
                varBupData.vtvBupDataFolderAdmi = varBupDataInternTerugZetten.vtvBupTerugzettenBronFolderName

                varBupData.vtvBupDataDoelFolderAdmi = varBupDataInternTerugZetten.vtvBupTerugzettenDoelFolderName
            Else
                'Tonen van de database admi
                If varBupDataInternTerugZetten.vtvBupTerugzettenBupBevat1Admi Then
                    .prpInhoudSet = "1 Administratie"

                    ' Element 0 exists only because the single-administration path sized the array
                    ' to one entry.
                    .prpBronNaamSet = varBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray(0)

                    .prpDoelLocatieSet = System.IO.Path.GetDirectoryName(varBupDataInternTerugZetten.vtvBupTerugzettenDoelFolderName)
                    .prpDoelNaamSet = varBupDataInternTerugZetten.vtvBupTerugzettenBackupName

                    ' Settings voor eventueel te starten applicatie.
                    varBupData.vtvBupDataAdministratieNaam = varBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray(0)

                    varBupData.vtvBupDataDoelFolderAdmi = _
                        System.IO.Path.GetDirectoryName(varBupDataInternTerugZetten.vtvBupTerugzettenDoelFolderName)

                Else
                    .prpBronNaamSet = "Meerdere administraties."
                    .prpDoelLocatieSet = System.IO.Path.GetDirectoryName(varBupDataInternTerugZetten.vtvBupTerugzettenDoelFolderName)
                    .prpDoelNaamSet = varBupDataInternTerugZetten.vtvBupTerugzettenBackupName
                    .prpInhoudSet = "Er zijn " & Me.varBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray.Length & " administraties geselecteerd."
                    varBupData.vtvBupDataDoelFolderAdmi = System.IO.Path.GetDirectoryName(varBupDataInternTerugZetten.vtvBupTerugzettenDoelFolderName)
                End If
            End If

            ' Passes the single-file flag on to the caller's data.
            varBupData.vtvBupDataAdmFile = varBupAdmFile

        End With ' Einde set gebruiks omgeving

        '***********************************************************************
        ' Bekabel de events
        '**********************************************************************
        AddHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
        AddHandler btnVoltooien.Click, AddressOf mtdBupReadOverzichtEnVoltooienToBupReadDoelAction
        AddHandler btnVorige.Click, AddressOf mtdBupReadOverzichtEnVoltooienToBupReadDoelSelect

        '***********************************************************************
        ' Voltooien button  
        '***********************************************************************
        Me.prpBtnFocusSet = frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVoltooien

    End Sub
    Private Sub mtdBupReadOverzichtEnVoltooienToBupReadDoelAction( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs)

        'Geef aanleiding tot afsluiting met yes selectie van admi. terug te zetten.
        If varBupAdmFile Then
            'Volgende fase selectie van
            varBupDataExtra.vtvBupDataExtraResult = clsBupObject.enmBupResult.encBupResultOk

            mtdFormClose()

        Else
            ' Only a backup that holds administrations goes on to the copy and unpack phases.
            varPhsVerder = True
            varPhsDiagram.mtdPhsOver("BupReadOverzichtEnVoltooienToBupReadDoelAction")
        End If
    End Sub
    Private Sub mtdBupReadOverzichtEnVoltooienToBupReadDoelSelect( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs)

        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("BupReadOverzichtEnVoltooienToBupReadDoelSelect")

    End Sub
    Private Sub mtdPhsBupReadOverzichtEnVoltooienEinde()

        varUsrBupF14Overzicht.Parent = Nothing
        varUsrBupF14Overzicht = Nothing

        Me.prpPicBupKeuzeVisible = False

        '***********************************************************************
        ' Verwijderen van de gebruikte events
        '**********************************************************************

        RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnAnnuleren
        RemoveHandler btnVoltooien.Click, AddressOf mtdBupReadOverzichtEnVoltooienToBupReadDoelAction
        RemoveHandler btnVorige.Click, AddressOf mtdBupReadOverzichtEnVoltooienToBupReadDoelSelect

    End Sub

#End Region

#Region "Fase Backup Terugzetten"
    Private Sub mtdPhsBupReadDoelActionBegin()


        '***********************************************************************
        'Algemene instellingen van de vensters
        '**********************************************************************
        Me.prpKopTitelSet = "Back-up terugzetten"

        Me.prpKopTekstSet = "De back-up wordt teruggezet."

        Me.prpBtnAnnulerenVisibleSet = False

        Me.prpBtnVolgendeVisibleSet = False

        Me.prpBtnVorigeVisibleSet = False

        Me.prpBtnVoltooienVisibleSet = False

        Me.grpButtons.Visible = False

        '***********************************************************************
        ' Maak instantie van de USR en laat het op het juiste plaatsje zien.
        '***********************************************************************

        'Kies voor een dubbele back-up melding
        varUsrBupF15En16StatusBackup = New usrBupStatus( _
                                        varBupKeuzeBackup, varBupDataInternTerugZetten.vtvBupTerugzettenBackupName, _
                                        varBupDataInternTerugZetten.vtvBupTerugzettenDoelDriveLetter, _
                                        varBupDataInternTerugZetten.vtvBupTerugzettenDoelFolderName, _
                                        varBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray(0))

        With varUsrBupF15En16StatusBackup


            'Elk form wil de parent form zijn van zichzelf 
            .Parent = Me

            'Elk form wil een naam krijgen zodat het herkend kan worden in de code
            .Name = "varUsrBupF15En16StatusBackup"

            'Positionering
            .Location = New System.Drawing.Point(0, Me.prpUserControlsTop)
            .Size = New System.Drawing.Size(Me.Width - 3, Me.prpUserControlsHeigt)

            .TabIndex = 1
            .Anchor = System.Windows.Forms.AnchorStyles.Top Or _
                      System.Windows.Forms.AnchorStyles.Bottom Or _
                      System.Windows.Forms.AnchorStyles.Left Or _
                      System.Windows.Forms.AnchorStyles.Right
        End With


        '***********************************************************************
        '  Plaats alle gegevens voor de backup door naar het doelbestand.
        '***********************************************************************
        If varUsrBupF15En16StatusBackup.mtdBupTerugzettenVanBronNaarTempFile(varBupObject, varBupDataInternTerugZetten, "FendaVel V8 Back-up") Then
            'indien OK  dan de volgende fase uitvoeren
            varPhsDiagram.mtdPhsOver("BupReadDoelActionToBupReadDoelDecomp")
        Else
            varPhsDiagram.mtdPhsOver("BupReadDoelActionToBupReadResultaat")
            varBupDataInternMaken.vtvBupMakenBackUpFoutBericht = "Het lezen van de back-up is niet gelukt. "
        End If
    End Sub
#End Region

#Region "Plaatsen bestand einde"

    Private Sub mtdPhsBupReadDoelActionEinde()

        varUsrBupF15En16StatusBackup.Parent = Nothing
        varUsrBupF15En16StatusBackup = Nothing
        Me.grpButtons.Visible = True

    End Sub

#End Region

#Region "Fase Backup Terugzetten Data terug zetten."
    Private Sub mtdPhsBupReadDoelDecompBegin()

        '***********************************************************************
        'Algemene instellingen van de vensters
        '**********************************************************************
        Me.prpKopTitelSet = "Back-up terugzetten"

        Me.prpKopTekstSet = "De back-up wordt teruggezet."

        Me.prpBtnAnnulerenVisibleSet = False

        Me.prpBtnVolgendeVisibleSet = False

        Me.prpBtnVorigeVisibleSet = False
        Me.prpBtnVoltooienVisibleSet = False
        Me.grpButtons.Visible = False

        '***********************************************************************
        ' Maak instantie van de USR en laat het op het juiste plaatsje zien.
        '***********************************************************************

        'Kies voor een dubbele back-up melding
        varUsrBupF15En16StatusBackup = New usrBupStatus( _
                                        varBupKeuzeBackup, varBupDataInternTerugZetten.vtvBupTerugzettenBackupName, _
                                        varBupDataInternTerugZetten.vtvBupTerugzettenDoelDriveLetter, _
                                        varBupDataInternTerugZetten.vtvBupTerugzettenDoelFolderName, _
                                        varBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray(0))

        With varUsrBupF15En16StatusBackup

            'Elk form wil de parent form zijn van zichzelf 
            .Parent = Me

            'Elk form wil een naam krijgen zodat het herkend kan worden in de code
            .Name = "varUsrBupF15En16StatusBackup"

            'Positionering
            .Location = New System.Drawing.Point(0, Me.prpUserControlsTop)
            .Size = New System.Drawing.Size(Me.Width - 3, Me.prpUserControlsHeigt)

            ' TabIndex is belangrijk voor de volgorde van de tab
            .TabIndex = 1

            .Anchor = System.Windows.Forms.AnchorStyles.Top Or _
                      System.Windows.Forms.AnchorStyles.Bottom Or _
                      System.Windows.Forms.AnchorStyles.Left Or _
                      System.Windows.Forms.AnchorStyles.Right

        End With
        ' Both outcomes move on to the result phase. Only a failure also records the message that
        ' the result phase checks.
        If varBupObject.mtdBupUnZipNaarDoelFolder(varBupDataInternTerugZetten, varBupData.vtvBupDataFolderSelectedType) Then
            'Controles zijn uitgevoerd
            varPhsVerder = True
            'Van naar opmaken resultaat.
            varPhsDiagram.mtdPhsOver("BupReadDoelDecompToBupReadResultaat")
        Else
            'Controles zijn uitgevoerd
            varPhsVerder = True
            'Van naar opmaken resultaat.
            varPhsDiagram.mtdPhsOver("BupReadDoelDecompToBupReadResultaat")
            'Aanduiding ging iets fout?
            varBupDataInternMaken.vtvBupMakenBackUpFoutBericht = "Het schrijven naar het doel bestand is niet gelukt. "

        End If

    End Sub
#End Region

#Region "Plaatsen bestand einde"
    Private Sub mtdPhsBupReadDoelDecompEinde()

        varUsrBupF15En16StatusBackup.Parent = Nothing

        ' na dit programma gedeelte de statusbackup terug op nothing zetten.
        varUsrBupF15En16StatusBackup = Nothing
        Me.grpButtons.Visible = True

    End Sub

#End Region

#Region "Fase Overzicht resultaat backup"

#Region "Lees resultaat backup begin"
    Private Sub mtdPhsBupReadResultaatBegin()
        varBupDataExtra.vtvBupDataExtraErrMsg = varBupDataInternMaken.vtvBupMakenBackUpFoutBericht
        varBupDataExtra.vtvBupDataExtraResult = If(varBupDataInternMaken.vtvBupMakenBackUpFoutBericht = System.String.Empty, clsBupObject.enmBupResult.encBupResultOk, clsBupObject.enmBupResult.encBupResultError)

        Me.prpPicBupKeuzeVisible = True
        '***********************************************************************
        'Algemene instellingen van de vensters
        '**********************************************************************
        Me.prpKopTitelSet = "Back-up terugzetten"

        Me.prpKopTekstSet = "Kies voor ""Bladeren"" om de map te bekijken of sluit het venster met de knop ""Sluiten""."

        Me.prpBtnAnnulerenVisibleSet = False

        '**********************************************
        'Tijdelijk volgende button enabled om alle velden in te vullen in laatste scherm.
        '**********************************************
        Me.prpBtnVolgendeVisibleSet = False

        Me.prpBtnVorigeVisibleSet = False

        Me.prpBtnVoltooienVisibleSet = True

        Me.prpBtnVoltooienTextSet = "&Sluiten"

        Me.prpBtnFocusSet = frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVoltooien

        Me.AcceptButton = btnVolgende
        Me.CancelButton = btnAnnuleren

        Me.prpPicBupKeuzeVisible = False

        '***********************************************************************
        ' Maak instantie van de USR en laat het op het juiste plaatsje zien.
        '***********************************************************************
        varUsrBupResultaat = New usrBupResultaat()
        With varUsrBupResultaat

            'Elk form wil de parent form zijn van zichzelf 
            .Parent = Me

            'Elk form wil een naam krijgen zodat het herkend kan worden in de code
            .Name = "varUsrBupResultaat"

            'Positionering
            .Location = New System.Drawing.Point(0, Me.prpUserControlsTop)
            .Size = New System.Drawing.Size(Me.Width - 3, Me.prpUserControlsHeigt)

            ' TabIndex is belangrijk voor de volgorde van de tab
            .TabIndex = 1

            'Initieel zijn de titel en tekst niet zichtbaar.
            .lblResultaatTitle.Visible = False
            .lblResultaatTekst.Visible = False

            .Anchor = System.Windows.Forms.AnchorStyles.Top Or _
                      System.Windows.Forms.AnchorStyles.Bottom Or _
                      System.Windows.Forms.AnchorStyles.Left Or _
                      System.Windows.Forms.AnchorStyles.Right


            If varBupDataInternMaken.vtvBupMakenBackUpFoutBericht <> System.String.Empty Then
                .lblResultaatTitle.Text = "Tijdens het terugzetten van de back-up is onderstaande fout opgetreden: "
                mtdBupResultaatFoutiefEinde()
            Else
                'Tonen
                If Not varBupDataInternTerugZetten.vtvBupTerugzettenBupBevat1Admi Then
                    .prpBronNaamSet = "Meerdere administraties."
                Else
                    .prpBronNaamSet = varBupDataInternTerugZetten.vtvBupTerugzettenBackupName
                End If

                'Tonen van de usr.
                Me.prpPicBupKeuzeVisible = True

                'Tonen de naam of aantal
                .lblInstellingenKeuze.Text = "De volgende back-up is teruggezet:"

                'Opmaken van de op te slaan titel grid
                .mtdDoelFolderFile(varBupData.vtvBupDataDoelFolderAdmi, _
                                   varBupData.vtvBupDataAdministratieNaam, True)
                'De oude terug zetten admin als laatste overzicht grid opslaan.
                .prpBronNaamSet = Replace(Me.varBupDataInternTerugZetten.vtvBupTerugzettenDoelFolderFileExtName, varBupData.vtvBupDataDoelFolderAdmi & "\", "")

                'Opmaken van de op te slaan titel grid
                .prpDoelNaamSet = Replace(Me.varBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName, ":\\", ":\")

                'Opmaken van de op te slaan titel grid
                .prpBeschrijvingSet = "Teruggezet op " & clsMtdString.mtdStringDateTime(Now(), clsMtdString.enmDateTimeFormat.encDateTimeFormatDMY) & _
                                      " om " & Hour(Now()) & ":" & Minute(Now())
                If Me.varBupDataInternTerugZetten.vtvBupTerugzettenBupBevat1Admi Then
                    .prpInhoudSet = "1 Administratie"
                Else
                    .prpInhoudSet = "Er zijn " & Me.varBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray.Length & " administraties teruggezet."
                End If

                'Oproepend programma en gepasseerde parameters
                'Aanpassing 3-6-2004 deze bevestiging was nog niet verwijderd.
                '-------------------------------------------------------------
                'Aanpassing Kostenplaats
                ' Vanwege het teruggezette bestand andere namen op deze
                'Instellingen laten aanpassen.
                '-------------------------------------------------------------

                If varBupData.vtvBupDataStartFase = "DOEL" AndAlso varBupDataInternTerugZetten.vtvBupTerugzettenBupBevat1Admi Then
                    'het originele gestelde bestand verkrijgen van de frkwritecomp. deze staat bovenaan.

                    varBupData.vtvBupDataStartFase = "BACKUP"

                    ' The start phase is changed away from "DOEL" on the line above, so this
                    ' rename happens only once. The name becomes the restored file name, with the
                    ' extension stripped below.
                    varBupData.vtvBupDataAdministratieNaam = varBupDataInternTerugZetten.vtvBupTerugzettenDoelFolderFileExtName
                    'Moet evenueel tot a.mdb / a.sql teruggebracht worden.
                    Dim strExtensie As String
                    ' Takes the last four characters, for example "Admin1.mdb" gives ".MDB".
                    ' Substring throws when the name is shorter than four characters.
                    strExtensie = UCase(Trim(varBupData.vtvBupDataAdministratieNaam).Substring(varBupData.vtvBupDataAdministratieNaam.Length - 4))
                    If strExtensie = ".MDB" OrElse strExtensie = ".SQL" Then
                        ' "Admin1.mdb" becomes "Admin1". Names with any other extension keep it.
                        varBupData.vtvBupDataAdministratieNaam = varBupData.vtvBupDataAdministratieNaam.Substring(0, varBupData.vtvBupDataAdministratieNaam.Length - 4)
                    End If

                End If
            End If
        End With ' Einde set gebruiks omgeving
        '***********************************************************************
        ' Bekabel de events
        '**********************************************************************
        AddHandler btnVoltooien.Click, AddressOf mtdBtnAnnuleren

    End Sub
    ''' <summary>
    ''' Switches the result panel to error mode: shows the title and the message from
    ''' vtvBupMakenBackUpFoutBericht and hides all detail labels. varUsrBupResultaat must already
    ''' exist.
    ''' </summary>
    Private Sub mtdBupResultaatFoutiefEinde()
        With varUsrBupResultaat

            '***************************************************************
            'Tonen van de usr pic niet direct tonen
            '***************************************************************
            .lblResultaatTitle.Visible = True
            .lblResultaatTekst.Visible = True
            .lblResultaatTekst.Text = varBupDataInternMaken.vtvBupMakenBackUpFoutBericht
            .lblInstellingenKeuze.Visible = False
            .lblBeschrijving.Visible = False
            .lblBeschrijvingSet.Visible = False
            .lblLocatieDoel.Visible = False
            '***************************************************************
            'Tonen de naam of aantal
            '***************************************************************
            .lblNaamBron.Visible = False
            .lblNaamBronSet.Visible = False
            .lblNaamDoel.Visible = False
            .lblNaamDoelSet.Visible = False
            .lblInhoud.Visible = False
            .lblInhoudSet.Visible = False
            '***************************************************************
            '***************************************************************
            'Opmaken van de op te slaan titel grid
            .mtdDoelFolderFile(System.String.Empty, System.String.Empty, False)
        End With
    End Sub
#End Region

#Region "Lees resultaat backup einde"
    Private Sub mtdPhsBupReadResultaatEinde()

        Me.prpPicBupKeuzeVisible = False

        '***********************************************************************
        ' Verwijderen van de gebruikte events
        '**********************************************************************
        RemoveHandler btnVoltooien.Click, AddressOf mtdBtnAnnuleren
        Me.prpBtnVoltooienTextSet = "Vo&ltooien"

        With varUsrBupResultaat

            .Parent = Nothing

        End With
        varUsrBupResultaat = Nothing


    End Sub
#End Region

#End Region

#Region "Naar volgende fase"
    ''' <summary>
    ''' Annuleren and, on the result screens, Sluiten both end here.
    ''' </summary>
    Private Sub mtdBtnAnnuleren(ByVal sender As System.Object, ByVal e As System.EventArgs)

        mtdFormClose()
    End Sub
    Private Sub mtdFormClose()
        Me.Close()
    End Sub
#End Region

#Region "Einde programma"
    ''' <summary>
    ''' Runs once the form has closed, including after Annuleren or Sluiten.
    ''' </summary>
    Private Sub mtdFormClosed( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                 Handles MyBase.Closed

        ' The temporary folder is removed first, then the phases. evtFormClosed is raised last,
        ' and only when both cleanup calls return without an exception; any exception is
        ' swallowed.
        Try
            varBupObject.prpTempFolderManager.mtdDeleteTempFolder()

            varPhsDiagram.mtdPhsDelete()

            'Event raise
            RaiseEvent evtFormClosed()

        Catch ex As Exception
            'Niets doen.
        End Try

    End Sub
#End Region

#Region "Maken van Backup fase diagram"
    ''' <summary>
    ''' Builds the wizard's state machine. Every phase has a Begin and an Einde procedure, and
    ''' transitions are looked up by name. The names passed to mtdPhsOver and mtdPhsFaseInitial must
    ''' match these strings exactly, because a mismatch only shows at run time.
    ''' </summary>
    Private Sub mtdBupFaseDiagramCreate()

        ' Maken van een diagram object
        varPhsDiagram = New clsPhsDiagram

        ' Tellen van de fasen in tijd volgorde.
        With varPhsDiagram
            '***********************************************************************
            ' Definieren van alle fasen
            '
            ' (1) Welke begin en eind procedures. 
            ' (2) In welke volgorde van code uitvoer
            ' (3) Beschrijvende tekst
            '***********************************************************************

            ' Keuze welk programma
            .mtdPhsFaseAdd(AddressOf mtdPhsBupKeuzeBackupBegin, "BupKeuzeBackup", AddressOf mtdPhsBupKeuzeBackupEinde)

            ' Aanmaken Backup. Schrijf bron
            .mtdPhsFaseAdd(AddressOf mtdPhsBupWriteBronSelectBegin, "BupWriteBronSelect", AddressOf mtdPhsBupWriteBronSelectEinde)

            ' Aanmaken Backup. Maken van de doelmap indien nodig.
            .mtdPhsFaseAdd(AddressOf mtdPhsBupWriteDoelSelectBegin, "BupWriteDoelSelect", AddressOf mtdPhsBupWriteDoelSelectEinde)

            ' Aanmaken Backup.  Overzicht van de permanente keuzes 
            .mtdPhsFaseAdd(AddressOf mtdPhsBupWriteOverzichtEnVoltooienBegin, "BupWriteOverzichtEnVoltooien", AddressOf mtdPhsBupWriteOverzichtEnVoltooienEinde)

            ' Aanmaken Backup.  Zip maken.
            .mtdPhsFaseAdd(AddressOf mtdPhsBupWriteBronCompriBegin, "BupWriteBronCompri", AddressOf mtdPhsBupWriteBronCompriEinde)

            ' Verwijderen oude back-ups
            .mtdPhsFaseAdd(AddressOf mtdPhsBupWriteDoelDeleteBegin, "BupWriteDoelDelete", AddressOf mtdPhsBupWriteDoelDeleteEinde)

            ' Aanmaken Backup. Plaatsen zip bestand op doellocatie
            .mtdPhsFaseAdd(AddressOf mtdPhsBupWriteDoelActionBegin, "BupWriteDoelAction", AddressOf mtdPhsBupWriteDoelActionEinde)

            ' Aanmaken Backup. Resultaat
            .mtdPhsFaseAdd(AddressOf mtdPhsBupWriteResultaatBegin, "BupWriteResultaat", AddressOf mtdPhsBupWriteResultaatEinde)

            ' Terugzetten Backup. Welk bestand moet worden teruggezet
            .mtdPhsFaseAdd(AddressOf mtdPhsBupReadBronSelectBegin, "BupReadBronSelect", AddressOf mtdPhsBupReadBronSelectEinde)

            ' Terugzetten Backup. Welke data uit backup zet terug
            .mtdPhsFaseAdd(AddressOf mtdPhsBupReadBronAdminsBegin, "BupReadBronAdmins", AddressOf mtdPhsBupReadBronAdminsEinde)


            ' Terugzetten Backup.  Vaststellen van de doel folder voor de backups
            .mtdPhsFaseAdd(AddressOf mtdPhsBupReadDoelSelectBegin, "BupReadDoelSelect", AddressOf mtdPhsBupReadDoelSelectEinde)

            ' Terugzetten Backup.  Overzicht van de permanente keuzes 
            .mtdPhsFaseAdd(AddressOf mtdPhsBupReadOverzichtEnVoltooienBegin, "BupReadOverzichtEnVoltooien", AddressOf mtdPhsBupReadOverzichtEnVoltooienEinde)

            ' Terugzetten Backup. Zip terugzetten.
            .mtdPhsFaseAdd(AddressOf mtdPhsBupReadDoelActionBegin, "BupReadDoelAction", AddressOf mtdPhsBupReadDoelActionEinde)

            ' The restore copies the backup first (BupReadDoelAction) and then unpacks it in this
            ' phase.
            .mtdPhsFaseAdd(AddressOf mtdPhsBupReadDoelDecompBegin, "BupReadDoelDecomp", AddressOf mtdPhsBupReadDoelDecompEinde)

            ' Terugzetten Backup. Overzicht van de backup wat is terug gezet.
            .mtdPhsFaseAdd(AddressOf mtdPhsBupReadResultaatBegin, "BupReadResultaat", AddressOf mtdPhsBupReadResultaatEinde)

            '***********************************************************************
            '   Definieren van alles overgangen
            '      Vanaf fase
            '      Naam overgang
            '      Naar fase
            '***********************************************************************

            ' Maken Backup. Geef aan of je een Backup maakt dan wel terugzet.
            ' Overgang naar Backup bronselectie maken
            .mtdPhsOverAdd("BupKeuzeBackup", "BupKeuzeBackupToBupWriteBronSelect", "BupWriteBronSelect")
            '
            ' Maken Backup. Van bronselectie naar bestemming selectie
            .mtdPhsOverAdd("BupWriteBronSelect", "BupWriteBronSelectToBupWriteDoelSelect", "BupWriteDoelSelect")
            '
            ' Maken Backup. Van de doelmap naar overzicht .
            '(Keuzes zijn dan gemaakt over wat er met welke informatie moet gebeuren.)
            .mtdPhsOverAdd("BupWriteDoelSelect", "BupWriteDoelSelectToBupWriteOverzichtEnVoltooien", "BupWriteOverzichtEnVoltooien")
            '
            ' Maken Backup. Van overzicht naar compri 
            .mtdPhsOverAdd("BupWriteOverzichtEnVoltooien", "BupWriteOverzichtEnVoltooienToBupWriteBronCompri", "BupWriteBronCompri")
            '
            ' Maken Backup. Van compri naar
            .mtdPhsOverAdd("BupWriteBronCompri", "BupWriteBronCompriToBupWriteDoelDelete", "BupWriteDoelDelete")


            ' The compress phase has three exits: through the old-backup removal phase when earlier
            ' backups exist in the target folder, straight to placing the file, or to the result
            ' when compressing failed.
            .mtdPhsOverAdd("BupWriteBronCompri", "BupWriteBronCompriToBupWriteDoelAction", "BupWriteDoelAction")
            .mtdPhsOverAdd("BupWriteBronCompri", "BupWriteBronCompriToBupWriteResultaat", "BupWriteResultaat")


            ' Maken Backup. Verwijderen van backup bestanden op geschereven doelmap
            .mtdPhsOverAdd("BupWriteDoelDelete", "BupWriteDoelDeleteToBupWriteDoelAction", "BupWriteDoelAction")

            ' Maken Backup. Plaatsen van comprimeerd backup bestand op doel locatie
            .mtdPhsOverAdd("BupWriteDoelAction", "BupWriteDoelActionToBupWriteResultaat", "BupWriteResultaat")

            ' Maken Backup. Van bronselectie naar Keuze terugzet /backup
            .mtdPhsOverAdd("BupWriteBronSelect", "BupWriteBronSelectToBupKeuzeBackup", "BupKeuzeBackup")

            ' Maken Backup Doel. Van de doelmap terug naar bronselectie
            .mtdPhsOverAdd("BupWriteDoelSelect", "BupWriteDoelSelectToBupWriteBronSelect", "BupWriteBronSelect")

            ' Maken Backup. Van overzicht naar doelmap .
            .mtdPhsOverAdd("BupWriteOverzichtEnVoltooien", "BupWriteOverzichtEnVoltooienToBupWriteDoelSelect", "BupWriteDoelSelect")

            ' Maken Backup. Terug van doel verwijderen Backup bestanden naar doelmap selectie .
            .mtdPhsOverAdd("BupWriteDoelDelete", "BupWriteDoelDeleteToBupWriteDoelSelect", "BupWriteDoelSelect")

            ' Terugzetten Backup. tot terugzetten Backup. Welk bestand moet worden teruggezet
            .mtdPhsOverAdd("BupKeuzeBackup", "BupKeuzeBackupToBupReadBronSelect", "BupReadBronSelect")

            ' Terugzetten Backup. Van Backup selectie bestand naar administratie selectie bij Backups vanuit
            ' De filestructuur. 
            .mtdPhsOverAdd("BupReadBronSelect", "BupReadBronSelectToBupReadBronAdmins", "BupReadBronAdmins")

            ' Terugzetten Backup. Van Backup selectie bestand naar doel selectie
            .mtdPhsOverAdd("BupReadBronSelect", "BupReadBronSelectToBupReadDoelSelect", "BupReadDoelSelect")

            ' Terugzetten Backup. Van administratie selectie naar doel selectie bij Backups vanuit
            ' De Enterprise server waar er meerdere administraties in een Backup bestaan
            .mtdPhsOverAdd("BupReadBronAdmins", "BupReadBronAdminsToBupReadDoelSelect", "BupReadDoelSelect")

            ' Terugzetten Backup. Van doelselectie bestand naar terugzet start
            .mtdPhsOverAdd("BupReadDoelSelect", "BupReadDoelSelectToBupReadOverzichtEnVoltooien", "BupReadOverzichtEnVoltooien")

            ' Terugzetten Backup. Van terugzet start en voltooien naar terugzetten
            .mtdPhsOverAdd("BupReadOverzichtEnVoltooien", "BupReadOverzichtEnVoltooienToBupReadDoelAction", "BupReadDoelAction")

            ' Terugzetten Backup. Van terugzetten naar uitpakken
            .mtdPhsOverAdd("BupReadDoelAction", "BupReadDoelActionToBupReadDoelDecomp", "BupReadDoelDecomp")
            .mtdPhsOverAdd("BupReadDoelAction", "BupReadDoelActionToBupReadResultaat", "BupReadResultaat")

            ' Terugzetten Backup. Van uitpakken naar resultaat
            .mtdPhsOverAdd("BupReadDoelDecomp", "BupReadDoelDecompToBupReadResultaat", "BupReadResultaat")

            ' Terugzetten Backup. van Backup selectie bestand terug naar Keuze of terugzetten
            .mtdPhsOverAdd("BupReadBronSelect", "BupReadBronSelectToBupKeuzeBackup", "BupKeuzeBackup")

            ' Terugzetten Backup. terug naar Backup selectie bestand vanuit admisistratie selectie bij Backups vanuit
            ' De filestructuur. 
            .mtdPhsOverAdd("BupReadBronAdmins", "BupReadBronAdminsToBupReadBronSelect", "BupReadBronSelect")

            ' Terugzetten Backup terug van doel naar BronSelect. 
            ' Heeft niets met Admis selectie te maken. Admi selectie is nieuwe keuze vanuit deze selectie.
            .mtdPhsOverAdd("BupReadDoelSelect", "BupReadDoelSelectToBupReadBronSelect", "BupReadBronSelect")

            ' Terugzetten Backup terug van doel naar admins. 
            ' admikeuze indien sybase / Sql server back-up is  
            .mtdPhsOverAdd("BupReadDoelSelect", "BupReadDoelSelectToBupReadBronAdmins", "BupReadBronAdmins")

            ' Terugzetten Backup. terug van Overzicht naar doel selectie
            .mtdPhsOverAdd("BupReadOverzichtEnVoltooien", "BupReadOverzichtEnVoltooienToBupReadDoelSelect", "BupReadDoelSelect")

        End With

    End Sub
#End Region

#Region "Backup maken bron selectiefout"
    ''' <summary>
    ''' Passes button state changes from the source selection control to the wizard buttons.
    ''' Enabling Voltooien also moves the focus to it.
    ''' </summary>
    Private Sub varUsrBupF1SelecteerBronBestand_evtButtonEnDisablen( _
                                                            ByVal parEnable As Boolean, _
                                                            ByVal parBupButton As frmCtrWizard.enmCtrWizardButton) Handles varUsrBupF1SelecteerBronBestand.evtButtonEnable

        With Me
            Select Case parBupButton

                Case Is = frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonAnnuleren
                    .prpbtnAnnulerenEnableSet = parEnable
                Case Is = frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende
                    .prpbtnVolgendeEnableSet = parEnable
                    ' Als er niet naar volgende fase gegaan kan worden 
                    ' Dan wordt er dus voltooid bedoeld.
                Case Is = frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVoltooien
                    .prpBtnVoltooienEnableSet = parEnable
                    .prpBtnFocusSet = frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVoltooien
                Case Is = frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVorige
                    .prpbtnVorigeEnableSet = parEnable

            End Select
        End With

    End Sub
#End Region


#Region "Setfocus van de volgende knop"
    Private Sub varUsrBupF1SelecteerBronBestand_evtSetFocusBtnVolgende() _
                    Handles varUsrBupF1SelecteerBronBestand.evtSetFocusBtnVolgende

        Me.prpBtnFocusSet = frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende

    End Sub
#End Region

#Region "Backup admi / archivering admselect bij terugzetten Backup"

    Private Sub varUsrBupF10SelecteerBronBestand_evtButtonEnable( _
                                                            ByVal parEnable As Boolean, _
                                                            ByVal parBupButton As frmCtrWizard.enmCtrWizardButton) Handles varUsrBupF10SelecteerBronBestand.evtButtonEnable

        ' Only the Volgende button is handled; other buttons in this event are ignored.
        If parBupButton = frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende Then Me.prpbtnVolgendeEnableSet = parEnable

    End Sub
    Private Sub varUsrBupF10SelecteerBronBestand_evtButtonVolgendeDisable( _
                                                                ) Handles varUsrBupF10SelecteerBronBestand.evtButtonVolgendeDisable

        Me.prpbtnVolgendeEnableSet = False

    End Sub
#End Region
#Region "Backup admselect bij terugzetten Backup"

    Private Sub varUsrBupF11AdminsInBackupSelect_evtButtonEnable( _
                                                            ByVal parEnable As Boolean, _
                                                            ByVal parBupButton As frmCtrWizard.enmCtrWizardButton) Handles varUsrBupF11AdminsInBackupSelect.evtButtonEnable

        If parBupButton = frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende Then Me.prpbtnVolgendeEnableSet = parEnable

    End Sub
    Private Sub varUsrBupF6VerwijderenOudeBups_evtButtonEnable(ByVal parEnable As Boolean, ByVal parBupButton As frmCtrWizard.enmCtrWizardButton) Handles varUsrBupF6VerwijderenOudeBups.evtButtonEnable
        If parBupButton = frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende Then Me.prpbtnVolgendeEnableSet = parEnable
    End Sub

#End Region
#Region "Backup diskette locatie instellen"
    Private Sub varUsrBupF2SelecteerDoelMap_evtButtonFocusSet( _
                                                                ByVal parButton As frmCtrWizard.enmCtrWizardButton _
                                                                ) Handles varUsrBupF2SelecteerDoelMap.evtButtonFocusSet

        Me.prpBtnFocusSet = parButton

    End Sub

#End Region
#Region "Backup wachtwoord instellen"
    Private Sub varUsrBupF2SelecteerDoelMap_evtWachtWoordGeldig( _
                        ByVal parWachtwoordGeldig As Boolean _
                        ) Handles varUsrBupF2SelecteerDoelMap.evtWachtWoordGeldig

        ' Volgende is only enabled while the password entered in the target folder control is
        ' valid.
        Me.prpbtnVolgendeEnableSet = parWachtwoordGeldig
    End Sub

#End Region

#Region "Backup terugzetten Doelmap selectiefout"
    Private Sub varUsrBupF12SelecteerDoelMap_evtButtonFocusSet( _
                                                            ByVal parButton As frmCtrWizard.enmCtrWizardButton _
                                                            ) Handles varUsrBupF12SelecteerDoelMap.evtButtonFocusSet

        Me.prpBtnFocusSet = parButton

    End Sub

#End Region

#Region "BupObject Backuo / archivering een admi ophalen"

    ''' <summary>
    ''' Shows which administration is being restored. It relies on the restore status control
    ''' existing, so it must only fire while that control is set.
    ''' </summary>
    Private Sub varBupObject_evtVoortgangRestoren(ByVal parAdmReadFileExtName As String) Handles varBupObject.evtVoortgangRestoren

        varUsrBupF15En16StatusBackup.prpAdministratieNuRestoredSet = parAdmReadFileExtName

    End Sub
#End Region

#Region "BupObject Backuo / archivering een admi ophalen"

    Private Sub varBupObject_evtZupMajorStatus(ByVal parZupFolderFileExtName As String, ByVal parZupPercentage As Integer, ByRef parZupCancel As Boolean) Handles varBupObject.evtZupMajorStatus

        ' Only stores the value. The visible bar is updated by the minor-status handler, which
        ' multiplies by this figure, so a major event must arrive before the minor events it
        ' scales.
        varZupMajorPercentage = parZupPercentage

    End Sub
#End Region

#Region "BupObject Backuo / archivering een admi ophalen"

    ''' <summary>
    ''' Converts the per-file zip or unzip percentage into an overall value, using the major
    ''' percentage saved beforehand. The cancel flag is never set here.
    ''' </summary>
    Private Sub varBupObject_evtZupMinorStatus(ByVal parZupFileExtName As String, ByVal parZupPercentage As Integer, ByRef parZupCancel As Boolean) Handles varBupObject.evtZupMinorStatus
        'Verantwoording Deze methode wordt door 2 gebruikers aangeroepen.
        'Verantwoording Eén de UnZip en één de Zip.
        'Verantwoording De meerdere directories vangt ze aangeboden in een zip op.
        'Verantwoording De UnZip wordt succesvol prepresenteert.

        Dim varNummerGebruikers As Integer

        ' The divisor 2 halves the share, so this handler only covers 50 of the 100 percent on the
        ' bar.
        varNummerGebruikers = 2

        ' This writes to the restore status control, which is only assigned in
        ' mtdPhsBupReadDoelActionBegin and mtdPhsBupReadDoelDecompBegin.
        With varUsrBupF15En16StatusBackup

            ' Maps progress into the upper half of the bar: 50 + minor × (major / 100) / 2. For
            ' example, minor 80 and major 50 give 50 + 80 × 0.5 / 2 = 70. Both at 100 give 100,
            ' both at 0 give 50. The major value is the one last stored by evtZupMajorStatus.
            .prpUnzipPercentage = 50 + _
            CInt((parZupPercentage) * (varZupMajorPercentage / 100) / varNummerGebruikers)
        End With

    End Sub
#End Region


End Class
