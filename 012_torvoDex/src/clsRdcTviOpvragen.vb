' Queries a remote vehicle scan SOAP service for one vehicle, identified by registration and
' meldcode, and exposes the answer as string properties for COM clients. A caller sets
' prpKENTEKEN, prpMELDCODE and the prpArtikelVraag flags, then calls
' mtdTechnischeVoertuigInformatie with a clsRdcXmlAlgemeen that supplies prpREFERENTIE and
' prpRDCNUMMER. That method builds the request, calls the service, sets PrpRdcXmlError when the
' call fails, and otherwise fills the private varAntw fields from the response. Values are stored
' raw, usually as "value (code, Bron source)" text, and formatted only when read: each prpAntw
' getter passes its field through mtdPropertyValueFormat, which adds the conAangeleverd prefix,
' blanks zero numbers and reformats dates. The fields are never reset, so values from an earlier
' call stay readable unless a later response overwrites them.
Option Strict On
Option Explicit On

Imports torvoDex.nl.rdc


''' <summary>
''' Exposes the class to COM under the three fixed identifiers below; changing any of them gives COM
''' clients a different class, interface or event identity than the one they were registered
''' against.
''' </summary>
<ComClass(clsRdcTviOpvragen.ClassId, clsRdcTviOpvragen.InterfaceId, clsRdcTviOpvragen.EventsId)>
Public Class clsRdcTviOpvragen

  '=== Class Constants ===============================================
  '
  Public Const ClassId As String = "5756D699-79D5-4F5C-838D-EBA861596212"
  Public Const InterfaceId As String = "EE7B7F49-DBC7-49FB-B2DA-ACA1670AD0D2"
  Public Const EventsId As String = "E1B8FB4E-DD18-433D-B6CE-DCF9F187F85C"

  '=== Class / Instance Constants ====================================
  '
  Public Const conServiceNameIntern As String = "RdcVtsXml"
  '
  Public Const conAangeleverd As String = "~"

  '=== Class Events  =================================================
  '
  ' NONE

  '=== Class Variables ==============================================
  '
  Private varKENTEKEN As String = ""
  Private varMELDCODE As String = ""
  '
  Private varAntwRdcXmlError As clsRdcXmlError
  ''' <summary>
  ''' Starts as an empty string, unlike the other response fields, which start as Nothing.
  ''' prpAntwMELDING therefore returns "~" before anything is set, while the other getters return
  ''' Nothing.
  ''' </summary>
  Private varAntwMELDING As String = ""
  ' 
  Private varArtikelenVraagVoertuigGegevens As Boolean
  ''' <summary>
  ''' Request flags, one per data block the service can return. All start False, so a call with no
  ''' flag set sends an empty block list. They are read only while the request is built.
  ''' </summary>
  Private varArtikelenVraagRegistratieGegevens As Boolean
  Private varArtikelenVraagBrandstofEnKleur As Boolean
  Private varArtikelenVraagGewichtGegevens As Boolean
  Private varArtikelenVraagMilieuGegevens As Boolean
  Private varArtikelenVraagTechnischeSpecificatie As Boolean
  ''' <summary>
  ''' The details, price and option-list flags take effect only together with
  ''' varArtikelenVraagUitvoeringGegevens; on their own they add nothing to the request.
  ''' </summary>
  Private varArtikelenVraagUitvoeringDetails As Boolean
  Private varArtikelenVraagUitvoeringPrijs As Boolean
  Private varArtikelenVraagUitvoeringOptieLijst As Boolean
  Private varArtikelenVraagKentekenNieuwwaarde As Boolean
  Private varArtikelenVraagUitvoeringenLijst As Boolean
  Private varArtikelenVraagUitvoeringGegevens As Boolean

  '=== Response Class Variables ================
  '
  Private varAntwKenteken As String
  ''' <summary>
  ''' Response fields start as Nothing and are filled only from response elements that are present.
  ''' A getter on a field that was never filled returns Nothing rather than a prefixed string.
  ''' </summary>
  Private varAntwMeldcode As String
  Private varAntwMerkcode As String

  Private varAntwMerk As String
  Private varAntwModel As String
  ''' <summary>
  ''' Written only through prpAntwUITVOERING, whose setter applies a longest-text rule instead of a
  ''' plain overwrite.
  ''' </summary>
  Private varAntwUitvoering As String
  Private varAntwBrandstof As String
  Private varAntwSchakeling As String
  Private varAntwOpbouwcode As String
  ''' <summary>
  ''' These date fields hold text produced by DateTime.ToString in the current culture; their
  ''' getters parse it back with CDate, so writing and reading must happen under the same culture.
  ''' </summary>
  Private varAntwDatumDeelIA As String
  Private varAntwDatumDeelIB As String
  Private varAntwBrutoBPM As String
  Private varAntwKleur As String
  Private varAntwAantalCilinders As String
  Private varAntwWielbasis As String
  Private varAntwAantalDeuren As String
  Private varAntwCilinderinhoud As String
  Private varAntwModeljaar As String
  Private varAntwBouwjaar As String
  Private varAntwLedigGewichtMinimaal As String
  Private varAntwLedigGewichtMaximaal As String
  Private varAntwAantalWielen As String
  Private varAntwVermogenKw As String
  Private varAntwMotorcode As String
  Private varAntwChassisnummer As String
  Private varAntwAPKvervaldatum As String
  Private varAntwVoertuigClassificatieRDW As String
  Private varAntwClassificatieG3Indicator As String
  Private varAntwDatumEersteToelating As String
  Private varAntwKentekenBewijsDuplicaten As String
  Private varAntwVoertuigsoort As String
  Private varAntwInrichtingscode As String
  Private varAntwBrandstof2 As String
  Private varAntwKleurcode2 As String
  Private varAntwAsdrukVoor As String
  Private varAntwAsdrukAchter As String
  Private varAntwLaadvermogen As String
  Private varAntwEmissiecode As String
  Private varAntwEmissieDeeltjes As String
  Private varAntwZuinigheidsCategorie As String
  Private varAntwCO2Gecombineerd As String
  Private varAntwAantalAangedrevenAssen As String
  Private varAntwAcceleratie As String
  Private varAntwTopsnelheid As String
  Private varAntwBodystijl As String
  Private varAntwDeurenLangszijde As String
  Private varAntwCilinders As String
  Private varAntwTurbo As String
  Private varAntwVersnellingenVooruit As String
  Private varAntwVermogenPk As String

  Private varAntwLedigGewichtGeschat As String
  Private varAntwPrijsConsument As String
  Private varAntwKostenRijklaar As String

  '=== Class Standard Events =========================================
  '
  Friend Shared Function mtdPropertyValueFormat(ByVal parValue As String) As String
    ' Text is the default type: the value only gets the prefix, with no zero blanking and no date
    ' parsing.
    Return mtdPropertyValueFormat(parValue, enmPropertyDataType.encText)
  End Function
  ''' <summary>
  ''' Formats a stored response value for output. Nothing passes through unchanged, so an unset
  ''' field reads as Nothing, without the prefix. For dates the text is parsed with CDate in the
  ''' current culture and rewritten as day-month-year; text that does not parse throws. For numbers,
  ''' a zero, with or without a bracketed suffix, becomes an empty string. Every other value comes
  ''' back as conAangeleverd followed by the original, untrimmed text.
  ''' </summary>
  Friend Shared Function mtdPropertyValueFormat(ByVal parValue As String, ByVal parDataType As enmPropertyDataType) As String
    '
    Dim strData As String
    '
    If parValue Is Nothing Then
      Return parValue
    End If
    '
    If parDataType = enmPropertyDataType.encDate Then
      ' The .Date call and the dd-MM-yyyy pattern drop the time part that DateTime.ToString added
      ' when the value was stored, so only day, month and four-digit year follow the prefix. The
      ' dashes are literal, not culture separators.
      Return String.Format("{0}{1:dd-MM-yyyy}", conAangeleverd, CDate(parValue).Date)
    End If
    '
    If parDataType = enmPropertyDataType.encNumber Then
      ' The trimmed copy is used only for the zero test. The text that is returned keeps its
      ' original spacing.
      strData = parValue.Trim
      '      
      If strData.IndexOf("(") > -1 Then
        ' Cuts off a suffix such as "(Bron 2)" so that a value stored as "0 (Bron 2)" still tests
        ' as zero. Example: "1598 (Bron 2)" is cut to "1598", which is not zero, so the result is
        ' "~1598 (Bron 2)".
        strData = strData.Substring(0, strData.IndexOf("(")).Trim
      End If
      '
      If strData = "0" Then
        ' Only these exact spellings count as zero; "00", "0.00" or "-0" pass through with the
        ' prefix.
        Return ""
      End If
      '
      If strData = "0.0" Then
        Return ""
      End If
      '
      If strData = "0,0" Then
        Return ""
      End If
      '
    End If
    '
    Return String.Format("{0}{1}", conAangeleverd, parValue)
    '
  End Function

  '=== Class Properties =============================================
  '
  Public Property prpKENTEKEN() As String
    Get
      ' Request input: copied into the query's Kenteken when mtdTechnischeVoertuigInformatie
      ' builds the request. It is not validated or trimmed here.
      Return varKENTEKEN
    End Get
    Set(ByVal Value As String)
      ' VB string equality treats Nothing and an empty string as equal, so assigning "" to a field
      ' that holds Nothing exits here and leaves it Nothing. The same holds for every string
      ' setter below.
      If varKENTEKEN = Value Then Exit Property
      varKENTEKEN = Value
    End Set
  End Property
  '
  Public Property prpMELDCODE() As String
    Get
      ' Sent as the query's Meldcode. The Meldcode in the service's answer is stored separately in
      ' varAntwMeldcode and read through prpAntwMELDCODE.
      Return varMELDCODE
    End Get
    Set(ByVal Value As String)
      If varMELDCODE = Value Then Exit Property
      varMELDCODE = Value
    End Set
  End Property

  '=== Class Methods ================================================
  '
  Public Sub mtdTechnischeVoertuigInformatie(ByRef parRdcAlgemeen As clsRdcXmlAlgemeen)

    ' Builds and sends one vehicle scan request, then copies the answer into the varAntw fields.
    ' The request carries the client identification, prpKENTEKEN, prpMELDCODE, parRdcAlgemeen's
    ' reference and RDC number, and a Gegevens block whose members follow the prpArtikelVraag
    ' flags. An exception from the service call is caught, so failure shows only through
    ' PrpRdcXmlError. Response sections are read in the order Kentekengegevens, Typegegevens,
    ' Uitvoeringgegevens, so where several sections fill the same field the last assignment wins,
    ' except for prpAntwUITVOERING.
    Dim objServiceCaller As New nl.rdc.servicesVoertuigScan.VOERTUIGSCANSERVICE
    Dim objSoapIn As New nl.rdc.servicesVoertuigScan.SWleverancier
    Dim objSoapOut As New nl.rdc.servicesVoertuigScan.opvragenVoertuigscanMSI
    ' Starts as Nothing so that a caught exception leaves it Nothing, which is how the failure
    ' branch below detects the failure.
    Dim objScanResponse As nl.rdc.servicesVoertuigScan.opvragenVoertuigscanMSIAntw = Nothing

    Dim objScanRequest As nl.rdc.servicesVoertuigScan.VoertuigscanQueryMSI

    Dim objScanException As Exception

    Dim intC As Integer
    Dim intI As Integer

    '=== Opvragen Voertuig Scan

    With objSoapIn
      ' Fixed client identification, assigned to the proxy's SoftwareSupplier member below; every
      ' call sends these same values.
      .Naam = "FendaVel"
      .SoftwarePakket = "Classic"
      .SoftwareVersie = "10.5"
    End With
    '
    varRdcAlgemeen = parRdcAlgemeen

    '
    With objSoapOut
      '
      .Referentie = parRdcAlgemeen.prpREFERENTIE
      '
      objScanRequest = New nl.rdc.servicesVoertuigScan.VoertuigscanQueryMSI
      '
      With objScanRequest
        ' Sent exactly as currently set; this method does not check that either identifier is
        ' filled.
        .Kenteken = prpKENTEKEN
        .Meldcode = prpMELDCODE
        .RDCNummer = parRdcAlgemeen.prpRDCNUMMER
        '
        .Gegevens = New nl.rdc.servicesVoertuigScan.GegevensblokkenMSI
        ' Each requested block is signalled by assigning an empty marker object, and blocks left
        ' Nothing are not requested. With only prpArtikelVraagVoertuigGegevens True, just
        ' Voertuiggegevens is set.
        With .Gegevens
          '
          If prpArtikelVraagVoertuigGegevens Then .Voertuiggegevens = New nl.rdc.servicesVoertuigScan.empty
          If prpArtikelVraagRegistratieGegevens Then .Registratiegegevens = New nl.rdc.servicesVoertuigScan.empty
          If prpArtikelVraagBrandstofEnKleur Then .BrandstofEnKleur = New nl.rdc.servicesVoertuigScan.empty
          If prpArtikelVraagGewichtGegevens Then .Gewichtsgegevens = New nl.rdc.servicesVoertuigScan.empty
          If prpArtikelVraagMilieuGegevens Then .Milieugegevens = New nl.rdc.servicesVoertuigScan.empty
          If prpArtikelVraagTechnischeSpecificatie Then .Technischespecificatie = New nl.rdc.servicesVoertuigScan.empty
          ' PreferenteUitvoering is driven by the UitvoeringGegevens flag, the same flag that
          ' gates the three sub-blocks below.
          If prpArtikelVraagUitvoeringGegevens Then .PreferenteUitvoering = New nl.rdc.servicesVoertuigScan.empty
          '
          If prpArtikelVraagUitvoeringGegevens Then
            ' Details, price and option list are requested only inside this branch; setting
            ' prpArtikelVraagUitvoeringPrijs without prpArtikelVraagUitvoeringGegevens adds
            ' nothing to the request.
            If prpArtikelVraagUitvoeringDetails Then .DetailPreferenteUitvoering = New nl.rdc.servicesVoertuigScan.empty
            If prpArtikelVraagUitvoeringPrijs Then .PrijsPreferenteUitvoering = New nl.rdc.servicesVoertuigScan.empty
            If prpArtikelVraagUitvoeringOptieLijst Then .OptiesPreferenteUitvoering = New nl.rdc.servicesVoertuigScan.empty
          End If
          '
          If prpArtikelVraagKentekenNieuwwaarde Then .KentekenNieuwwaarde = New nl.rdc.servicesVoertuigScan.empty
          ' The list request does not depend on the UitvoeringGegevens flag.
          If prpArtikelVraagUitvoeringLijst Then .PreferenteUitvoeringenlijst = New nl.rdc.servicesVoertuigScan.empty
          '
        End With
      End With
      '
      .VoertuigscanQuery = objScanRequest
    End With
    '
    objServiceCaller.SoftwareSupplier = objSoapIn
    '
    Call modOmniXmlUtilities.mtdSetupRdcConnectionProperties(objServiceCaller, conServiceNameIntern)
    '
    Try
      ' The proxy went through mtdSetupRdcConnectionProperties, with conServiceNameIntern, before
      ' this point, so any settings that call applies are in place when the request is sent.
      objScanResponse = objServiceCaller.opvragenVoertuigscanMSI(objSoapOut)
    Catch ex As Exception
      ' Control continues with objScanResponse still Nothing, which leads into the error branch
      ' below.
      objScanException = ex
    Finally
    End Try
    '
    If objScanResponse Is Nothing Then
      ' When there is no response, whether from an exception or a Nothing return, error info comes
      ' from mtdRdcXmlPrepareErrorInfo. No response field is touched, so values from a previous
      ' call remain readable.
      PrpRdcXmlError = modOmniXmlUtilities.mtdRdcXmlPrepareErrorInfo()
    ElseIf objScanResponse.Berichtstatus.ServiceStatus = nl.rdc.servicesVoertuigScan.ServiceStatusType.Fout Then
      ' A response with status Fout is treated the same way, and its Voertuigscan content is not
      ' read.
      PrpRdcXmlError = modOmniXmlUtilities.mtdRdcXmlPrepareErrorInfo()
    Else
      ' Clears any error left by a previous call before the fields are filled.
      PrpRdcXmlError = Nothing
      '
      With objScanResponse
        '
        With .Berichtstatus
          If Not .Foutlijst Is Nothing Then
            If .Foutlijst.Length <> 0 Then
              ' Messages in Foutlijst are only written to debug output, even though the status
              ' here is not Fout; they do not affect PrpRdcXmlError.
              For intC = 0 To .Foutlijst.Length - 1
                Debug.Print(.Foutlijst(intC).Foutmelding)
              Next
            End If
          End If
          If .ServiceStatus = nl.rdc.servicesVoertuigScan.ServiceStatusType.Fout Then
            If Not .Foutlijst Is Nothing Then
              If .Foutlijst.Length <> 0 Then
                For intI = 0 To .Foutlijst.Length - 1
                  Debug.Print(.Foutlijst(intI).Foutmelding)
                Next
              End If
            End If
          End If
        End With
        '
        With .Voertuigscan
          '
          If .Kentekengegevens IsNot Nothing Then
            With .Kentekengegevens
              '
              If .BrandstofEnKleur IsNot Nothing Then
                ' Pattern for coded elements: Value, Code and Bron are combined, so Value V, Code
                ' C and Bron 3 give "V (C, Bron 3)".
                With .BrandstofEnKleur
                  If .Brandstof IsNot Nothing Then prpAntwBRANDSTOF = String.Format("{0} ({1}, Bron {2})", .Brandstof.Value, .Brandstof.Code, .Brandstof.Bron)
                  If .BrandstofNeven IsNot Nothing Then prpAntwBRANDSTOF2 = String.Format("{0} ({1}, Bron {2})", .BrandstofNeven.Value, .BrandstofNeven.Code, .BrandstofNeven.Bron)
                  If .Inrichtingscode IsNot Nothing Then prpAntwInrichtingscode = String.Format("{0} ({1}, Bron {2})", .Inrichtingscode.Value, .Inrichtingscode.Code, .Inrichtingscode.Bron)
                  If .Kleur IsNot Nothing Then prpAntwKleur = String.Format("{0} ({1}, Bron {2})", .Kleur.Value, .Kleur.Code, .Kleur.Bron)
                  If .KleurNeven IsNot Nothing Then prpAntwKleur2 = String.Format("{0} ({1}, Bron {2})", .KleurNeven.Value, .KleurNeven.Code, .KleurNeven.Bron)
                  ' Voertuigsoort carries no source, so only value and code are written.
                  If .Voertuigsoort IsNot Nothing Then prpAntwVoertuigsoort = String.Format("{0} ({1})", .Voertuigsoort.Value, .Voertuigsoort.Code)
                End With
              End If
              '
              If .Chassisnummer IsNot Nothing Then prpAntwCHASSISNUMMER = String.Format("{0} (Status {1})", .Chassisnummer.Value, .Chassisnummer.Status)
              If .Gewichtsgegevens IsNot Nothing Then
                With .Gewichtsgegevens
                  ' Axle loads and load capacity are read through number getters, so "0 (Bron 1)"
                  ' is stored here but read back as an empty string.
                  If .AsdrukAchter IsNot Nothing Then prpAntwAsdrukAchter = String.Format("{0} (Bron {1})", .AsdrukAchter.Value, .AsdrukAchter.Bron)
                  If .AsdrukVoor IsNot Nothing Then prpAntwAsdrukVoor = String.Format("{0} (Bron {1})", .AsdrukVoor.Value, .AsdrukVoor.Bron)
                  If .Laadvermogen IsNot Nothing Then prpAntwLaadvermogen = String.Format("{0} (Bron {1})", .Laadvermogen.Value, .Laadvermogen.Bron)
                  '
                  '
                  If Not prpArtikelVraagTechnischeSpecificatie Then
                    ' Weights from this block are used only when technical specification was not
                    ' requested; when it was, the TechnischeSpecificatie section below assigns
                    ' both weight fields unconditionally instead. MassaLeegVoertuig fills the
                    ' minimal weight and MaximumMassaVoertuig the maximal weight.
                    If .MassaLeegVoertuig IsNot Nothing Then prpAntwLEDIGGEWICHTMINIMAAL = String.Format("{0} (Bron {1})", .MassaLeegVoertuig.Value, .MassaLeegVoertuig.Bron)
                    If .MaximumMassaVoertuig IsNot Nothing Then prpAntwLEDIGGEWICHTMAXIMAAL = String.Format("{0} (Bron {1})", .MaximumMassaVoertuig.Value, .MaximumMassaVoertuig.Bron)
                  End If
                End With
              End If
              ' Status rather than source is appended for the registration, the chassis number and
              ' the meldcode.
              If .Kenteken IsNot Nothing Then prpAntwKENTEKEN = String.Format("{0} (Status {1})", .Kenteken.Value, .Kenteken.Status)
              If .KentekenNieuwwaarde IsNot Nothing Then
                With .KentekenNieuwwaarde
                  ' Only PrijsConsumentInBtw is taken from this block. Its getter uses the text
                  ' type, so a zero price is still shown with the prefix.
                  If .PrijsConsumentInBtw IsNot Nothing Then prpAntwPrijsConsument = String.Format("{0} (Bron {1})", .PrijsConsumentInBtw.Value, .PrijsConsumentInBtw.Bron)
                End With
              End If
              If .Milieugegevens IsNot Nothing Then
                With .Milieugegevens
                  ' Elements with a Specified flag are value types. The flag is tested because an
                  ' absent element still holds a default value, which would otherwise be stored as
                  ' "0".
                  If .CO2GecombineerdSpecified Then prpAntwCO2Gecombineerd = .CO2Gecombineerd.ToString
                  If .Emissiecode IsNot Nothing Then prpAntwEmissiecode = String.Format("{0} (Bron {1})", .Emissiecode.Value, .Emissiecode.Bron)
                  If .EmissieDeeltjesSpecified Then prpAntwEmissieDeeltjes = .EmissieDeeltjes.ToString
                  If .Energielabel IsNot Nothing Then prpAntwZuinigheidsCategorie = String.Format("{0} (Bron {1})", .Energielabel.Value, .Energielabel.Bron)
                End With
              End If
              If .Registratiegegevens IsNot Nothing Then
                With .Registratiegegevens
                  ' Dates are stored as DateTime.ToString text; the date getters parse them back
                  ' with CDate and drop the time.
                  If .APKVervaldatumSpecified Then prpAntwAPKVervaldatum = .APKVervaldatum.ToString
                  If .Bouwjaar IsNot Nothing Then prpAntwBOUWJAAR = String.Format("{0} (Bron {1})", .Bouwjaar.Value, .Bouwjaar.Bron)
                  ' DatumEersteInschrijving feeds prpAntwDatumDeelIA and DatumTenaamstelling feeds
                  ' prpAntwDatumDeelIB.
                  If .DatumEersteInschrijvingSpecified Then prpAntwDatumDeelIA = .DatumEersteInschrijving.ToString
                  If .DatumEersteToelatingSpecified Then prpAntwDatumEersteToelating = .DatumEersteToelating.ToString
                  If .DatumTenaamstellingSpecified Then prpAntwDatumDeelIB = .DatumTenaamstelling.ToString
                  ' Assigned without a presence check, so a Nothing here clears any earlier
                  ' non-empty value.
                  prpAntwKentekenBewijsDuplicaten = .KentekenbewijsDuplicaten
                End With
              End If
              ' Sets a first model text; Typegegevens and Uitvoeringgegevens below overwrite it
              ' whenever they are present, even with Nothing.
              If .TypebeschrijvingVoertuig IsNot Nothing Then prpAntwMODEL = .TypebeschrijvingVoertuig
              If .Voertuiggegevens IsNot Nothing Then
                With .Voertuiggegevens
                  ' BPMBedragKentekenbewijs is stored as plain number text without a source; its
                  ' number getter blanks a zero amount.
                  If .BPMBedragKentekenbewijsSpecified Then prpAntwBrutoBPM = .BPMBedragKentekenbewijs.ToString
                  ' Assigned unguarded, like KentekenbewijsDuplicaten above.
                  prpAntwClassificatieG3Indicator = .ClassificatieG3Indicator
                  If .Meldcode IsNot Nothing Then prpAntwMELDCODE = String.Format("{0} (Status {1})", .Meldcode.Value, .Meldcode.Status)
                  ' This motor code, with its source, is replaced by the plain
                  ' TechnischeSpecificatie.Motorcode below whenever that section is present.
                  If .Motorcode IsNot Nothing Then prpAntwMOTORCODE = String.Format("{0} (Bron {1})", .Motorcode.Value, .Motorcode.Bron)
                  If .VoertuigClassificatieRDW IsNot Nothing Then prpAntwVoertuigClassificatieRDW = String.Format("{0} ({1})", .VoertuigClassificatieRDW.Value, .VoertuigClassificatieRDW.Code)
                End With
              End If

            End With
          End If
          '
          If .Typegegevens IsNot Nothing Then
            With .Typegegevens
              ' Merk and Model are assigned unguarded, so a missing Merk here stores Nothing.
              ' Uitvoeringgegevens below overwrites both in the same way.
              prpAntwMERK = .Merk
              prpAntwMODEL = .Model
              If .TechnischeSpecificatie IsNot Nothing Then
                With .TechnischeSpecificatie
                  If .AangedrevenAssen IsNot Nothing Then prpAntwAantalAangedrevenAssen = String.Format("{0} (Bron {1})", .AangedrevenAssen.Value, .AangedrevenAssen.Bron)
                  If .AcceleratieSpecified Then prpAntwAcceleratie = .Acceleratie.ToString
                  If .Bodystijl IsNot Nothing Then prpAntwBodystijl = String.Format("{0} ({1})", .Bodystijl.Value, .Bodystijl.Code)
                  If .Cilinderinhoud IsNot Nothing Then prpAntwCILINDERINHOUD = String.Format("{0} (Bron {1})", .Cilinderinhoud.Value, .Cilinderinhoud.Bron)
                  If .Cilinders IsNot Nothing Then prpAntwCILINDERS = String.Format("{0} (Bron {1})", .Cilinders.Value, .Cilinders.Bron)
                  If .DeurenLangszijde IsNot Nothing Then prpAntwDeurenLangszijde = String.Format("{0} (Bron {1})", .DeurenLangszijde.Value, .DeurenLangszijde.Bron)
                  If .DeurenTotaal IsNot Nothing Then prpAntwAantalDeuren = String.Format("{0} (Bron {1})", .DeurenTotaal.Value, .DeurenTotaal.Bron)
                  ' Weights, model year and motor code are copied unguarded as plain text,
                  ' replacing any values the Gewichtsgegevens and Voertuiggegevens blocks set
                  ' above.
                  prpAntwLEDIGGEWICHTGESCHAT = .LedigGewichtGeschat
                  prpAntwLEDIGGEWICHTMAXIMAAL = .LedigGewichtMaximaal
                  prpAntwLEDIGGEWICHTMINIMAAL = .LedigGewichtMinimaal
                  prpAntwMODELJAAR = .Modeljaar
                  prpAntwMOTORCODE = .Motorcode
                  If .Opbouwcode IsNot Nothing Then prpAntwOPBOUWCODE = String.Format("{0} ({1})", .Opbouwcode.Value, .Opbouwcode.Code)
                  If .Schakeling IsNot Nothing Then prpAntwSCHAKELING = String.Format("{0} ({1})", .Schakeling.Value, .Schakeling.Code)
                  If .Topsnelheid IsNot Nothing Then prpAntwTopsnelheid = String.Format("{0} (Bron {1})", .Topsnelheid.Value, .Topsnelheid.Bron)
                  If .Turbo IsNot Nothing Then prpAntwTurbo = String.Format("{0} ({1})", .Turbo.Value, .Turbo.Code)
                  If .VermogenKW IsNot Nothing Then prpAntwVermogenKW = String.Format("{0} (Bron {1})", .VermogenKW.Value, .VermogenKW.Bron)
                  If .VermogenPK IsNot Nothing Then prpAntwVermogenPK = String.Format("{0} (Bron {1})", .VermogenPK.Value, .VermogenPK.Bron)
                  ' VersnellingenVooruit is copied as plain text, without a source.
                  If .VersnellingenVooruit IsNot Nothing Then prpAntwVersnellingenVooruit = .VersnellingenVooruit
                  If .WielbasisMaximaal IsNot Nothing Then prpAntwWielbasis = String.Format("{0} (Bron {1})", .WielbasisMaximaal.Value, .WielbasisMaximaal.Bron)
                  If .Wielen IsNot Nothing Then prpAntwAANTALWIELEN = String.Format("{0} (Bron {1})", .Wielen.Value, .Wielen.Bron)
                End With
              End If
              ' Goes through the longest-text rule of prpAntwUITVOERING rather than overwriting.
              If .Type IsNot Nothing Then prpAntwUITVOERING = .Type
            End With
          End If
          '
          If .Uitvoeringgegevens IsNot Nothing Then
            With .Uitvoeringgegevens
              ' Replaces Merk and Model from Typegegevens, again without a presence check.
              prpAntwMERK = .Merk
              prpAntwMODEL = .Model
              If .PreferenteUitvoering IsNot Nothing Then
                With .PreferenteUitvoering
                  If .Prijs IsNot Nothing Then
                    With .Prijs
                      ' KostenRijklaar is a number; ToString formats it with the current culture,
                      ' so the decimal separator may be "," or ".". The zero test in
                      ' mtdPropertyValueFormat accepts both for "0,0" and "0.0".
                      If .KostenRijklaarSpecified Then prpAntwKostenRijklaar = .KostenRijklaar.ToString
                    End With
                  End If
                  If .Uitvoering IsNot Nothing Then prpAntwUITVOERING = .Uitvoering
                  If .UitvoeringDetails IsNot Nothing Then
                    With .UitvoeringDetails
                      ' BSECode goes into the same field as Energielabel above, and Emissiecode
                      ' replaces the Milieugegevens value, so this section's values win when
                      ' present.
                      If .BSECode IsNot Nothing Then prpAntwZuinigheidsCategorie = String.Format("{0} (Bron {1})", .BSECode.Value, .BSECode.Bron)
                      If .Emissiecode IsNot Nothing Then prpAntwEmissiecode = String.Format("{0} (Bron {1})", .Emissiecode.Value, .Emissiecode.Bron)
                    End With
                  End If
                  If .UitvoeringSpecificatie IsNot Nothing Then
                    With .UitvoeringSpecificatie
                      ' No presence check here either, so a missing Modeljaar clears the model
                      ' year taken from Typegegevens.
                      prpAntwMODELJAAR = .Modeljaar
                    End With
                  End If
                End With
              End If
              If .PreferenteUitvoeringen IsNot Nothing Then
                With .PreferenteUitvoeringen
                End With
              End If
              ' Like the guarded assignments above, this only runs when .Type is present, since a
              ' Nothing would by the setter's rule empty any description gathered so far.
              If .Type IsNot Nothing Then prpAntwUITVOERING = .Type
            End With
          End If
          '
        End With
        '
      End With
    End If
    '
  End Sub
  '
  Private Function mtdValueLezen(ByVal parValue As String, ByVal parCode As String) As String
    '
    If parValue Is Nothing Then Return ""
    ' Joins a value and its code as "value (code)": a Nothing value gives an empty string, and a
    ' Nothing code gives the value alone. Example: "Diesel" and "D" give "Diesel (D)".
    If parCode Is Nothing Then Return parValue
    '
    Return String.Format("{0} ({1})", parValue, parCode)
  End Function
  '
  Public Property PrpRdcXmlError() As clsRdcXmlError
    Get
      ' Nothing after a successful call. mtdTechnischeVoertuigInformatie sets it when no response
      ' arrived or the status was Fout. The setter compares by reference.
      Return varAntwRdcXmlError
    End Get
    Set(ByVal Value As clsRdcXmlError)
      '     
      If varAntwRdcXmlError Is Value Then Exit Property
      varAntwRdcXmlError = Value
      '      
    End Set
  End Property
  '
  Public Property prpAntwMELDING() As String
    Get
      Return mtdPropertyValueFormat(varAntwMELDING)
    End Get
    Set(ByVal Value As String)
      If varAntwMELDING = Value Then Exit Property
      varAntwMELDING = Value
    End Set
  End Property
  '
  Public Property prpAntwKENTEKEN() As String
    Get
      ' Returns the registration as stored with the status appended, so "XX-99-XX (Status 1)"
      ' reads as "~XX-99-XX (Status 1)".
      Return mtdPropertyValueFormat(varAntwKenteken)
    End Get
    Set(ByVal Value As String)
      If varAntwKenteken = Value Then Exit Property
      varAntwKenteken = Value
    End Set
  End Property
  '
  Public Property prpAntwMELDCODE() As String
    Get
      ' Read as a number, so a stored "0 (Status 1)" reads as an empty string.
      Return mtdPropertyValueFormat(varAntwMeldcode, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwMeldcode = Value Then Exit Property
      varAntwMeldcode = Value
    End Set
  End Property
  '
  Public Property prpAntwMERK() As String
    Get
      Return mtdPropertyValueFormat(varAntwMerk)
    End Get
    Set(ByVal Value As String)
      If varAntwMerk = Value Then Exit Property
      varAntwMerk = Value
    End Set
  End Property
  '
  Public Property prpAntwMODEL() As String
    Get
      Return mtdPropertyValueFormat(varAntwModel)
    End Get
    Set(ByVal Value As String)
      If varAntwModel = Value Then Exit Property
      varAntwModel = Value
    End Set
  End Property
  '
  Public Property prpAntwUITVOERING() As String
    Get
      Return mtdPropertyValueFormat(varAntwUitvoering)
    End Get
    Set(ByVal Value As String)
      ' Equal values, including Nothing against an empty string, exit here before the length rule
      ' is applied.
      If varAntwUitvoering = Value Then Exit Property
      If varAntwUitvoering IsNot Nothing Then
        ' Keeps the longest description seen. A shorter or equal-length value is ignored, and
        ' Nothing clears the field. With "1.6 TDI" stored, "1.6 TDI Highline" replaces it but
        ' "TDI" does not. The three sources in mtdTechnischeVoertuigInformatie (.Type of
        ' Typegegevens, .Uitvoering, then .Type of Uitvoeringgegevens) all pass through this rule,
        ' so length decides, not call order.
        If Value Is Nothing OrElse varAntwUitvoering.Length < Value.Length Then
          varAntwUitvoering = Value
        Else
          '     Value niet overnemen
        End If
      Else
        ' When nothing is stored yet, any non-empty value is taken as is.
        varAntwUitvoering = Value
      End If
    End Set
  End Property
  '
  Public Property prpAntwBRANDSTOF() As String
    Get
      ' Main fuel from BrandstofEnKleur, kept as "value (code, Bron n)"; the secondary fuel goes
      ' to prpAntwBRANDSTOF2.
      Return mtdPropertyValueFormat(varAntwBrandstof)
    End Get
    Set(ByVal Value As String)
      If varAntwBrandstof = Value Then Exit Property
      varAntwBrandstof = Value
    End Set
  End Property
  '
  Public Property prpAntwBRANDSTOF2() As String
    Get
      Return mtdPropertyValueFormat(varAntwBrandstof2)
    End Get
    Set(ByVal Value As String)
      If varAntwBrandstof2 = Value Then Exit Property
      varAntwBrandstof2 = Value
    End Set
  End Property
  '
  Public Property prpAntwSCHAKELING() As String
    Get
      Return mtdPropertyValueFormat(varAntwSchakeling)
    End Get
    Set(ByVal Value As String)
      If varAntwSchakeling = Value Then Exit Property
      varAntwSchakeling = Value
    End Set
  End Property
  '
  Public Property prpAntwOPBOUWCODE() As String
    Get
      Return mtdPropertyValueFormat(varAntwOpbouwcode)
    End Get
    Set(ByVal Value As String)
      If varAntwOpbouwcode = Value Then Exit Property
      varAntwOpbouwcode = Value
    End Set
  End Property
  '
  Public Property prpAntwCILINDERINHOUD() As String
    Get
      ' Cylinder capacity arrives as "value (Bron n)"; the number getter cuts at the bracket only
      ' for the zero test and returns the full text otherwise.
      Return mtdPropertyValueFormat(varAntwCilinderinhoud, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwCilinderinhoud = Value Then Exit Property
      varAntwCilinderinhoud = Value
    End Set
  End Property
  '
  Public Property prpAntwCILINDERS() As String
    Get
      Return mtdPropertyValueFormat(varAntwCilinders, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwCilinders = Value Then Exit Property
      varAntwCilinders = Value
    End Set
  End Property
  '
  Public Property prpAntwMODELJAAR() As String
    Get
      ' The model year is written unguarded by both the Typegegevens and Uitvoeringgegevens
      ' sections, and a stored "0" reads as empty.
      Return mtdPropertyValueFormat(varAntwModeljaar, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwModeljaar = Value Then Exit Property
      varAntwModeljaar = Value
    End Set
  End Property
  '
  Public Property prpAntwBOUWJAAR() As String
    Get
      Return mtdPropertyValueFormat(varAntwBouwjaar, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwBouwjaar = Value Then Exit Property
      varAntwBouwjaar = Value
    End Set
  End Property
  '
  Public Property prpAntwLEDIGGEWICHTMINIMAAL() As String
    Get
      Return mtdPropertyValueFormat(varAntwLedigGewichtMinimaal, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwLedigGewichtMinimaal = Value Then Exit Property
      varAntwLedigGewichtMinimaal = Value
    End Set
  End Property
  '
  Public Property prpAntwLEDIGGEWICHTMAXIMAAL() As String
    Get
      Return mtdPropertyValueFormat(varAntwLedigGewichtMaximaal, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwLedigGewichtMaximaal = Value Then Exit Property
      varAntwLedigGewichtMaximaal = Value
    End Set
  End Property
  '
  Public Property prpAntwLEDIGGEWICHTGESCHAT() As String
    Get
      Return mtdPropertyValueFormat(varAntwLedigGewichtGeschat, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwLedigGewichtGeschat = Value Then Exit Property
      varAntwLedigGewichtGeschat = Value
    End Set
  End Property
  '
  Public Property prpAntwAANTALWIELEN() As String
    Get
      Return mtdPropertyValueFormat(varAntwAantalWielen, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwAantalWielen = Value Then Exit Property
      varAntwAantalWielen = Value
    End Set
  End Property
  '
  Public Property prpAntwAantalAangedrevenAssen() As String
    Get
      Return mtdPropertyValueFormat(varAntwAantalAangedrevenAssen, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwAantalAangedrevenAssen = Value Then Exit Property
      varAntwAantalAangedrevenAssen = Value
    End Set
  End Property
  '
  Public Property prpAntwMOTORCODE() As String
    Get
      ' Text getter: holds either "code (Bron n)" from Voertuiggegevens or the plain code from
      ' TechnischeSpecificatie, depending on which section was present last.
      Return mtdPropertyValueFormat(varAntwMotorcode)
    End Get
    Set(ByVal Value As String)
      If varAntwMotorcode = Value Then Exit Property
      varAntwMotorcode = Value
    End Set
  End Property
  '
  Public Property prpAntwCHASSISNUMMER() As String
    Get
      Return mtdPropertyValueFormat(varAntwChassisnummer)
    End Get
    Set(ByVal Value As String)
      If varAntwChassisnummer = Value Then Exit Property
      varAntwChassisnummer = Value
    End Set
  End Property
  '
  Public Property prpAntwInrichtingscode() As String
    Get
      Return mtdPropertyValueFormat(varAntwInrichtingscode)
    End Get
    Set(ByVal Value As String)
      If varAntwInrichtingscode = Value Then Exit Property
      varAntwInrichtingscode = Value
    End Set
  End Property
  '
  Public Property prpAntwKleur() As String
    Get
      Return mtdPropertyValueFormat(varAntwKleur)
    End Get
    Set(ByVal Value As String)
      If varAntwKleur = Value Then Exit Property
      varAntwKleur = Value
    End Set
  End Property
  '
  Public Property prpAntwKleur2() As String
    Get
      ' Reads varAntwKleurcode2, which is filled from KleurNeven.
      Return mtdPropertyValueFormat(varAntwKleurcode2)
    End Get
    Set(ByVal Value As String)
      If varAntwKleurcode2 = Value Then Exit Property
      varAntwKleurcode2 = Value
    End Set
  End Property
  '
  Public Property prpAntwVoertuigsoort() As String
    Get
      Return mtdPropertyValueFormat(varAntwVoertuigsoort)
    End Get
    Set(ByVal Value As String)
      If varAntwVoertuigsoort = Value Then Exit Property
      varAntwVoertuigsoort = Value
    End Set
  End Property
  '
  Public Property prpAntwPrijsConsument() As String
    Get
      Return mtdPropertyValueFormat(varAntwPrijsConsument)
    End Get
    Set(ByVal Value As String)
      If varAntwPrijsConsument = Value Then Exit Property
      varAntwPrijsConsument = Value
    End Set
  End Property
  '
  Public Property prpAntwAsdrukAchter() As String
    Get
      Return mtdPropertyValueFormat(varAntwAsdrukAchter, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwAsdrukAchter = Value Then Exit Property
      varAntwAsdrukAchter = Value
    End Set
  End Property
  '
  Public Property prpAntwAsdrukVoor() As String
    Get
      Return mtdPropertyValueFormat(varAntwAsdrukVoor, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwAsdrukVoor = Value Then Exit Property
      varAntwAsdrukVoor = Value
    End Set
  End Property
  '
  Public Property prpAntwLaadvermogen() As String
    Get
      Return mtdPropertyValueFormat(varAntwLaadvermogen, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwLaadvermogen = Value Then Exit Property
      varAntwLaadvermogen = Value
    End Set
  End Property
  '
  Public Property prpAntwEmissiecode() As String
    Get
      Return mtdPropertyValueFormat(varAntwEmissiecode)
    End Get
    Set(ByVal Value As String)
      If varAntwEmissiecode = Value Then Exit Property
      varAntwEmissiecode = Value
    End Set
  End Property
  '
  Public Property prpAntwEmissieDeeltjes() As String
    Get
      Return mtdPropertyValueFormat(varAntwEmissieDeeltjes, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwEmissieDeeltjes = Value Then Exit Property
      varAntwEmissieDeeltjes = Value
    End Set
  End Property
  '
  Public Property prpAntwZuinigheidsCategorie() As String
    Get
      ' Holds Energielabel text, or BSECode text when the Uitvoeringgegevens details are present;
      ' both keep their Bron suffix and are read as text, so no zero blanking applies.
      Return mtdPropertyValueFormat(varAntwZuinigheidsCategorie)
    End Get
    Set(ByVal Value As String)
      If varAntwZuinigheidsCategorie = Value Then Exit Property
      varAntwZuinigheidsCategorie = Value
    End Set
  End Property
  '
  Public Property prpAntwCO2Gecombineerd() As String
    Get
      ' Number getter; a CO2Gecombineerd of 0, stored as "0", reads as an empty string.
      Return mtdPropertyValueFormat(varAntwCO2Gecombineerd, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwCO2Gecombineerd = Value Then Exit Property
      varAntwCO2Gecombineerd = Value
    End Set
  End Property
  '
  Public Property prpAntwAPKVervaldatum() As String
    Get
      ' Date getter: the stored text is parsed by CDate on every read, so a value not produced by
      ' DateTime.ToString in the current culture can throw here.
      Return mtdPropertyValueFormat(varAntwAPKvervaldatum, enmPropertyDataType.encDate)
    End Get
    Set(ByVal Value As String)
      If varAntwAPKvervaldatum = Value Then Exit Property
      varAntwAPKvervaldatum = Value
    End Set
  End Property
  '
  Public Property prpAntwDatumDeelIA() As String
    Get
      Return mtdPropertyValueFormat(varAntwDatumDeelIA, enmPropertyDataType.encDate)
    End Get
    Set(ByVal Value As String)
      If varAntwDatumDeelIA = Value Then Exit Property
      varAntwDatumDeelIA = Value
    End Set
  End Property
  '
  Public Property prpAntwDatumDeelIB() As String
    Get
      Return mtdPropertyValueFormat(varAntwDatumDeelIB, enmPropertyDataType.encDate)
    End Get
    Set(ByVal Value As String)
      If varAntwDatumDeelIB = Value Then Exit Property
      varAntwDatumDeelIB = Value
    End Set
  End Property
  '
  Public Property prpAntwDatumEersteToelating() As String
    Get
      Return mtdPropertyValueFormat(varAntwDatumEersteToelating, enmPropertyDataType.encDate)
    End Get
    Set(ByVal Value As String)
      If varAntwDatumEersteToelating = Value Then Exit Property
      varAntwDatumEersteToelating = Value
    End Set
  End Property
  '
  Public Property prpAntwKentekenBewijsDuplicaten() As String
    Get
      ' Read as a number, so a duplicate count of "0" reads as empty.
      Return mtdPropertyValueFormat(varAntwKentekenBewijsDuplicaten, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwKentekenBewijsDuplicaten = Value Then Exit Property
      varAntwKentekenBewijsDuplicaten = Value
    End Set
  End Property
  '
  Public Property prpAntwClassificatieG3Indicator() As String
    Get
      Return mtdPropertyValueFormat(varAntwClassificatieG3Indicator)
    End Get
    Set(ByVal Value As String)
      If varAntwClassificatieG3Indicator = Value Then Exit Property
      varAntwClassificatieG3Indicator = Value
    End Set
  End Property
  '
  Public Property prpAntwVoertuigClassificatieRDW() As String
    Get
      Return mtdPropertyValueFormat(varAntwVoertuigClassificatieRDW)
    End Get
    Set(ByVal Value As String)
      If varAntwVoertuigClassificatieRDW = Value Then Exit Property
      varAntwVoertuigClassificatieRDW = Value
    End Set
  End Property
  '
  Public Property prpAntwBrutoBPM() As String
    Get
      Return mtdPropertyValueFormat(varAntwBrutoBPM, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwBrutoBPM = Value Then Exit Property
      varAntwBrutoBPM = Value
    End Set
  End Property
  '
  Public Property prpAntwKostenRijklaar() As String
    Get
      Return mtdPropertyValueFormat(varAntwKostenRijklaar, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwKostenRijklaar = Value Then Exit Property
      varAntwKostenRijklaar = Value
    End Set
  End Property
  '
  Public Property prpAntwAcceleratie() As String
    Get
      ' A decimal acceleration that was stored as "0,0" or "0.0" reads as empty, following the
      ' zero test in mtdPropertyValueFormat.
      Return mtdPropertyValueFormat(varAntwAcceleratie, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwAcceleratie = Value Then Exit Property
      varAntwAcceleratie = Value
    End Set
  End Property
  '
  Public Property prpAntwBodystijl() As String
    Get
      Return mtdPropertyValueFormat(varAntwBodystijl)
    End Get
    Set(ByVal Value As String)
      If varAntwBodystijl = Value Then Exit Property
      varAntwBodystijl = Value
    End Set
  End Property
  '
  Public Property prpAntwDeurenLangszijde() As String
    Get
      Return mtdPropertyValueFormat(varAntwDeurenLangszijde, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwDeurenLangszijde = Value Then Exit Property
      varAntwDeurenLangszijde = Value
    End Set
  End Property
  '
  Public Property prpAntwAantalDeuren() As String
    Get
      Return mtdPropertyValueFormat(varAntwAantalDeuren, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwAantalDeuren = Value Then Exit Property
      varAntwAantalDeuren = Value
    End Set
  End Property
  '
  Public Property prpAntwTopsnelheid() As String
    Get
      Return mtdPropertyValueFormat(varAntwTopsnelheid, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwTopsnelheid = Value Then Exit Property
      varAntwTopsnelheid = Value
    End Set
  End Property
  ''' <summary>
  ''' Turbo arrives as "value (code)" and is read as text, so no zero blanking applies.
  ''' </summary>
  Public Property prpAntwTurbo() As String
    Get
      Return mtdPropertyValueFormat(varAntwTurbo)
    End Get
    Set(ByVal Value As String)
      If varAntwTurbo = Value Then Exit Property
      varAntwTurbo = Value
    End Set
  End Property
  '
  Public Property prpAntwVermogenKW() As String
    Get
      Return mtdPropertyValueFormat(varAntwVermogenKw, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwVermogenKw = Value Then Exit Property
      varAntwVermogenKw = Value
    End Set
  End Property
  '
  Public Property prpAntwVermogenPK() As String
    Get
      Return mtdPropertyValueFormat(varAntwVermogenPk, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwVermogenPk = Value Then Exit Property
      varAntwVermogenPk = Value
    End Set
  End Property
  '
  Public Property prpAntwVersnellingenVooruit() As String
    Get
      ' Stored as plain text without a source, so the zero test sees the bare value.
      Return mtdPropertyValueFormat(varAntwVersnellingenVooruit, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwVersnellingenVooruit = Value Then Exit Property
      varAntwVersnellingenVooruit = Value
    End Set
  End Property
  '
  Public Property prpAntwWielbasis() As String
    Get
      Return mtdPropertyValueFormat(varAntwWielbasis, enmPropertyDataType.encNumber)
    End Get
    Set(ByVal Value As String)
      If varAntwWielbasis = Value Then Exit Property
      varAntwWielbasis = Value
    End Set
  End Property
  '
  Public Property prpArtikelVraagVoertuigGegevens() As Boolean
    Get
      ' The request flags are plain Booleans with no change check; they affect only the next
      ' request built by mtdTechnischeVoertuigInformatie.
      Return varArtikelenVraagVoertuigGegevens
    End Get
    Set(ByVal Value As Boolean)
      varArtikelenVraagVoertuigGegevens = Value
    End Set
  End Property
  '
  Public Property prpArtikelVraagRegistratieGegevens() As Boolean
    Get
      Return varArtikelenVraagRegistratieGegevens
    End Get
    Set(ByVal Value As Boolean)
      varArtikelenVraagRegistratieGegevens = Value
    End Set
  End Property
  '
  Public Property prpArtikelVraagBrandstofEnKleur() As Boolean
    Get
      Return varArtikelenVraagBrandstofEnKleur
    End Get
    Set(ByVal Value As Boolean)
      varArtikelenVraagBrandstofEnKleur = Value
    End Set
  End Property
  '
  Public Property prpArtikelVraagGewichtGegevens() As Boolean
    Get
      Return varArtikelenVraagGewichtGegevens
    End Get
    Set(ByVal Value As Boolean)
      varArtikelenVraagGewichtGegevens = Value
    End Set
  End Property
  '
  Public Property prpArtikelVraagMilieuGegevens() As Boolean
    Get
      Return varArtikelenVraagMilieuGegevens
    End Get
    Set(ByVal Value As Boolean)
      varArtikelenVraagMilieuGegevens = Value
    End Set
  End Property
  '
  Public Property prpArtikelVraagTechnischeSpecificatie() As Boolean
    Get
      ' Besides requesting the block, this flag changes where the weight fields come from: when it
      ' is True, the Gewichtsgegevens weights are skipped.
      Return varArtikelenVraagTechnischeSpecificatie
    End Get
    Set(ByVal Value As Boolean)
      varArtikelenVraagTechnischeSpecificatie = Value
    End Set
  End Property
  '
  Public Property prpArtikelVraagUitvoeringDetails() As Boolean
    Get
      ' Ignored unless prpArtikelVraagUitvoeringGegevens is also True.
      Return varArtikelenVraagUitvoeringDetails
    End Get
    Set(ByVal Value As Boolean)
      varArtikelenVraagUitvoeringDetails = Value
    End Set
  End Property
  '
  Public Property prpArtikelVraagUitvoeringPrijs() As Boolean
    Get
      ' Ignored unless prpArtikelVraagUitvoeringGegevens is also True.
      Return varArtikelenVraagUitvoeringPrijs
    End Get
    Set(ByVal Value As Boolean)
      varArtikelenVraagUitvoeringPrijs = Value
    End Set
  End Property
  '
  Public Property prpArtikelVraagUitvoeringOptieLijst() As Boolean
    Get
      ' Ignored unless prpArtikelVraagUitvoeringGegevens is also True.
      Return varArtikelenVraagUitvoeringOptieLijst
    End Get
    Set(ByVal Value As Boolean)
      varArtikelenVraagUitvoeringOptieLijst = Value
    End Set
  End Property
  '
  Public Property prpArtikelVraagKentekenNieuwwaarde() As Boolean
    Get
      Return varArtikelenVraagKentekenNieuwwaarde
    End Get
    Set(ByVal Value As Boolean)
      varArtikelenVraagKentekenNieuwwaarde = Value
    End Set
  End Property
  ''' <summary>
  ''' Backed by varArtikelenVraagUitvoeringenLijst; requests PreferenteUitvoeringenlijst
  ''' independently of the other uitvoering flags.
  ''' </summary>
  Public Property prpArtikelVraagUitvoeringLijst() As Boolean
    Get
      Return varArtikelenVraagUitvoeringenLijst
    End Get
    Set(ByVal Value As Boolean)
      varArtikelenVraagUitvoeringenLijst = Value
    End Set
  End Property
  '
  '
  Public Property prpArtikelVraagUitvoeringGegevens() As Boolean
    Get
      ' Requests PreferenteUitvoering and enables the details, price and option-list flags.
      Return varArtikelenVraagUitvoeringGegevens
    End Get
    Set(ByVal Value As Boolean)
      varArtikelenVraagUitvoeringGegevens = Value
    End Set
  End Property
  '
End Class
