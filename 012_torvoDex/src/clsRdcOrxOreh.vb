' Sends a single export request for one registration to a SOAP web service and keeps the reply as
' properties on a COM-visible object. The caller first sets the plain request properties:
' registration, report code, duplicate code, company number, identity details, exporter name and
' address, and counter data. Then it calls mtdOnlineExportMelden with a general-data object that
' supplies the RDC number and reference. That method builds an aanvragenExportKenteken request,
' configures the ORX port under the internal service name and calls it. It then copies the answer
' into the prpAntw… properties, or leaves them alone and fills PrpRdcXmlError when no answer came
' back.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports torvoDex.nl.rdc.servicesOrx
Imports brilariaControls1000
Imports brilariaMethods1000

''' <summary>
''' ComClass exposes the public members of this class to COM clients under the three GUIDs below, so
''' each property and method declared here is part of that COM surface.
''' </summary>
<ComClass(clsRdcOrxOreh.ClassId, clsRdcOrxOreh.InterfaceId, clsRdcOrxOreh.EventsId)> Public Class clsRdcOrxOreh

#Region "COM GUIDs"
    ''' <summary>
    ''' The class, interface and events GUIDs together identify the COM registration; COM clients
    ''' bound to them stop finding the class if any of the three changes.
    ''' </summary>
    Public Const ClassId As String = "62BC7FDA-7DB4-40AF-B630-72F1D3F23B02"
    Public Const InterfaceId As String = "1C6231D7-D926-467E-BA5F-D99D9CE80A94"
    Public Const EventsId As String = "04914F50-3071-4CF3-AB12-6F15F5EB786B"
#End Region

    ''' <summary>
    ''' RDC number and reference echoed by the service; prpAntwALGEMENEGEGEVENS reads and writes
    ''' these two fields together.
    ''' </summary>
    Dim varAntwRdcNummer As String
    Dim varAntwReferentie As String

    ''' <summary>
    ''' Name handed to mtdSetupRdcConnectionProperties to configure the port for this service before
    ''' the call.
    ''' </summary>
    Public Const conServiceNameIntern As String = "RdcOrx"

    ''' <summary>
    ''' Registration sent as Kenteken in the request; starts as an empty string rather than Nothing.
    ''' </summary>
    Dim varKENTEKEN As String = ""
    Public Property prpKENTEKEN() As String
        Get
            prpKENTEKEN = varKENTEKEN
        End Get
        Set(ByVal Value As String)
            ' The guard skips assigning an equal value. VB string comparison treats Nothing and ""
            ' as equal, so assigning Nothing while the field holds "" leaves "" stored.
            If varKENTEKEN = Value Then
                Exit Property
            End If
            varKENTEKEN = Value
        End Set
    End Property

    ''' <summary>
    ''' Report code sent as Meldcode in the request.
    ''' </summary>
    Dim varMELDCODE As String = ""
    Public Property prpMELDCODE() As String
        Get
            prpMELDCODE = varMELDCODE
        End Get
        Set(ByVal Value As String)
            If varMELDCODE = Value Then
                Exit Property
            End If
            varMELDCODE = Value
        End Set
    End Property

    ''' <summary>
    ''' Company number sent as RDWBedrijfsnummer in the request.
    ''' </summary>
    Dim varBEDRIJFSNUMMER As String = ""
    Public Property prpBEDRIJFSNUMMER() As String
        Get
            prpBEDRIJFSNUMMER = varBEDRIJFSNUMMER
        End Get
        Set(ByVal Value As String)
            If varBEDRIJFSNUMMER = Value Then
                Exit Property
            End If
            varBEDRIJFSNUMMER = Value
        End Set
    End Property

    ''' <summary>
    ''' Duplicate code sent as KentekenDuplicaatcode in the request.
    ''' </summary>
    Dim varDUPLICAATCODE As String = ""
    Public Property prpDUPLICAATCODE() As String
        Get
            prpDUPLICAATCODE = varDUPLICAATCODE
        End Get
        Set(ByVal Value As String)
            If varDUPLICAATCODE = Value Then
                Exit Property
            End If
            varDUPLICAATCODE = Value
        End Set
    End Property

    Dim varEXPORTKENTEKEN As String = ""
    Public Property prpEXPORTKENTEKEN() As String
        Get
            prpEXPORTKENTEKEN = varEXPORTKENTEKEN
        End Get
        Set(ByVal Value As String)
            If varEXPORTKENTEKEN = Value Then
                Exit Property
            End If
            varEXPORTKENTEKEN = Value
        End Set
    End Property

    ''' <summary>
    ''' Country of origin of the identity document, sent as LandVanHerkomstLegitimatie; the method
    ''' reads the field directly instead of the property.
    ''' </summary>
    Dim varHERKOMSTLEGITIMATIE As String = ""
    Public Property prpHERKOMSTLEGITIMATIE() As String
        Get
            prpHERKOMSTLEGITIMATIE = varHERKOMSTLEGITIMATIE
        End Get
        Set(ByVal Value As String)
            If varHERKOMSTLEGITIMATIE = Value Then
                Exit Property
            End If
            varHERKOMSTLEGITIMATIE = Value
        End Set
    End Property

    ''' <summary>
    ''' Identity document number, sent as NummerLegitimatie.
    ''' </summary>
    Dim varLEGITIMATIENUMMER As String = ""
    Public Property prpLEGITIMATIENUMMER() As String
        Get
            prpLEGITIMATIENUMMER = varLEGITIMATIENUMMER
        End Get
        Set(ByVal Value As String)
            If varLEGITIMATIENUMMER = Value Then
                Exit Property
            End If
            varLEGITIMATIENUMMER = Value
        End Set
    End Property

    ''' <summary>
    ''' Free text whose first non-blank character selects the SoortLegitimatie enum value in the
    ''' request; for example " passport" trims to "passport", whose first letter p selects
    ''' SoortLegitimatie.P.
    ''' </summary>
    Dim varSOORTLEGITIMATIE As String = ""
    Public Property prpSOORTLEGITIMATIE() As String
        Get
            prpSOORTLEGITIMATIE = varSOORTLEGITIMATIE
        End Get
        Set(ByVal Value As String)
            If varSOORTLEGITIMATIE = Value Then
                Exit Property
            End If
            varSOORTLEGITIMATIE = Value
        End Set
    End Property

    ''' <summary>
    ''' When True the request carries an empty GeenTeller element, and prpTellerstandEenheid and
    ''' prpAFGELEZENKILOMETERSTAND are not read at all.
    ''' </summary>
    Dim varGeenTeller As Boolean
    Public Property prpGeenTeller() As Boolean
        Get
            prpGeenTeller = varGeenTeller
        End Get
        Set(ByVal Value As Boolean)
            varGeenTeller = Value
        End Set
    End Property

    ''' <summary>
    ''' Counter unit, read only when prpGeenTeller is False.
    ''' </summary>
    Dim varTellerstandEenheid As enmTellerEenheid
    Public Property prpTellerstandEenheid() As enmTellerEenheid
        Get
            prpTellerstandEenheid = varTellerstandEenheid
        End Get
        Set(ByVal Value As enmTellerEenheid)
            varTellerstandEenheid = Value
        End Set
    End Property

    ''' <summary>
    ''' Counter reading as text, copied unchanged into Tellerstand.Value with no parsing or range
    ''' check here.
    ''' </summary>
    Dim varAFGELEZENKILOMETERSTAND As String
    Public Property prpAFGELEZENKILOMETERSTAND() As String
        Get
            prpAFGELEZENKILOMETERSTAND = varAFGELEZENKILOMETERSTAND
        End Get
        Set(ByVal Value As String)
            varAFGELEZENKILOMETERSTAND = Value
        End Set
    End Property

    ''' <summary>
    ''' Exporter name sent as NaamExporteur; this and the address fields below have no initializer,
    ''' so they start as Nothing.
    ''' </summary>
    Dim varNaamExporteur As String
    Public Property prpNaamExporteur() As String
        Get
            prpNaamExporteur = varNaamExporteur
        End Get
        Set(ByVal Value As String)
            varNaamExporteur = Value
        End Set
    End Property

    ''' <summary>
    ''' The six exporter address properties are copied one to one into the request's AdresExporteur.
    ''' </summary>
    Dim varExporteurHuisnummer As String
    Public Property prpExporteurHuisnummer() As String
        Get
            prpExporteurHuisnummer = varExporteurHuisnummer
        End Get
        Set(ByVal Value As String)
            varExporteurHuisnummer = Value
        End Set
    End Property

    Dim varExporteurHuisnummerToevoeging As String
    Public Property prpExporteurHuisnummerToevoeging() As String
        Get
            prpExporteurHuisnummerToevoeging = varExporteurHuisnummerToevoeging
        End Get
        Set(ByVal Value As String)
            varExporteurHuisnummerToevoeging = Value
        End Set
    End Property

    Dim varExporteurLandCode As String
    Public Property prpExporteurLandCode() As String
        Get
            prpExporteurLandCode = varExporteurLandCode
        End Get
        Set(ByVal Value As String)
            varExporteurLandCode = Value
        End Set
    End Property

    Dim varExporteurPostCode As String
    Public Property prpExporteurPostCode() As String
        Get
            prpExporteurPostCode = varExporteurPostCode
        End Get
        Set(ByVal Value As String)
            varExporteurPostCode = Value
        End Set
    End Property

    Dim varExporteurStraat As String
    Public Property prpExporteurStraat() As String
        Get
            prpExporteurStraat = varExporteurStraat
        End Get
        Set(ByVal Value As String)
            varExporteurStraat = Value
        End Set
    End Property

    Dim varExporteurWoonplaats As String
    Public Property prpExporteurWoonplaats() As String
        Get
            prpExporteurWoonplaats = varExporteurWoonplaats
        End Get
        Set(ByVal Value As String)
            varExporteurWoonplaats = Value
        End Set
    End Property

    ''' <summary>
    ''' The prpAntw… properties from here on are filled only from a reply. They are not cleared
    ''' before a call, so after a failed call they still hold the values from the last successful
    ''' call.
    ''' </summary>
    Dim varAntwGeenTeller As Boolean
    Public Property prpAntwGeenTeller() As Boolean
        Get
            prpAntwGeenTeller = varAntwGeenTeller
        End Get
        Set(ByVal Value As Boolean)
            varAntwGeenTeller = Value
        End Set
    End Property

    ''' <summary>
    ''' Set from the reply's counter unit: Kilometer becomes encKilometer and any other unit becomes
    ''' encMiles.
    ''' </summary>
    Dim varAntwTellerEenheid As enmTellerEenheid
    Public Property prpAntwTellerEenheid() As enmTellerEenheid
        Get
            prpAntwTellerEenheid = varAntwTellerEenheid
        End Get
        Set(ByVal Value As enmTellerEenheid)
            varAntwTellerEenheid = Value
        End Set
    End Property

    Dim varAntwKilometerStand As String
    Public Property prpAntwKilometerStand() As String
        Get
            prpAntwKilometerStand = varAntwKilometerStand
        End Get
        Set(ByVal Value As String)
            varAntwKilometerStand = Value
        End Set
    End Property

    ''' <summary>
    ''' Name of the SoortMeldendeInstantie enum member, set only when the reply carries that
    ''' optional value.
    ''' </summary>
    Dim varAntwSoortInstantie As String
    Public Property prpAntwSoortInstantie() As String
        Get
            prpAntwSoortInstantie = varAntwSoortInstantie
        End Get
        Set(ByVal Value As String)
            varAntwSoortInstantie = Value
        End Set
    End Property

    ''' <summary>
    ''' Reply's status begin date combined with the time of day of the status begin time.
    ''' </summary>
    Dim varAntwRDWVoertuigStatusBeginDatumTijd As Date
    Public Property prpAntwRDWVoertuigStatusBeginDatumTijd() As Date
        Get
            prpAntwRDWVoertuigStatusBeginDatumTijd = varAntwRDWVoertuigStatusBeginDatumTijd
        End Get
        Set(ByVal Value As Date)
            varAntwRDWVoertuigStatusBeginDatumTijd = Value
        End Set
    End Property

    Dim varAntwRDWVoertuigStatus As String
    Public Property prpAntwRDWVoertuigStatus() As String
        Get
            prpAntwRDWVoertuigStatus = varAntwRDWVoertuigStatus
        End Get
        Set(ByVal Value As String)
            varAntwRDWVoertuigStatus = Value
        End Set
    End Property

    ''' <summary>
    ''' Reporting body from the reply's vehicle data, although this property has no Antw prefix.
    ''' </summary>
    Dim varMeldendeInstantie As String
    Public Property prpMeldendeInstantie() As String
        Get
            prpMeldendeInstantie = varMeldendeInstantie
        End Get
        Set(ByVal Value As String)
            varMeldendeInstantie = Value
        End Set
    End Property

    Dim varAntwExporteurAddressHuisnummerToevoeging As String
    Public Property prpAntwExporteurAddressHuisnummerToevoeging() As String
        Get
            prpAntwExporteurAddressHuisnummerToevoeging = varAntwExporteurAddressHuisnummerToevoeging
        End Get
        Set(ByVal Value As String)
            varAntwExporteurAddressHuisnummerToevoeging = Value
        End Set
    End Property

    Dim varAntwExporteurAddressHuisnummer As String
    Public Property prpAntwExporteurAddressHuisnummer() As String
        Get
            prpAntwExporteurAddressHuisnummer = varAntwExporteurAddressHuisnummer
        End Get
        Set(ByVal Value As String)
            varAntwExporteurAddressHuisnummer = Value
        End Set
    End Property

    Dim varAntwExporteurAddressLandcode As String
    Public Property prpAntwExporteurAddressLandcode() As String
        Get
            prpAntwExporteurAddressLandcode = varAntwExporteurAddressLandcode
        End Get
        Set(ByVal Value As String)
            varAntwExporteurAddressLandcode = Value
        End Set
    End Property

    Dim varAntwExporteurAddressPostcode As String
    Public Property prpAntwExporteurAddressPostcode() As String
        Get
            prpAntwExporteurAddressPostcode = varAntwExporteurAddressPostcode
        End Get
        Set(ByVal Value As String)
            varAntwExporteurAddressPostcode = Value
        End Set
    End Property

    Dim varAntwExporteurAddressStraat As String
    Public Property prpAntwExporteurAddressStraat() As String
        Get
            prpAntwExporteurAddressStraat = varAntwExporteurAddressStraat
        End Get
        Set(ByVal Value As String)
            varAntwExporteurAddressStraat = Value
        End Set
    End Property

    Dim varAntwExporteurAddressWoonplaats As String
    Public Property prpAntwExporteurAddressWoonplaats() As String
        Get
            prpAntwExporteurAddressWoonplaats = varAntwExporteurAddressWoonplaats
        End Get
        Set(ByVal Value As String)
            varAntwExporteurAddressWoonplaats = Value
        End Set
    End Property

    ''' <summary>
    ''' Set only when the reply marks WoonwagenAanBoordVerwijzing as specified; otherwise the
    ''' previous value stays.
    ''' </summary>
    Dim varAntwExporteurAddressWoonwagenAanBoordVerwijzing As String
    Public Property prpAntwExporteurAddressWoonwagenAanBoordVerwijzing() As String
        Get
            prpAntwExporteurAddressWoonwagenAanBoordVerwijzing = varAntwExporteurAddressWoonwagenAanBoordVerwijzing
        End Get
        Set(ByVal Value As String)
            varAntwExporteurAddressWoonwagenAanBoordVerwijzing = Value
        End Set
    End Property

    Dim varAntwExporteurNaam As String
    Public Property prpAntwExporteurNaam() As String
        Get
            prpAntwExporteurNaam = varAntwExporteurNaam
        End Get
        Set(ByVal Value As String)
            varAntwExporteurNaam = Value
        End Set
    End Property

    ''' <summary>
    ''' Enum member name from the reply, e.g. SoortLegitimatie.N becomes the string "N".
    ''' </summary>
    Dim varAntwExporteurSoortLegitimatie As String
    Public Property prpAntwExporteurSoortLegitimatie() As String
        Get
            prpAntwExporteurSoortLegitimatie = varAntwExporteurSoortLegitimatie
        End Get
        Set(ByVal Value As String)
            varAntwExporteurSoortLegitimatie = Value
        End Set
    End Property

    Dim varAntwExporteurNummerLegitimatie As String
    Public Property prpAntwExporteurNummerLegitimatie() As String
        Get
            prpAntwExporteurNummerLegitimatie = varAntwExporteurNummerLegitimatie
        End Get
        Set(ByVal Value As String)
            varAntwExporteurNummerLegitimatie = Value
        End Set
    End Property

    Dim varAntwLandVanHerkomstLegitimatie As String
    Public Property prpAntwLandVanHerkomstLegitimatie() As String
        Get
            prpAntwLandVanHerkomstLegitimatie = varAntwLandVanHerkomstLegitimatie
        End Get
        Set(ByVal Value As String)
            varAntwLandVanHerkomstLegitimatie = Value
        End Set
    End Property

    Dim varAntwRdwBedrijfsNummer As String
    Public Property prpAntwRdwBedrijfsNummer() As String
        Get
            prpAntwRdwBedrijfsNummer = varAntwRdwBedrijfsNummer
        End Get
        Set(ByVal Value As String)
            varAntwRdwBedrijfsNummer = Value
        End Set
    End Property

    Dim varAntwMeldcode As String
    Public Property prpAntwMeldcode() As String
        Get
            prpAntwMeldcode = varAntwMeldcode
        End Get
        Set(ByVal Value As String)
            varAntwMeldcode = Value
        End Set
    End Property

    Dim varAntwDuplicaatcode As String
    Public Property prpAntwDuplicaatcode() As String
        Get
            prpAntwDuplicaatcode = varAntwDuplicaatcode
        End Get
        Set(ByVal Value As String)
            varAntwDuplicaatcode = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled from the reply's ExportKenteken, the same value that also goes into
    ''' prpAntwKENTEKENEXPORT.
    ''' </summary>
    Dim varAntwExportKenteken As String
    Public Property prpAntwExportKenteken() As String
        Get
            prpAntwExportKenteken = varAntwExportKenteken
        End Get
        Set(ByVal Value As String)
            varAntwExportKenteken = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs the whole exchange: it fills the request from this object and parRdcAlgemeen,
    ''' configures and calls the port, then maps either the answer or the error info. Every failure
    ''' path ends with PrpRdcXmlError set rather than an exception reaching the caller. The ByRef
    ''' parameter is never reassigned here.
    ''' </summary>
    Public Sub mtdOnlineExportMelden(ByRef parRdcAlgemeen As clsRdcXmlAlgemeen)
        Dim objRdcServicePort As New ORX
        Dim objRdcServiceIn As New aanvragenExportKenteken
        ' Starts as Nothing so that a call that throws is detected by the Nothing test after the
        ' Try block.
        Dim objRdcServiceOut As aanvragenExportKentekenAntw = Nothing
        Dim objError As Exception
        ' The general-data object is stored in the module-level varRdcAlgemeen before anything
        ' else. That module state is shared by every caller of modOmniXmlUtilities, and the last
        ' call to run sets it.
        modOmniXmlUtilities.varRdcAlgemeen = parRdcAlgemeen

        With objRdcServiceIn
            .Kenteken = varKENTEKEN
            .KentekenDuplicaatcode = varDUPLICAATCODE
            .Meldcode = varMELDCODE
            ' RDC number and reference come from the general-data argument rather than from this
            ' object's properties.
            .RDCNummer = parRdcAlgemeen.prpRDCNUMMER
            .RDWBedrijfsnummer = varBEDRIJFSNUMMER
            .Referentie = parRdcAlgemeen.prpREFERENTIE

            ' New Exporteur and Adres objects are built on every call, so no request data carries
            ' over between calls.
            .Exporteur = New Exporteur
            With .Exporteur
                .AdresExporteur = New Adres
                With .AdresExporteur
                    .Huisnummer = Me.prpExporteurHuisnummer
                    .HuisnummerToevoeging = Me.prpExporteurHuisnummerToevoeging
                    .Landcode = Me.prpExporteurLandCode
                    .Postcode = Me.prpExporteurPostCode
                    .Straat = Me.prpExporteurStraat
                    .Woonplaats = Me.prpExporteurWoonplaats
                    ' With System.Xml.Serialization, a False …Specified flag keeps the optional
                    ' WoonwagenAanBoordVerwijzing element out of the request.
                    .WoonwagenAanBoordVerwijzingSpecified = False
                End With
                .LandVanHerkomstLegitimatie = Me.varHERKOMSTLEGITIMATIE
                .NaamExporteur = Me.prpNaamExporteur
                .NummerLegitimatie = Me.varLEGITIMATIENUMMER
                ' The identity type is taken from the first non-blank character, in either case.
                ' An empty value, or a letter other than I, N, P, R or V, leaves
                ' SoortLegitimatie unassigned by this method.
                Select Case Strings.Left(Strings.Trim(Me.varSOORTLEGITIMATIE), 1)
                    Case "i", "I" : .SoortLegitimatie = SoortLegitimatie.I
                    Case "n", "N" : .SoortLegitimatie = SoortLegitimatie.N
                    Case "p", "P" : .SoortLegitimatie = SoortLegitimatie.P
                    Case "r", "R" : .SoortLegitimatie = SoortLegitimatie.R
                    Case "v", "V" : .SoortLegitimatie = SoortLegitimatie.V
                End Select
            End With

            ' Exactly one of GeenTeller and Tellerstand is assigned, so the request carries either
            ' the no-counter marker or a unit and reading, never both.
            If prpGeenTeller = True Then
                ' The empty [void] object only marks that no counter is present; its presence is
                ' what the reply mapping tests for.
                .GeenTeller = New [void]
            Else
                .Tellerstand = New TellerstandSpecificatie
                ' Only encKilometer is sent as Kilometer. Every other unit, including any value
                ' added to enmTellerEenheid later, is sent as Mile.
                .Tellerstand.Eenheid = If(Me.prpTellerstandEenheid = enmTellerEenheid.encKilometer, TellerstandEenheid.Kilometer, TellerstandEenheid.Mile)
                .Tellerstand.Value = Me.varAFGELEZENKILOMETERSTAND
            End If
        End With

        ' Connection settings are applied after the request is built and before the call that uses
        ' them.
        modOmniXmlUtilities.mtdSetupRdcConnectionProperties(objRdcServicePort, conServiceNameIntern)

        ' Any exception from the call, including network or SOAP faults, is caught and discarded.
        ' objRdcServiceOut then stays Nothing, and the error details come from
        ' mtdRdcXmlPrepareErrorInfo instead of from the exception.
        Try
            objRdcServiceOut = objRdcServicePort.aanvragenExportKenteken(objRdcServiceIn)
        Catch objError
            'service not available
        Finally

        End Try

        ' A missing answer only sets PrpRdcXmlError; the answer properties keep whatever they held
        ' before.
        If objRdcServiceOut Is Nothing Then
            Me.PrpRdcXmlError = modOmniXmlUtilities.mtdRdcXmlPrepareErrorInfo()
        Else
            With objRdcServiceOut
                ' Stored so that prpAntwALGEMENEGEGEVENS can return them after the call.
                Me.varAntwRdcNummer = .RDCNummer
                Me.varAntwReferentie = .Referentie
                'algemene gegevens zijn hierboven gezet

                prpAntwExportKenteken = .ExportKenteken

                ' The nested With blocks read Exporteur and AdresExporteur from the reply without
                ' checking them for Nothing, so the reply is expected to contain both.
                With .Exporteur
                    With .AdresExporteur
                        prpAntwExporteurAddressHuisnummer = .Huisnummer
                        prpAntwExporteurAddressHuisnummerToevoeging = .HuisnummerToevoeging
                        prpAntwExporteurAddressLandcode = .Landcode
                        prpAntwExporteurAddressPostcode = .Postcode
                        prpAntwExporteurAddressStraat = .Straat
                        prpAntwExporteurAddressWoonplaats = .Woonplaats
                        ' The optional enum is converted only when the reply marks it specified;
                        ' otherwise the default enum value would be read as if it had been sent.
                        If .WoonwagenAanBoordVerwijzingSpecified Then
                            prpAntwExporteurAddressWoonwagenAanBoordVerwijzing = _
                              System.Enum.GetName(GetType(WoonwagenAanBoordVerwijzing), _
                              .WoonwagenAanBoordVerwijzing)
                        End If
                    End With
                    prpAntwLandVanHerkomstLegitimatie = .LandVanHerkomstLegitimatie
                    prpAntwExporteurNaam = .NaamExporteur
                    ' Enum.GetName returns the member's name, or Nothing when the value matches no
                    ' defined member.
                    prpAntwExporteurSoortLegitimatie = _
                      System.Enum.GetName(GetType(SoortLegitimatie), _
                      .SoortLegitimatie)
                    prpAntwExporteurNummerLegitimatie = .NummerLegitimatie
                End With

                ' The same ExportKenteken is written to a second property, so
                ' prpAntwExportKenteken and prpAntwKENTEKENEXPORT always agree after a successful
                ' call.
                prpAntwKENTEKENEXPORT = .ExportKenteken
                prpAntwKENTEKEN = .Kenteken
                prpAntwDuplicaatcode = .KentekenDuplicaatcode
                prpAntwMeldcode = .Meldcode
                prpAntwRdwBedrijfsNummer = .RDWBedrijfsnummer
                ' One RDWMelding value fills both the short message and the message text
                ' properties.
                prpAntwKORTEMELDINGRDW = .RDWMelding
                prpAntwMELDINGTEXT = .RDWMelding

                ' A reply without the GeenTeller marker is read as having a counter, and then
                ' Tellerstand is read. Only Kilometer maps back to encKilometer; for example a
                ' reply unit of Mile gives encMiles.
                If .GeenTeller Is Nothing Then
                    prpAntwGeenTeller = False
                    If .Tellerstand.Eenheid = TellerstandEenheid.Kilometer Then
                        prpAntwTellerEenheid = enmTellerEenheid.encKilometer
                    Else
                        prpAntwTellerEenheid = enmTellerEenheid.encMiles
                    End If
                    prpAntwKilometerStand = .Tellerstand.Value
                Else
                    ' With no counter, prpAntwTellerEenheid and prpAntwKilometerStand keep their
                    ' previous values.
                    prpAntwGeenTeller = True
                End If

                With .Voertuig
                    prpAntwCHASSISNUMMER = .Chassisnummer
                    ' ToString formats the value with the current culture, so the stored text
                    ' depends on the machine settings.
                    prpAntwDATUMDEELIA = .DatumEersteToelating.ToString
                    prpMeldendeInstantie = .MeldendeInstantie
                    ' Date and time are also stored as separate strings, alongside the combined
                    ' Date value set below.
                    prpAntwDATUMREGISTRATIERDW = .RDWVoertuigStatusBeginDatum.ToString
                    prpAntwTIJDREGISTRATIERDW = .RDWVoertuigStatusBeginTijd.ToString
                    prpAntwRDWVoertuigStatus = .RDWVoertuigStatus
                    ' Adds the time part of the begin time to the begin date. For example, a date
                    ' at 00:00 and a time whose time part is 14:30 give that day at 14:30; if the
                    ' date already held 01:00, the result would be 15:30.
                    prpAntwRDWVoertuigStatusBeginDatumTijd = .RDWVoertuigStatusBeginDatum.Add(.RDWVoertuigStatusBeginTijd.TimeOfDay)

                    ' SoortMeldendeInstantie is nullable, so its name is stored only when the
                    ' reply carries a value; otherwise the previous value stays.
                    If .SoortMeldendeInstantie.HasValue Then
                        prpAntwSoortInstantie = _
                        System.Enum.GetName(GetType(SoortMeldendeInstantie), _
                        .SoortMeldendeInstantie)
                    End If

                    prpAntwTRANSACTIECODERDW = .TransactiecodeExport
                End With

                ' Clearing the error marks the call as successful, so callers can test
                ' PrpRdcXmlError for Nothing.
                PrpRdcXmlError = Nothing
            End With
        End If
    End Sub
    ''' <summary>
    ''' Get builds a new clsRdcXmlAntwAlgemeen from the two stored fields on each read, so changing
    ''' the returned object does not change this instance. Set copies both values and throws
    ''' NullReferenceException when given Nothing.
    ''' </summary>
    Public Property prpAntwALGEMENEGEGEVENS() As clsRdcXmlAntwAlgemeen
        Get
            prpAntwALGEMENEGEGEVENS = New clsRdcXmlAntwAlgemeen(Me.varAntwRdcNummer, Me.varAntwReferentie)
        End Get
        Set(ByVal Value As clsRdcXmlAntwAlgemeen)
            varAntwRdcNummer = Value.prpRDCNUMMER
            varAntwReferentie = Value.prpREFERENTIE
        End Set
    End Property

    ''' <summary>
    ''' Message number in the answer section; it starts as an empty string.
    ''' </summary>
    Dim varAntwMELDINGSNUMMER As String = ""
    Public Property prpAntwMELDINGSNUMMER() As String
        Get
            prpAntwMELDINGSNUMMER = varAntwMELDINGSNUMMER
        End Get
        Set(ByVal Value As String)
            If varAntwMELDINGSNUMMER = Value Then
                Exit Property
            End If
            varAntwMELDINGSNUMMER = Value
        End Set
    End Property

    Dim varAntwMELDINGTEXT As String = ""
    Public Property prpAntwMELDINGTEXT() As String
        Get
            prpAntwMELDINGTEXT = varAntwMELDINGTEXT
        End Get
        Set(ByVal Value As String)
            If varAntwMELDINGTEXT = Value Then
                Exit Property
            End If
            varAntwMELDINGTEXT = Value
        End Set
    End Property

#Region "Antwoord info"

    '-- output
    Dim varAntwRdcXmlError As clsRdcXmlError
    ''' <summary>
    ''' Holds the error object after a failed call and Nothing after a successful one. The guard
    ''' compares references with Is, so only the identical object is skipped.
    ''' </summary>
    Public Property PrpRdcXmlError() As clsRdcXmlError
        Get
            PrpRdcXmlError = varAntwRdcXmlError
        End Get
        Set(ByVal Value As clsRdcXmlError)
            If varAntwRdcXmlError Is Value Then
                Exit Property
            End If
            varAntwRdcXmlError = Value
        End Set
    End Property

    ''' <summary>
    ''' Text of the reply's RDWVoertuigStatusBeginDatum as produced by ToString.
    ''' </summary>
    Dim varAntwDATUMREGISTRATIERDW As String = ""
    Public Property prpAntwDATUMREGISTRATIERDW() As String
        Get
            prpAntwDATUMREGISTRATIERDW = varAntwDATUMREGISTRATIERDW
        End Get
        Set(ByVal Value As String)
            If varAntwDATUMREGISTRATIERDW = Value Then
                Exit Property
            End If
            varAntwDATUMREGISTRATIERDW = Value
        End Set
    End Property

    ''' <summary>
    ''' Registration as echoed in the reply, kept apart from the request value in prpKENTEKEN.
    ''' </summary>
    Dim varAntwKENTEKEN As String = ""
    Public Property prpAntwKENTEKEN() As String
        Get
            prpAntwKENTEKEN = varAntwKENTEKEN
        End Get
        Set(ByVal Value As String)
            If varAntwKENTEKEN = Value Then
                Exit Property
            End If
            varAntwKENTEKEN = Value
        End Set
    End Property

    Dim varAntwKORTEMELDINGRDW As String = ""
    Public Property prpAntwKORTEMELDINGRDW() As String
        Get
            prpAntwKORTEMELDINGRDW = varAntwKORTEMELDINGRDW
        End Get
        Set(ByVal Value As String)
            If varAntwKORTEMELDINGRDW = Value Then
                Exit Property
            End If
            varAntwKORTEMELDINGRDW = Value
        End Set
    End Property

    ''' <summary>
    ''' Text of the reply's RDWVoertuigStatusBeginTijd; its date part is not stripped, so the string
    ''' may include a date as well as a time.
    ''' </summary>
    Dim varAntwTIJDREGISTRATIERDW As String = ""
    Public Property prpAntwTIJDREGISTRATIERDW() As String
        Get
            prpAntwTIJDREGISTRATIERDW = varAntwTIJDREGISTRATIERDW
        End Get
        Set(ByVal Value As String)
            If varAntwTIJDREGISTRATIERDW = Value Then
                Exit Property
            End If
            varAntwTIJDREGISTRATIERDW = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled from the reply's TransactiecodeExport.
    ''' </summary>
    Dim varAntwTRANSACTIECODERDW As String = ""
    Public Property prpAntwTRANSACTIECODERDW() As String
        Get
            prpAntwTRANSACTIECODERDW = varAntwTRANSACTIECODERDW
        End Get
        Set(ByVal Value As String)
            If varAntwTRANSACTIECODERDW = Value Then
                Exit Property
            End If
            varAntwTRANSACTIECODERDW = Value
        End Set
    End Property

    ''' <summary>
    ''' Chassis number from the reply's vehicle data.
    ''' </summary>
    Dim varAntwCHASSISNUMMER As String = ""
    Public Property prpAntwCHASSISNUMMER() As String
        Get
            prpAntwCHASSISNUMMER = varAntwCHASSISNUMMER
        End Get
        Set(ByVal Value As String)
            If varAntwCHASSISNUMMER = Value Then
                Exit Property
            End If
            varAntwCHASSISNUMMER = Value
        End Set
    End Property

    ''' <summary>
    ''' Backing field for prpAntwDATUMDEELIA, which holds the reply's DatumEersteToelating as text.
    ''' </summary>
    Dim varAntwDATUMDEEL1 As String = ""
    Public Property prpAntwDATUMDEELIA() As String
        Get
            prpAntwDATUMDEELIA = varAntwDATUMDEEL1
        End Get
        Set(ByVal Value As String)
            If varAntwDATUMDEEL1 = Value Then
                Exit Property
            End If
            varAntwDATUMDEEL1 = Value
        End Set
    End Property

    ''' <summary>
    ''' Second copy of the reply's ExportKenteken, matching prpAntwExportKenteken after a successful
    ''' call.
    ''' </summary>
    Dim varAntwKENTEKENEXPORT As String = ""
    Public Property prpAntwKENTEKENEXPORT() As String
        Get
            prpAntwKENTEKENEXPORT = varAntwKENTEKENEXPORT
        End Get
        Set(ByVal Value As String)
            If varAntwKENTEKENEXPORT = Value Then
                Exit Property
            End If
            varAntwKENTEKENEXPORT = Value
        End Set
    End Property

#End Region

End Class
