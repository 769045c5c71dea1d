Imports System.Windows.Forms
Imports Microsoft.Win32
Imports pelreBex

''' <summary>002: clsCCVCommunicatie against stubs/pinterminal (the test host runs with stubs/pinterminal/bin/ptyshim.so
''' in LD_PRELOAD, as .ci/run sets it), and against its simulation form.</summary>
Public Class PinTests

	''' <summary>
	''' This registry key holds the CCVPinSimulation switch, which the simulation test sets and
	''' afterwards puts back as it found it.
	''' </summary>
	Private Const conSleutel As String = "HKEY_CURRENT_USER\Software\Fendavel\V7\Intern"

	<Fact>
	Public Sub CheckAndPayAgainstTheTerminal()
		' Using disposes the terminal even when an assertion fails. The class under test reaches
		' it only through the prpPortName it reports.
		Using lokTerminal As New clsPinTerminal With {.prpTerminalNummer = "T0000042", .prpKaartUitgever = "MX"}
			lokTerminal.mtdStart()
			Dim lokCCV As New clsCCVCommunicatie With {.prpPortName = lokTerminal.prpPortName}
			Assert.True(lokCCV.mtdCheckCCV())
			Assert.Equal("00", lokCCV.prpIssuerInf)
			Assert.Equal(clsCCVCommunicatie.enmTransactionResult.ecnTrOK, lokCCV.mtdPinTransactie(12.34D))
			Assert.Equal("T0000042", lokCCV.prpTerminalNr)
			Assert.Equal(12.34D, lokCCV.prpAmount)
			' The card issuer code set on the terminal is expected to come back as the matching
			' enmCardIssuerInfo member.
			Assert.Equal(clsCCVCommunicatie.enmCardIssuerInfo.EncAmericanExpressCard, lokCCV.prpCardIssuer)
		End Using
	End Sub

	<Fact>
	Public Sub TerminalThatStopsAnsweringGivesTheTimeoutResult()
		' With prpAntwoordTekens at 10 the terminal stops answering partway. The expected result
		' is encSlechtGeformatteerdBericht, with a message set and the amount left at 0.
		Using lokTerminal As New clsPinTerminal With {.prpAntwoordTekens = 10}
			lokTerminal.mtdStart()
			Dim lokCCV As New clsCCVCommunicatie With {.prpPortName = lokTerminal.prpPortName}
			Assert.Equal(clsCCVCommunicatie.enmTransactionResult.encSlechtGeformatteerdBericht, lokCCV.mtdPinTransactie(5D))
			Assert.False(String.IsNullOrEmpty(lokCCV.prpExceptionMessage))
			Assert.Equal(0D, lokCCV.prpAmount)
			'The port was closed: it opens again
			lokTerminal.prpAntwoordTekens = -1
			' The same lokCCV instance is reused, so this proves a failed transaction leaves it
			' ready for the next call once the terminal answers in full again (-1).
			Assert.Equal(clsCCVCommunicatie.enmTransactionResult.ecnTrOK, lokCCV.mtdPinTransactie(5D))
		End Using
	End Sub

	<Fact>
	Public Sub DamagedAnswerIsAskedAgainAndNeverTaken()
		' Only the first answer is damaged, so the retry still ends in ecnTrOK with the full
		' 12.34.
		Using lokTerminal As New clsPinTerminal With {.prpBeschadigdeAntwoorden = 1}
			lokTerminal.mtdStart()
			Dim lokCCV As New clsCCVCommunicatie With {.prpPortName = lokTerminal.prpPortName}
			Assert.Equal(clsCCVCommunicatie.enmTransactionResult.ecnTrOK, lokCCV.mtdPinTransactie(12.34D))
			Assert.Equal(12.34D, lokCCV.prpAmount)
			' damaged every time: no amount is taken
			lokTerminal.prpBeschadigdeAntwoorden = 100
			Assert.Equal(clsCCVCommunicatie.enmTransactionResult.encSlechtGeformatteerdBericht, lokCCV.mtdPinTransactie(12.34D))
			' The amount is reset to 0 when every try fails, so the 12.34 from the call before
			' does not remain.
			Assert.Equal(0D, lokCCV.prpAmount)
		End Using
	End Sub

	<Fact>
	Public Sub RefusedRequestGivesNietGoedAndNoCardIssuer()
		Using lokTerminal As New clsPinTerminal
			lokTerminal.mtdStart()
			Dim lokCCV As New clsCCVCommunicatie With {.prpPortName = lokTerminal.prpPortName}
			' the sign makes the amount a character too long: the terminal refuses each try
			Assert.Equal(clsCCVCommunicatie.enmTransactionResult.ecnNietGoed, lokCCV.mtdPinTransactie(-5D))
			' A refused transaction leaves the issuer at enc00NoCardswipe.
			Assert.Equal(clsCCVCommunicatie.enmCardIssuerInfo.enc00NoCardswipe, lokCCV.prpCardIssuer)
		End Using
	End Sub

	<Fact>
	Public Sub SimulationFormAnswersWhenTheRegistrySaysSo()
		' Nothing here means the value was absent, and the Finally block then deletes it instead
		' of restoring it.
		Dim lokOud As Object = Registry.GetValue(conSleutel, "CCVPinSimulation", Nothing)
		Registry.SetValue(conSleutel, "CCVPinSimulation", 1)
		' The timer ticks while mtdPinTransactie waits on the simulation form. The handler fills
		' the form in and confirms it as a user would.
		Dim lokTimer As New Timer With {.Interval = 50}
		AddHandler lokTimer.Tick, Sub()
									  For Each lokForm As Form In Application.OpenForms
										  ' The form is only filled once it is visible. Stopping
										  ' the timer first keeps later ticks from clicking a
										  ' second time.
										  If TypeOf lokForm Is frmFakePinTerminal AndAlso lokForm.Visible Then
											  lokTimer.Stop()
											  lokForm.Controls("txtTerminalNummer").Text = "SIM00001"
											  lokForm.Controls("cboKaart").Text = "DC"
											  ' The result combo takes the enum member itself, and
											  ' that choice is the result asserted after the call
											  ' returns.
											  CType(lokForm.Controls("cboResultaat"), ComboBox).SelectedItem = clsCCVCommunicatie.enmTransactionResult.ecnTrNotOK
											  CType(lokForm.Controls("btnOK"), Button).PerformClick()
											  Exit For
										  End If
									  Next
								  End Sub
		Try
			lokTimer.Start()
			' No device exists at this port name, so the values asserted below are the ones the
			' handler entered in the form: SIM00001 and issuer DC.
			Dim lokCCV As New clsCCVCommunicatie With {.prpPortName = "/dev/geen-poort"}
			Assert.Equal(clsCCVCommunicatie.enmTransactionResult.ecnTrNotOK, lokCCV.mtdPinTransactie(7.5D))
			Assert.Equal("SIM00001", lokCCV.prpTerminalNr)
			Assert.Equal(7.5D, lokCCV.prpAmount)
			Assert.Equal(clsCCVCommunicatie.enmCardIssuerInfo.EncDinersClubCard, lokCCV.prpCardIssuer)
		Finally
			lokTimer.Dispose()
			' OpenSubKey with True opens the key writable. DeleteValue with False does not throw
			' if the value is already gone.
			If lokOud Is Nothing Then
				Registry.CurrentUser.OpenSubKey("Software\Fendavel\V7\Intern", True).DeleteValue("CCVPinSimulation", False)
			Else
				Registry.SetValue(conSleutel, "CCVPinSimulation", lokOud)
			End If
		End Try
	End Sub

End Class
