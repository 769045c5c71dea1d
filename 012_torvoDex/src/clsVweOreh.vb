' Collects vehicle and buyer details through properties, sends them to a web service in one
' request through mtdOrehMelden, and exposes the reply through read-only wrapper properties.
' Callers set the prp properties first. They then call mtdOrehMelden with a clsVweXmlAlgemeen,
' which fills the client block and whose easy-key code decides how the connection is set up. The
' method copies the stored fields into a cOREH_XMLInVersturenV2 and calls VersturenV2 on an
' xmlMode_OREH proxy. A thrown exception, a missing reply, a missing login result or a non-zero
' login code each become a clsVweXmlError in PrpVweXmlError, and only a login code of 0 stores the
' reply parts that the prpAntw members read.
Imports System.Web.Services

Imports brilariaControls1000
Imports torvoDex.nl.vwe.diensten.oreh

''' <summary>
''' The ComClass attribute takes its three identities from the constants below, so the COM class,
''' interface and events keep the same GUIDs from build to build as long as those strings are
''' unchanged.
''' </summary>
<Microsoft.VisualBasic.ComClass(clsVweOreh.ClassId, clsVweOreh.InterfaceId, clsVweOreh.EventsId)> Public Class clsVweOreh

#Region " COM GUIDs "

    ' Deze GUIDs bieden de unieke identificatie van dit Class, de interface, en de events
    ' Wanneer een wijziging wordt aangebracht in deze interface, zal deze ook opnieuw moeten
    ' worden gecompileerd. Als u de identificatie wilt behouden / handhaven, moeten de waarden 
    ' van de GUIDs opnieuw gegenereerd worden.

    Public Const ClassId As String = "A90D745C-2631-4EEB-B399-3C49978F69B9"
    Public Const InterfaceId As String = "90FF8697-3C00-458E-81EA-87F016434DE5"
    Public Const EventsId As String = "C2B967C3-7F3E-4AFA-B3D7-BACB0BEDE607"
#End Region


    ''' <summary>
    ''' Service name passed to mtdSetupVweConnectionProperties, which chooses the connection
    ''' settings for this particular service.
    ''' </summary>
    Public Const conServiceNameIntern As String = "VweOreh"

    ''' <summary>
    ''' Result of the last mtdOrehMelden call. It is Nothing after a success and holds a
    ''' fatal-category error after any failure.
    ''' </summary>
    Private varVweXmlError As clsVweXmlError

    ''' <summary>
    ''' Request inputs. mtdOrehMelden copies each of these as it stands into the voertuig or koper
    ''' part of the request, with no checks or conversion.
    ''' </summary>
    Private varKenteken As String = ""
    Private varMeldcode As String = ""
    Private varDuplicaatcode As String = ""
    Private varbrutobpm As Double
    Private vargaiknr1 As String = ""
    Private vargaiknr2 As String = ""
    Private varinclusiefuitvoerkenteken As Boolean
    ''' <summary>
    ''' Sent as the odometer reading only when varGeenTeller is False; otherwise a reading of 0 is
    ''' sent in its place.
    ''' </summary>
    Private varkilometerstand As Integer
    Private varmassaledig As Integer
    Private varmerk As String = ""
    Private varmodeltype As String = ""

    Private Varachternaam As String = ""
    ''' <summary>
    ''' A Date that is never set keeps the .NET default (00:00 on 1 January 0001), and that value is
    ''' sent as the birth date.
    ''' </summary>
    Private Vargeboortedatum As Date
    Private Varhuisnummer As Integer
    Private Varhuisnummertoevoeging As String = ""
    Private Varlandcode As String = ""
    Private Varlegitimatiedatum As Date
    Private Varlegitimatielandcode As String = ""
    Private Varlegitimatienummer As String = ""
    Private Varlegitimatieplaats As String = ""
    Private Varlegitimatiesoortcode As String = ""
    Private Varpostcode As String = ""
    Private Varstraat As String = ""
    Private Vartussenvoegsels As String = ""
    Private Varvoorletters As String = ""
    Private Varvoornaam As String = ""
    Private Varwoonplaats As String = ""

    ''' <summary>
    ''' Together these decide the odometer status and unit codes in the request; see the teller
    ''' branches in mtdOrehMelden.
    ''' </summary>
    Private varGeenTeller As Boolean
    Private varTellerEenheid As enmTellerEenheid

    ''' <summary>
    ''' Reply parts from the last call whose login code was 0. A failed call does not touch them, so
    ''' they keep the values from an earlier successful call, or stay Nothing if there has been
    ''' none.
    ''' </summary>
    Private varAntwLoginResult As cLoginResult
    Private varAntwNieuwsBericht() As CNieuwsBericht
    Private varAntwClient As cClient
    Private varAntwTransactieOutput As cTransactieOutput
    Private varAntwVoertuig As cVoertuigOutputV2
    Private varAntwkoper As cKoper

    ''' <summary>
    ''' Setters in this class skip the assignment when the new value equals the current one. For
    ''' this object-typed property the comparison is by reference (Is), so a different but equal
    ''' error object still replaces the stored one.
    ''' </summary>
    Public Property PrpVweXmlError() As clsVweXmlError
        Get
            Return varVweXmlError
        End Get
        Set(ByVal Value As clsVweXmlError)
            If varVweXmlError Is Value Then Exit Property
            varVweXmlError = Value
        End Set
    End Property
    Public Property prpKenteken() As String
        Get
            Return varKenteken
        End Get
        Set(ByVal Value As String)
            If varKenteken = Value Then Exit Property
            varKenteken = Value
        End Set
    End Property
    Public Property prpMeldcode() As String
        Get
            Return varMeldcode
        End Get
        Set(ByVal Value As String)
            If varMeldcode = Value Then Exit Property
            varMeldcode = Value
        End Set
    End Property
    Public Property prpDuplicaatcode() As String
        Get
            Return varDuplicaatcode
        End Get
        Set(ByVal Value As String)
            If varDuplicaatcode = Value Then Exit Property
            varDuplicaatcode = Value
        End Set
    End Property
    Public Property prpBrutoBpm() As Double
        Get
            Return varbrutobpm
        End Get
        Set(ByVal Value As Double)
            If varbrutobpm = Value Then Exit Property
            varbrutobpm = Value
        End Set
    End Property
    Public Property prpGaiknr1() As String
        Get
            Return vargaiknr1
        End Get
        Set(ByVal Value As String)
            If vargaiknr1 = Value Then Exit Property
            vargaiknr1 = Value
        End Set
    End Property
    Public Property prpGaiknr2() As String
        Get
            Return vargaiknr2
        End Get
        Set(ByVal Value As String)
            If vargaiknr2 = Value Then Exit Property
            vargaiknr2 = Value
        End Set
    End Property
    Public Property prpInclusiefUitvoerkenteken() As Boolean
        Get
            Return varinclusiefuitvoerkenteken
        End Get
        Set(ByVal Value As Boolean)
            If varinclusiefuitvoerkenteken = Value Then Exit Property
            varinclusiefuitvoerkenteken = Value
        End Set
    End Property
    Public Property prpKilometerstand() As Integer
        Get
            Return varkilometerstand
        End Get
        Set(ByVal Value As Integer)
            If varkilometerstand = Value Then Exit Property
            varkilometerstand = Value
        End Set
    End Property
    Public Property prpMassaledig() As Integer
        Get
            Return varmassaledig
        End Get
        Set(ByVal Value As Integer)
            If varmassaledig = Value Then Exit Property
            varmassaledig = Value
        End Set
    End Property
    Public Property prpMerk() As String
        Get
            Return varmerk
        End Get
        Set(ByVal Value As String)
            If varmerk = Value Then Exit Property
            varmerk = Value
        End Set
    End Property
    Public Property prpModeltype() As String
        Get
            Return varmodeltype
        End Get
        Set(ByVal Value As String)
            If varmodeltype = Value Then Exit Property
            varmodeltype = Value
        End Set
    End Property
    Public Property prpKoperachternaam() As String
        Get
            Return Varachternaam
        End Get
        Set(ByVal Value As String)
            If Varachternaam = Value Then Exit Property
            Varachternaam = Value
        End Set
    End Property
    ''' <summary>
    ''' Date setters compare with the = operator, so a value with the same date and time counts as
    ''' unchanged.
    ''' </summary>
    Public Property prpKoperGeboorteDatum() As Date
        Get
            Return Vargeboortedatum
        End Get
        Set(ByVal Value As Date)
            If Vargeboortedatum = Value Then Exit Property
            Vargeboortedatum = Value
        End Set
    End Property
    Public Property prpKoperHuisnummer() As Integer
        Get
            Return Varhuisnummer
        End Get
        Set(ByVal Value As Integer)
            If Varhuisnummer = Value Then Exit Property
            Varhuisnummer = Value
        End Set
    End Property
    Public Property prpKoperHuisnummerToevoeging() As String
        Get
            Return Varhuisnummertoevoeging
        End Get
        Set(ByVal Value As String)
            If Varhuisnummertoevoeging = Value Then Exit Property
            Varhuisnummertoevoeging = Value
        End Set
    End Property
    Public Property prpKoperLandcode() As String
        Get
            Return Varlandcode
        End Get
        Set(ByVal Value As String)
            If Varlandcode = Value Then Exit Property
            Varlandcode = Value
        End Set
    End Property
    Public Property prpKoperLegitimatieDatum() As Date
        Get
            Return Varlegitimatiedatum
        End Get
        Set(ByVal Value As Date)
            If Varlegitimatiedatum = Value Then Exit Property
            Varlegitimatiedatum = Value
        End Set
    End Property
    Public Property prpKoperLegitimatieLandcode() As String
        Get
            Return Varlegitimatielandcode
        End Get
        Set(ByVal Value As String)
            If Varlegitimatielandcode = Value Then Exit Property
            Varlegitimatielandcode = Value
        End Set
    End Property
    Public Property prpKoperLegitimatienummer() As String
        Get
            Return Varlegitimatienummer
        End Get
        Set(ByVal Value As String)
            If Varlegitimatienummer = Value Then Exit Property
            Varlegitimatienummer = Value
        End Set
    End Property
    Public Property prpKoperLegitimatieplaats() As String
        Get
            Return Varlegitimatieplaats
        End Get
        Set(ByVal Value As String)
            If Varlegitimatieplaats = Value Then Exit Property
            Varlegitimatieplaats = Value
        End Set
    End Property
    Public Property prpKoperlegitimatiesoortcode() As String
        Get
            Return Varlegitimatiesoortcode
        End Get
        Set(ByVal Value As String)
            If Varlegitimatiesoortcode = Value Then Exit Property
            Varlegitimatiesoortcode = Value
        End Set
    End Property
    Public Property prpKoperpostcode() As String
        Get
            Return Varpostcode
        End Get
        Set(ByVal Value As String)
            If Varpostcode = Value Then Exit Property
            Varpostcode = Value
        End Set
    End Property
    Public Property prpKoperstraat() As String
        Get
            Return Varstraat
        End Get
        Set(ByVal Value As String)
            If Varstraat = Value Then Exit Property
            Varstraat = Value
        End Set
    End Property
    Public Property prpKopertussenvoegsels() As String
        Get
            Return Vartussenvoegsels
        End Get
        Set(ByVal Value As String)
            If Vartussenvoegsels = Value Then Exit Property
            Vartussenvoegsels = Value
        End Set
    End Property
    Public Property prpKopervoorletters() As String
        Get
            Return Varvoorletters
        End Get
        Set(ByVal Value As String)
            If Varvoorletters = Value Then Exit Property
            Varvoorletters = Value
        End Set
    End Property
    Public Property prpKopervoornaam() As String
        Get
            Return Varvoornaam
        End Get
        Set(ByVal Value As String)
            If Varvoornaam = Value Then Exit Property
            Varvoornaam = Value
        End Set
    End Property
    Public Property prpKoperwoonplaats() As String
        Get
            Return Varwoonplaats
        End Get
        Set(ByVal Value As String)
            If Varwoonplaats = Value Then Exit Property
            Varwoonplaats = Value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the other setters, this one and prpTellerEenheid assign without first comparing; the
    ''' result is the same either way.
    ''' </summary>
    Public Property prpGeenTeller() As Boolean
        Get
            Return varGeenTeller
        End Get
        Set(ByVal Value As Boolean)
            varGeenTeller = Value
        End Set
    End Property
    Public Property prpTellerEenheid() As enmTellerEenheid
        Get
            Return varTellerEenheid
        End Get
        Set(ByVal Value As enmTellerEenheid)
            varTellerEenheid = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the request from the stored fields, sends it, and then sets either PrpVweXmlError or
    ''' the stored reply parts. ByRef has no visible effect here because parVweAlgemeen is never
    ''' reassigned.
    ''' </summary>
    Public Sub mtdOrehMelden(ByRef parVweAlgemeen As clsVweXmlAlgemeen)

        ' The proxy is configured by mtdSetupVweConnectionProperties before VersturenV2 is called;
        ' calling it without that setup skips the service-specific connection settings.
        Dim varSignaleringWeb As New xmlMode_OREH
        Dim varIn As New cOREH_XMLInVersturenV2
        Dim varOut As cOREH_XMLOutVersturenV2
        ' True when the caller's easy-key code is non-empty; it selects which connection setup is
        ' applied to the proxy.
        Dim blnIsEasyKey As Boolean

        varOut = Nothing
        ' Clears any error from an earlier call so that PrpVweXmlError reflects only this call.
        Me.PrpVweXmlError = Nothing

        'Zet voor de WebMethod
        modOmniXmlUtilities.varVweAlgemeen = parVweAlgemeen

        With varIn
            ' Lets parVweAlgemeen fill the client part of the request, which later comes back in
            ' the reply's client block.
            parVweAlgemeen.mtdVweAlgemeenOreh(.client)

            'Vult op basis van de eigenschappen van pasVwe_xmlOreh de parameter objecten

            'Voor het voertuig
            .voertuig = New cVoertuigInputV2()

            With .voertuig
                .kenteken = Me.varKenteken
                .meldcode = Me.varMeldcode
                .duplicaatcode = Me.varDuplicaatcode
                .brutobpm = Me.varbrutobpm
                .gaiknr1 = Me.vargaiknr1
                .gaiknr2 = Me.vargaiknr2
                .inclusiefuitvoerkenteken = Me.varinclusiefuitvoerkenteken

                ' With no odometer, status code "X" and reading 0 are sent whatever
                ' prpKilometerstand holds. For example, a stored 120000 is ignored. When there is
                ' an odometer, the status code is not set here.
                If Me.prpGeenTeller Then
                    .statuscodetellerstand = "X"
                    .tellerstand = 0
                Else
                    .tellerstand = Me.varkilometerstand
                End If

                ' Only encKilometer gives "K"; every other enum value gives "M". The unit is sent
                ' even when prpGeenTeller is True.
                If Me.prpTellerEenheid = enmTellerEenheid.encKilometer Then
                    .afstandseenheidtellerstand = "K"
                Else
                    .afstandseenheidtellerstand = "M"
                End If

                .massaledig = Me.varmassaledig
                .merk = Me.varmerk
                .modeltype = Me.varmodeltype
            End With

            ' Each buyer field is copied directly. Empty strings, and dates left at their default,
            ' are sent unchanged.
            .koper = New cKoper
            'koper
            With .koper
                .achternaam = Varachternaam
                .geboortedatum = Vargeboortedatum
                .huisnummer = Varhuisnummer
                .huisnummertoevoeging = Varhuisnummertoevoeging
                .landcode = Varlandcode
                .legitimatiedatum = Varlegitimatiedatum
                .legitimatielandcode = Varlegitimatielandcode
                .legitimatienummer = Varlegitimatienummer
                .legitimatieplaats = Varlegitimatieplaats
                .legitimatiesoortcode = Varlegitimatiesoortcode
                .postcode = Varpostcode
                .straat = Varstraat
                .tussenvoegsels = Vartussenvoegsels
                .voorletters = Varvoorletters
                .voornaam = Varvoornaam
                .woonplaats = Varwoonplaats
            End With

            'Verstuurd het bericht
            blnIsEasyKey = Not String.IsNullOrEmpty(parVweAlgemeen.prpVweEasyKeyCode)
        End With

        'Zet de juiste brilariaVwe01 op basis van de Connection Type
        modOmniXmlUtilities.mtdSetupVweConnectionProperties(varSignaleringWeb, conServiceNameIntern, blnIsEasyKey)

        ' Only the service call itself is protected. Any exception it raises becomes a stored
        ' error rather than reaching the caller, and the checks after the Try then see varOut as
        ' Nothing.
        Try
            varOut = varSignaleringWeb.VersturenV2(varIn)

        Catch WexpErr As Exception

            If Not varOut Is Nothing Then
                If Not varOut.loginresult Is Nothing Then
                    Me.PrpVweXmlError = New clsVweXmlError(varOut.loginresult.code, varOut.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                Else
                    Me.PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                End If
            Else
                ' A code of -1 marks an error produced on this side; the exception message is kept
                ' as the error text.
                Me.PrpVweXmlError = New clsVweXmlError(-1, WexpErr.Message, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If
        Finally
        End Try

        'Controleert of er een vout is opgetreden
        If varOut Is Nothing Then
            ' Reached when the call returned Nothing without throwing, or after an exception. In
            ' the exception case the error stored in the Catch is kept and not overwritten.
            If Me.PrpVweXmlError Is Nothing Then
                Me.PrpVweXmlError = New clsVweXmlError(-1, _
                                                       "Missend aanroep resultaat", _
                                                       clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If
        ElseIf varOut.loginresult Is Nothing Then
            ' A reply without a login result cannot be judged a success, so it is treated as fatal
            ' with code -1.
            Me.PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
        ElseIf Not (varOut.loginresult.code = 0) Then
            ' Any non-zero login code is a failure, and the service's own code and message are
            ' passed on. For example, a code of 12 with its melding becomes a fatal error carrying
            ' 12.
            Me.PrpVweXmlError = New clsVweXmlError(varOut.loginresult.code, varOut.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
        Else

            ' Success path: only here are the reply parts stored for the prpAntw members.
            Me.PrpVweXmlError = Nothing

            ' The reply parts are kept as returned, without checks for Nothing, so the prpAntw
            ' properties depend on the service having filled each of them.
            Me.varAntwClient = varOut.client
            Me.varAntwLoginResult = varOut.loginresult
            Me.varAntwNieuwsBericht = varOut.nieuwsberichten
            Me.varAntwTransactieOutput = varOut.transactie
            Me.varAntwVoertuig = varOut.voertuig
            Me.varAntwkoper = varOut.koper
        End If

    End Sub
    '------------------------------
    ' OreHMelden Response
    '------------------------------
    Public ReadOnly Property prpAntwClient()
        Get
            ' Declared without As, so this returns Object. The result is a new clsAntwClient built
            ' on every read from the authentication user, the reference info and the session key
            ' of the stored client, which is Nothing until a call succeeds.
            Return New clsAntwClient(Me.varAntwClient.authenticatie.eindgebruiker.easykeycode, Me.varAntwClient.authenticatie.eindgebruiker.klantnummer, Me.varAntwClient.authenticatie.eindgebruiker.inlognaam, Me.varAntwClient.authenticatie.eindgebruiker.wachtwoord, Me.varAntwClient.referentie.info, Me.varAntwClient.sessie.sessionkey)
        End Get
    End Property
    Public ReadOnly Property prpAntwLoginResult() As clsAntwLoginResult
        Get
            ' Each read builds a new wrapper holding the login code and message of the last
            ' successful call; that code is always 0 here, because other codes are not stored.
            Return New clsAntwLoginResult(Me.varAntwLoginResult.code, Me.varAntwLoginResult.melding)
        End Get
    End Property
    ''' <summary>
    ''' Gives 0 both before any successful call and when the reply held no news array, so a loop
    ''' over 0 to Count - 1 runs no times in either case.
    ''' </summary>
    Public ReadOnly Property prpAntwNieuwsBerichtCount() As Integer
        Get
            If varAntwNieuwsBericht Is Nothing Then Return 0
            Return varAntwNieuwsBericht.Length
        End Get
    End Property
    ''' <summary>
    ''' The index is zero-based. With a count of 2, indices 0 and 1 give messages.
    ''' </summary>
    Public Function prpAntwNieuwsBericht(ByVal parIndex As Integer) As clsAntwNieuwsBericht
        Try
            Return New clsAntwNieuwsBericht(Me.varAntwNieuwsBericht(parIndex).kop, Me.varAntwNieuwsBericht(parIndex).bericht)
        Catch WexpErr As Exception
            ' An index outside the array, a missing array or a missing element all raise an
            ' exception that is caught here, so the caller gets Nothing instead of an error. For
            ' example, with a count of 2, index 2 returns Nothing.
            Return Nothing
        End Try
    End Function
    Public ReadOnly Property prpAntwTransactieOutput() As clsAntwTransactieOutputV2
        Get
            ' Each read copies the eight transaction fields from the stored reply into a new
            ' clsAntwTransactieOutputV2, so changes to the returned object do not reach the stored
            ' reply.
            Return New clsAntwTransactieOutputV2(Me.varAntwTransactieOutput.statuscode, _
                                                 Me.varAntwTransactieOutput.kortemelding, _
                                                 Me.varAntwTransactieOutput.extramelding, _
                                                 Me.varAntwTransactieOutput.referentieidhen, _
                                                 Me.varAntwTransactieOutput.isteruggemeldrdw, _
                                                 Me.varAntwTransactieOutput.datumtijdregistratierdw, _
                                                 Me.varAntwTransactieOutput.datumtijdeerstetoelating, _
                                                 Me.varAntwTransactieOutput.transactiecoderdw)
        End Get
    End Property

    Public ReadOnly Property prpAntwVoertuig() As clsVweAntwOrehVoertuig
        Get
            ' Built from the vehicle data as returned by the service, which includes values not
            ' sent in the request, such as chassisnummer and uitvoerkenteken, along with the
            ' odometer status, unit and reading.
            Return New clsVweAntwOrehVoertuig(Me.varAntwVoertuig.brutobpm, Me.varAntwVoertuig.chassisnummer, Me.varAntwVoertuig.duplicaatcode, Me.varAntwVoertuig.inclusiefuitvoerkenteken, Me.varAntwVoertuig.kenteken, Me.varAntwVoertuig.massaledig, Me.varAntwVoertuig.meldcode, Me.varAntwVoertuig.merk, Me.varAntwVoertuig.modeltype, Me.varAntwVoertuig.uitvoerkenteken, Me.varAntwVoertuig.statuscodetellerstand, Me.varAntwVoertuig.afstandseenheidtellerstand, Me.varAntwVoertuig.tellerstand)
        End Get
    End Property
    Public ReadOnly Property prpAntwKoper() As clsVweAntwOrehKoper
        Get
            ' Copies the buyer as the service returned it, field for field in the same order as
            ' the request, into a new clsVweAntwOrehKoper on each read.
            Return New clsVweAntwOrehKoper(Me.varAntwkoper.achternaam, Me.varAntwkoper.geboortedatum, Me.varAntwkoper.huisnummer, Me.varAntwkoper.huisnummertoevoeging, Me.varAntwkoper.landcode, Me.varAntwkoper.legitimatiedatum, Me.varAntwkoper.legitimatielandcode, Me.varAntwkoper.legitimatienummer, Me.varAntwkoper.legitimatieplaats, Me.varAntwkoper.legitimatiesoortcode, Me.varAntwkoper.postcode, Me.varAntwkoper.straat, Me.varAntwkoper.tussenvoegsels, Me.varAntwkoper.voorletters, Me.varAntwkoper.voornaam, Me.varAntwkoper.woonplaats)
        End Get
    End Property

End Class
