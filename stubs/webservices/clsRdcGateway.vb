' Stand-in for the vehicle-registry SOAP services (stubs/webservices): the old RDC gateway
' (urn:apkserver, urn:wwserver, urn:tviserver), document/literal wrapped, SOAPAction like
' urn:apkserver#meldenApk. The request <op><Vraag><X>...</X></Vraag></op> gets the answer
' <opResponse><XANTWOORD>...</XANTWOORD></opResponse>: the RDC number and reference, plate, meldcode
' and counts sent come back, with what the gateway adds (date, time, transaction code, expiry,
' message). A request without RDC number and first password, or without what the operation needs,
' gets a fault whose faultstring is the gateway's error number and whose detail is its text.
Public Class clsRdcGateway
	Inherits clsSoapDienst

	Public Sub New(ByVal parHost As clsWebServices)
		MyBase.New(parHost)
	End Sub

	Public Overrides ReadOnly Property prpUrlNamen As String()
		Get
			Return {"RdcApk", "RdcWw", "RdcTvi"}
		End Get
	End Property

	Public Overrides Function mtdNeemtAan(ByVal parNamespace As String) As Boolean
		Return parNamespace = "urn:apkserver" OrElse parNamespace = "urn:wwserver" OrElse parNamespace = "urn:tviserver"
	End Function

	Protected Overrides Function mtdFout(ByVal parTekst As String) As clsSoapFout
		Return New clsSoapFout("soap:Client", "101", New XElement("MELDINGTEXT", parTekst))
	End Function

	Public Overrides Function mtdAntwoord(ByVal parActie As String, ByVal parKop As XElement, ByVal parVraag As XElement) As XElement
		Dim lokNs As XNamespace = parVraag.Name.Namespace
		Dim lokVraag As XElement = parVraag.Elements.Elements.FirstOrDefault
		If lokVraag Is Nothing Then Throw mtdFout("Vraag ontbreekt")
		mtdVerplicht(lokVraag, "RDCNUMMER")
		mtdVerplicht(lokVraag, "WACHTWOORD1")
		Dim lokAntw As New XElement(lokNs + (lokVraag.Name.LocalName & "ANTWOORD"),
			New XElement(lokNs + "ALGEMENEGEGEVENS", New XElement(lokNs + "RDCNUMMER", mtdWaarde(lokVraag, "RDCNUMMER")), New XElement(lokNs + "REFERENTIE", mtdWaarde(lokVraag, "REFERENTIE"))))
		Dim lokMelding As String
		Select Case parVraag.Name.LocalName
			Case "meldenApk"
				Dim lokOpslag As Dictionary(Of String, String) = mtdOpslag(mtdVerplicht(lokVraag, "KENTEKEN"))
				lokOpslag("Meldcode") = mtdVerplicht(lokVraag, "MELDCODE")
				If Val(mtdVerplicht(lokVraag, "PASNUMMERKEURMEESTER")) = 0 Then Throw mtdFout("PASNUMMERKEURMEESTER ontbreekt")
				mtdVerplicht(lokVraag, "PINCODEKEURMEESTER")
				lokOpslag("TransactiecodeErkenning") = "T" & mtdVolgnummer()
				If mtdWaarde(lokVraag, "BEVESTIGINGMELDING") = "J" Then lokOpslag("VervaldatumKeuring") = Date.Today.AddYears(1).ToString("yyyy-MM-dd")
				For Each lokNaam As String In {"KENTEKEN", "PASNUMMERKEURMEESTER", "MELDCODE", "KILOMETERSTAND"}
					lokAntw.Add(New XElement(lokNs + lokNaam, mtdWaarde(lokVraag, lokNaam)))
				Next
				lokAntw.Add(New XElement(lokNs + "DATUMMELDING", Date.Today.ToString("yyyy-MM-dd")), New XElement(lokNs + "TIJDMELDING", Date.Now.ToString("HH:mm:ss")),
					New XElement(lokNs + "TRANSACTIECODERDW", lokOpslag("TransactiecodeErkenning")),
					New XElement(lokNs + "VERVALDATUMKEURING", mtdOf(lokOpslag, "VervaldatumKeuring", "")),
					New XElement(lokNs + "SOORTERKENNING", "AL"), New XElement(lokNs + "STEEKPROEF", "N"))
				' The numbered slots sent (ADVIESCODE1..5, AFKEURCODE1..12, ...) come back as lists of the slots that hold a value.
				For Each lokNaam As String In {"ADVIESCODE", "AFKEURCODE", "AFKEURAANTAL", "REPARATIECODE", "REPARATIEAANTAL"}
					Dim lokNaamLokaal As String = lokNaam
					lokAntw.Add(New XElement(lokNs + lokNaam, From lokSlot In lokVraag.Elements
															  Where lokSlot.Name.LocalName Like lokNaamLokaal & "#*" AndAlso lokSlot.Value <> "" AndAlso lokSlot.Value <> "0"
															  Select New XElement(lokNs + "item", New XElement(lokNs + "item", New XElement(lokNs + lokNaamLokaal, lokSlot.Value)))))
				Next
				lokMelding = "APK gemeld onder " & lokOpslag("TransactiecodeErkenning")
				lokAntw.Add(New XElement(lokNs + "KORTEMELDINGRDW", lokMelding))
			Case "raadplegenRoetgegevens"
				Dim lokKenteken As String = mtdVerplicht(lokVraag, "KENTEKEN")
				Dim lokVolgnummer As String = mtdWaarde(lokVraag, "VOLGNUMMERLAATSTEMOTOR")
				lokAntw.Add(New XElement(lokNs + "KENTEKEN", lokKenteken), New XElement(lokNs + "VOLGNUMMERLAATSTEMOTOR", lokVolgnummer),
					New XElement(lokNs + "TRANSACTIECODERDW", "R" & mtdVolgnummer()),
					New XElement(lokNs + "MOTORGEGEVENS", New XElement(lokNs + "item", New XElement(lokNs + "VOLGNUMMERMOTOR", If(lokVolgnummer, "1")),
						New XElement(lokNs + "MOTORCODE", mtdOf(mtdOpslag(lokKenteken), "Motorcode", "")))))
				lokMelding = "Roetgegevens van " & lokKenteken
			Case "WijzigenWachtwoord", "wijzigenWachtwoord"
				mtdVerplicht(lokVraag, "WACHTWOORDNIEUW")
				If mtdWaarde(lokVraag, "WACHTWOORDNIEUW") = mtdWaarde(lokVraag, "WACHTWOORD1") Then Throw mtdFout("Nieuw wachtwoord gelijk aan het oude")
				lokAntw.Add(New XElement(lokNs + "MELDING", New XElement(lokNs + "MELDINGSNUMMER", "0"), New XElement(lokNs + "MELDINGTEXT", "Wachtwoord gewijzigd")),
					New XElement(lokNs + "EINDDATUMWACHTWOORD", Date.Today.AddDays(90).ToString("yyyy-MM-dd")))
				Return New XElement(lokNs + "WijzigenWachtwoordResponse", lokAntw)
			Case Else
				Throw mtdFout("Onbekende operatie " & parVraag.Name.LocalName)
		End Select
		lokAntw.Add(New XElement(lokNs + "MELDING", New XElement(lokNs + "MELDINGTEXT", lokMelding)))
		Return New XElement(lokNs + (parVraag.Name.LocalName & "Response"), lokAntw)
	End Function

End Class
