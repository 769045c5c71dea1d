Option Explicit On

Imports System.ComponentModel


Public Class usrPrdExportHandmatigeBlokkering

#Region " Windows Form Designer generated code "

  Friend Event evtButtonEnable(ByVal parEnable As Boolean, ByVal parPrdButton As frmCtrWizard.enmCtrWizardButton)

  Private varHandmatigeBlokkeerdatumOorspr As Date

#End Region 'Windows Form Designer generated code

  Public Sub New(ByVal parHandmatigeBlokkeerdatumOorspr As Date, ByVal parHandmatigeBlokkeerDatum As Date)
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call
    mtdNew(parHandmatigeBlokkeerdatumOorspr, parHandmatigeBlokkeerDatum)

  End Sub

  Private Sub mtdNew(ByVal parHandmatigeBlokkeerdatumOorspr As Date, ByVal parHandmatigeBlokkeerDatum As Date)

    'Handmatige blokkeerdatum
    varHandmatigeBlokkeerdatumOorspr = parHandmatigeBlokkeerdatumOorspr

    'Boekingen mogen geblokkeerd worden tot en met
    If parHandmatigeBlokkeerDatum > CDate("1-1-1900") Then
      edtHandmatigeBlokkeerDatum.Value = parHandmatigeBlokkeerDatum
      edtHandmatigeBlokkeerDatum.Enabled = True
    Else
      edtHandmatigeBlokkeerDatum.Value = Nothing
      edtHandmatigeBlokkeerDatum.Enabled = False
    End If

  End Sub

  Private Sub edtHandmatigeBlokkeerDatum_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edtHandmatigeBlokkeerDatum.ValueChanged

    ' Keeps the option in step with the editor.
    If IsNothing(edtHandmatigeBlokkeerDatum.Value) Then
      optBlokkeren.CheckedIndex = 1
    Else
      optBlokkeren.CheckedIndex = 0
    End If

    mtdButtonVolgendeEnable()

  End Sub

  Private Sub mtdButtonVolgendeEnable()

    Dim blnEnable As Boolean

    ' Time of day is stripped, so the same day at another time counts as unchanged. An empty
    ' editor counts as the 1-1-1900 "no lock" marker, as in prpExportHandmatigeBlokkeerDatum.
    blnEnable = Not (DateValue(prpExportHandmatigeBlokkeerDatum.ToString).Equals(DateValue(varHandmatigeBlokkeerdatumOorspr.ToString)))

    RaiseEvent evtButtonEnable(blnEnable, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)

  End Sub

  Friend ReadOnly Property prpExportHandmatigeBlokkeerDatum() As Date
    Get

      'Handmatige blokkeerdatum na controlemelding
      If IsNothing(edtHandmatigeBlokkeerDatum.Value) Then
        ' 1-1-1900 marks "no lock", the same value mtdNew and Load test against.
        prpExportHandmatigeBlokkeerDatum = CDate("1-1-1900")
      Else
        prpExportHandmatigeBlokkeerDatum = CDate(edtHandmatigeBlokkeerDatum.Value)
      End If
    End Get

  End Property

  Private Sub usrPrdExportHandmatigeBlokkering_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    ' Events raised from the constructor reach no handler yet, so the Next state is sent again on
    ' load.
    mtdButtonVolgendeEnable()

    'zet eventueel de oorspronkelijke handmatige blokkeerdatum
    If varHandmatigeBlokkeerdatumOorspr > CDate("1-1-1900") Then
      ' This raises ValueChanged only when the day differs, which re-syncs the option and Next.
      edtHandmatigeBlokkeerDatum.Value = DateValue(varHandmatigeBlokkeerdatumOorspr.ToString)
    End If

    optBlokkeren.FocusedIndex = 0

  End Sub

  Private Sub optBlokkerenJaNee_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBlokkeren.ValueChanged

    If optBlokkeren.CheckedIndex = 0 Then
      ' An existing date is kept; only an empty editor gets the current moment and opens the
      ' dropdown.
      If IsNothing(edtHandmatigeBlokkeerDatum.Value) Then
        edtHandmatigeBlokkeerDatum.Enabled = True
        edtHandmatigeBlokkeerDatum.Value = Now
        edtHandmatigeBlokkeerDatum.DropDown()
      End If
    Else
      edtHandmatigeBlokkeerDatum.Value = Nothing
      edtHandmatigeBlokkeerDatum.Enabled = False
    End If

  End Sub

End Class
