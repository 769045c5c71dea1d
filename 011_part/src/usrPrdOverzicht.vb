' Shows a wizard summary page with four description labels and four value labels, which the host
' fills through mtdOmschrijving and mtdWaarde. The fourth value also serves as the argument handed
' to Windows Explorer when the explorer button is clicked. An optional checkbox, shown only when
' the constructor asks for it, raises evtButtonEnable to toggle the wizard's Voltooien button.
#Region " usrOverzicht "
Public Class usrPrdOverzicht
    Inherits System.Windows.Forms.UserControl

    Friend Event evtButtonEnable(ByVal parEnable As Boolean, ByVal parPrdButton As frmCtrWizard.enmCtrWizardButton)

#Region " Sub New() "
    ''' <summary>
    ''' When false, the checkbox stays hidden and never fires CheckedChanged.
    ''' </summary>
    Public Sub New(ByVal waarschuwingGelezenVisible As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call

        Me.chkWaarschuwingGelezen.Visible = waarschuwingGelezenVisible

    End Sub
#End Region

#Region " Friend Sub mtdOmschrijving(...) "
    Friend Sub mtdOmschrijving(ByVal parText0 As String, ByVal parText1 As String, ByVal parText2 As String, ByVal parText3 As String)

        Me.lblOmschrijving0.Text = parText0

        Me.lblOmschrijving1.Text = parText1

        Me.lblOmschrijving2.Text = parText2

        Me.lblOmschrijving3.Text = parText3

    End Sub
#End Region

#Region " Friend Sub mtdWaarde(...) "
    ''' <summary>
    ''' Parameter n goes to lblWaarde n. Call this before the explorer button is used, because
    ''' parText3 becomes Explorer's argument.
    ''' </summary>
    Friend Sub mtdWaarde(ByVal parText0 As String, ByVal parText1 As String, ByVal parText2 As String, ByVal parText3 As String)

        Me.lblWaarde0.Text = parText0

        Me.lblWaarde1.Text = parText1

        Me.lblWaarde2.Text = parText2

        Me.lblWaarde3.Text = parText3

    End Sub
#End Region

#Region " Private Sub btnExplorer_Click(.....) "
    Private Sub btnExplorer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExplorer.Click

        Dim cls_Process As New Process
        Dim cls_ProcessStartInfo As New ProcessStartInfo

        With cls_ProcessStartInfo
            ' The label text is passed as is, without added quoting.
            .Arguments = Me.lblWaarde3.Text
            .FileName = "explorer"
        End With

        With cls_Process
            .StartInfo = cls_ProcessStartInfo
            .Start()
            ' Dispose only frees this Process object; the started Explorer keeps running.
            .Dispose()
        End With

    End Sub
#End Region

#Region " Private Sub chkWaarschuwingGelezen_CheckedChanged(...) Handles chkWaarschuwingGelezen.CheckedChanged "
    Private Sub chkWaarschuwingGelezen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWaarschuwingGelezen.CheckedChanged

        ' Unticking disables Voltooien again. This runs only on a change, so its state before the
        ' first tick is left to the wizard.
        RaiseEvent evtButtonEnable(chkWaarschuwingGelezen.Checked, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVoltooien)

    End Sub
#End Region

End Class
#End Region
