' Stand-in for the vehicle-registry SOAP services (stubs/webservices): one service family. It says
' which request namespaces it takes and which URL settings point at it, and computes each answer
' from the request (and from what earlier requests stored in the host's prpOpslag).
Public MustInherit Class clsSoapDienst

	Protected ReadOnly varHost As clsWebServices
	Private Shared varVolgnummer As Integer = 1000

	Protected Sub New(ByVal parHost As clsWebServices)
		varHost = parHost
	End Sub

	''' <summary>The names under HKCU\Software\Fendavel\V7\Url that point at this family.</summary>
	Public MustOverride ReadOnly Property prpUrlNamen As String()

	Public MustOverride Function mtdNeemtAan(ByVal parNamespace As String) As Boolean

	''' <summary>The body's answer element for the request parVraag (parKop: the soap:Header or Nothing).</summary>
	Public MustOverride Function mtdAntwoord(ByVal parActie As String, ByVal parKop As XElement, ByVal parVraag As XElement) As XElement

	''' <summary>The family's fault for a request that lacks what the operation needs.</summary>
	Protected Overridable Function mtdFout(ByVal parTekst As String) As clsSoapFout
		Return New clsSoapFout("soap:Client", parTekst)
	End Function

	''' <summary>The text of the first element under parVraag named parNaam (any namespace), or Nothing.</summary>
	Protected Shared Function mtdWaarde(ByVal parVraag As XElement, ByVal parNaam As String) As String
		Dim lokElement As XElement = parVraag.Descendants.FirstOrDefault(Function(parE) parE.Name.LocalName = parNaam)
		Return If(lokElement Is Nothing, Nothing, lokElement.Value)
	End Function

	''' <summary>As mtdWaarde, but a missing or empty value is the family's fault.</summary>
	Protected Function mtdVerplicht(ByVal parVraag As XElement, ByVal parNaam As String) As String
		Dim lokWaarde As String = mtdWaarde(parVraag, parNaam)
		If String.IsNullOrEmpty(lokWaarde) Then Throw mtdFout(parNaam & " ontbreekt")
		Return lokWaarde
	End Function

	''' <summary>What earlier requests stored for the plate (created empty on first use).</summary>
	Protected Function mtdOpslag(ByVal parKenteken As String) As Dictionary(Of String, String)
		Dim lokSleutel As String = parKenteken.Replace("-", "").ToUpperInvariant
		If Not varHost.prpOpslag.ContainsKey(lokSleutel) Then varHost.prpOpslag(lokSleutel) = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
		Return varHost.prpOpslag(lokSleutel)
	End Function

	''' <summary>A number of its own for each answer (transaction codes, pass numbers).</summary>
	Protected Shared Function mtdVolgnummer() As Integer
		Return Threading.Interlocked.Increment(varVolgnummer)
	End Function

	''' <summary>The stored value, or parStandaard when nothing was stored under parNaam.</summary>
	Protected Shared Function mtdOf(ByVal parOpslag As Dictionary(Of String, String), ByVal parNaam As String, ByVal parStandaard As String) As String
		Dim lokWaarde As String = Nothing
		Return If(parOpslag.TryGetValue(parNaam, lokWaarde), lokWaarde, parStandaard)
	End Function

End Class
