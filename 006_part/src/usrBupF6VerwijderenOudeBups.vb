''' <summary>
''' Keeps a free-space label and the wizard's Next button in step with which old backups are checked
''' in the list. Every list interaction (check, selection change, refresh, click) funnels into
''' mtdBupDataUpdate. That method recomputes the space and passes the selected files to the fork set
''' through prpFrkWriteSet. Until that property is set, only the label updates and no button event
''' is raised.
''' </summary>
Public Class usrBupF6VerwijderenOudeBups

    'lokale variabelen voor globale opslag
    Private varFrkWrite As clsFrkWrite 'parent fork

    'EVENTS: declaratie
    Friend Event evtButtonEnable(ByVal parEnable As Boolean, ByVal parBupButton As frmCtrWizard.enmCtrWizardButton)

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WriteOnly Property prpFrkWriteSet() As clsFrkWrite
        Set(ByVal value As clsFrkWrite)
            varFrkWrite = value
        End Set
    End Property

    'EVENTS: implementatie
    Private Sub LvwBupDel_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles LvwBupDel.ItemCheck
        ' ItemCheck fires before the state changes, so e.NewValue drives the selection and keeps
        ' checked and selected items matching.
        If e.NewValue = CheckState.Checked Then
            'geselecteerder aanvinken
            LvwBupDel.Items(e.Index).Selected = True
        Else
            'geselecteerder afvinken
            LvwBupDel.Items(e.Index).Selected = False

        End If

        'aanpassen bestandsinfo
        mtdBupDataUpdate()

    End Sub

    Private Sub LvwBupDel_evtLvwItemSelectionChanged() Handles LvwBupDel.evtLvwItemSelectionChanged
        mtdBupDataUpdate()
    End Sub

    Private Sub LvwBupDel_evtLvwRefresh() Handles LvwBupDel.evtLvwRefresh
        mtdBupDataUpdate()
    End Sub

    Private Sub LvwBupDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LvwBupDel.Click
        mtdBupDataUpdate()
    End Sub

    ''' <summary>
    ''' Shown space is free drive space plus the selected backups' size, e.g. 10000 + 5000 displays
    ''' "15,000".
    ''' </summary>
    Public Sub mtdBupDataUpdate()
        'bereken beschikbar schijfruimte
        lblBupSpaceAvailable.Text = (LvwBupDel.prpLvwFileDriveSpaceFreeGet + LvwBupDel.prpLvwFileSelectedSizeGet).ToString("N0")

        '[fntXX] controleren + benutzereninterface bijwerken
        Dim varFrkWriteResult As clsFrkWrite.enmFrkWriteInfo

        ' Next is enabled only when the result orders above encFrkWriteInfoErrorFileFitNot, so
        ' that value and anything below it disable Next.
        If varFrkWrite IsNot Nothing Then
            'update frkWrite
            varFrkWriteResult = varFrkWrite.mtdFrkTrgFileInfoSet(LvwBupDel.prpLvwFileSelectedArrayGet)

            'button bijwerken
            RaiseEvent evtButtonEnable(varFrkWriteResult > clsFrkWrite.enmFrkWriteInfo.encFrkWriteInfoErrorFileFitNot, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
        End If

        LvwBupDel.Focus()

    End Sub
End Class
