''' <summary>
''' Shows a list of period export and import choices (optKeuze) on a wizard page, works out from the
''' dates and flags in the held period data which choices are dimmed and which one gets focus, and
''' reports through evtButtonEnable whether the encCtrWizardButtonVolgende button may be used. The
''' constructor runs mtdNew to set the list up. After that, each change of choice goes through
''' optKeuze_ValueChanged, which rejects dimmed or inapplicable choices by clearing the selection
''' and calls mtdInfoInstellen to fill the info frame with the latest export or import dates. An
''' item's AlphaLevel both dims it and is read back to decide whether it may be chosen. The caller
''' reads the chosen action through prpActionGet.
''' </summary>
Public Class usrPrdExportOfImport
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' AlphaLevel doubles as the enabled flag: optKeuze_ValueChanged refuses an item only when its
    ''' level equals exactly this value, so this constant and the enabled one must stay different.
    ''' </summary>
    Private Const con_DISABLED_AlfaValue As Int16 = 80
    Private Const con_ENABLED_AlfaValue As Int16 = 0
    ''' <summary>
    ''' Marks a date as not recorded: the period dates are compared with it, where equal means unset
    ''' and greater means set.
    ''' </summary>
    Private VarConstantZeroDate As Date = "1-1-1900"

    ''' <summary>
    ''' Kept after construction so the event handler and mtdInfoInstellen can read its dates, flags
    ''' and import error text.
    ''' </summary>
    Private varPrdData As clsPrdObject.vtpPrdData

    '******************************************************************************************************************
    'events
    '******************************************************************************************************************
    Friend Event evtButtonEnable(ByVal parEnable As Boolean, _
                                 ByVal parPrdButton As frmCtrWizard.enmCtrWizardButton)

    Friend Sub New(ByRef parPrdData As clsPrdObject.vtpPrdData)
        MyBase.New()
        InitializeComponent()
        ' This must come after InitializeComponent, because mtdNew works on optKeuze and fmeInfo,
        ' which that call creates.
        Call mtdNew(parPrdData)

    End Sub


    Private Sub mtdNew(ByRef parPrdData As clsPrdObject.vtpPrdData)
        ' Despite its name, this local never enables a button. It records that FocusedIndex has
        ' been chosen, so the first branch below that picks a focus wins and later branches leave
        ' it alone.
        Dim varButtonEnabled As Boolean


        varPrdData = parPrdData

        Select Case parPrdData.vtvPrdDataAction

            Case clsPrdObject.enmPrdAction.encPrdActionGeen

                fmeInfo.Visible = False

            Case clsPrdObject.enmPrdAction.encPrdActionExportDeelA, clsPrdObject.enmPrdAction.encPrdActionImport

                ' Preselecting this way assumes the option items' values equal the enmPrdAction
                ' numbers; prpActionGet relies on the same match when it reads the value back.
                optKeuze.Value = CShort(parPrdData.vtvPrdDataAction)

            Case Else

                fmeInfo.Visible = False
                optKeuze.Value = CShort(parPrdData.vtvPrdDataAction)

        End Select

        Call optKeuze.Items.All.Initialize()

        ' Example: with no export date and vtvPrdIsHerExport off, focus goes to 0, and items 1, 4
        ' and 2 are dimmed. With no import date, nothing later changes the focus.
        If varPrdData.vtvPrdDataExportDatum = VarConstantZeroDate Then
            'er is nog niet geëxporteerd, dan is herexporteren geen optie

            optKeuze.FocusedIndex = 0

            varButtonEnabled = True

            ' Nothing below sets item 1 back to the enabled level, so once dimmed it stays
            ' refused.
            optKeuze.Items(1).Appearance.AlphaLevel = con_DISABLED_AlfaValue

        End If

        If parPrdData.vtvPrdIsHerExport = True Then

            optKeuze.Items(0).DisplayText = "Een periode naar accountant opnieuw exporteren"

            If varButtonEnabled = False Then
                optKeuze.FocusedIndex = 1
                varButtonEnabled = True
            End If

        Else
            'nog niet eerdere geëxporteerd, hier optie herexporteren
            'en opheffen weghalen

            optKeuze.Items(0).DisplayText = "Een periode naar accountant exporteren"

            If varPrdData.vtvPrdDataExportDatumOpgeheven > VarConstantZeroDate Then
                'er is een export opgeheven, dan geen opheffen periode nieuw

                optKeuze.Items(1).Appearance.AlphaLevel = con_DISABLED_AlfaValue

                If varButtonEnabled = False Then
                    optKeuze.FocusedIndex = 0
                    varButtonEnabled = True
                End If

            End If

            ' Item 4 is dimmed whenever vtvPrdIsHerExport is off.
            optKeuze.Items(4).Appearance.AlphaLevel = con_DISABLED_AlfaValue

        End If
        ' Item 2 is dimmed first and then re-enabled in both import branches below, so it ends up
        ' enabled exactly when an import date is recorded.
        optKeuze.Items(2).Appearance.AlphaLevel = con_DISABLED_AlfaValue

        If varPrdData.vtvPrdDataImportDatum > VarConstantZeroDate Then

            ' Example: an export date is set, vtvPrdIsHerExport is on, and both TotEnMet dates are
            ' equal. Focus already went to 1 in the herexport branch, so here only item 1's text
            ' changes and item 2 is enabled.
            If varPrdData.vtvPrdDataImportDatumTotEnMet = varPrdData.vtvPrdDataExportDatumTotEnMet Then
                'laatste import = laatste export
                optKeuze.Items(1).DisplayText = "Een periode van accountant opnieuw importeren"
                optKeuze.Items(2).Appearance.AlphaLevel = con_ENABLED_AlfaValue

                If varButtonEnabled = False Then
                    optKeuze.FocusedIndex = 0
                    varButtonEnabled = True
                End If
            Else

                optKeuze.Items(2).Appearance.AlphaLevel = con_ENABLED_AlfaValue

                If varButtonEnabled = False Then
                    optKeuze.FocusedIndex = 1
                    varButtonEnabled = True
                End If

            End If

        Else
            ' With no import recorded, focus falls to 1 unless an earlier step already chose one.
            If varButtonEnabled = False Then
                optKeuze.FocusedIndex = 1
            End If

        End If

    End Sub

    Private Sub optKeuze_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optKeuze.ValueChanged

        ' On a rejection the handler itself sets CheckedIndex to -1, and this check makes that
        ' cleared state do nothing further.
        If optKeuze.CheckedIndex <> -1 Then
            'optkeuze werkt niet normaal nav een value instelling
            'wordt hierdoor tot -1 herleid.

            If optKeuze.Items(optKeuze.CheckedIndex).Appearance.AlphaLevel = con_DISABLED_AlfaValue Then
                'niet geënabled onderdeel van optkeuze

                optKeuze.CheckedIndex = -1
                ' The checks further down can send False after a True has already been sent here,
                ' so a listener must act on the last event it receives.
                RaiseEvent evtButtonEnable(False, _
                                           frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)

            Else
                'enabled
                RaiseEvent evtButtonEnable(True, _
                                           frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)

            End If

            ' These cases test item values, not indices: 1 and 5 show export dates, 2 and 3 show
            ' import dates, and anything else hides the frame.
            Select Case CInt(optKeuze.Value)
                Case 1, 5 'export importdatum laatste export
                    Call mtdInfoInstellen(True, True)
                Case 2, 3 'importdatum laatste import
                    Call mtdInfoInstellen(True, False)
                Case 4 'geen
                    Call mtdInfoInstellen(False, False)
                Case Else
                    Call mtdInfoInstellen(False, False)
            End Select

            ' Value 3 is allowed only when vtvPrdDataImportDatumTotEnMet is set. Otherwise the
            ' choice is cleared, the button is disabled and the user is told.
            If CInt(optKeuze.Value) = 3 Then
                'laatste import opheffen

                If varPrdData.vtvPrdDataImportDatumTotEnMet = VarConstantZeroDate Then
                    optKeuze.CheckedIndex = -1
                    RaiseEvent evtButtonEnable(False, _
                                               frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)

                    MsgBox("Er is geen gecontroleerde periode beschikbaar om te worden opgeheven.", _
                          MsgBoxStyle.Information, _
                          "Periode uitwisseling")

                End If
            End If

            ' Value 5 is allowed only when vtvPrdIsHerExport is on.
            If CInt(optKeuze.Value) = 5 Then
                'laatste export opheffen

                If varPrdData.vtvPrdIsHerExport = False Then
                    optKeuze.CheckedIndex = -1
                    RaiseEvent evtButtonEnable(False, _
                                               frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)

                    MsgBox("Er is geen periode beschikbaar om te worden opgeheven.", _
                          MsgBoxStyle.Information, _
                          "Periode uitwisseling")

                End If
            End If

            ' A non-empty import error text blocks value 2, and that text itself is shown as the
            ' message.
            If varPrdData.vtvPrdDataImportFoutmelding <> "" Then
                If CInt(optKeuze.Value) = 2 Then
                    optKeuze.CheckedIndex = -1
                    RaiseEvent evtButtonEnable(False, _
                                               frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)

                    MsgBox(varPrdData.vtvPrdDataImportFoutmelding, _
                           MsgBoxStyle.Information, _
                           "Periode uitwisseling")
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills two label pairs and sets a frame width for each mode. A value label stays blank when
    ''' its date is not after the sentinel. When parToonInfo is False, the label texts from the
    ''' previous call are left in place behind the hidden frame.
    ''' </summary>
    Private Sub mtdInfoInstellen(ByVal parToonInfo As Boolean, ByVal parToonExportInfo As Boolean)

        If parToonInfo = True Then

            fmeInfo.Visible = True

            If parToonExportInfo = True Then
                'export info:

                fmeInfo.Text = "Laatste export"
                fmeInfo.Width = 160
                lblInfoTekst1.Text = "Exportdatum:"

                If varPrdData.vtvPrdDataExportDatum > VarConstantZeroDate Then
                    lblInfoWaarde1.Text = clsMtdString.mtdStringDateTime(varPrdData.vtvPrdDataExportDatum, _
                                                                         clsMtdString.enmDateTimeFormat.encDateTimeFormatYMDHMSDblPnt)
                Else
                    lblInfoWaarde1.Text = ""
                End If

                lblInfoTekst2.Text = "Opgeheven:"

                If varPrdData.vtvPrdDataExportDatumOpgeheven > VarConstantZeroDate Then
                    lblInfoWaarde2.Text = clsMtdString.mtdStringDateTime(varPrdData.vtvPrdDataExportDatumOpgeheven, _
                                                                         clsMtdString.enmDateTimeFormat.encDateTimeFormatYMDHMSDblPnt)
                Else
                    lblInfoWaarde2.Text = ""
                End If

            Else
                'importinfo

                fmeInfo.Text = "Laatste import"
                fmeInfo.Width = 224
                lblInfoTekst1.Text = "Importdatum:"

                If varPrdData.vtvPrdDataImportDatum > VarConstantZeroDate Then
                    lblInfoWaarde1.Text = clsMtdString.mtdStringDateTime(varPrdData.vtvPrdDataImportDatum, _
                                                                         clsMtdString.enmDateTimeFormat.encDateTimeFormatYMDHMSDblPnt)
                Else
                    lblInfoWaarde1.Text = ""
                End If


                lblInfoTekst2.Text = "Gecontroleerd tot en met:"

                If varPrdData.vtvPrdDataImportDatumTotEnMet > VarConstantZeroDate Then
                    lblInfoWaarde2.Text = clsMtdString.mtdStringDateTime(varPrdData.vtvPrdDataImportDatumTotEnMet, _
                                                                         clsMtdString.enmDateTimeFormat.encDateTimeFormatYMDHMSDblPnt)
                Else
                    lblInfoWaarde2.Text = ""
                End If

            End If

        Else
            fmeInfo.Visible = False
        End If

        ' The frame is hidden even when info was requested if both values are blank. For example,
        ' an export with no vtvPrdDataExportDatumOpgeheven date still shows, because the first
        ' value has text.
        If lblInfoWaarde1.Text = "" And lblInfoWaarde2.Text = "" Then
            fmeInfo.Visible = False
        End If

    End Sub

    Friend ReadOnly Property prpActionGet() As clsPrdObject.enmPrdAction
        Get
            ' Converts the selected item's value implicitly to enmPrdAction. This is correct only
            ' while the item values match the enum numbers that mtdNew assigns.
            prpActionGet = optKeuze.Value
        End Get
    End Property

End Class
