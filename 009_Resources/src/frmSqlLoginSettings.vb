' A dialog that sets up the SQL Server login for a server the caller passes through
' prpServerAdresSet before showing it. The user either lets the code create an account on that
' server or enters their own credentials, and the radio buttons switch which of these Button1
' carries out. Button1, Button2 and the Closing handler share varSettingsSaved: only a successful
' Button1 sets it, and Closing asks for confirmation whenever it is still False. After the dialog
' closes, the caller reads the saved flag and the typed credentials through the read-only
' properties.
Option Strict Off
Public Class frmSqlLoginSettings

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' The default value 0 means the create-account path is taken until a radio button changes
    ''' varChoice.
    ''' </summary>
    Private Enum enmOptChoice
        encOptAccountNieuw = 0
        encOptAccountEigen = 1
    End Enum

    Private varChoice As enmOptChoice
    Private varServer As String
    Private varUserName As String
    Private varPassword As String
    ''' <summary>
    ''' Starts False, so closing the form any way other than a successful Button1 shows the unsaved
    ''' prompt.
    ''' </summary>
    Private varSettingsSaved As Boolean

    'Property for setting the SqlServer
    Public WriteOnly Property prpServerAdresSet() As String
        Set(ByVal Value As String)
            varServer = Value
        End Set
    End Property

    'Property for retrieving SQLuserName 
    Public ReadOnly Property prpUserNameGet() As String
        Get
            prpUserNameGet = varUserName
        End Get
    End Property

    'Property for retrieving SQLpassword
    Public ReadOnly Property prpPasswordGet() As String
        Get
            prpPasswordGet = varPassword
        End Get
    End Property

    'Property for retrieving SQLsettingssaved
    Public ReadOnly Property prpSettingsSavedGet() As Boolean
        Get
            prpSettingsSavedGet = varSettingsSaved
        End Get
    End Property

    Private Sub mtdEnableDisableControls()
        Dim b As Boolean
        ' The user name and password boxes are only usable when the user supplies their own
        ' account.
        b = (varChoice = enmOptChoice.encOptAccountEigen)
        txtWachtwoord.Enabled = b
        txtGebruikersnaam.Enabled = b
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Close raises Closing, which asks for confirmation; answering anything but Yes cancels
        ' the close and the dialog stays open.
        varSettingsSaved = False
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim objTmp As DorbeRel.ssDbToegang1000.clsDbUtils
        Dim objDbLoginSettings As DorbeRel.ssDbToegang1000.clsDbLoginSettings

        objTmp = New DorbeRel.ssDbToegang1000.clsDbUtils
        Try
            If varChoice = enmOptChoice.encOptAccountNieuw Then
                ' If creating the account directly fails, a second dialog asks for credentials
                ' that are used to create the account instead.
                If Not objTmp.mtdCreateFendaVelAccount(varServer) Then
                    Dim frmTmp As frmSqlLoginSettingsGet
                    frmTmp = New frmSqlLoginSettingsGet
                    Try
                        frmTmp.ShowDialog()
                        ' When that dialog is closed without saving, nothing more is attempted,
                        ' and this dialog still reports its settings as saved.
                        If frmTmp.prpSettingsSavedGet Then
                            objTmp.mtdCreateFendaVelAccountWithAccount(varServer, frmTmp.prpUserNameGet, frmTmp.prpPasswordGet)
                        End If
                    Finally
                        frmTmp.Dispose()
                    End Try
                End If
            Else
                ' The credentials are checked against the server before they are stored, and Exit
                ' Sub leaves the dialog open so the user can correct them.
                If Not objTmp.mtdUserIsServerDbCreator(varServer, varUserName, varPassword) Then
                    MsgBox("De opgegeven gebruiker mag geen databases aanmaken of beheren. De gebruiker moet minimaal " & _
                        "het recht 'dbcreator' hebben.", MsgBoxStyle.Information)
                    Exit Sub
                End If
                objDbLoginSettings = New DorbeRel.ssDbToegang1000.clsDbLoginSettings
                ' Stores the credentials taken from the text boxes, which the TextChanged handlers
                ' keep current.
                objDbLoginSettings.mtdDbSQLLoginSettingsSetAndWriteNET(varUserName, varPassword, varServer)
            End If
            ' Set only once the work above succeeded, so the Close does not trigger the
            ' unsaved-settings prompt and a refused login is not reported as saved.
            varSettingsSaved = True
            Me.Close()
        Catch exc As Exception
            ' Any exception from either path ends here; the saved flag is not set and the dialog
            ' stays open so the user can retry.
            MsgBox("Er is een fout opgetreden bij het aanmaken van de gebruiker, " & _
                "controleer de logingegevens en probeer het opnieuw.")
        End Try
    End Sub

    Private Sub txtWachtwoord_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWachtwoord.TextChanged
        ' Copying on every change keeps the field in step with the box, so Button1 and the caller
        ' never read the control itself.
        varPassword = txtWachtwoord.Text
    End Sub

    Private Sub txtGebruikersnaam_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGebruikersnaam.TextChanged
        varUserName = txtGebruikersnaam.Text
    End Sub

    Private Sub frmSqlLoginSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The server name only appears in the title if prpServerAdresSet was called before the
        ' form loads.
        Me.Text = "Accountgegevens SQL server: " & varServer
    End Sub

    Private Sub frmSqlLoginSettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not varSettingsSaved Then
            If MsgBox("De instellingen zijn nog niet opgeslagen, weet u zeker dat u wilt afsluiten?", _
                MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    Private Sub optSqlCreateAccount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSqlCreateAccount.CheckedChanged
        varChoice = enmOptChoice.encOptAccountNieuw
        mtdEnableDisableControls()
    End Sub

    Private Sub optSqlDefineAccount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSqlDefineAccount.CheckedChanged
        varChoice = enmOptChoice.encOptAccountEigen
        mtdEnableDisableControls()
    End Sub
End Class
