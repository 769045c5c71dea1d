Public Class usrPrdExportVerwijderOude

    'evt i.c.m. de CtrWizard waarin deze usr geladen wordt
    Friend Event evtButtonEnable(ByVal parEnable As Boolean, ByVal parPrdButton As frmCtrWizard.enmCtrWizardButton)

    'declareer de klasse variabelen voor later gebruik
    '-----------------------------------------------------------------------
    Private varFrkWrite As clsFrkWrite

    '---------------------------------------------------------------------------
    Public Sub New()
        ''' <summary>
        ''' constructor voor de class instantie
        ''' </summary>
        ''' <remarks>
        ''' - setting van defaults
        ''' </remarks>

        'default code voor initialisatie van deze usr (door de wizard gevuld)
        InitializeComponent()
        Call mtdNew()

    End Sub
    Private Sub mtdNew()

        With usrLvwPrdDel
            .mtdLvwFileDataSet(.prpLvwFileFolderNameGet, "*.ssc", usrLvwFile.enmLvwFileAttHide.encLvwFileAttHideHidden Or usrLvwFile.enmLvwFileAttHide.encLvwFileAttHideSystem)
        End With
    End Sub

#Region "subs/fncs van form/usr"
    ''' <summary>
    ''' Set this before the first update, otherwise Next is never enabled.
    ''' </summary>
    Public WriteOnly Property prpFrkWriteSet() As clsFrkWrite
        Set(ByVal value As clsFrkWrite)

            varFrkWrite = value

        End Set
    End Property
    ''' <summary>
    ''' Shows free space plus the size of the ticked files, since those are to be deleted: 10,000
    ''' free and 2,500 ticked shows 12,500. Then enables Next.
    ''' </summary>
    Public Sub mtdPrdDataUpdate()
        ''' <summary>
        ''' moet worden uitgevoerd nadat er wijzigingen zijn gemaakt in de geselecteerde
        ''' dbases
        ''' </summary>
        ''' <remarks></remarks>

        Dim varPrtInfo As clsFrkWrite.enmFrkWriteInfo

        'berekening van de beschikbare ruimte
        lblPrdSpaceAvailable.Text = (usrLvwPrdDel.prpLvwFileDriveSpaceFreeGet + usrLvwPrdDel.prpLvwFileSelectedSizeGet).ToString("N0")

        'berekening van de benodigde ruimte
        If varFrkWrite IsNot Nothing Then

            ' Next is enabled only when the returned info is a number of target files; without a
            ' clsFrkWrite no event is raised and the button keeps its state.
            varPrtInfo = varFrkWrite.mtdFrkTrgFileInfoSet(usrLvwPrdDel.prpLvwFileSelectedArrayGet)
            'event naar usrCtr
            RaiseEvent evtButtonEnable(varPrtInfo > clsFrkWrite.enmFrkWriteInfo.encFrkWriteInfoErrorFileFitNot, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)

        End If

        'en geef focus aan lijstbox
        usrLvwPrdDel.Focus()

    End Sub
    'event afhandeling
    '------------------------------------
    Private Sub usrLvwPrdDel_evtLvwRefresh() Handles usrLvwPrdDel.evtLvwRefresh
        'update data en refreshcontrols 
        mtdPrdDataUpdate()

    End Sub
    Private Sub usrLvwPrdDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrLvwPrdDel.Click
        'update data en refreshcontrols 
        mtdPrdDataUpdate()

    End Sub
    ''' <summary>
    ''' Runs the full update even when the selection did not change.
    ''' </summary>
    Private Sub usrLvwPrdDel_evtLvwItemSelectionChanged() Handles usrLvwPrdDel.evtLvwItemSelectionChanged
        'update data en refreshcontrols , ookal is niet change
        mtdPrdDataUpdate()

    End Sub


#End Region

End Class
