' Sends a vehicle technical-data request to the generated EKI web service proxy and unpacks the
' answer into plain string and date properties for COM clients. A caller first sets prpKENTEKEN,
' prpMELDCODE and prpKINummerMelding, then calls mtdRdcApkRvVoertuigGegevens with the general
' object that supplies the RDC number and reference. Afterwards PrpRdcXmlError tells whether the
' call failed, and the prpAntw properties hold the answer. Repeating parts of the answer (axles,
' particulars, bodies) are flattened into multi-line strings, and optional fields become "",
' Nothing or DateTime.MinValue when absent.
Imports System.ComponentModel
Imports System.Runtime.InteropServices.ComTypes

Imports System.Text
''' <summary>
''' The ComClass attribute with the three GUID constants below registers the class, its interface
''' and its events interface for COM; changing any GUID after registration breaks existing COM
''' clients that refer to it.
''' </summary>
<ComClass(clsRdcApkRvVoertuigGegevens.ClassId, clsRdcApkRvVoertuigGegevens.InterfaceId, clsRdcApkRvVoertuigGegevens.EventsId)>
Public Class clsRdcApkRvVoertuigGegevens

#Region "COM GUIDs"
    Public Const ClassId As String = "E621E4AF-8C3E-4E38-9B95-2EDDCAA43D7C"
    Public Const InterfaceId As String = "479AA906-8181-49FF-AF4E-52A17FF062C7"
    Public Const EventsId As String = "E3BBF950-8578-4596-B622-2D3CB512AB0F"
#End Region

    ''' <summary>
    ''' COM can only create a class that has a public parameterless constructor, so this constructor
    ''' must stay.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub


    ''' <summary>
    ''' Holds the error of the last failed call; it is Nothing before the first call and after a
    ''' successful one.
    ''' </summary>
    Private varRdcXmlError As clsRdcXmlError = Nothing


    ''' <summary>
    ''' The setter compares with Is, so only the very same reference is skipped; a different but
    ''' equal error object still replaces the stored one.
    ''' </summary>
    Property PrpRdcXmlError() As clsRdcXmlError
        Set(value As clsRdcXmlError)
            If varRdcXmlError Is value Then Exit Property
            varRdcXmlError = value
        End Set
        Get
            Return varRdcXmlError
        End Get
    End Property


    ''' <summary>
    ''' Both inputs start as "" so an unset value is copied into the request as an empty string
    ''' instead of Nothing.
    ''' </summary>
    Private varKENTEKEN As String = ""
    Private varMELDCODE As String = ""

    Property prpKENTEKEN() As String
        Get
            Return varKENTEKEN
        End Get
        Set(value As String)
            varKENTEKEN = value
        End Set
    End Property

    Property prpMELDCODE() As String
        Get
            Return varMELDCODE
        End Get
        Set(value As String)
            varMELDCODE = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the two inputs above, this one has no initializer and is Nothing until the caller
    ''' sets it.
    ''' </summary>
    Private varKINummerMelding As String
    Property prpKINummerMelding() As String
        Get
            Return varKINummerMelding
        End Get
        Set(value As String)
            varKINummerMelding = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the request from the three input properties plus the RDC number and reference of
    ''' parRdcAlgemeen, configures the proxy, calls it synchronously and then fills either
    ''' PrpRdcXmlError or the answer fields. The parameter is ByRef but the method only reads it and
    ''' never reassigns it.
    ''' </summary>
    Public Sub mtdRdcApkRvVoertuigGegevens(ByRef parRdcAlgemeen As clsRdcXmlAlgemeen)

        Dim objService As New nl.rdc.rdwservicesEKIapk.EKI
        Dim tmpDelRequest As New nl.rdc.rdwservicesEKIapk.opvragenTechnischeGegevensTbvKeuringsinstantie
        Dim tmpResponse As nl.rdc.rdwservicesEKIapk.opvragenTechnischeGegevensTbvKeuringsinstantieAntw = Nothing

        ' Stored before the service call, so varRdcAlgemeen is updated even when the call then
        ' fails.
        varRdcAlgemeen = parRdcAlgemeen

        With tmpDelRequest
            .Kenteken = varKENTEKEN
            .KINummerMelding = varKINummerMelding
            .Meldcode = varMELDCODE
            .RDCNummer = parRdcAlgemeen.prpRDCNUMMER
            .Referentie = parRdcAlgemeen.prpREFERENTIE
        End With

        ' The proxy is configured with the settings chosen by "RdcEki" before the request is sent;
        ' the call below relies on this setup being done first.
        Call modOmniXmlUtilities.mtdSetupRdcConnectionProperties(objService, "RdcEki")

        ' Any exception from the call is caught and dropped, which leaves tmpResponse Nothing, so
        ' a thrown error and an empty answer both end in the error branch below.
        Try
            tmpResponse = objService.opvragenTechnischeGegevensTbvKeuringsinstantie(tmpDelRequest)
        Catch ex As Exception

        End Try

        ' PrpRdcXmlError is set on this path and cleared by a later successful call,
        ' and on failure every answer field keeps whatever an earlier call stored.
        If tmpResponse Is Nothing Then
            PrpRdcXmlError = mtdRdcXmlPrepareErrorInfo()
        Else
            PrpRdcXmlError = Nothing
            ' Each axle becomes one line, for example axles 1 and 2 with 5000 and 7000 give "As #1
            ' maximum as last 5000" and "As #2 maximum as last 7000", each ending in a newline. An
            ' array that is present but empty gives "", while a missing array gives the fixed
            ' text.
            If tmpResponse.AsGegevensRDW IsNot Nothing Then
                Dim assenInfoSb = New StringBuilder()
                For Each assenInfo In tmpResponse.AsGegevensRDW
                    assenInfoSb.AppendLine($"As #{assenInfo.Asvolgnummer} maximum as last {assenInfo.MaximumLastAs}")
                Next
                varAntwAssenInfo = assenInfoSb.ToString()
            Else
                varAntwAssenInfo = "Geen as-gegevens ontvangen."
            End If

            Dim bijzonderhedenSb = New StringBuilder()
            ' A missing array and an empty array are treated alike here, both giving the single
            ' line "Geen" plus a newline, unlike the axle block above.
            If tmpResponse.BijzonderhedenRDW Is Nothing OrElse tmpResponse.BijzonderhedenRDW.Length = 0 Then
                bijzonderhedenSb.AppendLine("Geen")
            Else

                For Each bijzondheid In tmpResponse.BijzonderhedenRDW
                    bijzonderhedenSb.AppendLine($"#{bijzondheid.Bijzonderheidvolgnummer} : {bijzondheid.Bijzonderheid}")
                Next
            End If

            varAntwBijzonderheden = bijzonderhedenSb.ToString()


            Dim carrosserieSb = New StringBuilder()
            ' Same rule as the particulars, with "Geen carroserie gegevens" for no data; each body
            ' line keeps a trailing space before its newline.
            If tmpResponse.CarrosserieGegevensRDW Is Nothing OrElse tmpResponse.CarrosserieGegevensRDW.Length = 0 Then
                carrosserieSb.AppendLine("Geen carroserie gegevens")
            Else
                For Each carrosserie In tmpResponse.CarrosserieGegevensRDW
                    carrosserieSb.AppendLine($"#{carrosserie.Carrosserievolgnummer} type {carrosserie.EegCarrosserieType} ")
                Next
            End If
            varAntwCarrosserieen = carrosserieSb.ToString()


            ' Specified flags mark optional value-type elements in the XML serializer. When one is
            ' False the matching field is set back to its initial value.
            If tmpResponse.BrandstofcodeSpecified Then
                varAntwBRANDSTOFField = tmpResponse.Brandstofcode.ToString()
            Else
                varAntwBRANDSTOFField = ""
            End If

            If tmpResponse.BrandstofcodeNevenSpecified Then
                varAntwBRANDSTOF2Field = tmpResponse.BrandstofcodeNeven.ToString()
            Else
                varAntwBRANDSTOF2Field = ""
            End If

            ' Copied without any check, so this can be Nothing when the answer has no chassis
            ' number.
            varAntwChassisnummer = tmpResponse.Chassisnummer
            ' Unlike the fuel codes, a missing addition here gives Nothing rather than "".
            If tmpResponse.EegVoertuigCategorieToevoegingSpecified Then
                varantwEegVoertuigCategorieToevoeging = tmpResponse.EegVoertuigCategorieToevoeging.ToString()
            Else
                varantwEegVoertuigCategorieToevoeging = Nothing
            End If

            varAntwKENTEKENField = tmpResponse.Kenteken
            varantwKINummerMelding = tmpResponse.KINummerMelding
            varantwMeldcode = tmpResponse.Meldcode
            varAntwPLAATSVOERTUIGIDENTIFICATIENUMMERField = tmpResponse.PlaatsChassisnummerOmschrijving
            varantwRDCNummer = tmpResponse.RDCNummer
            varAntwMELDINGField = tmpResponse.RDWMelding
            varantwReferentie = tmpResponse.Referentie

            ' A missing kind gives Nothing, while the classification on the next line has no
            ' Specified flag and is always converted with ToString.
            If tmpResponse.ToegevoegdObject.SoortToegestaanObjectToegevoegdSpecified Then
                varantwSoortToegestaanObjectToegevoegd = tmpResponse.ToegevoegdObject.SoortToegestaanObjectToegevoegd.ToString()
            Else
                varantwSoortToegestaanObjectToegevoegd = Nothing
            End If
            varantwClassificatieToegevoegdObject = tmpResponse.ToegevoegdObject.ClassificatieToegevoegdObject.ToString()


            ' These extended vehicle fields are copied as they come, with no defaults applied.
            varAntwAFSTANDVOORZIJDETOTAANHARTKOPPELINGField = tmpResponse.UitgebreideVoertuigGegevens.AfstandHartKoppelingEnVoorzijdeVoertuig
            varantwCilinders = tmpResponse.UitgebreideVoertuigGegevens.Cilinders

            If tmpResponse.UitgebreideVoertuigGegevens.DatumEersteToelatingSpecified Then
                varantwDatumEersteToelating = tmpResponse.UitgebreideVoertuigGegevens.DatumEersteToelating
            Else
                varantwDatumEersteToelating = DateTime.MinValue
            End If

            varAntwEegVoertuigCategorie = tmpResponse.UitgebreideVoertuigGegevens.EegVoertuigCategorie

            ' The EegVoertuigUitvoeringToevoeging value lands in the
            ' EEGVOERTUIGCATAGORIETOEVOEGING field, while EegVoertuigCategorieToevoeging goes to
            ' prpantwEegVoertuigCategorieToevoeging; a missing value gives "".
            If tmpResponse.UitgebreideVoertuigGegevens.EegVoertuigUitvoeringToevoegingSpecified Then
                varAntwEEGVOERTUIGCATAGORIETOEVOEGINGField = tmpResponse.UitgebreideVoertuigGegevens.EegVoertuigUitvoeringToevoeging.ToString()
            Else
                varAntwEEGVOERTUIGCATAGORIETOEVOEGINGField = ""
            End If
            varAntwINRICHTINGSOMSCHRIJVINGField = tmpResponse.UitgebreideVoertuigGegevens.InrichtingsOmschrijving

            varantwMassaBedrijfsklaar = tmpResponse.UitgebreideVoertuigGegevens.MassaBedrijfsklaar
            varantwMassaLeegVoertuig = tmpResponse.UitgebreideVoertuigGegevens.MassaLeegVoertuig
            varAntwMAXIMUMMASSAField = tmpResponse.UitgebreideVoertuigGegevens.MaximumMassaVoertuig
            varantwMaximumMassaVoertuigTechnisch = tmpResponse.UitgebreideVoertuigGegevens.MaximumMassaVoertuigTechnisch


            varAntwWIELBASISField = tmpResponse.UitgebreideVoertuigGegevens.Wielbasis

            If tmpResponse.VervaldatumKeuringSpecified Then
                varAntwVERVALDATUMKEURINGField = tmpResponse.VervaldatumKeuring
            Else
                varAntwVERVALDATUMKEURINGField = DateTime.MinValue
            End If

            ' The vehicle kind has no Specified flag and is always converted with ToString.
            varAntwSOORTVOERTUIGField = tmpResponse.VoertuigsoortRDW.ToString()

        End If


    End Sub

    ''' <summary>
    ''' A new object is built on every read from the RDC number and reference echoed by the last
    ''' successful response; before any success both values are Nothing.
    ''' </summary>
    ReadOnly Property prpAntwALGEMENEGEGEVENS() As clsRdcXmlAntwAlgemeen
        Get
            Return New clsRdcXmlAntwAlgemeen(varantwRDCNummer, varantwReferentie)
        End Get
    End Property


    ''' <summary>
    ''' Answer fields with a "" initializer read as "" before a successful call, while those without
    ''' one further down read as Nothing.
    ''' </summary>
    Private varAntwMELDINGField As String = ""
    Private varAntwKENTEKENField As String = ""


    ''' <summary>
    ''' The equality check uses VB string comparison, where Nothing equals "", so assigning Nothing
    ''' over a stored "" changes nothing.
    ''' </summary>
    Property prpAntwMELDING() As String
        Get
            Return varAntwMELDINGField
        End Get
        Set(value As String)
            If varAntwMELDINGField = value Then Exit Property
            varAntwMELDINGField = value
        End Set
    End Property
    Property prpAntwKENTEKEN() As String
        Get
            Return varAntwKENTEKENField
        End Get
        Set(value As String)
            If varAntwKENTEKENField = value Then Exit Property
            varAntwKENTEKENField = value
        End Set
    End Property

    ''' <summary>
    ''' DateTime.MinValue when the last response lacked VervaldatumKeuringSpecified, so that value
    ''' means no expiry date was received.
    ''' </summary>
    Private varAntwVERVALDATUMKEURINGField As DateTime
    ''' <summary>
    ''' Filled by mtdRdcApkRvVoertuigGegevens on success; the public setters let a caller overwrite
    ''' them until the next successful call.
    ''' </summary>
    Private varAntwSOORTVOERTUIGField As String = ""
    Private varAntwPLAATSVOERTUIGIDENTIFICATIENUMMERField As String = ""
    Private varAntwWIELBASISField As String = ""
    Private varAntwBRANDSTOFField As String = ""
    Private varAntwBRANDSTOF2Field As String = ""
    Private varAntwINRICHTINGSOMSCHRIJVINGField As String = ""
    Private varAntwMAXIMUMMASSAField As String = ""
    Private varAntwAFSTANDVOORZIJDETOTAANHARTKOPPELINGField As String = ""
    Private varAntwEEGVOERTUIGCATAGORIETOEVOEGINGField As String = ""

    ''' <summary>
    ''' The check compares the date values, so assigning the same date again has no effect.
    ''' </summary>
    Property prpAntwVERVALDATUMKEURING() As DateTime
        Get
            Return varAntwVERVALDATUMKEURINGField
        End Get
        Set(value As DateTime)
            If varAntwVERVALDATUMKEURINGField = value Then Exit Property
            varAntwVERVALDATUMKEURINGField = value
        End Set
    End Property

    Property prpAntwSOORTVOERTUIG() As String
        Get
            Return varAntwSOORTVOERTUIGField
        End Get
        Set(value As String)
            If varAntwSOORTVOERTUIGField = value Then Exit Property
            varAntwSOORTVOERTUIGField = value
        End Set
    End Property
    ''' <summary>
    ''' Holds PlaatsChassisnummerOmschrijving from the response.
    ''' </summary>
    Property prpAntwPLAATSVOERTUIGIDENTIFICATIENUMMER() As String
        Get
            Return varAntwPLAATSVOERTUIGIDENTIFICATIENUMMERField
        End Get
        Set(value As String)
            If varAntwPLAATSVOERTUIGIDENTIFICATIENUMMERField = value Then Exit Property
            varAntwPLAATSVOERTUIGIDENTIFICATIENUMMERField = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the wheelbase copied from the extended vehicle data.
    ''' </summary>
    Property prpAntwWIELBASIS() As String
        Get
            Return varAntwWIELBASISField
        End Get
        Set(value As String)
            If varAntwWIELBASISField = value Then Exit Property
            varAntwWIELBASISField = value
        End Set
    End Property

    ''' <summary>
    ''' Filled from Brandstofcode; it is "" when the response did not specify it.
    ''' </summary>
    Property prpAntwBRANDSTOF() As String
        Get
            Return varAntwBRANDSTOFField
        End Get
        Set(value As String)
            If varAntwBRANDSTOFField = value Then Exit Property
            varAntwBRANDSTOFField = value
        End Set
    End Property

    ''' <summary>
    ''' Filled from BrandstofcodeNeven; it is "" when the response did not specify it.
    ''' </summary>
    Property prpAntwBRANDSTOF2() As String
        Get
            Return varAntwBRANDSTOF2Field
        End Get
        Set(value As String)
            If varAntwBRANDSTOF2Field = value Then Exit Property
            varAntwBRANDSTOF2Field = value
        End Set
    End Property

    Property prpAntwINRICHTINGSOMSCHRIJVING() As String
        Get
            Return varAntwINRICHTINGSOMSCHRIJVINGField
        End Get
        Set(value As String)
            If varAntwINRICHTINGSOMSCHRIJVINGField = value Then Exit Property
            varAntwINRICHTINGSOMSCHRIJVINGField = value
        End Set
    End Property

    Property prpAntwMAXIMUMMASSA() As String
        Get
            Return varAntwMAXIMUMMASSAField
        End Get
        Set(value As String)
            If varAntwMAXIMUMMASSAField = value Then Exit Property
            varAntwMAXIMUMMASSAField = value
        End Set
    End Property



    Property prpAntwAFSTANDVOORZIJDETOTAANHARTKOPPELING() As String
        Get
            Return varAntwAFSTANDVOORZIJDETOTAANHARTKOPPELINGField
        End Get
        Set(value As String)
            If varAntwAFSTANDVOORZIJDETOTAANHARTKOPPELINGField = value Then Exit Property
            varAntwAFSTANDVOORZIJDETOTAANHARTKOPPELINGField = value
        End Set
    End Property
    '-------------------------------------------------------------------------------------------------
    '-------------------------------------------------------------------------------------------------
    '-------------------------------------------------------------------------------------------------
    '-------------------------------------------------------------------------------------------------

    Property prpAntwEEGVOERTUIGCATAGORIETOEVOEGING() As String
        Get
            Return varAntwEEGVOERTUIGCATAGORIETOEVOEGINGField
        End Get
        Set(value As String)
            If varAntwEEGVOERTUIGCATAGORIETOEVOEGINGField = value Then Exit Property
            varAntwEEGVOERTUIGCATAGORIETOEVOEGINGField = value
        End Set
    End Property

    ''' <summary>
    ''' Multi-line axle text built in mtdRdcApkRvVoertuigGegevens, or the fixed no-axle message;
    ''' Nothing before any successful call.
    ''' </summary>
    Private varAntwAssenInfo As String


    Property prpAntwAssenInfoString() As String
        Get
            Return varAntwAssenInfo
        End Get
        Set(value As String)
            varAntwAssenInfo = value
        End Set
    End Property


    ''' <summary>
    ''' After a successful call this always holds at least one line, either "Geen" or the numbered
    ''' particulars.
    ''' </summary>
    Private varAntwBijzonderheden As String
    Property prpAntwBijzonderheden() As String
        Get
            Return varAntwBijzonderheden
        End Get
        Set(value As String)
            varAntwBijzonderheden = value
        End Set
    End Property


    ''' <summary>
    ''' After a successful call this always holds at least one line, either the no-body message or
    ''' one line per body.
    ''' </summary>
    Private varAntwCarrosserieen As String
    Property prpAntwCarrosserieen() As String
        Get
            Return varAntwCarrosserieen
        End Get
        Set(value As String)
            varAntwCarrosserieen = value
        End Set
    End Property

    Private varAntwChassisnummer As String


    Property prpAntwChassisnummer() As String
        Get
            Return varAntwChassisnummer
        End Get
        Set(value As String)
            varAntwChassisnummer = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing when the last response did not specify the category addition.
    ''' </summary>
    Private varantwEegVoertuigCategorieToevoeging As String

    Property prpantwEegVoertuigCategorieToevoeging() As String
        Get
            Return varantwEegVoertuigCategorieToevoeging
        End Get
        Set(value As String)
            varantwEegVoertuigCategorieToevoeging = value
        End Set
    End Property

    ''' <summary>
    ''' Echo from the response, kept apart from the request input varKINummerMelding so both can be
    ''' compared.
    ''' </summary>
    Private varantwKINummerMelding As String


    Property prpantwKINummerMelding() As String
        Get
            Return varantwKINummerMelding
        End Get
        Set(value As String)
            varantwKINummerMelding = value
        End Set
    End Property
    ''' <summary>
    ''' Echo of the meldcode from the response, separate from the request input varMELDCODE.
    ''' </summary>
    Private varantwMeldcode As String


    Property prpantwMeldcode() As String
        Get
            Return varantwMeldcode
        End Get
        Set(value As String)
            varantwMeldcode = value
        End Set
    End Property

    ''' <summary>
    ''' The RDC number returned by the service; it feeds prpAntwALGEMENEGEGEVENS together with
    ''' varantwReferentie.
    ''' </summary>
    Private varantwRDCNummer As String


    Property prpantwRDCNummer() As String
        Get
            Return varantwRDCNummer
        End Get
        Set(value As String)
            varantwRDCNummer = value
        End Set
    End Property

    ''' <summary>
    ''' The reference returned by the service; it feeds prpAntwALGEMENEGEGEVENS together with
    ''' varantwRDCNummer.
    ''' </summary>
    Private varantwReferentie As String


    Property prpantwReferentie() As String
        Get
            Return varantwReferentie
        End Get
        Set(value As String)
            varantwReferentie = value
        End Set
    End Property


    ''' <summary>
    ''' Always set with ToString on a successful call, whatever the response held.
    ''' </summary>
    Private varantwClassificatieToegevoegdObject As String
    Property prpantwClassificatieToegevoegdObject() As String
        Get
            Return varantwClassificatieToegevoegdObject
        End Get
        Set(value As String)
            varantwClassificatieToegevoegdObject = value
        End Set
    End Property


    ''' <summary>
    ''' Nothing when the last response did not specify the kind of added object.
    ''' </summary>
    Private varantwSoortToegestaanObjectToegevoegd As String
    Property prpantwSoortToegestaanObjectToegevoegd() As String
        Get
            Return varantwSoortToegestaanObjectToegevoegd
        End Get
        Set(value As String)
            varantwSoortToegestaanObjectToegevoegd = value
        End Set
    End Property

    ''' <summary>
    ''' The cylinder count as a string, copied without conversion.
    ''' </summary>
    Private varantwCilinders As String
    Property prpantwCilinders() As String
        Get
            Return varantwCilinders
        End Get
        Set(value As String)
            varantwCilinders = value
        End Set
    End Property

    ''' <summary>
    ''' DateTime.MinValue when the last response lacked DatumEersteToelatingSpecified.
    ''' </summary>
    Private varantwDatumEersteToelating As DateTime
    ''' <summary>
    ''' This setter has no equality check, unlike the upper group, but assigning an equal value
    ''' leaves the same result.
    ''' </summary>
    Property prpantwDatumEersteToelating() As DateTime
        Get
            Return varantwDatumEersteToelating
        End Get
        Set(value As DateTime)
            varantwDatumEersteToelating = value
        End Set
    End Property

    ''' <summary>
    ''' Copied straight from the extended vehicle data, with no Specified flag involved.
    ''' </summary>
    Private varAntwEegVoertuigCategorie As String
    Property prpAntwEegVoertuigCategorie() As String
        Get
            Return varAntwEegVoertuigCategorie
        End Get
        Set(value As String)
            varAntwEegVoertuigCategorie = value
        End Set
    End Property


    ''' <summary>
    ''' The masses below are kept as the strings the response supplies, so no unit or number check
    ''' is made here.
    ''' </summary>
    Private varantwMassaBedrijfsklaar As String
    Property prpantwMassaBedrijfsklaar() As String
        Get
            Return varantwMassaBedrijfsklaar
        End Get
        Set(value As String)
            varantwMassaBedrijfsklaar = value
        End Set
    End Property


    Private varantwMassaLeegVoertuig As String
    Property prpantwMassaLeegVoertuig() As String
        Get
            Return varantwMassaLeegVoertuig
        End Get
        Set(value As String)
            varantwMassaLeegVoertuig = value
        End Set
    End Property

    ''' <summary>
    ''' The technical maximum mass is kept separately from the MaximumMassaVoertuig value held in
    ''' prpAntwMAXIMUMMASSA.
    ''' </summary>
    Private varantwMaximumMassaVoertuigTechnisch As String
    Property prpantwMaximumMassaVoertuigTechnisch() As String
        Get
            Return varantwMaximumMassaVoertuigTechnisch
        End Get
        Set(value As String)
            varantwMaximumMassaVoertuigTechnisch = value
        End Set
    End Property

End Class
