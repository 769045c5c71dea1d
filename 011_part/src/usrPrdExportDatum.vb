''' <summary>
''' Wizard page with a single date editor for the inclusive end date of an export. The constructor
''' presets it, Load makes it read-only on a re-export, and prpExportDatumTotEnMet returns the
''' edited value as a Date.
''' </summary>
Public Class usrPrdExportDatum

#Region "   Declarations"
#Region "       Event ButtonEnable"
  Friend Event evtButtonEnable(ByVal parEnable As Boolean, ByVal parPrdButton As frmCtrWizard.enmCtrWizardButton)
#End Region
#Region "       Event ButtonFocusSet"
  Friend Event evtButtonFocusSet(ByVal parButton As frmCtrWizard.enmCtrWizardButton)
#End Region
#Region "Variables for usrPrdExportDatum"
  Private varIsHerExport As Boolean
  Private varKlantHeeftBoek As Boolean
#End Region
#End Region

#Region "   New/Dispose/Load"
#Region "       New"
  ''' <summary>
  ''' mtdNew applies the preset after InitializeComponent has created the date editor.
  ''' </summary>
  Public Sub New(ByVal parIsHerexport As Boolean, ByVal parExportDatumTotEnMet As Date)
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call.
    'Initialiseer form (new)
    mtdNew(parIsHerexport, parExportDatumTotEnMet)
  End Sub
#End Region
#Region "       Load"
  Private Sub usrPrdExportDatum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    'This Sub is excuted when the form is loaded.

    If varIsHerExport = True Then
      ' A re-export keeps the end date passed to the constructor.
      edtDatumTotEnMet.Enabled = False
    End If
  End Sub
#End Region
#End Region

#Region "   Properties"
  Friend ReadOnly Property prpExportDatumTotEnMet() As Date
    Get
      ' The editor's Object value is converted to a Date on every read, so it always reflects the
      ' current edit.
      prpExportDatumTotEnMet = CType(edtDatumTotEnMet.Value, Date)
    End Get
  End Property
#End Region

#Region "   Form specific"
#Region "       New/Dispose/Load"
#Region "           New"
  Private Sub mtdNew(ByVal parIsHerexport As Boolean, ByVal parExportDatumTotEnMet As Date)
    varIsHerExport = parIsHerexport
    'Set Fields (new)
    edtDatumTotEnMet.Value = parExportDatumTotEnMet
  End Sub
#End Region
#End Region
#End Region

#Region "   Event Handling"
#End Region

End Class
