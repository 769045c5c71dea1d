' Sends an approval (mtdAPKMeldenGoed) or rejection (mtdAPKMeldenAf) inspection report through the
' EKI service proxy and keeps the answer for the caller. Callers first fill the request
' properties, add vehicle defects with mtdVoertuigGebrekAdd and, for approvals, may set a
' sample-check address. They then call one of the two report methods with a clsRdcXmlAlgemeen that
' supplies the RDC number and reference. Each report method copies the instance state into a
' request object, calls the proxy, and copies any answer into the varAntw* fields that the
' prpAntw* properties expose. When no answer arrives, PrpRdcXmlError is filled instead and the
' answer fields keep their earlier values.
Imports System.Collections.Generic
Imports brilariaMethods1000.modOmniXmlUtilities

''' <summary>
''' ComClass exposes this class to COM under the three GUID constants below, so they must stay fixed
''' for COM clients that were registered against them.
''' </summary>
<ComClass(clsRdcApkMeldenEKI.ClassId, clsRdcApkMeldenEKI.InterfaceId, clsRdcApkMeldenEKI.EventsId)> _
Public Class clsRdcApkMeldenEKI

    Public Const ClassId As String = "6527291F-7229-4C5F-A448-0D6D1F71376B"
    Public Const InterfaceId As String = "3C706BCD-9058-4756-B4F6-91E928E8F210"
    Public Const EventsId As String = "4C890E6D-7559-4060-BF50-9B0A0B926B59"

    Private varKENTEKEN As String = ""
    Private varMELDCODE As String = ""
    Private varKILOMETERSTAND As String = ""
    ''' <summary>
    ''' Holds the service's own enum; callers only see enmLichtZwaar through prpLICHTZWAARINDICATIE,
    ''' which converts in both directions.
    ''' </summary>
    Private varLICHTZWAARINDICATIE As nl.rdc.rdwservicesEKIapk.IndicatieLichtZwaar
    ''' <summary>
    ''' Kept as an Integer but sent as its decimal text, so 12345 goes out as "12345"; the answer
    ''' keeps it as a String.
    ''' </summary>
    Private varPASNUMMERKEURMEESTER As Integer
    Private varPINCODEKEURMEESTER As String = ""
    ''' <summary>
    ''' Request defects, filled by mtdVoertuigGebrekAdd and copied to an array only when a report is
    ''' sent, so the list can be reused or cleared between reports.
    ''' </summary>
    Private varVoertuigGebreken As New List(Of nl.rdc.rdwservicesEKIapk.VoertuigGebrek)
    ''' <summary>
    ''' encTrue sends the GeenTeller marker and no odometer reading; any other value sends
    ''' varKILOMETERSTAND with its unit.
    ''' </summary>
    Private varGeenTeller As enmNullABool
    Private varSoortErkenningKeuringsinstantie As nl.rdc.rdwservicesEKIapk.SoortErkenningKeuringsinstantie
    ''' <summary>
    ''' Set True only by the matching property setter and never reset, so once a caller sets the
    ''' approval kind, every later report from this instance sends it instead of the AL default.
    ''' </summary>
    Private varSoortErkenningKeuringsinstantieSpecified As Boolean = False
    Private varSoortMeldingKeuringsinstantie As nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie
    Private varSoortMeldingKeuringsinstantieSpecified As Boolean = False
    Private varKINummerInrichting As String
    Private varKINummerMelding As String
    ''' <summary>
    ''' Stays Nothing until mtdSetAddressSteekProef is called, and is only sent by mtdAPKMeldenGoed.
    ''' </summary>
    Private varAdresSteekproef As nl.rdc.rdwservicesEKIapk.Adres
    ''' <summary>
    ''' Filled when a report call returns no answer and cleared to Nothing on success, so callers
    ''' check it after each report.
    ''' </summary>
    Private varRdcXmlError As clsRdcXmlError

    Property prpKENTEKEN() As String
        Get
            prpKENTEKEN = varKENTEKEN
        End Get
        Set(ByVal Value As String)
            varKENTEKEN = Value
        End Set
    End Property

    Property prpMELDCODE() As String
        Get
            prpMELDCODE = varMELDCODE
        End Get
        Set(ByVal Value As String)
            varMELDCODE = Value
        End Set
    End Property

    Property prpGeenTeller() As enmNullABool
        Get
            prpGeenTeller = varGeenTeller
        End Get
        Set(ByVal Value As enmNullABool)
            varGeenTeller = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting the approval kind also marks it as specified, which makes both report methods send
    ''' this value rather than AL.
    ''' </summary>
    Property prpSooortErkenningKeurings() As nl.rdc.rdwservicesEKIapk.SoortErkenningKeuringsinstantie
        Get
            Return varSoortErkenningKeuringsinstantie
        End Get
        Set(ByVal Value As nl.rdc.rdwservicesEKIapk.SoortErkenningKeuringsinstantie)
            varSoortErkenningKeuringsinstantie = Value
            varSoortErkenningKeuringsinstantieSpecified = True
        End Set
    End Property
    ''' <summary>
    ''' Setting the report kind also marks it as specified, which makes both report methods send
    ''' this value rather than PC.
    ''' </summary>
    Property prpSoortMeldingKeuringsinstantie() As nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie
        Get
            Return varSoortMeldingKeuringsinstantie
        End Get
        Set(ByVal Value As nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie)
            varSoortMeldingKeuringsinstantie = Value
            varSoortMeldingKeuringsinstantieSpecified = True
        End Set
    End Property

    Property prpKINummerMelding() As String
        Get
            Return varKINummerMelding
        End Get
        Set(ByVal Value As String)
            ' VB's string = treats Nothing and "" as equal, so because this field starts as
            ' Nothing, assigning "" leaves it Nothing; the same holds for the other guarded String
            ' setters whose fields lack an initializer.
            If varKINummerMelding = Value Then Exit Property
            varKINummerMelding = Value
        End Set
    End Property
    Property PRPKINummerInrichting() As String
        Get
            Return varKINummerInrichting
        End Get
        Set(ByVal Value As String)
            If varKINummerInrichting = Value Then Exit Property
            varKINummerInrichting = Value
        End Set
    End Property

    Property prpKILOMETERSTAND() As String
        Get
            prpKILOMETERSTAND = varKILOMETERSTAND
        End Get
        Set(ByVal Value As String)
            If varKILOMETERSTAND = Value Then Exit Property
            varKILOMETERSTAND = Value
        End Set
    End Property

    ''' <summary>
    ''' Caller-facing light/heavy indication, translated to and from the service enum by
    ''' prpLICHTZWAARINDICATIE and prpAntwLichtZwaar.
    ''' </summary>
    Enum enmLichtZwaar
        encLicht
        encZwaar
    End Enum

    Enum enmBevestigingMelding
        encJa
        encNee
    End Enum

    ''' <summary>
    ''' The getter maps only Licht to encLicht and every other stored service value to encZwaar; the
    ''' setter maps only encLicht to Licht and every other value to Zwaar.
    ''' </summary>
    Property prpLICHTZWAARINDICATIE() As enmLichtZwaar
        Get
            If varLICHTZWAARINDICATIE = nl.rdc.rdwservicesEKIapk.IndicatieLichtZwaar.Licht Then
                prpLICHTZWAARINDICATIE = enmLichtZwaar.encLicht
            Else
                prpLICHTZWAARINDICATIE = enmLichtZwaar.encZwaar
            End If
        End Get
        Set(ByVal Value As enmLichtZwaar)
            If Value = enmLichtZwaar.encLicht Then
                varLICHTZWAARINDICATIE = nl.rdc.rdwservicesEKIapk.IndicatieLichtZwaar.Licht
            Else
                varLICHTZWAARINDICATIE = nl.rdc.rdwservicesEKIapk.IndicatieLichtZwaar.Zwaar
            End If
        End Set
    End Property

    Property prpPASNUMMERKEURMEESTER() As Integer
        Get
            prpPASNUMMERKEURMEESTER = varPASNUMMERKEURMEESTER
        End Get
        Set(ByVal Value As Integer)
            If varPASNUMMERKEURMEESTER = Value Then Exit Property
            varPASNUMMERKEURMEESTER = Value
        End Set
    End Property

    Property prpPINCODEKEURMEESTER() As String
        Get
            prpPINCODEKEURMEESTER = varPINCODEKEURMEESTER
        End Get
        Set(ByVal Value As String)
            If varPINCODEKEURMEESTER = Value Then Exit Property
            varPINCODEKEURMEESTER = Value
        End Set
    End Property

    ''' <summary>
    ''' The unit for the odometer reading being sent; the second field holds the unit read back from
    ''' the answer.
    ''' </summary>
    Private varTellerEenheid As enmTellerEenheid
    Private varAntwTellerEenheid As enmTellerEenheid
    ''' <summary>
    ''' Only encKilometer is sent as Kilometer; every other value goes out as Miles.
    ''' </summary>
    Public Property prpTellerEenheid() As enmTellerEenheid
        Get
            prpTellerEenheid = varTellerEenheid
        End Get
        Set(ByVal Value As enmTellerEenheid)
            varTellerEenheid = Value
        End Set
    End Property
    Public Property prpAntwTellerEenheid() As enmTellerEenheid
        Get
            prpAntwTellerEenheid = varAntwTellerEenheid
        End Get
        Set(ByVal Value As enmTellerEenheid)
            varAntwTellerEenheid = Value
        End Set
    End Property


    'vul Array als voertuiggebrek
    Sub mtdVoertuigGebrekAdd(ByVal parAantal As Integer, ByVal parActie As enmGebrekSoort, ByVal parGebrekCode As String)

        With varVoertuigGebreken
            ' A new defect object is built per call, so adding the same code twice produces two
            ' separate entries rather than merging their counts.
            Dim tmpVoertuigGebrek As New nl.rdc.rdwservicesEKIapk.VoertuigGebrek
            ' The count travels as text, so parAantal 2 is stored as "2".
            tmpVoertuigGebrek.GebrekAantal = parAantal.ToString
            ' The defect kind is turned into the service's string code by clsAPKGebrek, the same
            ' class that turns answer defects back into objects in mtdAntwVoertuigGebrekGet.
            tmpVoertuigGebrek.GebrekActie = clsAPKGebrek.GebrekSoortToStringCode(parActie)
            tmpVoertuigGebrek.GebrekIdentificatie = parGebrekCode
            .Add(tmpVoertuigGebrek)
        End With

    End Sub

    ''' <summary>
    ''' Counts the request defects added so far, not those in the last answer;
    ''' prpAntwVoertuigGebrekCount gives the latter.
    ''' </summary>
    Function mtdVoertuigGebrekCountGet() As Integer
        mtdVoertuigGebrekCountGet = varVoertuigGebreken.Count
    End Function

    ''' <summary>
    ''' Only empties the request list; answer defects from an earlier report stay readable.
    ''' </summary>
    Sub mtdVoertuigGebrekClearAll()
        varVoertuigGebreken.Clear()
    End Sub

    ''' <summary>
    ''' Replaces any earlier sample-check address with a new one built from the given parts; the
    ''' address is only sent by mtdAPKMeldenGoed.
    ''' </summary>
    Sub mtdSetAddressSteekProef(ByVal parWoonplaats As String, ByVal parPostcode As String, ByVal parStraat As String, _
                                    ByVal parHuisnummer As String, ByVal parHuisnummerToevoeging As String)
        varAdresSteekproef = New nl.rdc.rdwservicesEKIapk.Adres()
        varAdresSteekproef.Woonplaats = parWoonplaats
        varAdresSteekproef.Postcode = parPostcode
        varAdresSteekproef.Straat = parStraat
        varAdresSteekproef.Huisnummer = parHuisnummer
        varAdresSteekproef.HuisnummerToevoeging = parHuisnummerToevoeging
        ' The country code is fixed, so every address built here is sent as a Dutch address
        ' whatever the other parts hold.
        varAdresSteekproef.Landcode = "NL"
        varAdresSteekproef.WoonwagenAanBoordVerwijzing = nl.rdc.rdwservicesEKIapk.WoonwagenAanBoordVerwijzing.WW
        ' The Specified flag is False, so under the usual Specified convention of generated
        ' service proxies the caravan/boat reference set on the line above is not sent.
        varAdresSteekproef.WoonwagenAanBoordVerwijzingSpecified = False

    End Sub

    ''' <summary>
    ''' Builds an approval request from the instance state and the given RDC number and reference,
    ''' sends it, and on an answer overwrites the varAntw* fields; on no answer only PrpRdcXmlError
    ''' changes.
    ''' </summary>
    Sub mtdAPKMeldenGoed(ByRef parRdcAlgemeen As clsRdcXmlAlgemeen)

        Dim objExtern As New nl.rdc.rdwservicesEKIapk.EKI
        Dim objIntern As New nl.rdc.rdwservicesEKIapk.opvoerenMeldingGoedkeuringAPK
        Dim objAntwAPK As nl.rdc.rdwservicesEKIapk.opvoerenMeldingGoedkeuringAPKAntw = Nothing

        ' Keeps the general data on the instance for use beyond this call.
        varRdcAlgemeen = parRdcAlgemeen

        With objIntern
            .RDCNummer = parRdcAlgemeen.prpRDCNUMMER
            .Referentie = parRdcAlgemeen.prpREFERENTIE
            .KINummerMelding = varKINummerMelding
            .PasnummerKeurmeester = varPASNUMMERKEURMEESTER.ToString()
            .PincodeKeurmeester = varPINCODEKEURMEESTER
            .AdresSteekproef = varAdresSteekproef
            .Kenteken = varKENTEKEN
            .Meldcode = varMELDCODE
            ' GeenTeller and Tellerstand exclude each other: with encTrue only the empty marker
            ' object is sent, otherwise a reading with its unit is built.
            If varGeenTeller = enmNullABool.encTrue Then
                .GeenTeller = New nl.rdc.rdwservicesEKIapk.void
                .Tellerstand = Nothing
            Else
                .GeenTeller = Nothing
                .Tellerstand = New nl.rdc.rdwservicesEKIapk.TellerstandSpecificatie
                .Tellerstand.Value = varKILOMETERSTAND
                ' Only encKilometer selects Kilometer; any other unit, including an unset one, is
                ' sent as Miles.
                If prpTellerEenheid = enmTellerEenheid.encKilometer Then
                    .Tellerstand.Eenheid = nl.rdc.rdwservicesEKIapk.TellerstandEenheid.Kilometer
                Else
                    .Tellerstand.Eenheid = nl.rdc.rdwservicesEKIapk.TellerstandEenheid.Miles
                End If
            End If
            .IndicatieLichtZwaar = varLICHTZWAARINDICATIE
            ' The kind of approval and kind of report are sent as AL and PC here, unless the
            ' matching properties were set.
            .SoortErkenningKeuringsinstantie = If(varSoortErkenningKeuringsinstantieSpecified, varSoortErkenningKeuringsinstantie, nl.rdc.rdwservicesEKIapk.SoortErkenningKeuringsinstantie.AL)
            ' Both Specified flags are always True here because a value, set or default, is always
            ' supplied just above.
            .SoortErkenningKeuringsinstantieSpecified = True
            .SoortMeldingKeuringsinstantie = If(varSoortMeldingKeuringsinstantieSpecified, varSoortMeldingKeuringsinstantie, nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie.PC)
            .SoortMeldingKeuringsinstantieSpecified = True
            ' With no defects the VoertuigGebreken field is left as the new request object had it,
            ' so an approval without defects sends no defect array.
            If varVoertuigGebreken.Count > 0 Then
                .VoertuigGebreken = varVoertuigGebreken.ToArray()
            End If

        End With

        ' The proxy must be configured before the call; the "RdcEki" key selects which connection
        ' settings are applied.
        mtdSetupRdcConnectionProperties(objExtern, "RdcEki")
        Try
            objAntwAPK = objExtern.opvoerenMeldingGoedkeuringAPK(objIntern)
        Catch ex As Exception
            'Never mind, an error will be reported to the application
        Finally
        End Try

        ' A Nothing answer covers both a thrown exception and a call that returned nothing, and in
        ' either case the error info is built instead of answer values.
        If objAntwAPK Is Nothing Then
            PrpRdcXmlError = mtdRdcXmlPrepareErrorInfo()
        Else
            PrpRdcXmlError = Nothing
            'alles goed gegaan, vul antwoordeigenschappen
            varAntwKENTEKEN = objAntwAPK.Kenteken
            ' The answer's reading and unit are only copied when the answer carries a Tellerstand,
            ' otherwise the previous answer values stay in place.
            If Not objAntwAPK.Tellerstand Is Nothing Then
                varAntwKILOMETERSTAND = objAntwAPK.Tellerstand.Value
                If objAntwAPK.Tellerstand.Eenheid = nl.rdc.rdwservicesEKIapk.TellerstandEenheid.Kilometer Then
                    prpAntwTellerEenheid = enmTellerEenheid.encKilometer
                Else
                    prpAntwTellerEenheid = enmTellerEenheid.encMiles
                End If

            End If
            varAntwMELDCODE = objAntwAPK.Meldcode
            varAntwPASNUMMERKEURMEESTER = objAntwAPK.PasnummerKeurmeester
            varAntwRDCNUMMER = objAntwAPK.RDCNummer
            varAntwKORTEMELDINGRDW = objAntwAPK.RDWMelding
            ' The RDW message text is stored twice, so prpAntwKORTEMELDINGRDW and prpAntwMELDING
            ' return the same text after a report.
            varAntwMELDING = objAntwAPK.RDWMelding
            varAntwREFERENTIE = objAntwAPK.Referentie
            varAntwVERVALDATUMKEURING = objAntwAPK.VervaldatumKeuring
            varAntwDATUMMELDING = objAntwAPK.MeldingsdatumKeuringsinstantie
            ' A default Date means no time came back; otherwise the time is shifted back by the
            ' machine's current offset from UTC, so with an offset of +2 hours a returned 14:00
            ' becomes 12:00.
            If objAntwAPK.MeldingstijdKeuringsinstantie <> Nothing Then varAntwTIJDMELDING = objAntwAPK.MeldingstijdKeuringsinstantie.Subtract(DateTime.Now - DateTime.UtcNow)

            varAntwTRANSACTIECODERDW = objAntwAPK.TransactiecodeErkenning
            varAntwLichtZwaar = objAntwAPK.IndicatieLichtZwaar
            ' Stored as the enum member's name, so AL becomes the text "AL".
            varAntwSOORTERKENNING = objAntwAPK.SoortErkenningKeuringsinstantie.ToString
            varAntwSoortMelding = objAntwAPK.SoortMeldingKeuringsinstantie
            ' The Specified flag doubles as the sample-check indicator read by prpAntwSTEEKPROEF,
            ' so it is reset to False when the answer has no quarantine end time.
            If objAntwAPK.EindeQuarantaineTijdSpecified Then
                ' Same offset shift as the report time above.
                varAntwEINDEQUARANTAINETIJD = objAntwAPK.EindeQuarantaineTijd.Subtract(DateTime.Now - DateTime.UtcNow)
                varAntwEINDEQUARANTAINETIJDSpecified = True
            Else
                varAntwEINDEQUARANTAINETIJDSpecified = False
            End If
            ' The answer only signals no-counter by a present or absent GeenTeller object, turned
            ' here into encTrue or encFalse.
            If objAntwAPK.GeenTeller Is Nothing Then
                varAntwGeenTeller = enmNullABool.encFalse
            Else
                varAntwGeenTeller = enmNullABool.encTrue
            End If
            varAntwKINummerInrichting = objAntwAPK.KINummerInrichting
            varAntwKINummerMelding = objAntwAPK.KINummerMelding
            varAntwKwaliteitsklasseKeuringsinstantie = objAntwAPK.KwaliteitsklasseKeuringsinstantie.ToString
            varAntwPincodeKeurmeester = objAntwAPK.PincodeKeurmeester
            ' The answer's defect array is kept as is; mtdAntwVoertuigGebrekGet wraps entries from
            ' it one at a time.
            varAntwGebreken = objAntwAPK.VoertuigGebreken

        End If

    End Sub


    ''' <summary>
    ''' Builds and sends a rejection request; unlike the approval it also sends KINummerInrichting,
    ''' sends no sample-check address, and always sends the defect array, which is empty when no
    ''' defects were added.
    ''' </summary>
    Sub mtdAPKMeldenAf(ByRef parRdcAlgemeen As clsRdcXmlAlgemeen)

        Dim objExtern As New nl.rdc.rdwservicesEKIapk.EKI
        Dim objIntern As New nl.rdc.rdwservicesEKIapk.opvoerenMeldingAfkeuringAPK
        Dim objAntwAPK As nl.rdc.rdwservicesEKIapk.opvoerenMeldingAfkeuringAPKAntw = Nothing

        varRdcAlgemeen = parRdcAlgemeen

        With objIntern
            .RDCNummer = parRdcAlgemeen.prpRDCNUMMER
            .Referentie = parRdcAlgemeen.prpREFERENTIE
            .KINummerInrichting = varKINummerInrichting
            .KINummerMelding = varKINummerMelding
            .PasnummerKeurmeester = varPASNUMMERKEURMEESTER.ToString()
            .PincodeKeurmeester = varPINCODEKEURMEESTER
            .Kenteken = varKENTEKEN
            .Meldcode = varMELDCODE
            ' Only GeenTeller is set when encTrue; in the other case the reading is built with its
            ' unit before the value.
            If varGeenTeller = enmNullABool.encTrue Then
                .GeenTeller = New nl.rdc.rdwservicesEKIapk.void
            Else
                .GeenTeller = Nothing
                .Tellerstand = New nl.rdc.rdwservicesEKIapk.TellerstandSpecificatie
                If prpTellerEenheid = enmTellerEenheid.encKilometer Then
                    .Tellerstand.Eenheid = nl.rdc.rdwservicesEKIapk.TellerstandEenheid.Kilometer
                Else
                    .Tellerstand.Eenheid = nl.rdc.rdwservicesEKIapk.TellerstandEenheid.Miles
                End If
                .Tellerstand.Value = varKILOMETERSTAND
            End If
            .IndicatieLichtZwaar = varLICHTZWAARINDICATIE
            .SoortErkenningKeuringsinstantie = If(varSoortErkenningKeuringsinstantieSpecified, varSoortErkenningKeuringsinstantie, nl.rdc.rdwservicesEKIapk.SoortErkenningKeuringsinstantie.AL)
            .SoortErkenningKeuringsinstantieSpecified = True
            .SoortMeldingKeuringsinstantie = If(varSoortMeldingKeuringsinstantieSpecified, varSoortMeldingKeuringsinstantie, nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie.PC)
            .SoortMeldingKeuringsinstantieSpecified = True
            ' The array is sent even when empty, so a rejection without defects still sends an
            ' empty defect list.
            .VoertuigGebreken = varVoertuigGebreken.ToArray()
        End With

        ' Same connection setup and error handling as the approval call.
        mtdSetupRdcConnectionProperties(objExtern, "RdcEki")
        Try
            objAntwAPK = objExtern.opvoerenMeldingAfkeuringAPK(objIntern)
        Catch ex As Exception
            'Never mind, an error will be reported to the application
        Finally
        End Try

        If objAntwAPK Is Nothing Then
            PrpRdcXmlError = mtdRdcXmlPrepareErrorInfo()
        Else
            PrpRdcXmlError = Nothing
            'alles goed gegaan, vul antwoordeigenschappen
            If objAntwAPK.EindeQuarantaineTijdSpecified Then
                varAntwEINDEQUARANTAINETIJDSpecified = True
                varAntwEINDEQUARANTAINETIJD = objAntwAPK.EindeQuarantaineTijd.Subtract(DateTime.Now - DateTime.UtcNow)
            Else
                varAntwEINDEQUARANTAINETIJDSpecified = False
            End If
            varAntwKENTEKEN = objAntwAPK.Kenteken
            ' Here the reading is read only when GeenTeller is absent, so the answer's Tellerstand
            ' is used only in the no-marker case.
            If objAntwAPK.GeenTeller Is Nothing Then
                varAntwGeenTeller = enmNullABool.encFalse
                If objAntwAPK.Tellerstand.Eenheid = nl.rdc.rdwservicesEKIapk.TellerstandEenheid.Kilometer Then
                    prpAntwTellerEenheid = enmTellerEenheid.encKilometer
                Else
                    prpAntwTellerEenheid = enmTellerEenheid.encMiles
                End If
                varAntwKILOMETERSTAND = objAntwAPK.Tellerstand.Value
            Else
                varAntwGeenTeller = enmNullABool.encTrue
            End If
            varAntwMELDCODE = objAntwAPK.Meldcode
            varAntwPASNUMMERKEURMEESTER = objAntwAPK.PasnummerKeurmeester
            varAntwRDCNUMMER = objAntwAPK.RDCNummer
            varAntwKORTEMELDINGRDW = objAntwAPK.RDWMelding
            varAntwMELDING = objAntwAPK.RDWMelding
            varAntwREFERENTIE = objAntwAPK.Referentie
            varAntwVERVALDATUMKEURING = objAntwAPK.VervaldatumKeuring
            varAntwDATUMMELDING = objAntwAPK.MeldingsdatumKeuringsinstantie
            ' Same default-date check and UTC offset shift as in mtdAPKMeldenGoed.
            If objAntwAPK.MeldingstijdKeuringsinstantie <> Nothing Then varAntwTIJDMELDING = objAntwAPK.MeldingstijdKeuringsinstantie.Subtract(DateTime.Now - DateTime.UtcNow)

            varAntwTRANSACTIECODERDW = objAntwAPK.TransactiecodeErkenning
            varAntwLichtZwaar = objAntwAPK.IndicatieLichtZwaar
            varAntwSOORTERKENNING = objAntwAPK.SoortErkenningKeuringsinstantie.ToString
            varAntwSoortMelding = objAntwAPK.SoortMeldingKeuringsinstantie
            varAntwKINummerInrichting = objAntwAPK.KINummerInrichting
            varAntwKINummerMelding = objAntwAPK.KINummerMelding
            varAntwKwaliteitsklasseKeuringsinstantie = objAntwAPK.KwaliteitsklasseKeuringsinstantie.ToString
            varAntwPincodeKeurmeester = objAntwAPK.PincodeKeurmeester
            varAntwGebreken = objAntwAPK.VoertuigGebreken

        End If

    End Sub

    ''' <summary>
    ''' The setter compares references with Is, so assigning the same error object again changes
    ''' nothing.
    ''' </summary>
    Property PrpRdcXmlError() As clsRdcXmlError
        Get
            PrpRdcXmlError = varRdcXmlError
        End Get
        Set(ByVal Value As clsRdcXmlError)
            If varRdcXmlError Is Value Then Exit Property
            varRdcXmlError = Value
        End Set
    End Property

    ''' <summary>
    ''' Aantal AdviesCode elementen
    ''' </summary>
    ReadOnly Property PrpAntwADVIESCODECount As Integer
        Get
            PrpAntwADVIESCODECount = varVoertuigGebreken.Count
        End Get
    End Property

    'EKI-xsd's
    Private varAntwRDCNUMMER As String
    Private varAntwREFERENTIE As String
    Private varAntwSoortMelding As nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie
    ''' <summary>
    ''' Date fields start at the default Date value, which prpAntwVervalDatumIngevuld and the
    ''' report-time check treat as not filled.
    ''' </summary>
    Private varAntwDATUMMELDING As Date = Nothing
    Private varAntwEINDEQUARANTAINETIJD As Date = Nothing
    Private varAntwEINDEQUARANTAINETIJDSpecified As Boolean = False
    Private varAntwKENTEKEN As String = ""
    Private varAntwKILOMETERSTAND As String = ""
    Private varAntwKORTEMELDINGRDW As String = ""
    Private varAntwMELDCODE As String = ""
    Private varAntwMELDING As String
    Private varAntwPASNUMMERKEURMEESTER As String = ""
    Private varAntwSOORTERKENNING As String = ""
    Private varAntwLichtZwaar As nl.rdc.rdwservicesEKIapk.IndicatieLichtZwaar

    Private varAntwSTEEKPROEF As String = ""
    Private varAntwTIJDMELDING As Date = Nothing
    Private varAntwTRANSACTIECODERDW As String = ""
    Private varAntwVERVALDATUMKEURING As Date = Nothing
    ''' <summary>
    ''' Set straight from the last answer and may be Nothing when the answer had no defects.
    ''' </summary>
    Private varAntwGebreken() As nl.rdc.rdwservicesEKIapk.VoertuigGebrek
    ''' <summary>
    ''' Stays encNull until a successful answer sets encTrue or encFalse, so encNull means no answer
    ''' has been received yet.
    ''' </summary>
    Private varAntwGeenTeller As enmNullABool = enmNullABool.encNull
    Private varAntwKINummerInrichting As String = ""
    Private varAntwKINummerMelding As String = ""
    Private varAntwKwaliteitsklasseKeuringsinstantie As String = ""
    Private varAntwPincodeKeurmeester As String = ""

    'ALGEMENEGEGEVENS
    Property prpAntwALGEMENEGEGEVENS() As clsRdcXmlAntwAlgemeen
        Get
            ' Each read builds a new object from the two stored values, so changing the returned
            ' object does not change this instance.
            prpAntwALGEMENEGEGEVENS = New clsRdcXmlAntwAlgemeen(varAntwRDCNUMMER, varAntwREFERENTIE)
        End Get
        Set(ByVal Value As clsRdcXmlAntwAlgemeen)
            ' The setter copies both values out of the given object rather than keeping it.
            varAntwRDCNUMMER = Value.prpRDCNUMMER
            varAntwREFERENTIE = Value.prpREFERENTIE
        End Set
    End Property

    'DATUMMELDING
    Property prpAntwDATUMMELDING() As Date
        Get
            prpAntwDATUMMELDING = varAntwDATUMMELDING
        End Get
        Set(ByVal Value As Date)
            If varAntwDATUMMELDING = Value Then Exit Property
            varAntwDATUMMELDING = Value
        End Set
    End Property

    'EINDEQUARANTAINETIJD
    Property prpAntwEINDEQUARANTAINETIJD() As Date
        Get
            prpAntwEINDEQUARANTAINETIJD = varAntwEINDEQUARANTAINETIJD
        End Get
        Set(ByVal Value As Date)
            If varAntwEINDEQUARANTAINETIJD = Value Then Exit Property
            varAntwEINDEQUARANTAINETIJD = Value
        End Set
    End Property

    'KENTEKEN
    Property prpAntwKENTEKEN() As String
        Get
            prpAntwKENTEKEN = varAntwKENTEKEN
        End Get
        Set(ByVal Value As String)
            If varAntwKENTEKEN = Value Then Exit Property
            varAntwKENTEKEN = Value
        End Set
    End Property

    'KILOMETERSTAND
    Property prpAntwKILOMETERSTAND() As String
        Get
            prpAntwKILOMETERSTAND = varAntwKILOMETERSTAND
        End Get
        Set(ByVal Value As String)
            If varAntwKILOMETERSTAND = Value Then Exit Property
            varAntwKILOMETERSTAND = Value
        End Set
    End Property

    'KORTEMELDINGRDW
    Property prpAntwKORTEMELDINGRDW() As String
        Get
            prpAntwKORTEMELDINGRDW = varAntwKORTEMELDINGRDW
        End Get
        Set(ByVal Value As String)
            If varAntwKORTEMELDINGRDW = Value Then Exit Property
            varAntwKORTEMELDINGRDW = Value
        End Set
    End Property

    'MELDCODE
    Property prpAntwMELDCODE() As String
        Get
            prpAntwMELDCODE = varAntwMELDCODE
        End Get
        Set(ByVal Value As String)
            If varAntwMELDCODE = Value Then Exit Property
            varAntwMELDCODE = Value
        End Set
    End Property

    'MELDING
    Property prpAntwMELDING() As String
        Get

            prpAntwMELDING = varAntwMELDING
        End Get
        Set(ByVal Value As String)

            varAntwMELDING = Value
        End Set
    End Property

    'PASNUMMERKEURMEESTER
    Property prpAntwPASNUMMERKEURMEESTER() As String
        Get
            prpAntwPASNUMMERKEURMEESTER = varAntwPASNUMMERKEURMEESTER
        End Get
        Set(ByVal Value As String)
            If varAntwPASNUMMERKEURMEESTER = Value Then Exit Property
            varAntwPASNUMMERKEURMEESTER = Value
        End Set
    End Property

    ''' <summary>
    ''' Same mapping as prpLICHTZWAARINDICATIE, but on the light/heavy value from the last answer.
    ''' </summary>
    Property prpAntwLichtZwaar() As enmLichtZwaar
        Get
            If varAntwLichtZwaar = nl.rdc.rdwservicesEKIapk.IndicatieLichtZwaar.Licht Then
                prpAntwLichtZwaar = enmLichtZwaar.encLicht
            Else
                prpAntwLichtZwaar = enmLichtZwaar.encZwaar
            End If
        End Get
        Set(ByVal Value As enmLichtZwaar)
            If Value = enmLichtZwaar.encLicht Then
                varAntwLichtZwaar = nl.rdc.rdwservicesEKIapk.IndicatieLichtZwaar.Licht
            Else
                varAntwLichtZwaar = nl.rdc.rdwservicesEKIapk.IndicatieLichtZwaar.Zwaar
            End If
        End Set
    End Property


    'SOORTERKENNING
    Property prpAntwSOORTERKENNING() As String
        Get
            ' Holds the enum name text taken from the answer, such as "AL", not an enum value.
            prpAntwSOORTERKENNING = varAntwSOORTERKENNING
        End Get
        Set(ByVal Value As String)
            If varAntwSOORTERKENNING = Value Then Exit Property
            varAntwSOORTERKENNING = Value
        End Set
    End Property

    'STEEKPROEF
    ReadOnly Property prpAntwSTEEKPROEF() As Boolean
        Get
            ' True when the last successful answer carried a quarantine end time; the separate
            ' varAntwSTEEKPROEF field is not read here.
            prpAntwSTEEKPROEF = varAntwEINDEQUARANTAINETIJDSpecified
        End Get
    End Property

    'TRANSACTIECODERDW
    Property prpAntwTRANSACTIECODERDW() As String
        Get
            prpAntwTRANSACTIECODERDW = varAntwTRANSACTIECODERDW
        End Get
        Set(ByVal Value As String)
            If varAntwTRANSACTIECODERDW = Value Then Exit Property
            varAntwTRANSACTIECODERDW = Value
        End Set
    End Property

    'VERVALDATUMKEURING
    ReadOnly Property prpAntwVervalDatumIngevuld() As Boolean
        Get
            ' False while the expiry date is still the default Date value, which is also its value
            ' before any answer.
            prpAntwVervalDatumIngevuld = Not varAntwVERVALDATUMKEURING = Nothing
        End Get
    End Property

    Property prpAntwVERVALDATUMKEURING() As Date
        Get
            prpAntwVERVALDATUMKEURING = varAntwVERVALDATUMKEURING
        End Get
        Set(ByVal Value As Date)
            If varAntwVERVALDATUMKEURING = Value Then Exit Property
            varAntwVERVALDATUMKEURING = Value
        End Set
    End Property

    'TIJDMELDING
    Property prpAntwTIJDMELDING() As Date
        Get
            prpAntwTIJDMELDING = varAntwTIJDMELDING
        End Get
        Set(ByVal Value As Date)
            If varAntwTIJDMELDING = Value Then Exit Property
            varAntwTIJDMELDING = Value
        End Set
    End Property


    'SoortMeldingKeuringsinstantie
    Property prpAntwSoortMelding() As enmAPKSoortMelding
        Get
            ' Seven service codes are mapped; any other stored value falls through the Select and
            ' the getter returns enmAPKSoortMelding's default value.
            Select Case varAntwSoortMelding
                Case nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie.IB
                    Return enmAPKSoortMelding.Inbouw

                Case nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie.UB
                    Return enmAPKSoortMelding.Uitbouw

                Case nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie.PC
                    Return enmAPKSoortMelding.PeriodiekeControle

                Case nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie.CI
                    Return enmAPKSoortMelding.CorrectieInbouw

                Case nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie.CU
                    Return enmAPKSoortMelding.CorrectieUitbouw

                Case nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie.CP
                    Return enmAPKSoortMelding.CorrectiePeriodiekeControle

                Case nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie.KL
                    Return enmAPKSoortMelding.Klacht

            End Select
        End Get
        Set(ByVal Value As enmAPKSoortMelding)

            ' A value outside the seven listed members leaves the stored kind unchanged.
            Select Case Value
                Case enmAPKSoortMelding.Inbouw
                    varAntwSoortMelding = nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie.IB
                Case enmAPKSoortMelding.Uitbouw
                    varAntwSoortMelding = nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie.UB
                Case enmAPKSoortMelding.PeriodiekeControle
                    varAntwSoortMelding = nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie.PC
                Case enmAPKSoortMelding.CorrectieInbouw
                    varAntwSoortMelding = nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie.CI
                Case enmAPKSoortMelding.CorrectieUitbouw
                    varAntwSoortMelding = nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie.CU
                Case enmAPKSoortMelding.CorrectiePeriodiekeControle
                    varAntwSoortMelding = nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie.CP
                Case enmAPKSoortMelding.Klacht
                    varAntwSoortMelding = nl.rdc.rdwservicesEKIapk.SoortMeldingKeuringsinstantie.KL
            End Select
        End Set
    End Property

    'GeenTeller
    Property prpAntwGeenTeller() As enmNullABool
        Get
            prpAntwGeenTeller = varAntwGeenTeller
        End Get
        Set(ByVal Value As enmNullABool)
            varAntwGeenTeller = Value
        End Set
    End Property


    'varKINummerInrichting 
    Property prpAntwKINummerInrichting() As String
        Get
            prpAntwKINummerInrichting = varAntwKINummerInrichting
        End Get
        Set(ByVal Value As String)
            varAntwKINummerInrichting = Value
        End Set
    End Property

    'varKINummerMelding 
    Property prpAntwKINummerMelding() As String
        Get
            prpAntwKINummerMelding = varAntwKINummerMelding
        End Get
        Set(ByVal Value As String)
            varAntwKINummerMelding = Value
        End Set
    End Property

    'varKwaliteitsklasseKeuringsinstantie 
    Property prpAntwKwaliteitsklasseKeuringsinstantie() As String
        Get
            prpAntwKwaliteitsklasseKeuringsinstantie = varAntwKwaliteitsklasseKeuringsinstantie
        End Get
        Set(ByVal Value As String)
            varAntwKwaliteitsklasseKeuringsinstantie = Value
        End Set
    End Property

    'PincodeKeurmeester
    Property prpAntwPincodeKeurmeester() As String
        Get
            prpAntwPincodeKeurmeester = varAntwPincodeKeurmeester
        End Get
        Set(ByVal Value As String)
            varAntwPincodeKeurmeester = Value
        End Set
    End Property

    ReadOnly Property prpAntwVoertuigGebrekCount() As Integer
        Get
            ' Returns 0 rather than failing when the last answer had no defect array or no answer
            ' has come yet.
            If varAntwGebreken Is Nothing Then Return 0
            Return varAntwGebreken.Length
        End Get
    End Property

    Function mtdAntwVoertuigGebrekGet(ByVal Index As Integer) As clsAPKGebrek

        ' Index must lie from 0 to prpAntwVoertuigGebrekCount - 1; each call builds a new
        ' clsAPKGebrek from the stored count, action code and identification.
        With varAntwGebreken(Index)
            Return New clsAPKGebrek(.GebrekAantal, .GebrekActie, .GebrekIdentificatie)
        End With

    End Function

End Class
