''' <summary>
''' Wizard page with one option group holding an enmPrdKlantOfAccnt value, talking to the hosting
''' wizard only through its two events. The constructor presets the group. Load disables the group
''' when there is no book, and keeps Next disabled until an option is checked. ValueChanged enables
''' Next once something is checked and locks the group on a re-export. prpBtwAangifteDoor reads the
''' result.
''' </summary>
Public Class usrPrdBtwAangifteDoor

#Region "   Declarations"
#Region "       Event ButtonEnable"
  Friend Event evtButtonEnable(ByVal parEnable As Boolean, ByVal parPrdButton As frmCtrWizard.enmCtrWizardButton)
#End Region
#Region "       Event ButtonFocusSet"
  Friend Event evtButtonFocusSet(ByVal parButton As frmCtrWizard.enmCtrWizardButton)
#End Region
#Region "Variables for usrPrdBtwAangifteDoor"
  Private varIsHerExport As Boolean
  Private varKlantHeeftBoek As Boolean
#End Region
#End Region

#Region "   New/Dispose/Load"
#Region "       New"
  ''' <summary>
  ''' mtdNew runs after InitializeComponent because the option group must exist before its value can
  ''' be set.
  ''' </summary>
  Public Sub New(ByVal parIsHerexport As Boolean, ByVal parBtwAangifteDoor As clsPrdObject.enmPrdKlantOfAccnt, ByVal parKlantHeeftBoek As Boolean)
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call.
    'Initialiseer form (new)
    mtdNew(parIsHerexport, parBtwAangifteDoor, parKlantHeeftBoek)

  End Sub
#End Region
#Region "       Load"
  Private Sub usrPrdBtwAangifteDoor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    'This Sub is excuted when the form is loaded.
    If varKlantHeeftBoek = False Then
      ' Without a book, the accountant value preset by mtdNew cannot be changed by the user.
      optBtwAangifteDoor.Enabled = False
    End If
    ' CheckedIndex -1 means nothing is checked, so Next stays disabled and focus goes to the group
    ' to force a choice first.
    If optBtwAangifteDoor.CheckedIndex = -1 Then
      RaiseEvent evtButtonEnable(False, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
      optBtwAangifteDoor.Focus()
    Else
      RaiseEvent evtButtonFocusSet(frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
    End If
  End Sub
#End Region
#End Region

#Region "   Properties"
  Friend ReadOnly Property prpBtwAangifteDoor() As clsPrdObject.enmPrdKlantOfAccnt
    Get
      ' Nothing checked is reported as encPrdKlantOfAccntGeen rather than as a raw group value.
      If optBtwAangifteDoor.CheckedIndex = -1 Then
        prpBtwAangifteDoor = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntGeen
      Else
        prpBtwAangifteDoor = CType(optBtwAangifteDoor.Value, clsPrdObject.enmPrdKlantOfAccnt)
      End If
    End Get
  End Property
#End Region

#Region "   Form specific"
#Region "       New/Dispose/Load"
#Region "           New"
  Private Sub mtdNew(ByVal parIsHerexport As Boolean, ByVal parBtwAangifteDoor As clsPrdObject.enmPrdKlantOfAccnt, ByVal parKlantHeeftBoek As Boolean)
    varIsHerExport = parIsHerexport
    varKlantHeeftBoek = parKlantHeeftBoek
    'Set Fields (new)
    If parKlantHeeftBoek = False Then
      'Als de klant geen boek heeft, kan de klant ook geen Btw aangifte indienen
      optBtwAangifteDoor.Value = CType(clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntAccountant, Short)
    Else
      ' Passing encPrdKlantOfAccntGeen leaves the group unchecked, which Load then treats as no
      ' choice yet.
      If parBtwAangifteDoor <> clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntGeen Then
        'Als heruitvoer, doe dan een set en disable de optiebuttons.
        optBtwAangifteDoor.Value = CType(parBtwAangifteDoor, Short)
      End If
    End If
  End Sub
#End Region
#End Region

#End Region

#Region "   Support forms"
#End Region

#Region "   Event Handling"
#Region "       Option: Optiegroep Detail-informatie"
#Region "           Optiegroep Detail-informatie: Value Changed"
  Private Sub optBtwAangifteDoor_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBtwAangifteDoor.ValueChanged
    ' On a re-export, the first value change disables the group, so the chosen value cannot be
    ' altered afterwards.
    If varIsHerExport = True Then
      optBtwAangifteDoor.Enabled = False
    End If

    ' Next is only ever enabled here; nothing in this class disables it again after a choice.
    If optBtwAangifteDoor.CheckedIndex <> -1 Then
      RaiseEvent evtButtonEnable(True, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
    End If
  End Sub
#End Region
#End Region
#End Region

End Class
