' A user control that sets up a child folder-picker control for choosing the folder that holds
' export files, and manages an optional pair of password fields in a frame that can be shown or
' hidden. The host calls mtdPrdDataInstellen to set the file filter and the starting folder from
' the client or account choice, and then lines up the label, frame and button. Whenever the two
' password fields go from matching to not matching, or back, the control raises evtButtonEnable
' for the wizard's next and previous buttons. prpWachtWoord returns the password only when both
' fields agree. The toggle button's caption also serves as the frame's shown or hidden state.
Partial Public Class usrPrdExportSelectieMap : Inherits System.Windows.Forms.UserControl

    Friend Event evtButtonFocusSet(ByVal parButton As frmCtrWizard.enmCtrWizardButton)
    Friend Event evtButtonEnable(ByVal parEnable As Boolean, ByVal parPrdButton As frmCtrWizard.enmCtrWizardButton)

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Call mtdNew()

    End Sub

#End Region

    Private Sub mtdNew()
        Me.fmeExtraOpties.Visible = False
    End Sub

    ''' <summary>
    ''' The extension and the registry subkey both follow vtvPrdKlantOfAccnt: the Klant value gives
    ''' "*.ssc" and "Folder\Client\", and any other value gives "*.ssa" and "Folder\Accnt\".
    ''' </summary>
    Friend Sub mtdPrdDataInstellen(ByVal parPrdDataSet As clsPrdObject.vtpPrdData)
        Dim vbrDlgFolderClsData As clsDlgFolder.vtpDlgClsData
        Dim vrbDlgFolderUsrData As usrDlgFolder.vtpDlgUsrData
        Dim varPrdObject As New clsPrdObject
        Dim strExtensie As String

        If parPrdDataSet.vtvPrdKlantOfAccnt = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntKlant Then
            strExtensie = "*.ssc"
        Else
            strExtensie = "*.ssa"
        End If

        vbrDlgFolderClsData.vtvDlgClsDataDialogTitle = "Selectie map waarin de periode export(s) staan"
        vbrDlgFolderClsData.vtvDlgClsDataSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupport
        vbrDlgFolderClsData.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileOpen
        vbrDlgFolderClsData.vtvDlgClsDataFileHideAttributes = usrLvwFile.enmLvwFileAttHide.encLvwFileAttHideSystem
        vbrDlgFolderClsData.vtvDlgClsDataFolderHideAttributes = usrTvwFolder.enmTvwFolderAttHide.encTvwFolderAttHideSystem Or usrTvwFolder.enmTvwFolderAttHide.encTvwFolderAttHideHidden
        vbrDlgFolderClsData.vtvDlgClsDataExtEnable = False
        vbrDlgFolderClsData.vtvDlgClsDataExtIndex = 0
        ' The filter is the display text, a pipe, then the pattern, so for Klant it becomes
        ' "Export-files (*.ssc)|*.ssc".
        vbrDlgFolderClsData.vtvDlgClsDataExtRange = "Export-files (" & strExtensie & ")|" & strExtensie

        ' The starting folder is read from the registry for the same client or account choice.
        vbrDlgFolderClsData.vtvDlgClsDataFolderName = varPrdObject.mtdPrdDataReadPeriodeMapFromRegistry(parPrdDataSet.vtvPrdKlantOfAccnt)
        vbrDlgFolderClsData.vtvDlgClsDataFolderRegistry = CStr(IIf(parPrdDataSet.vtvPrdKlantOfAccnt = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntKlant, "Folder\Client\", "Folder\Accnt\"))

        vrbDlgFolderUsrData.vtvDlgUsrDataDlgClsData = vbrDlgFolderClsData
        vrbDlgFolderUsrData.vtvDlgUsrDataLabelText = ""
        Me.usrDlgExportSelectieMap.prpDlgUsrDataSet = vrbDlgFolderUsrData

        mtdUitlijnen()
    End Sub

    ''' <summary>
    ''' Aligns the label and the options frame with the folder text box inside the child control,
    ''' and aligns the toggle button's right edge with the child control's right edge, so the child
    ''' control must already be laid out.
    ''' </summary>
    Private Sub mtdUitlijnen()
        Me.lblSelecteerMap.Left = (Me.usrDlgExportSelectieMap.Left + Me.usrDlgExportSelectieMap.usrTxtDlgFolder.Left)
        Me.fmeExtraOpties.Left = Me.lblSelecteerMap.Left
        Me.btnExtraOpties.Left = (Me.usrDlgExportSelectieMap.Left + Me.usrDlgExportSelectieMap.Width - Me.btnExtraOpties.Width)
    End Sub

    Public Property prpWachtWoord() As String
        Set(ByVal Value As String)
            Me.edtWachtwoord.Text = Value
            Me.edtWachtwoordBevestig.Text = Value
            ' Setting a non-empty password while the frame is hidden opens the frame; the caption
            ' check is the only test of whether it is hidden.
            If Value <> "" AndAlso Me.btnExtraOpties.Text = mtdExtraOptieTekst(enmPrdExtraOptiesTekst.encPrdExtraOptiesTekstTonen) Then
                Call mtdExtraOpties()
            End If
        End Set
        Get
            ' Returns Nothing when the fields differ, so a mismatch can be told apart from an
            ' empty password, which returns "".
            If Me.edtWachtwoord.Text = Me.edtWachtwoordBevestig.Text Then
                Return Me.edtWachtwoord.Text
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Shows or hides the frame; hiding is refused with a message while either field holds text, so
    ''' the frame is never hidden over entered text.
    ''' </summary>
    Private Sub mtdExtraOpties()

        If Me.btnExtraOpties.Text = mtdExtraOptieTekst(enmPrdExtraOptiesTekst.encPrdExtraOptiesTekstTonen) Then
            Me.btnExtraOpties.Text = mtdExtraOptieTekst(enmPrdExtraOptiesTekst.encPrdExtraOptiesTekstVerbergen)
            Me.fmeExtraOpties.Visible = True
            Me.edtWachtwoord.Focus()
        ElseIf (Me.edtWachtwoord.Text <> "") Or (Me.edtWachtwoordBevestig.Text <> "") Then
            MsgBox("Alle opties moeten leeg zijn voordat de opties verborgen kunnen worden.", MsgBoxStyle.Information, "Periode uitwisseling")
        Else
            ' Moves focus to the wizard's previous button before the focused password field is
            ' hidden.
            RaiseEvent evtButtonFocusSet(frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVorige)
            Me.btnExtraOpties.Text = mtdExtraOptieTekst(enmPrdExtraOptiesTekst.encPrdExtraOptiesTekstTonen)
            Me.fmeExtraOpties.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Starts True, which matches two empty fields, so events are raised only when the match state
    ''' actually changes.
    ''' </summary>
    Private varWachtWoordGeldig As Boolean = True

    Private Sub btnExtraOpties_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExtraOpties.Click
        Call mtdExtraOpties()
    End Sub

    Private Sub mtdCheckWachtwoord()
        ' Raises events only when the current match differs from the stored state; for example,
        ' typing "a" in the first field turns it False and disables next and previous, and typing
        ' "a" in the second turns it True and enables both again.
        If Me.varWachtWoordGeldig <> (Me.edtWachtwoord.Text = Me.edtWachtwoordBevestig.Text) Then
            Me.varWachtWoordGeldig = Not Me.varWachtWoordGeldig
            RaiseEvent evtButtonEnable(Me.varWachtWoordGeldig, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
            RaiseEvent evtButtonEnable(Me.varWachtWoordGeldig, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVorige)
        End If
    End Sub

    ''' <summary>
    ''' Both fields run the same check, so an edit to either one re-tests the pair.
    ''' </summary>
    Private Sub edtWachtwoord_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edtWachtwoord.ValueChanged
        Call mtdCheckWachtwoord()
    End Sub

    Private Sub edtWachtwoordBevestig_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edtWachtwoordBevestig.ValueChanged
        Call mtdCheckWachtwoord()
    End Sub
End Class
