Imports torvoDex

''' <summary>012: each VWE job through its class, as the start calls it, against stubs/webservices, which .ci/run starts in
''' the background; it points HKCU\Software\Fendavel\V7\Url\Vwe* at itself.</summary>
Public Class VweTests

	''' <summary>A registration of its own per test, so the stand-in's register and odometer history start empty for it.</summary>
	Private ReadOnly varKenteken As String = "T-" & Guid.NewGuid.ToString("N").Substring(0, 6).ToUpperInvariant

	''' <summary>
	''' Each call gets a fresh login. parInlogNaam lets the bad-login test send an empty name.
	''' </summary>
	Private Shared Function mtdAlgemeen(Optional ByVal parInlogNaam As String = "garage") As clsVweXmlAlgemeen
		Return New clsVweXmlAlgemeen With {.prpVweExtraNetNummer = "4711", .prpVweInlogNaam = parInlogNaam, .prpVweWachtwoord = "geheim", .prpVweReferentie = "test"}
	End Function

	''' <summary>
	''' Reports an approved APK for this test's plate with one advice (505, count 2) and fails the
	''' test on any error. Other tests call it first so a stored report exists to query.
	''' </summary>
	Private Function mtdApkMelden(ByVal parPas As String) As clsVweApkMelden
		Dim lokApk As New clsVweApkMelden With {.prpKENTEKEN = varKenteken, .prpMELDCODE = "1234", .prpMERK = "Opel", .prpKILOMETERSTAND = 88000, .prpKeurmeesterPasnummer = parPas, .prpkeurmeesterpincode = "1111", .prpGOEDGEKEURD = True, .prpAdviesprofieldiepte = True}
		lokApk.mtdAddAdvies("505", 2)
		lokApk.mtdAPKMelden(mtdAlgemeen)
		Assert.Null(lokApk.PrpVweXmlError)
		Return lokApk
	End Function

	<Fact>
	Public Sub ApkMeldenRegistersTheApprovedReport()
		Dim lokApk As clsVweApkMelden = mtdApkMelden("P-APK")
		' The login result code is 0 for a normal login, unlike the 101 the empty name gives
		' below.
		Assert.Equal(0, lokApk.prpAntwLoginResult.code)
		' This job gives the expiry as a Date, one year after today.
		Assert.Equal(Today.AddYears(1), lokApk.prpAntwTransactieOutput.vervaldatumkeuring)
		Assert.Equal(88000, lokApk.prpAntwVoertuigSimple.kilometerstand)
		Assert.True(lokApk.prpAntwAPK.adviesprofieldiepte)
		Assert.Equal(1, lokApk.prpAntwAdviezenCount)
		Assert.Equal("505", lokApk.prpAntwAdviezen(0).adviescode)
		' The client is named back by the login name sent in mtdAlgemeen.
		Assert.Equal("garage", lokApk.prpAntwClient.prpAntwClientAuthInlognaam)
	End Sub

	<Fact>
	Public Sub Apk2MeldenSendsItsListsOfPoints()
		' Miles are used and prpGOEDGEKEURD is left unset. The expected short message is that of a
		' rejected report.
		Dim lokApk As New clsVweApk2Melden With {.prpKENTEKEN = varKenteken, .prpKILOMETERSTAND = 5000, .prpTellerEenheid = enmTellerEenheid.encMiles, .prpKeurmeesterPasnummer = "P-APK2", .prpkeurmeesterpincode = "1111", .prpAdviesgeroestdeel = True}
		' The repair point's count 3 comes back as aantal of the first advice.
		lokApk.addReparatiepunt(3, "AC9")
		lokApk.addOpmerking("OP1")
		lokApk.mtdAPKMelden(mtdAlgemeen)
		Assert.Null(lokApk.PrpVweXmlError)
		Assert.Equal("APK afgekeurd afgemeld.", lokApk.prpAntwTransactieOutput.kortemelding)
		Assert.True(lokApk.prpAntwAPK.adviesgeroestdeel)
		Assert.Equal(3, lokApk.prpAntwAdviezen(0).aantal)
	End Sub

	<Fact>
	Public Sub GebrekenOphalenGivesTheDefectsChangedSinceTheDate()
		' For this fixed date the defect list must hold code 505 and nothing else.
		Dim lokGebreken As New clsVweApkGebrekenOphalen With {.voorDatum = New Date(2022, 6, 1)}
		lokGebreken.mtdAPKGebrekenOphalen(mtdAlgemeen)
		Assert.Null(lokGebreken.PrpVweXmlError)
		Assert.Equal({"505"}, lokGebreken.prpAntwGebreken.Select(Function(parGebrek) parGebrek.code).ToArray)
	End Sub

	<Fact>
	Public Sub SteekproefGezienGivesTheReportBack()
		' The reference of a fresh report is handed to the spot check. It must return the same
		' reference with the report's pass number and make.
		Dim lokReferentie As String = mtdApkMelden("P-STEEK").prpAntwTransactieOutput.referentieidhen
		Dim lokSteekproef As New clsVweApkSteekproef With {.prpKENTEKEN = varKenteken, .prpReferentieidhen = lokReferentie}
		lokSteekproef.mtdSteekProefGezien(mtdAlgemeen)
		Assert.Null(lokSteekproef.PrpVweXmlError)
		Assert.Equal(lokReferentie, lokSteekproef.prpAntwTransactieOutput.referentieidhen)
		Assert.Equal("P-STEEK", lokSteekproef.prpAntwAPK.prpAntwKeurmeesterpasnummer)
		Assert.Equal("Opel", lokSteekproef.prpAntwVoertuigSimple.merk)
	End Sub

	<Fact>
	Public Sub KeuringsrapportComesAsPdf()
		Dim lokRapport As New clsVweAPKOpvragenKeuringsRaport With {.prpKenteken = varKenteken, .prpReferentieidhen = "HEN1"}
		lokRapport.mtdAPKOpvragenKeuringsrapport(mtdAlgemeen)
		Assert.Null(lokRapport.PrpVweXmlError)
		Assert.True(lokRapport.prpAntwOpvragenkeuringsrapporttransactieok)
		' The PDF arrives base64-encoded. Decoding it as ASCII is enough to find the plate in its
		' text.
		Assert.Contains(varKenteken, Text.Encoding.ASCII.GetString(Convert.FromBase64String(lokRapport.prpAntwpdfkeuringsrapport)))
		' GetTempFileName already creates the file, so the write goes to a path that exists.
		Dim lokPdf As String = IO.Path.GetTempFileName
		Assert.True(lokRapport.mtdWritePdfKeuringsrapport(lokPdf))
		IO.File.Delete(lokPdf)
	End Sub

	<Fact>
	Public Sub PincodeWijzigenChecksTheCurrentCode()
		' The pass number is derived from this test's plate, so the pin changes stay apart from
		' other tests.
		Dim lokPas As String = "P" & varKenteken
		Dim lokPincode As New clsVweApkPincodeWijzigen With {.prpKeurmeesterpasnummer = lokPas, .prpKeurmeesterpincode = "1111", .prpKeurmeesterpincodenieuw = "2222"}
		lokPincode.mtdAPKMelden(mtdAlgemeen)
		Assert.True(lokPincode.prpAntwWijzigkmPINtransactieok)
		'The old code no longer holds
		lokPincode.prpKeurmeesterpincodenieuw = "3333"
		' The call still sends 1111 as the current pin, but it is now 2222. That comes back as a
		' refused answer with its text, not as PrpVweXmlError.
		lokPincode.mtdAPKMelden(mtdAlgemeen)
		Assert.Null(lokPincode.PrpVweXmlError)
		Assert.False(lokPincode.prpAntwWijzigkmPINtransactieok)
		Assert.Equal("Huidige pincode onjuist.", lokPincode.prpAntwWijzigkmPINfoutomschrijving)
	End Sub

	<Fact>
	Public Sub NapAanvragenPas()
		Dim lokNap As New clsVweNapAanvragenPas With {.prpKenteken = varKenteken, .prpKilometerstand = 42000, .prpNaamtav = "Jansen", .prpWachtwoord = "nap", .prpMaandenGarantieStandaard = 6}
		lokNap.mtdNapAanvragenPas(mtdAlgemeen)
		Assert.Null(lokNap.PrpVweXmlError)
		Assert.Equal("Jansen", lokNap.prpAntwNaamtav)
		Assert.Equal(6, lokNap.prpAntwMaandenGarantieStandaard)
		Assert.Equal(42000, lokNap.prpAntwKilometerstand)
	End Sub

	<Fact>
	Public Sub NapOpvoerenKMstandSeesATrendBreak()
		Dim lokNap As New clsVweNapOpvoerenKMstand With {.prpKenteken = varKenteken, .prpKilometerstand = 50000, .prpWachtwoord = "nap"}
		' Sending 50000, then 40000 on the same plate must report a trend break, keep both
		' readings, and list 50000 first.
		lokNap.mtdNapOpvoerenKMstand(mtdAlgemeen)
		Assert.False(lokNap.prpAntwTrendbreukOpgetreden)
		lokNap.prpKilometerstand = 40000
		lokNap.mtdNapOpvoerenKMstand(mtdAlgemeen)
		Assert.Null(lokNap.PrpVweXmlError)
		Assert.True(lokNap.prpAntwTrendbreukOpgetreden)
		Assert.Equal(2, lokNap.prpAntwAantalKilometerStanden)
		Assert.Equal(50000, lokNap.prpAntwkilometerhistorie(0).kmstand)
	End Sub

	<Fact>
	Public Sub OkrMeldenWithoutCounter()
		' With prpGeenTeller set, the answer gives 0 for the reading instead of the 777 sent, and
		' keeps the source code.
		Dim lokOkr As New clsVweOkr With {.prpKenteken = varKenteken, .prpKilometerStand = 777, .prpGeenTeller = True, .prpBronCode = enmBronCode.enmSCH}
		lokOkr.mtdOkrMelden(mtdAlgemeen)
		Assert.Null(lokOkr.PrpVweXmlError)
		Assert.True(lokOkr.prpAntwGeenTeller)
		Assert.Equal(0, lokOkr.prpAntwKilometerStand)
		Assert.Equal(enmBronCode.enmSCH, lokOkr.prpAntwBroncodetellerstand)
		Assert.Equal("00", lokOkr.prpAntwTransactieOutput.statuscode)
	End Sub

	<Fact>
	Public Sub OradMelden()
		Dim lokOrad As New clsVweOrad With {.prpKenteken = varKenteken, .prpMeldcode = "1234", .prpDuplicaatcode = "2", .prpKilometerStand = 9000, .prpTellerEenheid = enmTellerEenheid.encMiles}
		lokOrad.mtdOradMelden(mtdAlgemeen)
		Assert.Null(lokOrad.PrpVweXmlError)
		Assert.Equal("2", lokOrad.prpAntwVoertuig.prpDuplicaatcode)
		' The miles unit sent comes back as the counter's distance unit.
		Assert.Equal(enmTellerEenheid.encMiles, lokOrad.prpAntwVoertuig.prpAfstandseenheidtellerstand)
		Assert.Equal("00", lokOrad.prpAntwTransactieOutput.statuscode)
	End Sub

	<Fact>
	Public Sub OrbMelden()
		Dim lokOrb As New clsVweOrb With {.prpKenteken = varKenteken, .prpMeldcode = "1234", .prpKilometerstand = 12000, .prpRdwverkopernummer = "R7"}
		lokOrb.mtdOrbMelden(mtdAlgemeen)
		Assert.Null(lokOrb.PrpVweXmlError)
		Assert.Equal("R7", lokOrb.prpAntwVoertuig.prpAntwRdwVerkoperNummer)
		Assert.Equal(12000, lokOrb.prpAntwVoertuig.prpAntwKilometerstand)
	End Sub

	<Fact>
	Public Sub OrehMeldenGivesTheExportRegistration()
		Dim lokOreh As New clsVweOreh With {.prpKenteken = varKenteken, .prpMeldcode = "1234", .prpMerk = "Opel", .prpBrutoBpm = 1500.5, .prpKoperachternaam = "Smit", .prpKoperLandcode = "DE"}
		lokOreh.mtdOrehMelden(mtdAlgemeen)
		Assert.Null(lokOreh.PrpVweXmlError)
		' The export plate drops the dashes and prefixes U-: a plate T-1A2B3C would become
		' U-T1A2B3C.
		Assert.Equal("U-" & varKenteken.Replace("-", ""), lokOreh.prpAntwVoertuig.prpuitvoerkenteken)
		Assert.Equal(1500.5, lokOreh.prpAntwVoertuig.prpbrutobpm)
		Assert.Equal("Smit", lokOreh.prpAntwKoper.prpachternaam)
	End Sub

	<Fact>
	Public Sub RvGivesWhatAReportStored()
		' The report is made first so data is stored for this plate. The technical data must give
		' back its meldcode and an APK expiry one year ahead.
		mtdApkMelden("P-RV")
		Dim lokRv As New clsVweRV With {.prpKenteken = varKenteken, .prpMeldcode = "1234"}
		lokRv.mtdVweVoertuigGegevens(mtdAlgemeen)
		Assert.Null(lokRv.PrpVweXmlError)
		Assert.Equal("00", lokRv.prpAntwStatuscode)
		Assert.Equal("1234", lokRv.prpAntwTechGeg.prpMeldcode)
		Assert.Equal(Today.AddYears(1), lokRv.prpAntwTechGeg.prpVervaldatumapk)
	End Sub

	<Fact>
	Public Sub TviGivesWhatAReportStored()
		mtdApkMelden("P-TVI")
		Dim lokTvi As New clsVweTviOpvragen With {.prpKenteken = varKenteken, .prpMeldcode = "1234"}
		lokTvi.mtdVweVoertuigGegevens(mtdAlgemeen)
		Assert.Null(lokTvi.PrpVweXmlError)
		' The make stored by the report comes back with a leading tilde.
		Assert.Equal("~Opel", lokTvi.prpAntwMerk)
	End Sub

	<Fact>
	Public Sub BadLoginGivesItsCodeAndMessage()
		Dim lokTvi As New clsVweTviOpvragen With {.prpKenteken = "12-ABC-3"}
		' An empty login name yields error 101 in the fatal category instead of an answer.
		lokTvi.mtdVweVoertuigGegevens(mtdAlgemeen(""))
		Assert.Equal(101, lokTvi.PrpVweXmlError.prpErrorNumber)
		Assert.Equal("Inloggen mislukt: geen gebruikersnaam opgegeven.", lokTvi.PrpVweXmlError.prpErrorMessage)
		Assert.Equal(clsVweXmlError.enmErrorCatagorys.encErrCatFatal, lokTvi.PrpVweXmlError.prpErrorCat)
	End Sub

End Class
