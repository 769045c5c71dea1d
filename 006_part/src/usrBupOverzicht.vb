Option Explicit On 
Option Strict On

''' <summary>
''' Summary page of the backup wizard; values are pushed in through write-only properties and are
''' only shown, never read back.
''' </summary>
Public Class usrBupOverzicht

#Region " Verklaringen voor Windows form Designer"

    '************************************************************************************
    'Datum             : 09-05-2007 
    'Functie           : Constructor
    '************************************************************************************
    Public Sub New(ByVal parKeuzeBackup As usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup)
        MyBase.New()

        'Deze aanroep is vereist door de Windows Form-ontwerper.
        InitializeComponent()
        mtdNew(parKeuzeBackup)

    End Sub

#End Region

#Region " Mijn procedures en functies"

    '************************************************************************************
    'Datum             : 09-05-2007 
    'Functie           : De teksten van de labels aanpassen aan de keuze van de gebruiker:
    '                  : een back-up maken of een back-up terugzetten.
    'Invoer            : parKeuzeBackup, dit geeft de keuze aan die de gebruiker heeft 
    '                  : gemaakt in het wizard-scherm.
    '************************************************************************************
    Private Sub mtdNew(ByVal parKeuzeBackup As usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup)

        ' Only the make choice gets the make captions; every other value of the choice is handled
        ' as a restore.
        If parKeuzeBackup = usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupMaken Then
            'Scherm voorbereiden voor het maken van een back-up
            lblNaamBron.Text = "Naam administratie: "
            lblNaamDoel.Text = "Naam back-up: "
        Else
            'Scherm voorbereiden voor het terugzetten van een back-up
            lblNaamBron.Text = "Naam back-up: "
            lblNaamDoel.Text = "Doel folder: "
            ' Caption and value are hidden together so no empty row label remains; the other rows
            ' keep their fixed positions, so a gap is left.
            lblBeschrijvingSet.Visible = False
            lblBeschrijving.Visible = False
        End If

    End Sub

#End Region

#Region " Mijn Properties"

    ''' <summary>
    ''' Each label shows "..." until its property is set.
    ''' </summary>
    Friend WriteOnly Property prpBronNaamSet() As String
        Set(ByVal value As String)
            lblNaamBronSet.Text = value
        End Set
    End Property

    Friend WriteOnly Property prpDoelLocatieSet() As String
        Set(ByVal value As String)
            lblNaamLocatieSet.Text = value
        End Set
    End Property

    Friend WriteOnly Property prpDoelNaamSet() As String
        Set(ByVal value As String)
            lblNaamDoelSet.Text = value
        End Set
    End Property


    ''' <summary>
    ''' The count arrives already formatted as text.
    ''' </summary>
    Friend WriteOnly Property prpInhoudSet() As String
        Set(ByVal value As String)
            lblInhoudSet.Text = value
        End Set
    End Property

    Friend WriteOnly Property prpBeschrijvingSet() As String
        Set(ByVal value As String)
            lblBeschrijvingSet.Text = value
        End Set
    End Property

#End Region

End Class
