' Stand-in for the vehicle-registry SOAP services (stubs/webservices): the RDC nsp services (EKI,
' NAP, OKR, ORX; VoertuigScan), document/literal bare in http://nsp.rdc.nl/RDC (VoertuigScan:
' .../voertuigscan, with a SoftwareSupplier header). Each request carries a wsse UsernameToken whose
' Created stamp is at most 30 seconds old, else the answer is a WSEC####E fault. The answer to
' operation X is the element XAntw in the request's namespace: what the request sent comes back,
' with what the registry adds (dates, transaction codes, its message in RDWMelding) and what it
' looks up per plate from what earlier requests stored (meldcode, chassis number, odometer readings,
' inspection expiry). A request that lacks what the operation needs gets the fault
' "999: System.Exception: <what is missing>" with the text in its detail.
Imports System.Globalization

Public Class clsRdcNsp
	Inherits clsSoapDienst

	Private Const conNs As String = "http://nsp.rdc.nl/RDC"
	Private Const conCommonNs As String = "http://nsp.rdc.nl/RDC/commontypes"
	Private Const conWsseNs As String = "http://schemas.xmlsoap.org/ws/2003/06/secext"
	Private Const conWsuNs As String = "http://schemas.xmlsoap.org/ws/2003/06/utility"

	Public Sub New(ByVal parHost As clsWebServices)
		MyBase.New(parHost)
	End Sub

	Public Overrides ReadOnly Property prpUrlNamen As String()
		Get
			Return {"RdcNap", "RdcOrx", "RdcOkrXml", "RdcEki", "RdcVtsXml"}
		End Get
	End Property

	Public Overrides Function mtdNeemtAan(ByVal parNamespace As String) As Boolean
		Return parNamespace.StartsWith(conNs, StringComparison.Ordinal)
	End Function

	Protected Overrides Function mtdFout(ByVal parTekst As String) As clsSoapFout
		Return New clsSoapFout("soap:Server", "999: System.Exception: " & parTekst, New XElement("RDWMelding", parTekst))
	End Function

	Public Overrides Function mtdAntwoord(ByVal parActie As String, ByVal parKop As XElement, ByVal parVraag As XElement) As XElement
		mtdBeveiligingControleren(parKop)
		Dim lokNs As XNamespace = parVraag.Name.Namespace
		Dim lokAntw As New XElement(lokNs + (parVraag.Name.LocalName & "Antw"), parVraag.Attributes, parVraag.Elements)
		Dim lokVandaag As String = Date.Today.ToString("yyyy-MM-dd")
		Dim lokNu As String = Date.UtcNow.ToString("HH:mm:ss")
		Dim lokMelding As String = "Verwerkt"
		Select Case parVraag.Name.LocalName
			Case "opvoerenMeldingGoedkeuringAPK", "opvoerenMeldingAfkeuringAPK"
				Dim lokOpslag As Dictionary(Of String, String) = mtdOpslag(mtdVerplicht(parVraag, "Kenteken"))
				lokOpslag("Meldcode") = mtdVerplicht(parVraag, "Meldcode")
				mtdVerplicht(parVraag, "PasnummerKeurmeester")
				mtdVerplicht(parVraag, "PincodeKeurmeester")
				If mtdWaarde(parVraag, "Tellerstand") IsNot Nothing Then mtdKilometerOpslaan(lokOpslag, mtdWaarde(parVraag, "Tellerstand"))
				lokOpslag("TransactiecodeErkenning") = "T" & mtdVolgnummer()
				' A pass report sets the next expiry a year on; a fail report keeps the one stored.
				If parVraag.Name.LocalName = "opvoerenMeldingGoedkeuringAPK" Then lokOpslag("VervaldatumKeuring") = Date.Today.AddYears(1).ToString("yyyy-MM-dd")
				lokAntw.SetElementValue(lokNs + "KwaliteitsklasseKeuringsinstantie", "N")
				lokAntw.SetElementValue(lokNs + "TransactiecodeErkenning", lokOpslag("TransactiecodeErkenning"))
				lokAntw.SetElementValue(lokNs + "MeldingsdatumKeuringsinstantie", lokVandaag)
				lokAntw.SetElementValue(lokNs + "MeldingstijdKeuringsinstantie", lokNu)
				lokAntw.SetElementValue(lokNs + "VervaldatumKeuring", mtdOf(lokOpslag, "VervaldatumKeuring", lokVandaag))
				lokMelding = If(parVraag.Name.LocalName = "opvoerenMeldingGoedkeuringAPK", "Goedkeuring", "Afkeuring") & " geregistreerd onder " & lokOpslag("TransactiecodeErkenning")
			Case "wijzigenPincode"
				mtdVerplicht(parVraag, "KlantnummerRDW")
				mtdVerplicht(parVraag, "WachtwoordActueel")
				mtdVerplicht(parVraag, "WachtwoordNieuw")
				lokAntw.Elements(lokNs + "WachtwoordActueel").Remove()
				lokMelding = "Pincode gewijzigd"
			Case "bevestigenSteekproef"
				Dim lokOpslag As Dictionary(Of String, String) = mtdOpslag(mtdVerplicht(parVraag, "Kenteken"))
				Dim lokCode As String = mtdVerplicht(parVraag, "TransactiecodeErkenning")
				lokAntw.SetElementValue(lokNs + "SteekproefBevestigd", XmlConvert(lokCode = mtdOf(lokOpslag, "TransactiecodeErkenning", lokCode)))
				lokMelding = "Steekproef bevestigd"
			Case "opvragenTechnischeGegevensTbvKeuringsinstantie"
				Dim lokOpslag As Dictionary(Of String, String) = mtdOpslag(mtdVerplicht(parVraag, "Kenteken"))
				mtdVerplicht(parVraag, "Meldcode")
				lokAntw.SetElementValue(lokNs + "Chassisnummer", mtdOf(lokOpslag, "Chassisnummer", ""))
				lokAntw.SetElementValue(lokNs + "VoertuigsoortRDW", "P")
				lokAntw.SetElementValue(lokNs + "Brandstofcode", "B")
				lokAntw.SetElementValue(lokNs + "VervaldatumKeuring", mtdOf(lokOpslag, "VervaldatumKeuring", lokVandaag))
				lokAntw.Add(New XElement(lokNs + "UitgebreideVoertuigGegevens",
					New XElement(lokNs + "EegVoertuigCategorie", "M1"),
					New XElement(lokNs + "Cilinders", "4"),
					New XElement(lokNs + "MassaLeegVoertuig", "1100"),
					New XElement(lokNs + "MassaBedrijfsklaar", "1200"),
					New XElement(lokNs + "MaximumMassaVoertuigTechnisch", "1650")),
					New XElement(lokNs + "ToegevoegdObject", New XElement(lokNs + "ClassificatieToegevoegdObject", "G2")))
				lokMelding = "Gegevens van " & mtdWaarde(parVraag, "Kenteken")
			Case "opvragenAPKrapport"
				Dim lokOpslag As Dictionary(Of String, String) = mtdOpslag(mtdVerplicht(parVraag, "Kenteken"))
				Dim lokCode As String = mtdVerplicht(parVraag, "TransactiecodeErkenning")
				lokAntw.SetElementValue(lokNs + "MeldingsdatumKeuringsinstantie", lokVandaag)
				lokAntw.SetElementValue(lokNs + "MeldingstijdKeuringsinstantie", lokNu)
				lokAntw.SetElementValue(lokNs + "APKrapport", Convert.ToBase64String(mtdPdf("Keuringsrapport " & mtdWaarde(parVraag, "Kenteken") & " transactie " & lokCode & " vervaldatum " & mtdOf(lokOpslag, "VervaldatumKeuring", "onbekend"))))
				lokMelding = "Rapport van " & lokCode
			Case "opvoerenKilometerstand"
				Dim lokOpslag As Dictionary(Of String, String) = mtdOpslag(mtdVerplicht(parVraag, "Kenteken"))
				Dim lokStand As String = mtdVerplicht(parVraag, "Kilometerstand")
				' The return code: F02 for a reading of zero or less (not registered), I02 for a trend break, else F00.
				Dim lokCode As String = "F02"
				Dim lokTrendbreuk As Boolean = False
				If Val(lokStand) > 0 Then
					lokTrendbreuk = mtdKilometerOpslaan(lokOpslag, lokStand)
					lokCode = If(lokTrendbreuk, "I02", "F00")
				End If
				Dim lokVoertuig As New XElement(lokNs + "Voertuig", New XElement(lokNs + "Tellersoort", Math.Min(7, Math.Max(5, lokStand.Length))))
				If lokOpslag.ContainsKey("VervaldatumKeuring") Then lokVoertuig.AddFirst(New XElement(lokNs + "DatumVervalAPK", lokOpslag("VervaldatumKeuring")))
				lokAntw.Add(lokVoertuig)
				lokAntw.Add(New XElement(lokNs + "InvoerKilometerRegistratie", New XElement(lokNs + "KilometerStand", mtdWaarde(parVraag, "Kilometerstand")),
					New XElement(lokNs + "DatumMutatie", lokVandaag), New XElement(lokNs + "Tellervervanging", "false")))
				lokAntw.Add(New XElement(lokNs + "ReturnCode", lokCode), New XElement(lokNs + "Trendbreuk", XmlConvert(lokTrendbreuk)),
					New XElement(lokNs + "KilometerRegistraties", From lokRegel In mtdOf(lokOpslag, "Kilometers", "").Split({";"c}, StringSplitOptions.RemoveEmptyEntries) Select
						New XElement(lokNs + "KilometerRegistratie", New XElement(lokNs + "KilometerStand", lokRegel.Split("|"c)(1)),
							New XElement(lokNs + "DatumMutatie", lokRegel.Split("|"c)(0)), New XElement(lokNs + "Tellervervanging", "false"))))
				If mtdWaarde(parVraag, "AanvragenEPas") = "true" Then lokAntw.Add(New XElement(lokNs + "EPasNummer", "EP" & mtdVolgnummer()))
			Case "opvoerenTellerstandOnderhoud"
				Dim lokOpslag As Dictionary(Of String, String) = mtdOpslag(mtdVerplicht(parVraag, "Kenteken"))
				mtdVerplicht(parVraag, "RDWBedrijfsnummer")
				If mtdWaarde(parVraag, "GeenTeller") Is Nothing Then mtdKilometerOpslaan(lokOpslag, mtdVerplicht(parVraag, "Tellerstand"))
				lokAntw.Add(New XElement(lokNs + "RegistratiedatumTellerstand", lokVandaag), New XElement(lokNs + "RegistratietijdTellerstand", lokNu))
				lokMelding = "Tellerstand geregistreerd"
			Case "aanvragenAutodemontage", "opnemenInBedrijfsvoorraad", "aanvragenExportKenteken"
				Dim lokOpslag As Dictionary(Of String, String) = mtdOpslag(mtdVerplicht(parVraag, "Kenteken"))
				mtdVerplicht(parVraag, "RDWBedrijfsnummer")
				If mtdWaarde(parVraag, "Chassisnummer") <> "" Then lokOpslag("Chassisnummer") = mtdWaarde(parVraag, "Chassisnummer")
				If mtdWaarde(parVraag, "Meldcode") <> "" Then lokOpslag("Meldcode") = mtdWaarde(parVraag, "Meldcode")
				If lokOpslag.ContainsKey("Meldcode") Then lokAntw.SetElementValue(lokNs + "Meldcode", lokOpslag("Meldcode"))
				If mtdWaarde(parVraag, "Tellerstand") IsNot Nothing Then mtdKilometerOpslaan(lokOpslag, mtdWaarde(parVraag, "Tellerstand"))
				Dim lokTransactie As String = "B" & mtdVolgnummer()
				Select Case parVraag.Name.LocalName
					Case "aanvragenAutodemontage"
						lokOpslag("Status") = "Gedemonteerd"
					Case "opnemenInBedrijfsvoorraad"
						lokOpslag("Status") = "Bedrijfsvoorraad"
						' The check letter of the registration card: one letter computed from the plate.
						lokAntw.SetElementValue(lokNs + "ControleLetterKb", ChrW(AscW("A"c) + Math.Abs(mtdWaarde(parVraag, "Kenteken").GetHashCode Mod 26)))
						lokAntw.SetElementValue(lokNs + "RDWVoertuigStatusTekst", lokOpslag("Status"))
					Case Else
						mtdVerplicht(parVraag, "NaamExporteur")
						lokOpslag("Status") = "Export"
						' The export plate the registry hands out: the plate with the export series prefix.
						lokOpslag("ExportKenteken") = "EX-" & mtdWaarde(parVraag, "Kenteken").Replace("-", "").ToUpperInvariant
						lokAntw.SetElementValue(lokNs + "ExportKenteken", lokOpslag("ExportKenteken"))
						lokAntw.Add(New XElement(lokNs + "Voertuig", New XElement(lokNs + "Chassisnummer", mtdOf(lokOpslag, "Chassisnummer", "")),
							New XElement(lokNs + "RDWVoertuigStatusBeginDatum", lokVandaag), New XElement(lokNs + "RDWVoertuigStatusBeginTijd", lokNu),
							New XElement(lokNs + "RDWVoertuigStatus", lokOpslag("Status")),
							New XElement(lokNs + "TransactiecodeExport", lokTransactie)))
				End Select
				If parVraag.Name.LocalName <> "aanvragenExportKenteken" Then
					lokAntw.Add(New XElement(lokNs + "Aansprakelijkheid", New XElement(lokNs + "RegistratiedatumAansprakelijkheid", lokVandaag),
						New XElement(lokNs + "RegistratietijdAansprakelijkheid", lokNu), New XElement(lokNs + "TransactieBedrijfsvoorraad", lokTransactie)))
				End If
				lokMelding = lokOpslag("Status") & " geregistreerd onder " & lokTransactie
			Case "opvragenVoertuigscanMSI"
				Return mtdVoertuigscan(parKop, parVraag, lokAntw)
			Case Else
				Throw mtdFout("Onbekende operatie " & parVraag.Name.LocalName)
		End Select
		lokAntw.SetElementValue(lokNs + "RDWMelding", lokMelding)
		Return lokAntw
	End Function

	''' <summary>The UsernameToken must name a user and be created within the last 30 seconds.</summary>
	Private Sub mtdBeveiligingControleren(ByVal parKop As XElement)
		Dim lokToken As XElement = If(parKop Is Nothing, Nothing, parKop.Descendants(XName.Get("UsernameToken", conWsseNs)).FirstOrDefault)
		If lokToken Is Nothing OrElse lokToken.Element(XName.Get("Username", conWsseNs)) Is Nothing OrElse lokToken.Element(XName.Get("Username", conWsseNs)).Value = "" Then
			Throw New clsSoapFout("soap:Server", "WSEC5075E: No UsernameToken with a user name in the Security header")
		End If
		Dim lokCreated As Date
		Dim lokStempel As XElement = lokToken.Element(XName.Get("Created", conWsuNs))
		If lokStempel Is Nothing OrElse Not Date.TryParse(lokStempel.Value, CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal Or DateTimeStyles.AssumeUniversal, lokCreated) _
			OrElse Math.Abs((Date.UtcNow - lokCreated).TotalSeconds) > 30 Then
			Throw New clsSoapFout("soap:Server", "WSEC4000E: Creation time exceeds advised maximum of 30 seconds")
		End If
	End Sub

	''' <summary>Adds a reading to the plate's history ("date|km;..."); True when it is lower than the last one.</summary>
	Private Shared Function mtdKilometerOpslaan(ByVal parOpslag As Dictionary(Of String, String), ByVal parStand As String) As Boolean
		Dim lokVorige As Long = CLng(Val(mtdOf(parOpslag, "Kilometerstand", "0")))
		parOpslag("Kilometerstand") = parStand
		parOpslag("Kilometers") = If(parOpslag.ContainsKey("Kilometers"), parOpslag("Kilometers") & ";", "") & Date.Today.ToString("yyyy-MM-dd") & "|" & parStand
		Return CLng(Val(parStand)) < lokVorige
	End Function

	Private Shared Function XmlConvert(ByVal parWaarde As Boolean) As String
		Return If(parWaarde, "true", "false")
	End Function

	''' <summary>The vehicle scan: status OK with the blocks asked for that the registry holds for the plate, or status Fout
	''' with the fault list when the query names no plate. The SoftwareSupplier header is required.</summary>
	Private Function mtdVoertuigscan(ByVal parKop As XElement, ByVal parVraag As XElement, ByVal parAntw As XElement) As XElement
		If parKop Is Nothing OrElse Not parKop.Elements.Any(Function(parE) parE.Name.LocalName = "SoftwareSupplier") Then Throw mtdFout("SoftwareSupplier ontbreekt")
		Dim lokNs As XNamespace = parVraag.Name.Namespace
		Dim lokCommon As XNamespace = conCommonNs
		Dim lokKenteken As String = mtdWaarde(parVraag, "Kenteken")
		If String.IsNullOrEmpty(lokKenteken) Then
			parAntw.AddFirst(New XElement(lokNs + "Berichtstatus", New XElement(lokCommon + "ServiceStatus", "Fout"),
				New XElement(lokCommon + "Foutlijst", New XElement(lokCommon + "Foutmelding", "Kenteken ontbreekt"), New XElement(lokCommon + "Foutcode", "1"), New XElement(lokCommon + "Foutstatus", "Fataal"))))
			Return parAntw
		End If
		Dim lokOpslag As Dictionary(Of String, String) = mtdOpslag(lokKenteken)
		parAntw.AddFirst(New XElement(lokNs + "Berichtstatus", New XElement(lokCommon + "ServiceStatus", "OK")))
		' The plate and chassis number always; the blocks the query asks for (Gegevens) as far as the register holds them.
		Dim lokGevraagd As XElement = parVraag.Descendants(lokNs + "Gegevens").FirstOrDefault
		Dim lokGegevens As New XElement(lokNs + "Kentekengegevens", New XElement(lokNs + "Kenteken", lokKenteken), New XElement(lokNs + "Chassisnummer", mtdOf(lokOpslag, "Chassisnummer", "")))
		If lokGevraagd IsNot Nothing AndAlso lokGevraagd.Element(lokNs + "Voertuiggegevens") IsNot Nothing Then
			lokGegevens.Add(New XElement(lokNs + "Voertuiggegevens", New XElement(lokNs + "Meldcode", mtdOf(lokOpslag, "Meldcode", mtdWaarde(parVraag, "Meldcode")))))
		End If
		If lokGevraagd IsNot Nothing AndAlso lokGevraagd.Element(lokNs + "Registratiegegevens") IsNot Nothing AndAlso lokOpslag.ContainsKey("VervaldatumKeuring") Then
			lokGegevens.Add(New XElement(lokNs + "Registratiegegevens", New XElement(lokNs + "APKVervaldatum", lokOpslag("VervaldatumKeuring"))))
		End If
		parAntw.Add(New XElement(lokNs + "Voertuigscan", lokGegevens))
		Return parAntw
	End Function

	''' <summary>A one-page PDF holding parTekst.</summary>
	Private Shared Function mtdPdf(ByVal parTekst As String) As Byte()
		Dim lokInhoud As String = "BT /F1 12 Tf 50 750 Td (" & parTekst.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj ET"
		Dim lokObjecten As String() = {
			"<< /Type /Catalog /Pages 2 0 R >>",
			"<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
			"<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Contents 4 0 R /Resources << /Font << /F1 5 0 R >> >> >>",
			"<< /Length " & lokInhoud.Length & " >>" & vbLf & "stream" & vbLf & lokInhoud & vbLf & "endstream",
			"<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>"}
		Dim lokPdf As New Text.StringBuilder("%PDF-1.4" & vbLf)
		Dim lokPosities As New List(Of Integer)
		For lokIndex As Integer = 0 To lokObjecten.Length - 1
			lokPosities.Add(lokPdf.Length)
			lokPdf.Append(lokIndex + 1 & " 0 obj" & vbLf & lokObjecten(lokIndex) & vbLf & "endobj" & vbLf)
		Next
		Dim lokXref As Integer = lokPdf.Length
		lokPdf.Append("xref" & vbLf & "0 " & lokObjecten.Length + 1 & vbLf & "0000000000 65535 f " & vbLf)
		For Each lokPositie As Integer In lokPosities
			lokPdf.Append(lokPositie.ToString("0000000000") & " 00000 n " & vbLf)
		Next
		lokPdf.Append("trailer" & vbLf & "<< /Size " & lokObjecten.Length + 1 & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & lokXref & vbLf & "%%EOF" & vbLf)
		Return Text.Encoding.ASCII.GetBytes(lokPdf.ToString)
	End Function

End Class
