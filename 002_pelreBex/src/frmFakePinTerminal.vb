''' <summary>
''' The simulated PIN terminal for testing: clsCCVCommunicatie.mtdPinTransactie shows it instead of
''' talking to the terminal when HKCU\Software\Fendavel\V7\Intern\CCVPinSimulation > 0. The tester
''' fills in what the terminal would answer (terminal number, amount, card issuer code, result) and
''' closes it with OK.
''' </summary>
Public Class frmFakePinTerminal

#Region " Public Functions "

    Public Sub mtdSetBedrag(ByVal parBedrag As Decimal)
        Me.nudBedrag.Value = parBedrag
    End Sub

#End Region

#Region " Properties "

    Public ReadOnly Property prpTerminalNumber() As String
        Get
            Return Me.txtTerminalNummer.Text
        End Get
    End Property

    Public ReadOnly Property prpBedrag() As Decimal
        Get
            Return Me.nudBedrag.Value
        End Get
    End Property

    ''' <summary>The card issuer code the terminal answers, two letters such as "VI".</summary>
    Public ReadOnly Property prpCardType() As String
        Get
            Return Me.cboKaart.Text
        End Get
    End Property

    Public ReadOnly Property prpTransactionResult() As clsCCVCommunicatie.enmTransactionResult
        Get
            Return CType(Me.cboResultaat.SelectedItem, clsCCVCommunicatie.enmTransactionResult)
        End Get
    End Property

#End Region

#Region " Events "

    Private Sub frmFakePinTerminal_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        For Each lokResultaat As clsCCVCommunicatie.enmTransactionResult In [Enum].GetValues(GetType(clsCCVCommunicatie.enmTransactionResult))
            Me.cboResultaat.Items.Add(lokResultaat)
        Next
        Me.cboResultaat.SelectedItem = clsCCVCommunicatie.enmTransactionResult.ecnTrOK
    End Sub

#End Region

End Class
