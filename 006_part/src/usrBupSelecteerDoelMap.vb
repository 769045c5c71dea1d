' Lets a backup wizard page choose where a backup is written or where one is restored. The choice
' is a folder in the embedded folder dialog or, when restoring a SQL backup, a local SQL Server
' instance from a list. The constructor calls mtdNew, which picks the mode, fills the dialog data
' and sets varSqlServerTerugZetStand; prpDoelFolderNameGet and prpDoelLoginSettingsGet later read
' the choice according to that flag. Two password boxes feed mtdCheckWachtwoord, which reports
' match changes through evtWachtWoordGeldig, and the caption of btnExtraOpties records whether the
' password group is open.
Imports DorbeRel.ssDbToegang1000
Imports DorbeRel.ssNetwerk1000
Imports DorbeRel.quavoRix

Public Class usrBupSelecteerDoelMap

    ''' <summary>
    ''' True only when restoring a SQL backup; it switches prpDoelFolderNameGet and
    ''' prpDoelLoginSettingsGet from the folder dialog to UsrLocalServerList.
    ''' </summary>
    Dim varSqlServerTerugZetStand As Boolean
    ''' <summary>
    ''' Login settings for a SQL restore; taken from varBupData in mtdNew and replaced in
    ''' mtdLoadSqlLoginDbSettings when new settings are built there.
    ''' </summary>
    Dim varSQLLoginSettings As clsDbLoginSettings

    Public Sub New(ByVal parDoelFolderNaam As String, ByVal parBupKeuzeBackup As usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup, ByVal parBupReadSourceFileType As clsFrkSupport.enmFrkFileType)
        varSqlServerTerugZetStand = False
        '' This call is required by the Windows Form Designer.
        InitializeComponent()

        '' Add any initialization after the InitializeComponent() call.
        mtdNew(parDoelFolderNaam, parBupKeuzeBackup, parBupReadSourceFileType)
    End Sub

    Public Event evtButtonFocusSet(ByVal parButton As frmCtrWizard.enmCtrWizardButton)
    Public Event evtWachtWoordGeldig(ByVal parWachtwoordGeldig As Boolean)
    ''' <summary>
    ''' Last validity reported through evtWachtWoordGeldig; it starts False, so the first check with
    ''' two equal boxes, even both empty, raises True.
    ''' </summary>
    Dim varWachtWoordGeldig As Boolean = False

    ''' <summary>
    ''' parDoelFolderNaam is used as given only when making a backup; for a restore it is
    ''' overwritten with the local SQL server name or the JET folder from varBupData before it goes
    ''' into the dialog data.
    ''' </summary>
    Private Sub mtdNew(ByVal parDoelFolderNaam As String, ByVal parBupKeuzeBackup As usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup, ByVal parBupReadSourceFileType As clsFrkSupport.enmFrkFileType)

        Dim clsDbUtils As clsDbUtils

        clsDbUtils = New clsDbUtils
        varSqlServerTerugZetStand = False

        If parBupKeuzeBackup = usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupMaken Then
            lblLocatieSelectieDoelFile.Text = "Selecteer de locatie waar u de back-up wilt opslaan"

            Dim VertUsrData As usrDlgFolder.vtpDlgUsrData
            ' The dialog data is read, changed and written back as a whole through
            ' prpDlgUsrDataSet; when saving, the folder tree offers no SQL support.
            VertUsrData = Me.usrDlgFolder.prpDlgUsrDataGet

            VertUsrData.vtvDlgUsrDataDlgClsData.vtvDlgClsDataFolderDefaultInitial = ""
            VertUsrData.vtvDlgUsrDataDlgClsData.vtvDlgClsDataFolderName = parDoelFolderNaam
            VertUsrData.vtvDlgUsrDataDlgClsData.vtvDlgClsDataSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupportNot
            VertUsrData.vtvDlgUsrDataDlgClsData.vtvDlgClsDataSqlSupportAttach = usrTvwFolder.enmTvwSqlSupportAttach.encTvwSqlSupportAttachNot

            Me.usrDlgFolder.prpDlgUsrDataSet = VertUsrData
        Else
            Dim VertUsrData As usrDlgFolder.vtpDlgUsrData
            VertUsrData = Me.usrDlgFolder.prpDlgUsrDataGet

            If parBupReadSourceFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpSql Then
                Me.usrDlgFolder.Visible = False
                varSqlServerTerugZetStand = True
                Call mtdFillLocalServerList()
                ' Preselects the local server by a case-insensitive match, so "PC1\SQLEXPRESS" in
                ' the list matches "pc1\sqlexpress"; without a match, the first item chosen by
                ' mtdFillLocalServerList stays selected.
                parDoelFolderNaam = LCase(clsDbUtils.mtdSqlServerNameLocalGet())
                For Each objServer As Object In UsrLocalServerList.Items
                    If LCase(CStr(objServer)) = parDoelFolderNaam Then
                        UsrLocalServerList.SelectedItem = objServer
                        Exit For
                    End If
                Next
                UsrLocalServerList.Visible = True
            Else
                UsrLocalServerList.Visible = False
                Me.usrDlgFolder.Visible = True
                VertUsrData.vtvDlgUsrDataDlgClsData.vtvDlgClsDataSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupportNot
                VertUsrData.vtvDlgUsrDataDlgClsData.vtvDlgClsDataSqlSupportAttach = usrTvwFolder.enmTvwSqlSupportAttach.encTvwSqlSupportAttachNot
                ' A restore that is not from a SQL backup starts in the folder held by the
                ' backup's JET login settings.
                parDoelFolderNaam = varBupData.vtvBupDbLoginSettings.prpJETFolderGet()
            End If

            lblLocatieSelectieDoelFile.Text = "Selecteer de locatie waar u de back-up wilt terugzetten"

            VertUsrData.vtvDlgUsrDataDlgClsData.vtvDlgClsDataFolderDefaultInitial = ""
            VertUsrData.vtvDlgUsrDataDlgClsData.vtvDlgDbLoginSettings = varBupData.vtvBupDbLoginSettings
            varSQLLoginSettings = varBupData.vtvBupDbLoginSettings
            If parBupReadSourceFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpSql Then
                ' A SQL backup forces the SQL database type on the login settings handed to the
                ' dialog.
                CType(VertUsrData.vtvDlgUsrDataDlgClsData.vtvDlgDbLoginSettings, clsDbLoginSettings).prpDbTypeSet() = enmDbType.encDbTypeSQL
            End If
            VertUsrData.vtvDlgUsrDataDlgClsData.vtvDlgClsDataFolderName = parDoelFolderNaam

            Me.usrDlgFolder.prpDlgUsrDataSet = VertUsrData
        End If

        ' The password option is offered only when making a backup, and its group starts closed.
        btnExtraOpties.Visible = (parBupKeuzeBackup = usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupMaken)
        fmeExtraOpties.Visible = False

    End Sub

    Private Sub mtdFillLocalServerList()

        Dim mySqlServerList As clsMtdDatabase
        Dim arrServerList() As String
        Dim iCounter As Integer

        UsrLocalServerList.Items.Clear()
        UsrLocalServerList.ValueMember = ""

        mySqlServerList = New clsMtdDatabase

        ' The servers arrive as one ';'-separated string; Split on an empty string yields one
        ' empty element, so the list then holds a single blank entry.
        arrServerList = Split(mySqlServerList.mtdSqlServerListMyComputer(), ";")
        For iCounter = 0 To UBound(arrServerList)
            UsrLocalServerList.Items.Add(arrServerList(iCounter))
        Next
        If UsrLocalServerList.Items.Count > 0 Then
            UsrLocalServerList.SelectedItem = UsrLocalServerList.Items(0)
        End If

    End Sub

    Private Sub usrDlgFolder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrDlgFolder.Load
        ' Lines up the name box, the labels and the option frame with the left edge of the
        ' dialog's text box, and gives the name box the same width.
        Me.edtNaam.Left = Me.usrDlgFolder.Left + Me.usrDlgFolder.usrTxtDlgFolder.Left
        Me.lblBackupNaam.Left = Me.edtNaam.Left
        Me.lblLocatieSelectieDoelFile.Left = Me.edtNaam.Left
        Me.edtNaam.Width = Me.usrDlgFolder.usrTxtDlgFolder.Width
        Me.fmeExtraOpties.Left = Me.edtNaam.Left
    End Sub

    Friend WriteOnly Property prpBupMakenNaamBackupSet() As String
        Set(ByVal Value As String)
            edtNaam.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' True, for a restore, hides the backup name and the password button; False shows them again.
    ''' </summary>
    Friend WriteOnly Property prpBupTerugzettenSet() As Boolean
        Set(ByVal Value As Boolean)
            If Value Then
                lblBackupNaam.Visible = False
                edtNaam.Visible = False
                btnExtraOpties.Visible = False
            Else
                lblBackupNaam.Visible = True
                edtNaam.Visible = True
                btnExtraOpties.Visible = True
            End If
        End Set
    End Property

    Public Property prpWachtWoord() As String
        Get
            ' Returns Nothing when the two boxes differ, so a caller can tell a mismatch apart
            ' from no password, which gives an empty string.
            If edtWachtwoord.Text = edtWachtwoordBevestig.Text Then
                prpWachtWoord = edtWachtwoord.Text
            Else
                prpWachtWoord = Nothing
            End If
        End Get
        Set(ByVal Value As String)
            Me.edtWachtwoord.Text = Value
            Me.edtWachtwoordBevestig.Text = Value
            ' An empty value leaves the password group as it is. A non-empty value opens it when
            ' it is closed.
            If Value <> "" AndAlso btnExtraOpties.Text = "&Wachtwoord instellen" Then mtdExtraOpties()
        End Set
    End Property

    ''' <summary>
    ''' In SQL restore mode with settings present, each read takes the server name from the list
    ''' text, drops one trailing backslash and lowercases it ("PC1\SQL\" gives "pc1\sql"), then
    ''' loads settings for it, which can show a modal dialog on every read.
    ''' </summary>
    Friend ReadOnly Property prpDoelLoginSettingsGet() As clsDbLoginSettings
        Get
            Dim strServerNaam As String
            Dim VertUsrData As usrDlgFolder.vtpDlgUsrData

            If varSqlServerTerugZetStand Then
                If varSQLLoginSettings Is Nothing Then
                    VertUsrData = Me.usrDlgFolder.prpDlgUsrDataGet
                    Return (VertUsrData.vtvDlgUsrDataDlgClsData.vtvDlgDbLoginSettings)
                Else
                    If prpDoelFolderNameGet.EndsWith("\") Then
                        strServerNaam = prpDoelFolderNameGet.Substring(0, prpDoelFolderNameGet.Length - 1).ToLower
                    Else
                        strServerNaam = prpDoelFolderNameGet.ToLower
                    End If
                    mtdLoadSqlLoginDbSettings(strServerNaam)
                    Return varSQLLoginSettings
                End If
            Else
                VertUsrData = Me.usrDlgFolder.prpDlgUsrDataGet
                Return (VertUsrData.vtvDlgUsrDataDlgClsData.vtvDlgDbLoginSettings)
            End If
        End Get
    End Property

    Friend ReadOnly Property prpDoelFolderSelectedTypeGet() As usrTvwFolder.enmTvwFolderSelectedType
        Get
            Dim VertUsrData As usrDlgFolder.vtpDlgUsrData
            VertUsrData = Me.usrDlgFolder.prpDlgUsrDataGet
            Return (VertUsrData.vtvDlgUsrDataDlgClsData.vtvDlgClsDataFolderSelectedType)
        End Get
    End Property

    Friend ReadOnly Property prpDoelFolderNameGet() As String
        Get
            If varSqlServerTerugZetStand Then
                ' The selected server text goes through the same helper, with the same argument,
                ' as the folder text, so both modes return the name in the same form.
                Return clsMtdString.mtdStringCharEndWith(UsrLocalServerList.Text, "\")
            Else
                Return clsMtdString.mtdStringCharEndWith(usrDlgFolder.usrTxtDlgFolder.Text, "\")
            End If

        End Get
    End Property

    ''' <summary>
    ''' Choosing a folder rechecks the password match.
    ''' </summary>
    Private Sub usrDlgFolder_evtDlgFolderSelected(ByVal parDlgFolderSelected As String) Handles usrDlgFolder.evtDlgFolderSelected
        mtdCheckWachtwoord()
    End Sub


    Private Sub btnExtraOpties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtraOpties.Click
        mtdExtraOpties()
    End Sub

    Private Sub mtdExtraOpties()
        ' The button caption serves as the open or closed state of the password group; the open
        ' state shows the group and focuses the first box.
        If btnExtraOpties.Text = "&Wachtwoord instellen" Then
            btnExtraOpties.Text = "Geen &Wachtwoord"
            fmeExtraOpties.Visible = True
            edtWachtwoord.Focus()
        ElseIf edtWachtwoord.Text <> "" Or edtWachtwoordBevestig.Text <> "" Then
            MsgBox("Alle opties moeten leeg zijn voordat de opties verborgen kunnen worden.", MsgBoxStyle.Information, "FendaVel")
        Else
            btnExtraOpties.Text = "&Wachtwoord instellen"
            fmeExtraOpties.Visible = False
            ' After closing, the wizard is asked to move focus to its Next button.
            RaiseEvent evtButtonFocusSet(frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
        End If
    End Sub

    Private Sub mtdCheckWachtwoord()
        ' The event fires only on a change: the flag flips when it differs from whether the boxes
        ' match now. With the flag True and boxes "ab" and "a", it flips to False and reports
        ' False; typing "b" flips it back to True.
        If varWachtWoordGeldig <> (edtWachtwoord.Text = edtWachtwoordBevestig.Text) Then
            varWachtWoordGeldig = Not varWachtWoordGeldig
            RaiseEvent evtWachtWoordGeldig(varWachtWoordGeldig)
        End If
    End Sub

    Private Sub edtWachtwoord_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edtWachtwoord.ValueChanged
        mtdCheckWachtwoord()
    End Sub

    Private Sub edtWachtwoordBevestig_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edtWachtwoordBevestig.ValueChanged
        mtdCheckWachtwoord()
    End Sub

    Private Sub UsrLocalServerList_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UsrLocalServerList.SelectedValueChanged

    End Sub

    ''' <summary>
    ''' Makes sure varBupData holds SQL login settings for parServerName and fills them from the
    ''' registry, asking the user only when the registry has none and the server is reported to
    ''' exist.
    ''' </summary>
    Private Sub mtdLoadSqlLoginDbSettings(ByVal parServerName As String)
        Dim frmSettings As frmSqlLoginSettings


        frmSettings = New frmSqlLoginSettings

        ' Builds fresh settings when none exist, when they are JET, or when the stored server name
        ' differs. The comparison is case-sensitive and parServerName is lowercased, so a stored
        ' "PC1" against "pc1" also rebuilds.
        If varBupData.vtvBupDbLoginSettings Is Nothing OrElse varBupData.vtvBupDbLoginSettings.prpDbTypeGet() = enmDbType.encDbTypeJET OrElse _
                varBupData.vtvBupDbLoginSettings.prpDbtSQLServerNameGet <> parServerName Then
            Dim valLoginSettings As clsDbLoginSettings
            valLoginSettings = New clsDbLoginSettings
            ' New settings use an automatic TCP connection and an empty user and password until
            ' the registry or the dialog supplies them.
            valLoginSettings.mtdInitializeSQL(parServerName, enmSQLConnectType.encSqlAutoConnectTCP, "", "")
            varBupData.vtvBupDbLoginSettings = valLoginSettings
            varSQLLoginSettings = varBupData.vtvBupDbLoginSettings
        End If

        If Not varBupData.vtvBupDbLoginSettings.mtdDbSQLLoginSettingsFromRegistryReadNET(parServerName) Then
            If varNetMethods.mtdNetSqlServerExists(parServerName) Then
                frmSettings.prpServerAdresSet = parServerName
                frmSettings.ShowDialog()
                ' Only when the dialog saved settings are they read again from the registry, into
                ' varSQLLoginSettings.
                If frmSettings.prpSettingsSavedGet Then
                    varSQLLoginSettings.mtdDbSQLLoginSettingsFromRegistryReadNET(parServerName)
                End If
            Else
                ' A server that mtdNetSqlServerExists does not report leaves the settings as they
                ' stand, without showing the dialog.
                frmSettings.Dispose()
                Exit Sub
            End If
        End If

        frmSettings.Dispose()
    End Sub
End Class
