Imports System.Windows.Forms

Public Class PhaseDiagramTests

	''' <summary>
	''' The lambdas handed to the diagram write here. xUnit builds a new class instance for each
	''' test, so each test starts with an empty log.
	''' </summary>
	Private varLog As New List(Of String)

	''' <summary>Runs the message loop until parDone holds, as the wizards' forms do.</summary>
	Friend Shared Sub mtdPump(ByVal parDone As Func(Of Boolean), Optional ByVal parSeconds As Integer = 10)
		' The deadline ends the wait after parSeconds even if parDone never holds. The assertion
		' that follows then reports the failure instead of the test hanging.
		Dim lokEnd As Date = Now.AddSeconds(parSeconds)
		Do Until parDone() OrElse Now > lokEnd
			Application.DoEvents()
			Threading.Thread.Sleep(5)
		Loop
	End Sub

	<Fact>
	Public Sub TransitionsRunBeginAndEindeInOrder()
		Dim lokDiagram As New clsPhsDiagram
		Assert.True(lokDiagram.mtdPhsFaseAdd(Sub() varLog.Add("A begin"), "A", Sub() varLog.Add("A einde")))
		Assert.True(lokDiagram.mtdPhsFaseAdd(Sub() varLog.Add("B begin"), "B"))
		Assert.True(lokDiagram.mtdPhsOverAdd("A", "AToB", "B"))
		Assert.True(lokDiagram.mtdPhsFaseInitial("A"))
		Assert.Equal("A", lokDiagram.prpPhsFaseNaamAktiefGet)
		Assert.True(lokDiagram.mtdPhsOver("AToB"))
		' The log is only compared once all three entries have arrived while messages are pumped.
		' The expected order is: old phase's begin, its einde, then the new phase's begin.
		mtdPump(Function() varLog.Count = 3)
		Assert.Equal({"A begin", "A einde", "B begin"}, varLog.ToArray)
		Assert.Equal("B", lokDiagram.prpPhsFaseNaamAktiefGet)
	End Sub

	<Fact>
	Public Sub UnknownTransitionFailsWithItsMessage()
		Dim lokDiagram As New clsPhsDiagram
		Assert.True(lokDiagram.mtdPhsFaseAdd("A"))
		' X was never added, so this fails, and so does the later call that uses the transition.
		Assert.False(lokDiagram.mtdPhsOverAdd("A", "AToX", "X"))
		Assert.False(lokDiagram.mtdPhsOver("AToX"))
		Assert.False(String.IsNullOrEmpty(lokDiagram.prpPhsErrorMessageGet))
		' A second phase with an existing name is refused.
		Assert.False(lokDiagram.mtdPhsFaseAdd("A"))
	End Sub

End Class
