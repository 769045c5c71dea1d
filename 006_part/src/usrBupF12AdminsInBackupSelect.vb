''' <summary>
''' Keeps each item's selection in LvwFrkAdmisSelect in step with its check box. Through
''' evtButtonEnable, it tells the wizard to enable its Next button while at least one item is
''' checked and to disable it otherwise.
''' </summary>
Public Class usrBupF12AdminsInBackupSelect
    Friend Event evtButtonEnable(ByVal parEnable As Boolean, ByVal parBupButton As frmCtrWizard.enmCtrWizardButton)

    Private Sub lvwFrkAdmisSelect_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles LvwFrkAdmisSelect.ItemCheck


        If e.NewValue = CheckState.Checked Then
            LvwFrkAdmisSelect.Items(e.Index).Selected = True
        Else
            LvwFrkAdmisSelect.Items(e.Index).Selected = False
        End If

        ' ItemCheck runs before the new state is applied, so CheckedItems.Count is still the old
        ' count. For example, a count of 1 with an uncheck means the list becomes empty, so Next
        ' is disabled, while a count of 0 with a check means one item becomes checked, so Next is
        ' enabled.
        If LvwFrkAdmisSelect.CheckedItems.Count = 0 And e.NewValue = CheckState.Checked Then
            RaiseEvent evtButtonEnable(True, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
        ElseIf LvwFrkAdmisSelect.CheckedItems.Count = 1 And e.NewValue = CheckState.Unchecked Then
            RaiseEvent evtButtonEnable(False, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
        ElseIf LvwFrkAdmisSelect.CheckedItems.Count = 1 And e.NewValue = CheckState.Checked Then
            RaiseEvent evtButtonEnable(True, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
        ElseIf LvwFrkAdmisSelect.CheckedItems.Count > 1 Then
            RaiseEvent evtButtonEnable(True, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
        End If

    End Sub

    ''' <summary>
    ''' Sets every item's Selected to match its Checked state, which is the same rule ItemCheck
    ''' applies to one item, so the whole list is brought in line at once.
    ''' </summary>
    Public Sub mtdListViewSelectedCheckSync()
        'select de ListViewItems duidelijker groepeerbaar 
        Dim introwlvwRow As System.Windows.Forms.ListViewItem
        For Each introwlvwRow In LvwFrkAdmisSelect.Items
            introwlvwRow.Selected = introwlvwRow.Checked
        Next
    End Sub
End Class
