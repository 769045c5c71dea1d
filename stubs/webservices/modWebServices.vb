' Stand-in for the vehicle-registry SOAP services (stubs/webservices): the program. It listens on
' 127.0.0.1, points HKCU\Software\Fendavel\V7\Url\<name> at itself and answers until Enter (with no
' input, until it is stopped).
' Arguments (all optional): port=<port> (0 or none: a free port) log=1 (each request and answer on stderr)
Module modWebServices

	Public Sub Main(ByVal parArgs As String())
		Using lokDiensten As New clsWebServices()
			For Each lokArg As String In parArgs
				Dim lokDelen As String() = lokArg.Split("="c)
				Select Case lokDelen(0).ToLowerInvariant
					Case "port"
						lokDiensten.prpPoort = CInt(lokDelen(1))
					Case "log"
						lokDiensten.prpLog = lokDelen(1) <> "0"
				End Select
			Next
			lokDiensten.mtdStart()
			lokDiensten.mtdUrlsZetten()
			Console.WriteLine(lokDiensten.prpBasisUrl)
			Console.Out.Flush()
			If Console.In.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
		End Using
	End Sub

End Module
