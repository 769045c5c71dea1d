''' <summary>
''' Provides a wizard-style form with a header (title, text, pictures), a free band between header
''' and button group for caller controls, and four navigation buttons. Callers drive it through
''' write-only properties. Each visibility setter also sets the button's TabStop and reruns
''' mtdButtonsPositioneren, which lays out the visible buttons from the form's right edge.
''' prpUserControlsTop and prpUserControlsHeigt describe the free band, and a Volgende click is
''' passed on as evtButtonVolgendeClick.
''' </summary>
Public Class frmCtrWizard
    ''' <summary>
    ''' Selects a button for prpBtnFocusSet. A value outside these four matches no Case and focuses
    ''' nothing.
    ''' </summary>
    Public Enum enmCtrWizardButton
        encCtrWizardButtonAnnuleren = 0
        encCtrWizardButtonVolgende = 1
        encCtrWizardButtonVorige = 2
        encCtrWizardButtonVoltooien = 3
    End Enum

    Public Sub New()
        MyBase.New()

        'Deze call is vereist door de Windows Form Designer.
        InitializeComponent()

        'Voeg alle initialisaties toe na de call InitializeComponent()
        mtdnew()
    End Sub

    ''' <summary>
    ''' Takes the header frame and the button group out of the tab order, so Tab skips these
    ''' containers themselves.
    ''' </summary>
    Private Sub mtdnew()
        fmeKop.TabStop = False
        grpButtons.TabStop = False
    End Sub

    Public WriteOnly Property prpKopTitelSet() As String
        Set(ByVal Arg1Titel As String)
            lblKopTitel.Text = Arg1Titel
        End Set
    End Property

    Public WriteOnly Property prpKopTekstSet() As String
        Set(ByVal Arg1Tekst As String)
            lblKopTekst.Text = Arg1Tekst
        End Set
    End Property

    Public WriteOnly Property prpBtnVorigeVisibleSet() As Boolean
        Set(ByVal Arg1Visibility As Boolean)
            ' A hidden button also leaves the tab order, and the layout is redone so the remaining
            ' buttons close the gap.
            btnVorige.Visible = Arg1Visibility
            btnVorige.TabStop = Arg1Visibility
            mtdButtonsPositioneren()
        End Set
    End Property
    Public WriteOnly Property prpBtnVolgendeVisibleSet() As Boolean
        Set(ByVal Arg1Visibility As Boolean)
            btnVolgende.Visible = Arg1Visibility
            btnVolgende.TabStop = Arg1Visibility
            mtdButtonsPositioneren()
        End Set
    End Property
    Public WriteOnly Property prpBtnAnnulerenVisibleSet() As Boolean
        Set(ByVal Arg1Visibility As Boolean)
            btnAnnuleren.Visible = Arg1Visibility
            btnAnnuleren.TabStop = Arg1Visibility
            mtdButtonsPositioneren()
        End Set
    End Property
    Public WriteOnly Property prpBtnVoltooienVisibleSet() As Boolean
        Set(ByVal Arg1Visibility As Boolean)
            btnVoltooien.Visible = Arg1Visibility
            btnVoltooien.TabStop = Arg1Visibility
            mtdButtonsPositioneren()
        End Set
    End Property

    Public WriteOnly Property prpBtnVoltooienTextSet() As String
        Set(ByVal Arg1Titel As String)
            btnVoltooien.Text = Arg1Titel
        End Set
    End Property

    ''' <summary>
    ''' Shows or hides every picture and label in the header together; the header frame itself keeps
    ''' its visibility.
    ''' </summary>
    Public WriteOnly Property prpPicBupKeuzeVisible() As Boolean
        Set(ByVal Arg1Visible As Boolean)
            picKopCentraal.Visible = Arg1Visible
            picKopLinks.Visible = Arg1Visible
            picKopRechts.Visible = Arg1Visible
            lblKopTekst.Visible = Arg1Visible
            lblKopTitel.Visible = Arg1Visible
        End Set
    End Property

    Public WriteOnly Property prpBtnVoltooienEnableSet() As Boolean
        Set(ByVal Arg1Enabled As Boolean)
            btnVoltooien.Enabled = Arg1Enabled
        End Set
    End Property
    Public WriteOnly Property prpbtnAnnulerenEnableSet() As Boolean
        Set(ByVal Arg1Enabled As Boolean)
            btnAnnuleren.Enabled = Arg1Enabled
        End Set
    End Property
    Public WriteOnly Property prpbtnVolgendeEnableSet() As Boolean
        Set(ByVal Arg1Enabled As Boolean)
            btnVolgende.Enabled = Arg1Enabled
        End Set
    End Property
    Public WriteOnly Property prpbtnVorigeEnableSet() As Boolean
        Set(ByVal Arg1Enabled As Boolean)
            btnVorige.Enabled = Arg1Enabled
        End Set
    End Property

    ''' <summary>
    ''' The assigned value is ignored, so assigning True or False both move focus to Volgende.
    ''' </summary>
    Public WriteOnly Property prpBtnVolgendeFocusSet() As Boolean
        Set(ByVal Arg1Focus As Boolean)
            btnVolgende.Focus()
        End Set
    End Property

    Public WriteOnly Property prpBtnFocusSet() As enmCtrWizardButton
        Set(ByVal Arg1enmButton As enmCtrWizardButton)
            Select Case Arg1enmButton
                Case enmCtrWizardButton.encCtrWizardButtonAnnuleren
                    btnAnnuleren.Focus()
                Case enmCtrWizardButton.encCtrWizardButtonVolgende
                    btnVolgende.Focus()
                Case enmCtrWizardButton.encCtrWizardButtonVoltooien
                    btnVoltooien.Focus()
                Case enmCtrWizardButton.encCtrWizardButtonVorige
                    btnVorige.Focus()
            End Select
        End Set
    End Property


    ''' <summary>
    ''' The free band starts at the header's bottom edge.
    ''' </summary>
    Public ReadOnly Property prpUserControlsTop() As Integer
        Get
            Return fmeKop.Top + fmeKop.Height
        End Get
    End Property
    ''' <summary>
    ''' Height of the free band. For example, fmeKop.Top 0, Height 60 and grpButtons.Top 400 give
    ''' 340.
    ''' </summary>
    Public ReadOnly Property prpUserControlsHeigt() As Integer
        Get
            Return grpButtons.Top - (fmeKop.Top + fmeKop.Height)
        End Get
    End Property

    ''' <summary>
    ''' Places the buttons from right to left, each 10 pixels left of the previous one, starting at
    ''' Width - 10. Example: Width 500 with Annuleren and Volgende visible, each 75 wide, gives
    ''' Annuleren.Left 405 and Volgende.Left 320.
    ''' </summary>
    Private Sub mtdButtonsPositioneren()
        Dim intPlaats As Int32 = Width - 10
        If btnAnnuleren.Visible Then
            intPlaats = intPlaats - btnAnnuleren.Width - 10
            btnAnnuleren.Left = intPlaats
        End If
        If btnVoltooien.Visible Then
            intPlaats = intPlaats - btnVoltooien.Width - 10
            btnVoltooien.Left = intPlaats
        End If
        If btnVolgende.Visible Then
            intPlaats = intPlaats - btnVolgende.Width - 10
            btnVolgende.Left = intPlaats
        End If
        ' When a forward button is visible, Vorige sits flush against the last placed button with
        ' no gap (Left 245 in the example, touching Volgende at 320). Otherwise it gets the usual
        ' 10-pixel gap. That branch also runs when Vorige is hidden.
        If btnVorige.Visible And (btnVolgende.Visible Or btnVoltooien.Visible) Then
            intPlaats = intPlaats - btnVorige.Width
            btnVorige.Left = intPlaats
        Else
            intPlaats = intPlaats - btnVorige.Width
            btnVorige.Left = intPlaats - 10
        End If
    End Sub

    Public Event evtButtonVolgendeClick()
    ''' <summary>
    ''' Only Volgende clicks are passed on to listeners here; this class raises no event for the
    ''' other buttons.
    ''' </summary>
    Private Sub btnVolgende_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolgende.Click
        RaiseEvent evtButtonVolgendeClick()
    End Sub

End Class
