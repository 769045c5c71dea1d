' Stand-in for the vehicle-registry SOAP services (stubs/webservices): the RDC accxml service
' (SOAP-RPC xmlaanroep(string) As string, SOAPAction http://accxml.rdc.nl/server.php). The string
' sent holds a request message such as AANVRAGENAUTOPAS; the string returned holds either its answer
' (AANVRAGENAUTOPASANTWOORD: the RDC number, reference, service and version numbers sent come back,
' with the messages of the registry, the first naming the brand code sent, the last one 9999) or, where
' the request lacks what the operation needs, the error message Err_van_rs6000 with MELDING MELDINGSNUMMER and text.
Public Class clsRdcAccXml
	Inherits clsSoapDienst

	Private Const conNs As String = "http://www.w3.org/2001/XMLSchema"

	Public Sub New(ByVal parHost As clsWebServices)
		MyBase.New(parHost)
	End Sub

	Public Overrides ReadOnly Property prpUrlNamen As String()
		Get
			Return {"RdcNap"}
		End Get
	End Property

	Public Overrides Function mtdNeemtAan(ByVal parNamespace As String) As Boolean
		Return parNamespace = conNs
	End Function

	Public Overrides Function mtdAntwoord(ByVal parActie As String, ByVal parKop As XElement, ByVal parVraag As XElement) As XElement
		If parVraag.Name.LocalName <> "xmlaanroep" Then Throw New clsSoapFout("soap:Client", "Onbekende operatie " & parVraag.Name.LocalName)
		Dim lokBericht As XElement
		Try
			lokBericht = XDocument.Parse(mtdVerplicht(parVraag, "inputString")).Root
			lokBericht = mtdBericht(lokBericht)
		Catch ex As clsBerichtFout
			lokBericht = New XElement("Err_van_rs6000", New XElement("MELDING", New XAttribute("MELDINGSNUMMER", ex.prpNummer), New XElement("MELDINGTEXT", ex.Message)),
				New XElement("Functie", ex.prpFunctie), New XElement("ErrorNr", ex.prpNummer))
		End Try
		Return New XElement(XName.Get("xmlaanroepResponse", conNs), New XAttribute(XNamespace.Xmlns + "q1", conNs),
			New XElement("return", lokBericht.ToString(SaveOptions.DisableFormatting)))
	End Function

	Private Function mtdBericht(ByVal parBericht As XElement) As XElement
		Dim lokFunctie As String = parBericht.Name.LocalName
		Dim lokAlgemeen As XElement = parBericht.Element("ALGEMENEGEGEVENS")
		If lokAlgemeen Is Nothing OrElse String.IsNullOrEmpty(mtdWaarde(parBericht, "RDCNUMMER")) Then Throw New clsBerichtFout(lokFunctie, "1001", "RDCNUMMER ontbreekt")
		If Not lokAlgemeen.Elements("WACHTWOORD").Any(Function(parW) parW.Value <> "") Then Throw New clsBerichtFout(lokFunctie, "1002", "WACHTWOORD ontbreekt")
		Select Case lokFunctie
			Case "AANVRAGENAUTOPAS"
				Dim lokKenteken As String = mtdWaarde(parBericht, "KENTEKEN")
				If String.IsNullOrEmpty(lokKenteken) Then Throw New clsBerichtFout(lokFunctie, "2001", "KENTEKEN ontbreekt")
				Dim lokStand As String = mtdWaarde(parBericht, "KILOMETERSTAND")
				If String.IsNullOrEmpty(lokStand) Then Throw New clsBerichtFout(lokFunctie, "2002", "KILOMETERSTAND ontbreekt")
				Dim lokOpslag As Dictionary(Of String, String) = mtdOpslag(lokKenteken)
				lokOpslag("Kilometerstand") = lokStand
				lokOpslag("Autopas") = "AP" & mtdVolgnummer()
				Return New XElement("AANVRAGENAUTOPASANTWOORD", parBericht.Attribute("RELEASENUMMER"), parBericht.Attribute("VERSIENUMMER"), parBericht.Attribute("DIENST"),
					New XElement("ALGEMENEGEGEVENS", lokAlgemeen.Element("RDCNUMMER"), lokAlgemeen.Element("REFERENTIE")),
					New XElement("MELDING", New XAttribute("MELDINGSNUMMER", "0"), New XElement("MELDINGTEXT", "Autopas " & lokOpslag("Autopas") & " aangevraagd voor " & lokKenteken & " met stand " & lokStand & If(mtdWaarde(parBericht, "NAAMTAV") <> "", " t.a.v. " & mtdWaarde(parBericht, "NAAMTAV"), "") & ", merk " & mtdWaarde(parBericht, "MERKCODE"))),
					New XElement("MELDING", New XAttribute("MELDINGSNUMMER", "9999"), New XElement("MELDINGTEXT", "")))
			Case Else
				Throw New clsBerichtFout(lokFunctie, "9000", "Onbekend bericht " & lokFunctie)
		End Select
	End Function

	Private Class clsBerichtFout
		Inherits Exception
		Public ReadOnly Property prpFunctie As String
		Public ReadOnly Property prpNummer As String
		Public Sub New(ByVal parFunctie As String, ByVal parNummer As String, ByVal parTekst As String)
			MyBase.New(parTekst)
			prpFunctie = parFunctie
			prpNummer = parNummer
		End Sub
	End Class

End Class
