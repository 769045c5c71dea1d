Imports System.IO
Imports torvoDex

''' <summary>012: each RDC job through its class, as the start calls it, against stubs/webservices, which .ci/run starts
''' in the background; it points HKCU\Software\Fendavel\V7\Url\Rdc* at itself.</summary>
Public Class RdcTests

	''' <summary>
	''' Every job below shares this login and reference set. Several answers echo prpRDCNUMMER
	''' 123456 and prpREFERENTIE 42 back, and the tests assert that.
	''' </summary>
	Private ReadOnly varAlgemeen As New clsRdcXmlAlgemeen With {.prpRDCNUMMER = "123456", .prpREFERENTIE = "42", .prpWACHTWOORD1 = "w1",
		.prpWACHTWOORD2 = "w2", .prpRdcUsername = "gebruiker", .prpRdcPassword = "wacht"}
	''' <summary>
	''' Expiry dates in the answers are checked as offsets from this date: one year for APK reports,
	''' 90 days for a changed password.
	''' </summary>
	Private ReadOnly varVandaag As Date = Date.Today

	<Fact>
	Public Sub ApkMelden()
		Dim lokJob As New clsRdcApkMelden With {.prpKENTEKEN = "AP01AA", .prpMELDCODE = "1111", .prpKILOMETERSTAND = "45678",
			.prpPASNUMMERKEURMEESTER = 777, .prpPINCODEKEURMEESTER = "1234", .prpBEVESTIGINGMELDING = clsRdcApkMelden.enmBevestigingMelding.encJa}
		' Defect slots are set from index 1 on the request side, while the answer arrays are read
		' from index 0. Slot 1 here (code 5, count 2) comes back at index 0.
		lokJob.prpAFKEURCODE(1) = 5
		lokJob.prpAFKEURAANTAL(1) = 2
		lokJob.mtdAPKMelden(varAlgemeen)
		Assert.Null(lokJob.PrpRdcXmlError)
		Assert.Equal({"AP01AA", "1111", "45678", "777"}, {lokJob.prpAntwKENTEKEN, lokJob.prpAntwMELDCODE, lokJob.prpAntwKILOMETERSTAND, lokJob.prpAntwPASNUMMERKEURMEESTER})
		Assert.Equal("123456", lokJob.prpAntwALGEMENEGEGEVENS.prpRDCNUMMER)
		Assert.Equal(1, lokJob.PrpAntwAFKEURCODECount)
		Assert.Equal("5", lokJob.prpAntwAFKEURCODE(0))
		Assert.Equal("2", lokJob.prpAntwAFKEURAANTAL(0))
		Assert.Equal(0, lokJob.PrpAntwADVIESCODECount)
		' With a count of 0 the advice array still answers index 0 with Nothing rather than
		' throwing.
		Assert.Null(lokJob.prpAntwADVIESCODE(0))
		' This job gives the expiry as a yyyy-MM-dd string, while the EKI job below gives it as a
		' Date.
		Assert.Equal(varVandaag.AddYears(1).ToString("yyyy-MM-dd"), lokJob.prpAntwVERVALDATUMKEURING)
	End Sub

	<Fact>
	Public Sub RdwDienstenApkHandsTheLoginOn()
		Dim lokJob As New clsRdwDienstenXml With {.prpRdcXmlAlgemeen = varAlgemeen}
		' Record.Exception returns Nothing when the delegate throws nothing, so this only proves
		' that mtdRdcApk completes with the login handed over through prpRdcXmlAlgemeen.
		Assert.Null(Record.Exception(Sub() lokJob.mtdRdcApk(New clsRdwGegevens With {.prpKenteken = "AP02AA"})))
	End Sub

	''' <summary>
	''' Both EKI tests start from this complete request and differ only in the plate.
	''' </summary>
	Private Function mtdEki(ByVal parKenteken As String) As clsRdcApkMeldenEKI
		Return New clsRdcApkMeldenEKI With {.prpKENTEKEN = parKenteken, .prpMELDCODE = "2222", .prpKILOMETERSTAND = "1000", .prpPASNUMMERKEURMEESTER = 777,
			.prpPINCODEKEURMEESTER = "1234", .prpKINummerMelding = "KI1", .PRPKINummerInrichting = "KI2", .prpTellerEenheid = enmTellerEenheid.encKilometer}
	End Function

	<Fact>
	Public Sub EkiGoedkeuring()
		Dim lokJob As clsRdcApkMeldenEKI = mtdEki("EK01AA")
		lokJob.mtdAPKMeldenGoed(varAlgemeen)
		Assert.Null(lokJob.PrpRdcXmlError)
		Assert.Equal({"EK01AA", "2222", "1000", "KI1"}, {lokJob.prpAntwKENTEKEN, lokJob.prpAntwMELDCODE, lokJob.prpAntwKILOMETERSTAND, lokJob.prpAntwKINummerMelding})
		Assert.Equal(varVandaag.AddYears(1), lokJob.prpAntwVERVALDATUMKEURING)
		' Only the leading T of the transaction code is fixed; the rest is not checked.
		Assert.StartsWith("T", lokJob.prpAntwTRANSACTIECODERDW)
	End Sub

	<Fact>
	Public Sub EkiAfkeuring()
		Dim lokJob As clsRdcApkMeldenEKI = mtdEki("EK02AA")
		' Adds one defect with count 3, kind Afkeurpunt and id A01. The answer holds the count as
		' a number, hence the CStr below.
		lokJob.mtdVoertuigGebrekAdd(3, enmGebrekSoort.Afkeurpunt, "A01")
		lokJob.mtdAPKMeldenAf(varAlgemeen)
		Assert.Null(lokJob.PrpRdcXmlError)
		Assert.Equal("KI2", lokJob.prpAntwKINummerInrichting)
		Assert.Equal(1, lokJob.prpAntwVoertuigGebrekCount)
		Dim lokGebrek As clsAPKGebrek = lokJob.mtdAntwVoertuigGebrekGet(0)
		Assert.Equal({"3", "A01"}, {CStr(lokGebrek.GebrekAantal), lokGebrek.GebrekIdentificatie})
		Assert.Equal(enmGebrekSoort.Afkeurpunt, lokGebrek.GebrekActie)
	End Sub

	<Fact>
	Public Sub PincodeWijzigen()
		' Here the pass number is the string 777, whereas the APK and EKI jobs take the integer
		' 777.
		Dim lokJob As New clsRdcApkPincodeWijzigen With {.prpPASNUMMERKEURMEESTER = "777", .prpPINCODEKEURMEESTER = "1234", .prpPINCODEKEURMEESTERNIEUW = "4321", .prpRDWBedrijfsNummer = "55"}
		lokJob.mtdWijzigenPincode(varAlgemeen)
		Assert.Null(lokJob.prpRdcXmlError)
		Assert.Equal("4321", lokJob.prpAntwNieuweCode)
	End Sub

	<Fact>
	Public Sub SteekproefBevestigen()
		Dim lokJob As New clsRdcApkSteekproefBevestig With {.prpKENTEKEN = "SP01AA", .prpMELDCODE = "3333", .prpTRANSACTIECODERDW = "T77", .prpKINummerMelding = "KI1"}
		lokJob.mtdSteekProefBevestiging(varAlgemeen)
		Assert.Null(lokJob.PrpRdcXmlError)
		' MELDCODE comes back as OK rather than the 3333 sent. REFERENTIE 42 comes from
		' varAlgemeen, not from this job.
		Assert.Equal({"OK", "T77", "42"}, {lokJob.prpAntwMELDCODE, lokJob.prpAntwTRANSACTIECODERDW, lokJob.prpAntwREFERENTIE})
	End Sub

	<Fact>
	Public Sub VoertuigGegevens()
		Dim lokJob As New clsRdcApkRvVoertuigGegevens With {.prpKENTEKEN = "VG01AA", .prpMELDCODE = "4444", .prpKINummerMelding = "KI1"}
		lokJob.mtdRdcApkRvVoertuigGegevens(varAlgemeen)
		Assert.Null(lokJob.PrpRdcXmlError)
		' VB names are case-insensitive, so prpantwMeldcode binds whatever casing the class
		' declares.
		Assert.Equal({"VG01AA", "4444", "KI1"}, {lokJob.prpAntwKENTEKEN, lokJob.prpantwMeldcode, lokJob.prpantwKINummerMelding})
	End Sub

	<Fact>
	Public Sub RoetGegevens()
		Dim lokJob As New clsRdcApkRVRoetGegevens With {.prpKENTEKEN = "RG01AA", .prpMELDCODE = "5555", .PrpVOLGNUMMERLAATSTEMOTOR = "2"}
		lokJob.mtdRaadplegenRoetgegevensBasis(varAlgemeen)
		Assert.Null(lokJob.PrpRdcXmlError)
		Assert.Equal("RG01AA", lokJob.prpAntwKENTEKEN)
		Assert.Equal(1, lokJob.PrpAntwMotorGegevensCount)
		' The single motor record carries the number sent as PrpVOLGNUMMERLAATSTEMOTOR.
		Assert.Equal("2", lokJob.PrpAntwMOTORGEGEVENS(0).prpVOLGNUMMERMOTOR)
	End Sub

	<Fact>
	Public Sub KeuringsrapportPdf()
		Dim lokJob As New clsRdcEkiPdfKeuringsRapport With {.prpKENTEKEN = "PD01AA", .prpKINummerMelding = "KI1", .prpTransactiecodeErkenning = "T88"}
		lokJob.mtdEkiOpvragenKeuringsrapport(varAlgemeen)
		Assert.Null(lokJob.PrpRdcXmlError)
		' The GUID in the name keeps repeated runs from meeting an old file, and the Finally block
		' deletes the file even after a failed assertion.
		Dim lokBestand As String = Path.Combine(Path.GetTempPath, "RdcTests" & Guid.NewGuid.ToString("N") & ".pdf")
		Try
			Assert.True(lokJob.mtdWritePdfKeuringsrapport(lokBestand))
			Dim lokTekst As String = File.ReadAllText(lokBestand)
			' The PDF is read as text: only its %PDF header and the line carrying plate and
			' transaction code are checked.
			Assert.StartsWith("%PDF", lokTekst)
			Assert.Contains("PD01AA transactie T88", lokTekst)
		Finally
			File.Delete(lokBestand)
		End Try
	End Sub

	<Fact>
	Public Sub NapAutoPas()
		Dim lokJob As New clsRdcNapAutoPas With {.prpKENTEKEN = "AU01AA", .prpKILOMETERSTAND = "30000", .prpNAAMTAV = "Jansen",
			.prpBOVAGAANVULLENDEGARANTIE = "1", .prpBOVAGSTANDAARDGARANTIE = "2", .prpMERKCODE = "12"}
		lokJob.mtdAutoPasAanvragen(varAlgemeen)
		Assert.Null(lokJob.PrpRdcXmlError)
		' prpMERKCODE 12 is expected back padded to four digits, as merk 0012.
		Assert.EndsWith("merk 0012", lokJob.prpAntwMelding(0).prpMELDINGTEXT)
		Assert.Equal({"123456", "42", "NAP"}, {lokJob.prpAntwAlgemeen.prpRDCNUMMER, lokJob.prpAntwAlgemeen.prpREFERENTIE, lokJob.prpAntwDIENST})
		Assert.Equal(1, lokJob.prpAntwMeldingCount)
		Assert.Contains("AU01AA met stand 30000 t.a.v. Jansen", lokJob.prpAntwMelding(0).prpMELDINGTEXT)
	End Sub

	<Fact>
	Public Sub NapAutoPasErrorAnswerReachesPrpRdcXmlError()
		' No prpKILOMETERSTAND is set. The error answer must land in PrpRdcXmlError as number 2002
		' with its text, in the server error category.
		Dim lokJob As New clsRdcNapAutoPas With {.prpKENTEKEN = "AU02AA", .prpBOVAGAANVULLENDEGARANTIE = "1", .prpBOVAGSTANDAARDGARANTIE = "2"}
		lokJob.mtdAutoPasAanvragen(varAlgemeen)
		Assert.NotNull(lokJob.PrpRdcXmlError)
		Assert.Equal(2002, lokJob.PrpRdcXmlError.prpErrorNumber)
		Assert.Equal("KILOMETERSTAND ontbreekt", lokJob.PrpRdcXmlError.prpErrorMessage)
		Assert.Equal(clsRdcXmlError.enmErrorCatagorys.encErrCatRDCServer, lokJob.PrpRdcXmlError.prpErrorCat)
	End Sub

	<Fact>
	Public Sub NapKilometersOpvoerenAndTrendBreak()
		' A plate of its own each run: the stand-in keeps the readings it was given.
		Dim lokJob As New clsRdcNapOpvoerKilometers With {.prpKENTEKEN = "NA" & Guid.NewGuid.ToString("N").Substring(0, 4), .prpKILOMETERSTAND = "50000"}
		' The first reading, 50000, is accepted. Sending 40000 next on the same plate is a drop,
		' which the second call must flag as a trend break.
		lokJob.mtdKilometersOpvoeren(varAlgemeen)
		Assert.Null(lokJob.PrpRdcXmlError)
		Assert.Equal("Kilometerstand akkoord.", lokJob.prpAntwNAPMELDING(0))
		Assert.False(lokJob.prpAntwTRENDBREUKAANWEZIG)
		lokJob.prpKILOMETERSTAND = "40000"
		lokJob.mtdKilometersOpvoeren(varAlgemeen)
		Assert.True(lokJob.prpAntwTRENDBREUKAANWEZIG)
		' The history counts every reading the service returns, the one just entered last.
		Assert.Equal(2, lokJob.prpAntwKILOMETERHISTORIECount)
		' Index 0 holds the earlier 50000 and index 1 the 40000.
		Assert.Equal("50000", lokJob.prpAntwKILOMETERHISTORIE(0).prpKILOMETERSTAND)
		Assert.Equal("40000", lokJob.prpAntwKILOMETERHISTORIE(1).prpKILOMETERSTAND)
	End Sub

	<Fact>
	Public Sub OkrOpvoeren()
		' This job takes the odometer reading as a number, while the other RDC jobs take it as a
		' string.
		Dim lokJob As New clsRdcOkrOpvoeren With {.prpKENTEKEN = "OK01AA", .prpKilometerstand = 12345, .prpRDWBedrijfsnummer = "55"}
		lokJob.mtdOkrOpvoeren(varAlgemeen)
		Assert.Null(lokJob.PrpRdcXmlError)
	End Sub

	<Fact>
	Public Sub OrxOrad()
		Dim lokJob As New clsRdcOrxOrad With {.prpKENTEKEN = "OR01AA", .prpCHASSISNUMMER = "WVW1", .prpBEDRIJFSNUMMER = "55", .prpKilometerStand = "90000"}
		lokJob.mtdOnlineDemontageAanmelden(varAlgemeen)
		Assert.Null(lokJob.PrpRdcXmlError)
		Assert.Equal({"OR01AA", "WVW1", "55", "90000"}, {lokJob.prpAntwKENTEKEN, lokJob.prpAntwChassisnummer, lokJob.prpAntwRdwBedrijfsNummer, lokJob.prpAntwKilometerStand})
		' Only the leading B of the transaction code is fixed.
		Assert.StartsWith("B", lokJob.prpAntwTRANSACTIECODERDW)
	End Sub

	<Fact>
	Public Sub OrxOrb()
		Dim lokJob As New clsRdcOrxOrb With {.prpKENTEKEN = "OR02AA", .prpMELDCODE = "6666", .prpBEDRIJFSNUMMER = "55", .prpAFGELEZENKILOMETERSTAND = "80000"}
		lokJob.mtdOnlineMeldenBedrijfsvooraad(varAlgemeen)
		Assert.Null(lokJob.PrpRdcXmlError)
		Assert.Equal({"OR02AA", "6666", "80000", "Bedrijfsvoorraad"}, {lokJob.prpAntwKENTEKEN, lokJob.prpAntwMedcode, lokJob.prpAntwKilometerStand, lokJob.prpAntwVoertuigStatus})
		' Only the check letter's length, one character, is checked.
		Assert.Equal(1, lokJob.prpAntwControleLetter.Length)
	End Sub

	<Fact>
	Public Sub OrxOreh()
		Dim lokJob As New clsRdcOrxOreh With {.prpKENTEKEN = "OR03AA", .prpMELDCODE = "7777", .prpBEDRIJFSNUMMER = "55", .prpAFGELEZENKILOMETERSTAND = "70000",
			.prpNaamExporteur = "Export BV", .prpSOORTLEGITIMATIE = "P", .prpLEGITIMATIENUMMER = "X1"}
		lokJob.mtdOnlineExportMelden(varAlgemeen)
		Assert.Null(lokJob.PrpRdcXmlError)
		' The export plate is the sent plate with EX- in front: OR03AA becomes EX-OR03AA.
		Assert.Equal({"EX-OR03AA", "Export BV", "X1", "Export"}, {lokJob.prpAntwExportKenteken, lokJob.prpAntwExporteurNaam, lokJob.prpAntwExporteurNummerLegitimatie, lokJob.prpAntwRDWVoertuigStatus})
		' without an identity type the call still goes out
		Dim lokZonderSoort As New clsRdcOrxOreh With {.prpKENTEKEN = "OR04AA", .prpMELDCODE = "7777", .prpBEDRIJFSNUMMER = "55", .prpAFGELEZENKILOMETERSTAND = "70000", .prpNaamExporteur = "Export BV", .prpLEGITIMATIENUMMER = "X1"}
		' Leaving prpSOORTLEGITIMATIE unset must not raise; the answer to this second call is not
		' checked.
		Assert.Null(Record.Exception(Sub() lokZonderSoort.mtdOnlineExportMelden(varAlgemeen)))
	End Sub

	<Fact>
	Public Sub TviOpvragen()
		Dim lokJob As New clsRdcTviOpvragen With {.prpKENTEKEN = "TV01AA", .prpMELDCODE = "8888", .prpArtikelVraagVoertuigGegevens = True}
		lokJob.mtdTechnischeVoertuigInformatie(varAlgemeen)
		Assert.Null(lokJob.PrpRdcXmlError)
		' Contains rather than Equal: the answer fields only have to include the sent plate and
		' code.
		Assert.Contains("TV01AA", lokJob.prpAntwKENTEKEN)
		Assert.Contains("8888", lokJob.prpAntwMELDCODE)
	End Sub

	<Fact>
	Public Sub WwWijzigenWachtwoord()
		Dim lokJob As New clsRdcWwWijzigenWachtwoord With {.prpWACHTWOORDNIEUW = "nieuw"}
		lokJob.mtdWwWijzigenWachtwoord(varAlgemeen)
		Assert.Null(lokJob.PrpRdcXmlError)
		Assert.Equal("123456", lokJob.prpAntwALGEMENEGEGEVENS.prpRDCNUMMER)
		' The password end date is expected 90 days from today, as a yyyy-MM-dd string.
		Assert.Equal(varVandaag.AddDays(90).ToString("yyyy-MM-dd"), lokJob.prpAntwEINDDATUMWACHTWOORD)
	End Sub

End Class
