''' <summary>
''' Stand-in for the VWE xmlMode web services (apk, nap, orad, orb, oreh, rv, tvi, okr) that the VWE
''' jobs of 012 call: SOAP 1.1, document/literal wrapped, namespace http://www.xmlMode.net/&lt;service&gt;/.
''' Each answer is computed from the request: the client block comes back as sent, loginresult says
''' whether the end user is known (code 0) or not, and the job's data is what was sent plus what this
''' stand-in keeps of the vehicles (its small register, learning from every request) and of the
''' odometer readings and inspector PIN codes it was given.
''' </summary>
Public Module modVweDiensten

#Region "Verzoek en antwoord"

	Public Const conVweNamespaceBegin As String = "http://www.xmlMode.net/"
	''' <summary>The service namespace of the request being answered.</summary>
	Private varNs As XNamespace
	Private varTransactieNummer As Long = 1000

	''' <summary>The body's answer (&lt;op&gt;Response) to the VWE request parVraag (&lt;op&gt; in http://www.xmlMode.net/&lt;service&gt;/);
	''' an operation that no job calls is a SOAP fault. The host calls it one request at a time.</summary>
	Public Function mtdVweAntwoord(ByVal parVraag As XElement) As XElement
		Dim lokIn As XElement = parVraag.Elements.FirstOrDefault
		varNs = parVraag.Name.Namespace
		Dim lokUit As XElement = If(lokIn Is Nothing, Nothing, mtdAntwoordMaak(parVraag.Name.LocalName.ToLowerInvariant, lokIn))
		If lokUit Is Nothing Then Throw New clsSoapFout("soap:Client", "Onbekende bewerking: " & parVraag.Name.ToString)
		Return New XElement(parVraag.Name.Namespace + (parVraag.Name.LocalName & "Response"), lokUit)
	End Function

	''' <summary>The xml_out_* element for one request, or Nothing for an unknown operation.</summary>
	Private Function mtdAntwoordMaak(ByVal parBewerking As String, ByVal parIn As XElement) As XElement
		Dim lokDienst As String = varNs.NamespaceName.Substring(conVweNamespaceBegin.Length).Trim("/"c).ToLowerInvariant
		Dim lokUit As New XElement(varNs + mtdUitNaam(parBewerking, parIn.Name.LocalName))
		Dim lokClient As XElement = parIn.Element(varNs + "client")
		If lokClient IsNot Nothing Then lokUit.Add(New XElement(lokClient))

		' The end user must be known: a user name and a password, or an EasyKey code.
		Dim lokGebruiker As XElement = If(lokClient Is Nothing, Nothing, lokClient.Element(varNs + "authenticatie"))
		If lokGebruiker IsNot Nothing Then lokGebruiker = lokGebruiker.Element(varNs + "eindgebruiker")
		Dim lokEasyKey As String = mtdTekst(lokGebruiker, "easykeycode")
		If lokEasyKey = "" AndAlso mtdTekst(lokGebruiker, "inlognaam") = "" Then
			lokUit.Add(mtdLoginResult(101, "Inloggen mislukt: geen gebruikersnaam opgegeven."))
			Return lokUit
		ElseIf lokEasyKey = "" AndAlso mtdTekst(lokGebruiker, "wachtwoord") = "" Then
			lokUit.Add(mtdLoginResult(102, "Inloggen mislukt: geen wachtwoord opgegeven."))
			Return lokUit
		End If
		lokUit.Add(mtdLoginResult(0, "Ingelogd als " & If(lokEasyKey <> "", "EasyKey " & lokEasyKey, mtdTekst(lokGebruiker, "inlognaam"))))
		lokUit.Add(mtdE("nieuwsberichten", mtdE("nieuwsbericht", mtdE("kop", "xmlMode " & lokDienst), mtdE("bericht", "Verzoek " & parBewerking & " ontvangen op " & Now.ToString("dd-MM-yyyy HH:mm:ss") & "."))))

		Select Case lokDienst & "/" & parBewerking
			Case "apk/versturenv3"
				Return mtdApkVersturen(parIn, lokUit)
			Case "apk/steekproefgeziennieuw"
				Return mtdApkSteekproef(parIn, lokUit)
			Case "apk/opvragengebreken"
				Return mtdApkGebreken(parIn, lokUit)
			Case "apk/wijzigkmpincode"
				Return mtdApkPincode(parIn, lokUit)
			Case "apk/opvragenkeuringsrapport"
				Return mtdApkKeuringsrapport(parIn, lokUit)
			Case "nap/aanvragenpas"
				Return mtdNapAanvragenPas(parIn, lokUit)
			Case "nap/opvoerenkmstand"
				Return mtdNapOpvoeren(parIn, lokUit)
			Case "orad/versturenv2", "orb/versturenv2", "oreh/versturenv2"
				Return mtdOrxVersturen(parIn, lokUit, lokDienst)
			Case "rv/versturennieuw"
				Return mtdRvVersturen(parIn, lokUit)
			Case "tvi/gettviextended"
				Return mtdTvi(parIn, lokUit)
			Case "okr/registrerentellerstand"
				Return mtdOkrRegistreren(parIn, lokUit)
		End Select
		Return Nothing
	End Function

	''' <summary>xml_in_x gives xml_out_x, x_in gives x_out, request gives response; TVI answers xml_out_extended.</summary>
	Private Function mtdUitNaam(ByVal parBewerking As String, ByVal parInNaam As String) As String
		If parBewerking = "gettviextended" Then Return "xml_out_extended"
		If parInNaam = "request" Then Return "response"
		If parInNaam.StartsWith("xml_in") Then Return "xml_out" & parInNaam.Substring(6)
		If parInNaam.EndsWith("_in") Then Return parInNaam.Substring(0, parInNaam.Length - 3) & "_out"
		Return parInNaam & "_out"
	End Function

#End Region

#Region "APK"

	Private Function mtdApkVersturen(ByVal parIn As XElement, ByVal parUit As XElement) As XElement
		Dim lokVoertuig As XElement = parIn.Element(varNs + "voertuig")
		Dim lokApk As XElement = parIn.Element(varNs + "apk")
		Dim lokKenteken As String = mtdTekst(lokVoertuig, "kenteken")
		mtdVoertuigLeer(lokVoertuig)
		Dim lokGoedgekeurd As Boolean = (mtdTekst(lokApk, "goedgekeurd") = "true")
		Dim lokFout As String = ""
		If lokKenteken = "" Then
			lokFout = "Geen kenteken opgegeven."
		ElseIf mtdTekst(lokApk, "keurmeesterpasnummer") = "" Then
			lokFout = "Geen keurmeesterpasnummer opgegeven."
		ElseIf Not mtdPincodeGoed(mtdTekst(lokApk, "keurmeesterpasnummer"), mtdTekst(lokApk, "keurmeesterpincode")) Then
			lokFout = "Pincode van de keurmeester onjuist."
		End If
		If lokFout = "" AndAlso lokGoedgekeurd Then mtdVoertuigZet(lokKenteken, "vervaldatumapk", Today.AddYears(1).ToString("yyyy-MM-dd"))
		Dim lokTransactie As XElement = mtdTransactie(lokKenteken, lokFout, If(lokGoedgekeurd, "APK goedgekeurd afgemeld.", "APK afgekeurd afgemeld."), If(lokGoedgekeurd AndAlso lokFout = "", Today.AddYears(1), Nothing))
		parUit.Add(lokTransactie)
		parUit.Add(mtdE("transactietype", "APK"))
		If lokVoertuig IsNot Nothing Then parUit.Add(New XElement(lokVoertuig))
		If lokApk IsNot Nothing Then parUit.Add(New XElement(lokApk))
		If lokFout = "" AndAlso lokApk IsNot Nothing Then varMeldingen(mtdTekst(lokTransactie, "referentieidhen")) = New XElement(lokApk)
		Return parUit
	End Function

	''' <summary>The APK reports this stand-in registered, by their reference; a spot check gives its report back.</summary>
	Private ReadOnly varMeldingen As New Dictionary(Of String, XElement)

	Private Function mtdApkSteekproef(ByVal parIn As XElement, ByVal parUit As XElement) As XElement
		Dim lokOpvraging As XElement = parIn.Element(varNs + "transactieopvraging")
		Dim lokKenteken As String = mtdTekst(lokOpvraging, "kenteken")
		Dim lokReferentie As String = mtdTekst(lokOpvraging, "referentieidhen")
		Dim lokFout As String = If(varMeldingen.ContainsKey(lokReferentie), "", "Geen APK-melding met referentie " & lokReferentie & ".")
		Dim lokTransactie As XElement = mtdTransactie(lokKenteken, lokFout, "Steekproef gezien.", Nothing)
		If lokFout = "" Then lokTransactie.Element(varNs + "referentieidhen").Value = lokReferentie

		parUit.Add(lokTransactie)
		parUit.Add(mtdE("transactietype", "STEEKPROEF"))
		Dim lokVoertuig As XElement = mtdVoertuig(lokKenteken, "voertuig", "kenteken", "meldcode", "merk", "modeltype", "chassisnummer")
		Dim lokStand As String = mtdVoertuigWaarde(lokKenteken, "tellerstand")
		If lokStand <> "" Then lokVoertuig.Add(mtdE("kilometerstand", lokStand))
		parUit.Add(lokVoertuig)
		If lokFout = "" Then parUit.Add(New XElement(varMeldingen(lokReferentie)))
		Return parUit
	End Function

	''' <summary>The defects of the APK list (code, description, date from which it holds); the request asks for those
	''' changed on or after its date.</summary>
	Private ReadOnly varGebreken As String() = {"2020-01-01|AC1|Profieldiepte band minder dan 2,5 mm", "2020-01-01|AC2|Lekkage schokdemper", "2020-01-01|AC3|Geroest deel, geen constructiedeel", _
		"2021-07-01|AC4|Speling in stuurinrichting door slijtage", "2021-07-01|AC5|Slijtage mechanische delen", "2022-01-01|RA1|Airbag of gordel niet in orde", "2023-01-01|505|Remwerking bedrijfsrem onvoldoende"}

	Private Function mtdApkGebreken(ByVal parIn As XElement, ByVal parUit As XElement) As XElement
		Dim lokVanaf As Date = Date.MinValue
		Dim lokDatum As String = mtdTekst(parIn.Element(varNs + "gebrekengegevens"), "datumopvraging")
		If lokDatum <> "" Then lokVanaf = Xml.XmlConvert.ToDateTime(lokDatum, Xml.XmlDateTimeSerializationMode.Unspecified).Date
		parUit.Add(mtdE("opvragengebrekenresult", mtdE("transactieok", "true")))
		Dim lokLijst As XElement = mtdE("gebreken")
		For Each lokGebrek As String In varGebreken
			Dim lokDelen() As String = lokGebrek.Split("|"c)
			If Date.ParseExact(lokDelen(0), "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture) >= lokVanaf Then lokLijst.Add(mtdE("gebrek", mtdE("code", lokDelen(1)), mtdE("omschrijving", lokDelen(2))))
		Next
		parUit.Add(lokLijst)
		Return parUit
	End Function

	''' <summary>The PIN code of each inspector pass that this stand-in was told.</summary>
	Private ReadOnly varPincodes As New Dictionary(Of String, String)

	Private Function mtdPincodeGoed(ByVal parPas As String, ByVal parPincode As String) As Boolean
		Return Not varPincodes.ContainsKey(parPas) OrElse varPincodes(parPas) = parPincode
	End Function

	Private Function mtdApkPincode(ByVal parIn As XElement, ByVal parUit As XElement) As XElement
		Dim lokWijzig As XElement = parIn.Element(varNs + "wijzigkmpincode")
		Dim lokPas As String = mtdTekst(lokWijzig, "keurmeesterpasnummer")
		Dim lokNieuw As String = mtdTekst(lokWijzig, "keurmeesterpincodenieuw")
		Dim lokFout As String = ""
		If lokPas = "" Then
			lokFout = "Geen keurmeesterpasnummer opgegeven."
		ElseIf Not mtdPincodeGoed(lokPas, mtdTekst(lokWijzig, "keurmeesterpincode")) Then
			lokFout = "Huidige pincode onjuist."
		ElseIf Not Text.RegularExpressions.Regex.IsMatch(lokNieuw, "^[0-9]{4,6}$") Then
			lokFout = "De nieuwe pincode moet uit 4 tot 6 cijfers bestaan."
		ElseIf lokNieuw = mtdTekst(lokWijzig, "keurmeesterpincode") Then
			lokFout = "De nieuwe pincode is gelijk aan de huidige."
		Else
			varPincodes(lokPas) = lokNieuw
		End If
		parUit.Add(mtdTransactie("", lokFout, "Pincode gewijzigd.", Nothing))
		If lokWijzig IsNot Nothing Then parUit.Add(New XElement(lokWijzig))
		parUit.Add(mtdE("wijzigkmpincoderesult", mtdE("transactieok", If(lokFout = "", "true", "false")), mtdE("foutomschrijving", lokFout)))
		Return parUit
	End Function

	Private Function mtdApkKeuringsrapport(ByVal parIn As XElement, ByVal parUit As XElement) As XElement
		Dim lokVraag As XElement = parIn.Element(varNs + "opvragenkeuringsrapport")
		Dim lokKenteken As String = mtdTekst(lokVraag, "kenteken")
		Dim lokReferentie As String = mtdTekst(lokVraag, "referentieidhen")
		If lokKenteken = "" OrElse lokReferentie = "" Then
			parUit.Add(mtdE("opvragenkeuringsrapportresult", mtdE("transactieok", "false"), mtdE("foutomschrijving", "Kenteken en referentie zijn verplicht.")))
			Return parUit
		End If
		parUit.Add(mtdE("opvragenkeuringsrapportresult", mtdE("transactieok", "true"), mtdE("foutomschrijving", "")))
		parUit.Add(mtdE("pdfkeuringsrapport", Convert.ToBase64String(mtdPdf("Keuringsrapport APK " & lokKenteken & " referentie " & lokReferentie & " merk " & mtdVoertuigWaarde(lokKenteken, "merk")))))
		Return parUit
	End Function

	''' <summary>A one-page PDF holding one line of text.</summary>
	Private Function mtdPdf(ByVal parRegel As String) As Byte()
		Dim lokTekst As String = parRegel.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")
		Dim lokStroom As String = "BT /F1 12 Tf 50 780 Td (" & lokTekst & ") Tj ET"
		Dim lokObjecten As String() = {"<< /Type /Catalog /Pages 2 0 R >>", "<< /Type /Pages /Kids [3 0 R] /Count 1 >>", _
			"<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Contents 4 0 R /Resources << /Font << /F1 5 0 R >> >> >>", _
			"<< /Length " & lokStroom.Length & " >>" & vbLf & "stream" & vbLf & lokStroom & vbLf & "endstream", "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>"}
		Dim lokPdf As New Text.StringBuilder("%PDF-1.4" & vbLf)
		Dim lokXref As New Text.StringBuilder("xref" & vbLf & "0 " & (lokObjecten.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
		For lokIndex As Integer = 0 To lokObjecten.Length - 1
			lokXref.Append(lokPdf.Length.ToString("0000000000") & " 00000 n " & vbLf)
			lokPdf.Append((lokIndex + 1) & " 0 obj" & vbLf & lokObjecten(lokIndex) & vbLf & "endobj" & vbLf)
		Next
		Dim lokStart As Integer = lokPdf.Length
		lokPdf.Append(lokXref.ToString & "trailer" & vbLf & "<< /Size " & (lokObjecten.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & lokStart & vbLf & "%%EOF" & vbLf)
		Return Text.Encoding.ASCII.GetBytes(lokPdf.ToString)
	End Function

#End Region

#Region "NAP en OKR"

	''' <summary>The odometer readings this stand-in was given, per registration: date, reading and whether the
	''' counter was replaced.</summary>
	Private ReadOnly varTellerstanden As New Dictionary(Of String, List(Of Tuple(Of Date, Integer, Boolean)))(StringComparer.OrdinalIgnoreCase)

	Private Function mtdTellerstandOpvoeren(ByVal parKenteken As String, ByVal parStand As Integer, ByVal parVervangen As Boolean) As List(Of Tuple(Of Date, Integer, Boolean))
		If Not varTellerstanden.ContainsKey(parKenteken) Then varTellerstanden(parKenteken) = New List(Of Tuple(Of Date, Integer, Boolean))
		varTellerstanden(parKenteken).Add(Tuple.Create(Now, parStand, parVervangen))
		mtdVoertuigZet(parKenteken, "tellerstand", parStand.ToString)
		Return varTellerstanden(parKenteken)
	End Function

	Private Function mtdNapAanvragenPas(ByVal parIn As XElement, ByVal parUit As XElement) As XElement
		Dim lokVoertuig As XElement = parIn.Element(varNs + "voertuig")
		Dim lokNap As XElement = parIn.Element(varNs + "nap")
		Dim lokKenteken As String = mtdTekst(lokVoertuig, "kenteken")
		Dim lokFout As String = If(lokKenteken = "", "Geen kenteken opgegeven.", If(mtdTekst(lokNap, "wachtwoord") = "", "Geen NAP-wachtwoord opgegeven.", ""))
		If lokFout = "" Then mtdVoertuigLeer(lokVoertuig)
		If lokVoertuig IsNot Nothing Then parUit.Add(New XElement(lokVoertuig))
		If lokNap IsNot Nothing Then parUit.Add(New XElement(lokNap))
		parUit.Add(mtdTransactie(lokKenteken, lokFout, "NAP-pas aangevraagd ten name van " & mtdTekst(lokNap, "naamtav") & ".", Nothing))
		Return parUit
	End Function

	Private Function mtdNapOpvoeren(ByVal parIn As XElement, ByVal parUit As XElement) As XElement
		Dim lokVoertuig As XElement = parIn.Element(varNs + "voertuig")
		Dim lokKenteken As String = mtdTekst(lokVoertuig, "kenteken")
		Dim lokFout As String = If(lokKenteken = "", "Geen kenteken opgegeven.", If(mtdTekst(parIn.Element(varNs + "nap"), "wachtwoord") = "", "Geen NAP-wachtwoord opgegeven.", ""))
		If lokFout = "" Then
			Dim lokStand As Integer = CInt(Val(mtdTekst(lokVoertuig, "kilometerstand")))
			Dim lokHistorie As List(Of Tuple(Of Date, Integer, Boolean)) = mtdTellerstandOpvoeren(lokKenteken, lokStand, False)
			' A trend break: a reading lower than the one before it.
			Dim lokBreukAanwezig As Boolean = False
			Dim lokLijst As XElement = mtdE("kilometerhistorie")
			For lokIndex As Integer = 0 To lokHistorie.Count - 1
				If lokIndex > 0 AndAlso lokHistorie(lokIndex).Item2 < lokHistorie(lokIndex - 1).Item2 Then lokBreukAanwezig = True
				lokLijst.Add(mtdE("opvoering", mtdE("kmstand", lokHistorie(lokIndex).Item2), mtdE("datum", lokHistorie(lokIndex).Item1), mtdE("vervangenteller", If(lokHistorie(lokIndex).Item3, "true", "false"))))
			Next
			Dim lokBreukNu As Boolean = lokHistorie.Count > 1 AndAlso lokStand < lokHistorie(lokHistorie.Count - 2).Item2
			Dim lokUitVoertuig As XElement = mtdVoertuig(lokKenteken, "voertuig", "kenteken", "merk", "modeltype")
			lokUitVoertuig.Add(mtdE("kmstand", lokStand))
			Dim lokToelating As String = mtdVoertuigWaarde(lokKenteken, "datumeerstetoelating")
			If lokToelating <> "" Then lokUitVoertuig.Add(mtdE("bouwjaar", lokToelating.Substring(0, 4)), mtdE("datumdeel1", lokToelating & "T00:00:00"))
			parUit.Add(lokUitVoertuig)
			parUit.Add(mtdE("nap", mtdE("trendbreukopgetreden", If(lokBreukNu, "true", "false")), mtdE("trendbreukaanwezig", If(lokBreukAanwezig, "true", "false")), mtdE("aantalkilometerstanden", lokHistorie.Count), lokLijst))
		End If
		parUit.Add(mtdTransactie(lokKenteken, lokFout, "Kilometerstand opgevoerd.", Nothing))
		Return parUit
	End Function

	Private Function mtdOkrRegistreren(ByVal parIn As XElement, ByVal parUit As XElement) As XElement
		Dim lokData As XElement = parIn.Element(varNs + "tellerstanddata")
		Dim lokKenteken As String = mtdTekst(lokData, "kenteken")
		Dim lokGeenTeller As Boolean = mtdTekst(lokData, "statuscodetellerstand").ToUpperInvariant = "X"
		varTransactieNummer += 1
		Dim lokStatus As String = "00"
		Dim lokMelding As String = "Tellerstand geregistreerd."
		If lokKenteken = "" Then
			lokStatus = "99"
			lokMelding = "Geen kenteken opgegeven."
		Else
			mtdTellerstandOpvoeren(lokKenteken, CInt(Val(mtdTekst(lokData, "tellerstand"))), False)
		End If
		' The answer's data is the reading as registered: the status code in capitals, empty when there was a counter.
		parUit.Add(mtdE("tellerstanddata", mtdE("kenteken", lokKenteken), mtdE("tellerstand", Val(mtdTekst(lokData, "tellerstand"))), mtdE("afstandseenheidtellerstand", mtdTekst(lokData, "afstandseenheidtellerstand")), _
			mtdE("statuscodetellerstand", If(lokGeenTeller, "X", "")), mtdE("broncodetellerstand", mtdTekst(lokData, "broncodetellerstand"))))
		parUit.Add(mtdE("transactie", mtdE("transactieid", varTransactieNummer), mtdE("statuscode", lokStatus), mtdE("melding", lokMelding), mtdE("datumtijdregistratierdw", Now)))
		Return parUit
	End Function

#End Region

#Region "ORAD, ORB, OREH, RV, TVI"

	Private Function mtdOrxVersturen(ByVal parIn As XElement, ByVal parUit As XElement, ByVal parDienst As String) As XElement
		Dim lokVoertuig As XElement = parIn.Element(varNs + "voertuig")
		Dim lokKenteken As String = mtdTekst(lokVoertuig, "kenteken")
		Dim lokFout As String = If(lokKenteken = "", "Geen kenteken opgegeven.", If(mtdTekst(lokVoertuig, "meldcode") = "", "Geen meldcode opgegeven.", ""))
		Dim lokKoper As XElement = parIn.Element(varNs + "koper")
		If parDienst = "oreh" AndAlso lokFout = "" AndAlso mtdTekst(lokKoper, "achternaam") = "" AndAlso mtdTekst(lokKoper, "bedrijfsnaam") = "" Then lokFout = "Geen koper opgegeven."
		Dim lokMelding As String = "Melding " & parDienst.ToUpperInvariant & " verwerkt."
		If lokFout = "" Then mtdVoertuigLeer(lokVoertuig)
		Dim lokUitVoertuig As XElement = If(lokVoertuig Is Nothing, mtdE("voertuig"), New XElement(lokVoertuig))
		If parDienst = "oreh" AndAlso lokFout = "" Then
			' Export: the vehicle gets an export registration, and its chassis number comes from the register.
			lokUitVoertuig.Add(mtdE("chassisnummer", mtdVoertuigWaarde(lokKenteken, "chassisnummer")), mtdE("uitvoerkenteken", "U-" & lokKenteken.Replace("-", "")))
		End If
		' The counter's status and unit as registered: empty where none was sent.
		For Each lokVeld As String In {"statuscodetellerstand", "afstandseenheidtellerstand"}
			If lokUitVoertuig.Element(varNs + lokVeld) Is Nothing Then lokUitVoertuig.Add(mtdE(lokVeld, ""))
		Next
		parUit.Add(lokUitVoertuig)
		parUit.Add(mtdTransactie(lokKenteken, lokFout, lokMelding, Nothing))
		If lokKoper IsNot Nothing Then parUit.Add(New XElement(lokKoper))
		Return parUit
	End Function

	Private Function mtdRvVersturen(ByVal parIn As XElement, ByVal parUit As XElement) As XElement
		Dim lokVoertuig As XElement = parIn.Element(varNs + "voertuig")
		Dim lokKenteken As String = mtdTekst(lokVoertuig, "kenteken")
		Dim lokBekend As Boolean = varVoertuigen.ContainsKey(lokKenteken)
		If lokVoertuig IsNot Nothing Then parUit.Add(New XElement(lokVoertuig))
		parUit.Add(mtdTransactie(lokKenteken, If(lokBekend, "", "Kenteken " & lokKenteken & " niet gevonden."), "Voertuiggegevens opgevraagd.", Nothing))
		If Not lokBekend Then Return parUit
		Dim lokTech As XElement = mtdVoertuig(lokKenteken, "technischegegevens", "kenteken", "meldcode", "soort", "modeltype", "merk", "chassisnummer", "brandstofcode", "aantalcilinders", "aantaldeuren", "aantalwielen", "wielbasis", "inrichting", "maxmassa", "massaledig", "datumeerstetoelating", "eegvoertuigcategorie")
		Dim lokApk As String = mtdVoertuigWaarde(lokKenteken, "vervaldatumapk")
		If lokApk <> "" Then lokTech.Add(mtdE("keuring", mtdE("vervaldatumapk", lokApk)))
		Dim lokAssen As XElement = mtdE("assen")
		For lokAs As Integer = 1 To CInt(Val(mtdVoertuigWaarde(lokKenteken, "aantalassen")))
			lokAssen.Add(mtdE("as", mtdE("nummer", lokAs), mtdE("maxlast", CInt(Val(mtdVoertuigWaarde(lokKenteken, "maxmassa")) / 2))))
		Next
		lokTech.Add(lokAssen)
		Dim lokBijzonderheden As XElement = mtdE("bijzonderheden")
		Dim lokTeller As Integer = 0
		For Each lokTekst As String In mtdVoertuigWaarde(lokKenteken, "bijzonderheden").Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
			lokTeller += 1
			lokBijzonderheden.Add(mtdE("bijzonderheid", mtdE("nummer", lokTeller), mtdE("omschrijving", lokTekst)))
		Next
		lokTech.Add(lokBijzonderheden)
		Dim lokInrichting As String = mtdVoertuigWaarde(lokKenteken, "inrichting")
		If lokInrichting.Length >= 2 Then lokTech.Add(mtdE("carrosserieen", mtdE("carrosserie", mtdE("nummer", 1), mtdE("carrosseriecode", lokInrichting.Substring(0, 2).ToUpperInvariant), mtdE("omschrijving", lokInrichting))))
		parUit.Add(lokTech)
		If mtdVoertuigWaarde(lokKenteken, "motorcode") <> "" Then parUit.Add(mtdVoertuig(lokKenteken, "roetmeet", "motorcode", "vermogen", "roetuitstoot"))
		Return parUit
	End Function

	Private Function mtdTvi(ByVal parIn As XElement, ByVal parUit As XElement) As XElement
		Dim lokVoertuig As XElement = parIn.Element(varNs + "voertuig")
		Dim lokKenteken As String = mtdTekst(lokVoertuig, "kenteken")
		Dim lokBekend As Boolean = varVoertuigen.ContainsKey(lokKenteken)
		If lokVoertuig IsNot Nothing Then parUit.Add(New XElement(lokVoertuig))
		parUit.Add(mtdTransactie(lokKenteken, If(lokBekend, "", "Kenteken " & lokKenteken & " niet gevonden."), "Voertuiginformatie opgevraagd.", Nothing))
		Dim lokUitVoertuig As XElement = mtdVoertuig(lokKenteken, "voertuigextended", "kenteken", "merk", "modeltype", "inrichting", "chassisnummer", "meldcode", "kleur", "brandstof", "motorcode", "aantalcilinders", "aantaldeuren", "cilinderinhoud", _
			"vermogen", "massaledig", "laadvermogen", "maxmassa", "emissiecode", "aantalwielen", "wielbasis", "aantalassen")
		Dim lokToelating As String = mtdVoertuigWaarde(lokKenteken, "datumeerstetoelating")
		If lokToelating <> "" Then lokUitVoertuig.Add(mtdE("datumeerstetoelatinginternationaal", lokToelating & "T00:00:00"))
		If lokBekend Then
			Dim lokBijzonderheden As XElement = mtdE("byzonderheden")
			For Each lokTekst As String In mtdVoertuigWaarde(lokKenteken, "bijzonderheden").Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
				lokBijzonderheden.Add(mtdE("byzonderheid", lokTekst))
			Next
			lokUitVoertuig.Add(lokBijzonderheden)
			If lokToelating <> "" Then lokUitVoertuig.Add(mtdE("datumeerstetoelatingnationaal", lokToelating & "T00:00:00"), mtdE("datumdeeltwee", lokToelating & "T00:00:00"))
			If mtdVoertuigWaarde(lokKenteken, "vervaldatumapk") <> "" Then lokUitVoertuig.Add(mtdE("apkvervaldatum", mtdVoertuigWaarde(lokKenteken, "vervaldatumapk") & "T00:00:00"))
		End If
		If lokBekend Then lokUitVoertuig.Add(mtdE("brutobpm", CInt(Val(mtdVoertuigWaarde(lokKenteken, "brutobpm")))))
		parUit.Add(lokUitVoertuig)
		Return parUit
	End Function

#End Region

#Region "Voertuigregister"

	''' <summary>The vehicles this stand-in knows, each a set of named values; a request that reports a vehicle
	''' adds to it. It starts with two test vehicles.</summary>
	Private ReadOnly varVoertuigen As Dictionary(Of String, Dictionary(Of String, String)) = mtdVoertuigenBegin()

	Private Function mtdVoertuigenBegin() As Dictionary(Of String, Dictionary(Of String, String))
		Dim lokRegister As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
		For Each lokRegel As String In {"kenteken=12-ABC-3|meldcode=1234|merk=Volkswagen|modeltype=Golf 1.4|soort=Personenauto|inrichting=hatchback|chassisnummer=WVWZZZ1KZ6W000001|kleur=Grijs|brandstof=Benzine|brandstofcode=B|motorcode=BCA|aantalcilinders=4|aantaldeuren=5|aantalwielen=4|aantalassen=2|wielbasis=258|cilinderinhoud=1390|vermogen=55|massaledig=1150|laadvermogen=500|maxmassa=1650|emissiecode=E4|eegvoertuigcategorie=M1|datumeerstetoelating=2006-03-15|vervaldatumapk=2027-03-15|brutobpm=4200|roetuitstoot=0|bijzonderheden=Trekhaak;Schuifdak", _
										"kenteken=VB-123-X|meldcode=5678|merk=Ford|modeltype=Transit 2.2 TDCi|soort=Bedrijfsauto|inrichting=gesloten opbouw|chassisnummer=WF0XXXTTGXEY00002|kleur=Wit|brandstof=Diesel|brandstofcode=D|motorcode=CYR6|aantalcilinders=4|aantaldeuren=4|aantalwielen=4|aantalassen=2|wielbasis=350|cilinderinhoud=2198|vermogen=92|massaledig=2050|laadvermogen=1450|maxmassa=3500|emissiecode=E5|eegvoertuigcategorie=N1|datumeerstetoelating=2014-09-01|vervaldatumapk=2026-09-01|brutobpm=0|roetuitstoot=0,45|bijzonderheden=Laadklep"}
			Dim lokVoertuig As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
			For Each lokPaar As String In lokRegel.Split("|"c)
				lokVoertuig(lokPaar.Split("="c)(0)) = lokPaar.Split("="c)(1)
			Next
			lokRegister(lokVoertuig("kenteken")) = lokVoertuig
		Next
		Return lokRegister
	End Function

	''' <summary>Keeps every filled value of a request's vehicle block in the register (a number 0 or the empty date
	''' is a field the sender left unset).</summary>
	Private Sub mtdVoertuigLeer(ByVal parVoertuig As XElement)
		Dim lokKenteken As String = mtdTekst(parVoertuig, "kenteken")
		If lokKenteken = "" Then Exit Sub
		For Each lokVeld As XElement In parVoertuig.Elements
			If Not lokVeld.HasElements AndAlso lokVeld.Value <> "" AndAlso lokVeld.Value <> "0" AndAlso Not lokVeld.Value.StartsWith("0001-01-01") Then mtdVoertuigZet(lokKenteken, lokVeld.Name.LocalName, lokVeld.Value)
		Next
	End Sub

	Private Sub mtdVoertuigZet(ByVal parKenteken As String, ByVal parNaam As String, ByVal parWaarde As String)
		If Not varVoertuigen.ContainsKey(parKenteken) Then varVoertuigen(parKenteken) = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {{"kenteken", parKenteken}}
		varVoertuigen(parKenteken)(If(parNaam = "kilometerstand", "tellerstand", parNaam)) = parWaarde
	End Sub

	Private Function mtdVoertuigWaarde(ByVal parKenteken As String, ByVal parNaam As String) As String
		If parKenteken Is Nothing OrElse Not varVoertuigen.ContainsKey(parKenteken) OrElse Not varVoertuigen(parKenteken).ContainsKey(parNaam) Then Return ""
		Return varVoertuigen(parKenteken)(parNaam)
	End Function

	''' <summary>An element holding the register's known values of the given fields (in that order) for one vehicle.</summary>
	Private Function mtdVoertuig(ByVal parKenteken As String, ByVal parElement As String, ParamArray parVelden As String()) As XElement
		Dim lokUit As XElement = mtdE(parElement)
		For Each lokVeld As String In parVelden
			Dim lokWaarde As String = If(lokVeld = "kenteken", parKenteken, mtdVoertuigWaarde(parKenteken, lokVeld))
			If lokVeld = "roetuitstoot" Then lokWaarde = lokWaarde.Replace(","c, "."c)
			If lokVeld = "datumeerstetoelating" AndAlso lokWaarde <> "" Then lokWaarde &= "T00:00:00"
			If lokWaarde <> "" Then lokUit.Add(mtdE(lokVeld, lokWaarde))
		Next
		Return lokUit
	End Function

#End Region

#Region "Hulpjes"

	''' <summary>An element in the service's namespace; dates are written as xs:dateTime.</summary>
	Private Function mtdE(ByVal parNaam As String, ParamArray parInhoud As Object()) As XElement
		Dim lokElement As New XElement(varNs + parNaam)
		For Each lokDeel As Object In parInhoud
			If TypeOf lokDeel Is Date Then
				lokElement.Add(CDate(lokDeel).ToString("yyyy-MM-ddTHH:mm:ss"))
			ElseIf TypeOf lokDeel Is Double Then
				lokElement.Add(CDbl(lokDeel).ToString(Globalization.CultureInfo.InvariantCulture))
			Else
				lokElement.Add(lokDeel)
			End If
		Next
		Return lokElement
	End Function

	Private Function mtdTekst(ByVal parOuder As XElement, ByVal parNaam As String) As String
		If parOuder Is Nothing OrElse parOuder.Element(varNs + parNaam) Is Nothing Then Return ""
		Return parOuder.Element(varNs + parNaam).Value
	End Function

	Private Function mtdLoginResult(ByVal parCode As Integer, ByVal parMelding As String) As XElement
		Return mtdE("loginresult", mtdE("code", parCode), mtdE("melding", parMelding))
	End Function

	''' <summary>The transaction block of the answer: status 00 with parMelding when parFout is empty, else status 99
	''' with parFout. It holds the fields of every service's transaction type; each job reads those it has.</summary>
	Private Function mtdTransactie(ByVal parKenteken As String, ByVal parFout As String, ByVal parMelding As String, ByVal parVervaldatum As Date) As XElement
		varTransactieNummer += 1
		Dim lokGoed As Boolean = (parFout = "")
		Dim lokTransactie As XElement = mtdE("transactie", mtdE("statuscode", If(lokGoed, "00", "99")), mtdE("kortemelding", If(lokGoed, parMelding, parFout)), _
			mtdE("extramelding", If(parKenteken = "", "", "Kenteken " & parKenteken)), mtdE("referentieidhen", If(lokGoed, "HEN" & varTransactieNummer, "")), mtdE("isteruggemeldrdw", If(lokGoed, "true", "false")))
		If lokGoed Then
			lokTransactie.Add(mtdE("datumtijdregistratierdw", Now), mtdE("datumtijdregistratienap", Now))
			Dim lokToelating As String = mtdVoertuigWaarde(parKenteken, "datumeerstetoelating")
			If lokToelating <> "" Then lokTransactie.Add(mtdE("datumtijdeerstetoelating", lokToelating & "T00:00:00"))
			If parVervaldatum <> Nothing Then lokTransactie.Add(mtdE("vervaldatumkeuring", parVervaldatum))
			lokTransactie.Add(mtdE("transactiecoderdw", "T" & varTransactieNummer))
		End If
		lokTransactie.Add(mtdE("wachttijd", "0"))
		Return lokTransactie
	End Function

#End Region

End Module
