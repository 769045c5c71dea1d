' Stand-in for the CCV PIN terminal (stubs/pinterminal): the program. It opens the pseudo-terminal,
' prints the port to give to "BackEnd pin <port> ...", and answers until Enter (with no input, until
' it is stopped).
' Arguments (all optional): terminal=<8 characters> kaart=<issuer code> tekens=<bytes of each answer>
Module modPinTerminal

    Public Sub Main(ByVal parArgs As String())
        Using lokTerminal As New clsPinTerminal()
            For Each lokArg As String In parArgs
                Dim lokDelen As String() = lokArg.Split("="c)
                Select Case lokDelen(0).ToLowerInvariant
                    Case "terminal"
                        lokTerminal.prpTerminalNummer = lokDelen(1)
                    Case "kaart"
                        lokTerminal.prpKaartUitgever = lokDelen(1)
                    Case "tekens"
                        lokTerminal.prpAntwoordTekens = CInt(lokDelen(1))
                End Select
            Next
            lokTerminal.mtdStart()
            Console.WriteLine(lokTerminal.prpPortName)
            Console.Out.Flush()
            If Console.In.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub

End Module
