Imports DorbeRel.ssDlgFolder
Imports DorbeRel.ssTvwFolder
Imports DorbeRel.ssLvwFile
Imports DorbeRel.ssLvw

Public Class usrPrdWrite1

#Region " Public & consts deels "

#End Region

#Region " Fields deels "

#End Region

#Region " Properties deels "

#End Region

#Region " Overrides deels "

#End Region

#Region " Methodes deels "

    ''' <summary>
    ''' Resets the export list, sets up the folder dialog and aligns this screen's labels and fields
    ''' with the folder control.
    ''' </summary>
    Public Sub mtdPrdDataAdjust(ByVal parPrdDataAccntSet As clsPrdObjectAccnt.vtpPrdDataAccnt)

        Dim vllDlgExportFolder As clsDlgFolder.vtpDlgClsData
        Dim vllDlgUsrData As usrDlgFolder.vtpDlgUsrData
        Dim vllExportWildcardFilter As String = "*.ssa"
        Dim vllLeftDiff As Integer

        'Leegmaken evt. bestaande data in listview usrLvwPrdTo
        With usrLvwPrdTo
            .mtdLvwFileDataSet(.prpLvwFileFolderNameGet, vllExportWildcardFilter, usrLvwFile.enmLvwFileAttHide.encLvwFileAttHideHidden Or usrLvwFile.enmLvwFileAttHide.encLvwFileAttHideSystem)
        End With

        'Instellen folder dialog usrDlgFolderPrdWrite
        With usrDlgFolderPrdWrite

            vllDlgExportFolder.vtvDlgClsDataDialogTitle = "Selectie map waarin de periode export(s) staan"
            vllDlgExportFolder.vtvDlgClsDataSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupportNot
            vllDlgExportFolder.vtvDlgClsDataDialogType = clsDlgFolder.enmDlgDialogType.encDlgDialogTypeFileOpen
            vllDlgExportFolder.vtvDlgClsDataFileHideAttributes = usrLvwPrdTo.prpLvwFileAttHideGet
            vllDlgExportFolder.vtvDlgClsDataFolderHideAttributes = usrTvwFolder.enmTvwFolderAttHide.encTvwFolderAttHideSystem
            vllDlgExportFolder.vtvDlgClsDataExtEnable = False                                               'True: Extended dialog met filter van file's en evt. migratie
            vllDlgExportFolder.vtvDlgClsDataExtIndex = 0
            ' Yields "Export-files (*.ssa)|*.ssa", the description|pattern filter format.
            vllDlgExportFolder.vtvDlgClsDataExtRange = "Export-files (" & vllExportWildcardFilter & ")|" & vllExportWildcardFilter
            vllDlgExportFolder.vtvDlgClsDataFolderName = ""
            vllDlgExportFolder.vtvDlgClsDataFolderRegistry = "Folder\Client\"

            vllDlgUsrData.vtvDlgUsrDataDlgClsData = vllDlgExportFolder
            vllDlgUsrData.vtvDlgUsrDataLabelText = "Export map:"

            'Toekennen fysische folder uit configuratiebestand van usrDlgFolderPrdWrite
            .prpDlgUsrDataSet = vllDlgUsrData

            ' Right edge of the folder control's label in group coordinates. The labels below are
            ' right-aligned to it, e.g. Left 8 + label Left 0 + Width 70 = 78, so a 70-wide label
            ' gets Left 8.
            vllLeftDiff = .Left + .lblDlgFolderLabel.Left + .lblDlgFolderLabel.Width

            'Aanpassen lefts
            lblWachtwoord.Left = vllLeftDiff - lblWachtwoord.Width
            lblExport.Left = vllLeftDiff - lblExport.Width
            lblDatum.Left = vllLeftDiff - lblDatum.Width

            ' Order matters: each of the next two positions is computed from the control placed
            ' just before it.
            usrTxtWachtwoord.Left = .Left + .usrTxtDlgFolder.Left
            lblBevestiging.Left = usrTxtWachtwoord.Left + usrTxtWachtwoord.Width + 10
            ustTxtBevestiging.Left = lblBevestiging.Left + lblBevestiging.Width + 7

            lblPrdFileExtName.Left = usrTxtWachtwoord.Left
            lblDatumExport.Left = usrTxtWachtwoord.Left

        End With

    End Sub

#End Region

#Region " Events deels "

    ''' <summary>
    ''' Recomputed here because the folder text has just changed.
    ''' </summary>
    Private Sub usrDlgFolderPrdWrite_evtDlgFolderSelected(ByVal parDlgBrowseFolder As String) Handles usrDlgFolderPrdWrite.evtDlgFolderSelected
        'Evenement wordt uitgevoerd na sluiten van folder selectie browse dialog in usrDlgFolderPrdWrite

        'Data ophalen van folder en vullen in usrLvwPrdTo
        usrLvwPrdTo.mtdLvwFileDataSet(parDlgBrowseFolder, usrLvwPrdTo.prpLvwFileExtShowGet)

        'Evt. enablen van dialog-button
        usrBtnPrdWrite1ToWrite2.Enabled = (usrDlgFolderPrdWrite.usrTxtDlgFolder.Text <> "" And usrTxtWachtwoord.Text = ustTxtBevestiging.Text)

    End Sub

    Private Sub usrBtnPrdWrite1Verversen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrBtnPrdWrite1Verversen.Click
        'Evenement wordt uitgevoerd na het plaatsvinden van een klik op usrBtnPrdWrite1Verversen

        'Vernieuwen weergave
        usrLvwPrdTo.mtdLvwFileDataSet()

    End Sub

    Private Sub usrLvwPrdTo_evtLvwRefresh() Handles usrLvwPrdTo.evtLvwRefresh
        'Evenement wordt uitgevoerd na bij het laden van data in usrLvwPrdTo

        'Vernieuwen weergave
        usrLvwPrdTo.mtdLvwFileDataSet()

    End Sub

    Private Sub usrLvwPrdTo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrLvwPrdTo.Enter
        'Evenement wordt uitgevoerd na het gekozen worden (focus) van listview usrLvwPrdTo

        Try
            'De-selecteren eerse file in usrLvwPrdTo zodat listview-focus weg is
            usrLvwPrdTo.mtdLvwSelectedValueAll(False)

            'Focus volgend element in groupbox
            Me.GetNextControl(usrLvwPrdTo, True).Focus()

        Catch             'Catch Tijdens laden van listview ddoor developer wordt doorgaans een exception veroorzaakt die hier afvangen

        End Try

    End Sub

    Private Sub usrTxtWachtwoord_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrTxtWachtwoord.TextChanged
        'Evenement wordt uitgevoerd als tekst in usrTxtWachtwoord wordt gewijzigd

        'Instellen visible of invisible van bevestigings-veld
        If usrTxtWachtwoord.Text <> "" Then
            ustTxtBevestiging.Visible = True
            lblBevestiging.Visible = True
        Else
            ' Clearing the hidden confirmation keeps both texts equal once the password is
            ' emptied; a leftover value would keep the finish button disabled.
            ustTxtBevestiging.text = ""
            ustTxtBevestiging.Visible = False
            lblBevestiging.Visible = False
        End If

        ' Recomputed here because the password may have changed. An empty password with an empty
        ' confirmation passes, so exporting without a password is allowed.
        usrBtnPrdWrite1ToWrite2.Enabled = (usrDlgFolderPrdWrite.usrTxtDlgFolder.Text <> "" And usrTxtWachtwoord.Text = ustTxtBevestiging.Text)

    End Sub

    Private Sub ustTxtBevestiging_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ustTxtBevestiging.TextChanged
        'Evenement wordt uitgevoerd als tekst in ustTxtBevestiging wordt gewijzigd

        usrBtnPrdWrite1ToWrite2.Enabled = (usrDlgFolderPrdWrite.usrTxtDlgFolder.Text <> "" And usrTxtWachtwoord.Text = ustTxtBevestiging.Text)

    End Sub

#End Region


End Class
