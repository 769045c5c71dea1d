' Stand-in for the vehicle-registry SOAP services (stubs/webservices): the HTTP host. It listens on
' http://127.0.0.1:<port>/, reads each SOAP 1.1 envelope and hands its body's first element to the
' service family (clsSoapDienst) that takes the element's namespace; the family computes the answer
' from the request. A clsSoapFout, or any other exception, goes back as a SOAP fault (HTTP 500).
' prpOpslag keeps what earlier requests stored, per plate, for later look-ups.
Imports System.IO
Imports System.Net
Imports System.Text

Public Class clsWebServices
	Implements IDisposable

	Public Const conSoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
	Public Const conUrlSleutel As String = "HKEY_CURRENT_USER\Software\Fendavel\V7\Url"

	Private varListener As HttpListener
	Private varThread As Threading.Thread
	Private ReadOnly varDiensten As New List(Of clsSoapDienst)

	Public Property prpPoort As Integer
	Public Property prpLog As Boolean
	''' <summary>Per plate (upper case, no dashes): the values earlier requests stored.</summary>
	Public ReadOnly Property prpOpslag As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)

	Public Sub New()
		' One family each; a new family (VWE) is one more line here.
		varDiensten.Add(New clsRdcNsp(Me))
		varDiensten.Add(New clsRdcGateway(Me))
		varDiensten.Add(New clsRdcAccXml(Me))
		varDiensten.Add(New clsVweDiensten(Me))
	End Sub

	Public ReadOnly Property prpBasisUrl As String
		Get
			Return "http://127.0.0.1:" & prpPoort & "/"
		End Get
	End Property

	''' <summary>Starts listening on prpPoort (0: a free port, which prpPoort then holds).</summary>
	Public Sub mtdStart()
		If prpPoort = 0 Then
			Dim lokVrij As New Sockets.TcpListener(IPAddress.Loopback, 0)
			lokVrij.Start()
			prpPoort = CType(lokVrij.LocalEndpoint, IPEndPoint).Port
			lokVrij.Stop()
		End If
		varListener = New HttpListener()
		varListener.Prefixes.Add(prpBasisUrl)
		varListener.Start()
		varThread = New Threading.Thread(AddressOf mtdLuisteren) With {.IsBackground = True}
		varThread.Start()
	End Sub

	''' <summary>Points HKCU\Software\Fendavel\V7\Url\&lt;name&gt; of every family at this host.</summary>
	Public Sub mtdUrlsZetten()
		Using lokSleutel As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(conUrlSleutel.Substring(conUrlSleutel.IndexOf("\"c) + 1))
			For Each lokDienst As clsSoapDienst In varDiensten
				For Each lokNaam As String In lokDienst.prpUrlNamen
					lokSleutel.SetValue(lokNaam, prpBasisUrl & lokNaam.ToLowerInvariant)
				Next
			Next
			' Written to disk now (Mono keeps the registry in files), before the tests read it.
			lokSleutel.Flush()
		End Using
	End Sub

	Private Sub mtdLuisteren()
		Do
			Dim lokContext As HttpListenerContext
			Try
				lokContext = varListener.GetContext()
			Catch ex As Exception
				Exit Do
			End Try
			Try
				mtdBeantwoorden(lokContext)
			Catch ex As Exception
				Console.Error.WriteLine(ex.ToString)
			End Try
		Loop
	End Sub

	Private Sub mtdBeantwoorden(ByVal parContext As HttpListenerContext)
		Dim lokActie As String = If(parContext.Request.Headers("SOAPAction"), "").Trim(""""c)
		Dim lokTekst As String
		Using lokLezer As New StreamReader(parContext.Request.InputStream, Encoding.UTF8)
			lokTekst = lokLezer.ReadToEnd()
		End Using
		If prpLog Then Console.Error.WriteLine(parContext.Request.Url.AbsolutePath & " " & lokActie & vbLf & lokTekst)
		Dim lokStatus As Integer = 200
		Dim lokBody As XElement
		Try
			Dim lokEnvelope As XElement = XElement.Parse(lokTekst)
			Dim lokKop As XElement = lokEnvelope.Element(XName.Get("Header", conSoapNs))
			Dim lokVraag As XElement = lokEnvelope.Element(XName.Get("Body", conSoapNs)).Elements.FirstOrDefault
			If lokVraag Is Nothing Then Throw New clsSoapFout("soap:Client", "Geen vraag in de body")
			Dim lokDienst As clsSoapDienst = varDiensten.FirstOrDefault(Function(parDienst) parDienst.mtdNeemtAan(lokVraag.Name.NamespaceName))
			If lokDienst Is Nothing Then Throw New clsSoapFout("soap:Client", "Onbekende dienst: " & lokVraag.Name.ToString)
			SyncLock prpOpslag
				lokBody = lokDienst.mtdAntwoord(lokActie, lokKop, lokVraag)
			End SyncLock
		Catch ex As clsSoapFout
			lokStatus = 500
			lokBody = ex.mtdFault()
		Catch ex As Exception
			lokStatus = 500
			lokBody = New clsSoapFout("soap:Server", ex.Message).mtdFault()
		End Try
		Dim lokAntwoord As New XElement(XName.Get("Envelope", conSoapNs), New XAttribute(XNamespace.Xmlns + "soap", conSoapNs), New XElement(XName.Get("Body", conSoapNs), lokBody))
		Dim lokBytes As Byte() = New UTF8Encoding(False).GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" & lokAntwoord.ToString(SaveOptions.DisableFormatting))
		If prpLog Then Console.Error.WriteLine("-> " & lokStatus & " " & Encoding.UTF8.GetString(lokBytes))
		parContext.Response.StatusCode = lokStatus
		parContext.Response.ContentType = "text/xml; charset=utf-8"
		parContext.Response.ContentLength64 = lokBytes.Length
		parContext.Response.OutputStream.Write(lokBytes, 0, lokBytes.Length)
		parContext.Response.Close()
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		If varListener IsNot Nothing Then
			varListener.Close()
			varListener = Nothing
		End If
	End Sub

End Class
