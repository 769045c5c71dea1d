''' <summary>
''' Shows the outcome of a backup or restore as a set of labels. The write-only properties fill in
''' the source name, target name, contents and description. mtdDoelFolderFile either shows the
''' target folder with a button that opens it in Explorer, or hides both. The label captions switch
''' between making and restoring depending on the chosen backup mode.
''' </summary>
Public Class usrBupResultaat

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Methods and Functions"


    Private Sub mtdNew(ByVal parKeuzeBackup As usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup)

        ' When making a backup, the source is the administration and the target is the backup
        ' name. Otherwise the source is the backup, the target is a folder, and both description
        ' labels are hidden.
        If parKeuzeBackup = usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupMaken Then
            lblNaamBron.Text = "Naam administratie: "
            lblNaamDoel.Text = "Naam back-up: "
        Else
            lblNaamBron.text = "Naam back-up: "
            lblNaamDoel.text = "Doel folder: "
            lblBeschrijvingSet.Visible = False
            lblBeschrijving.Visible = False
        End If


    End Sub

    Friend Sub mtdDoelFolderFile(ByVal parFolder As String, ByVal parFile As String, ByVal parBool As Boolean)

        ' With parBool False, the folder label and the Explorer button are hidden together, and
        ' the folder label keeps its previous text.
        If parBool = True Then
            lblLocatieDoelSet.Text = parFolder
        Else
            lblLocatieDoelSet.Visible = False
            btnExplorer.Visible = False
        End If

    End Sub


    Private Sub btnExplorer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExplorer.Click

        Using lcl_process As New Process
            Dim lcl_processStartInfo As New System.Diagnostics.ProcessStartInfo
            With lcl_processStartInfo
                ' The folder text in the label becomes Explorer's argument, so the button opens
                ' whatever path mtdDoelFolderFile last put there.
                .Arguments = lblLocatieDoelSet.Text
                .FileName = "explorer"
            End With
            With lcl_process
                .StartInfo = lcl_processStartInfo
                .Start()
            End With
        End Using

    End Sub

#End Region

#Region "Properties"


    Friend WriteOnly Property prpBronNaamSet() As String
        Set(ByVal Value As String)
            Me.lblNaamBronSet.Text = Value
        End Set
    End Property


    Friend WriteOnly Property prpDoelNaamSet() As String
        Set(ByVal Value As String)
            Me.lblNaamDoelSet.Text = Value
        End Set
    End Property

    Friend WriteOnly Property prpInhoudSet() As String
        Set(ByVal Value As String)
            Me.lblInhoudSet.Text = Value
        End Set
    End Property

    Friend WriteOnly Property prpBeschrijvingSet() As String
        Set(ByVal Value As String)
            Me.lblBeschrijvingSet.Text = Value
        End Set
    End Property


#End Region


End Class
