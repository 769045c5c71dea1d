''' <summary>
''' Dialog that collects a user name and password, copying each text box into a field as it is typed
''' and exposing both through read-only properties after it closes. Button1 sets the saved flag
''' before closing, while Button2 or any other way of closing leaves it false. In that case the
''' Closing handler asks for confirmation, blanking both values on Yes or cancelling the close on
''' No. Callers should check prpSettingsSavedGet before using the credentials.
''' </summary>
Public Class frmSqlLoginSettingsGet
    '*****************************************************************************
    '*  BESCHRIJVING:                                                            *
    '*  Opvragen van een login en password
    '*****************************************************************************

    Private varPassword, varUserName As String
    ''' <summary>
    ''' Stays False until Button1 is clicked; the Closing handler uses it to decide whether to
    ''' prompt.
    ''' </summary>
    Private varSettingsSaved As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Properties "

    Public ReadOnly Property prpUserNameGet() As String
        Get
            Return varUserName
        End Get
    End Property

    Public ReadOnly Property prpPasswordGet() As String
        Get
            Return varPassword
        End Get
    End Property

    Public ReadOnly Property prpSettingsSavedGet() As Boolean
        Get
            Return varSettingsSaved
        End Get
    End Property

#End Region
#Region " Change Events "

    Private Sub txtGebruikersnaam_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGebruikersnaam.TextChanged

        varUserName = txtGebruikersnaam.Text

    End Sub

    Private Sub txtWachtwoord_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWachtwoord.TextChanged

        varPassword = txtWachtwoord.Text

    End Sub

    Private Sub frmSqlLoginSettingsGet_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        If varSettingsSaved = False Then

            If MsgBox("De instellingen zijn nog niet opgeslagen, weet u zeker dat u wilt afsluiten?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                ' Clearing here means a caller reading the properties after an unsaved close gets
                ' empty strings instead of what was typed.
                varUserName = ""
                varPassword = ""

            Else

                ' Cancelling keeps the form open with the typed values intact.
                e.Cancel = True

            End If

        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' With the flag false, the Close call below goes through the confirmation prompt in the
        ' Closing handler.
        varSettingsSaved = False

        Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        varSettingsSaved = True

        Close()

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

#End Region

End Class
