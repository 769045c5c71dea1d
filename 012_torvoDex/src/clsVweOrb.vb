''' <summary>
''' Sends one report to the wsORB service. The vehicle, odometer and extra fields set through the
''' properties go into a cORB_XMLInVersturenV2 request, whose client block is filled by the
''' clsVweXmlAlgemeen passed to mtdOrbMelden. Callers set the properties, call mtdOrbMelden, and
''' then check PrpVweXmlError, which ends as Nothing only when the answer's login code is 0. Only
''' then are the answer parts stored, and the prpAntw members wrap them in new objects on every
''' read. Before the first successful call, reading those members throws.
''' </summary>
<ComClass(clsVweOrb.ClassId, clsVweOrb.InterfaceId, clsVweOrb.EventsId)> Public Class clsVweOrb

#Region "COM GUIDs"
    Public Const ClassId As String = "0B0CC9DA-02D4-435E-9EB8-D62A29614A8E"
    Public Const InterfaceId As String = "E219ACBE-3F48-406A-AB7E-BEFB49B61AC7"
    Public Const EventsId As String = "D59BD73B-5C9F-4610-BA21-7317C2DDCDD9"
#End Region

    ''' <summary>
    ''' Internal service name passed with the proxy to mtdSetupVweConnectionProperties in
    ''' mtdOrbMelden.
    ''' </summary>
    Public Const conServiceNameIntern As String = "VweOrb"

    ''' <summary>
    ''' Result of the last mtdOrbMelden call. It is Nothing only after a successful answer and holds
    ''' a fatal-category error otherwise.
    ''' </summary>
    Private varVweXmlError As clsVweXmlError

    Private varBlokkerenbijwokstatus As Boolean
    Private varDuplicaatcode As String = ""
    Private varKenmerkvrijwaring As String = ""
    Private varKenteken As String = ""
    Private varKilometerstand As Integer
    Private varMeldcode As String = ""
    Private varNapepasaanvragen As Boolean
    Private varRdwverkopernummer As String = ""
    ''' <summary>
    ''' When True, the odometer is reported as status "X" with reading 0, and varTellerEenheid and
    ''' varKilometerstand are not sent.
    ''' </summary>
    Private varGeenTeller As Boolean
    ''' <summary>
    ''' encKilometer maps to the unit letter "K" in the request, and every other value maps to "M".
    ''' </summary>
    Private varTellerEenheid As enmTellerEenheid
    ''' <summary>
    ''' Unlike the other string fields this has no initializer, so it starts as Nothing and is sent
    ''' that way if never set.
    ''' </summary>
    Private varControleLetter As String

    ''' <summary>
    ''' Answer parts kept from the last call with login code 0. A failed call does not clear them,
    ''' so a caller reading them must first confirm that PrpVweXmlError is Nothing.
    ''' </summary>
    Private varAntwLoginResult As nl.vwe.diensten.orb.cLoginResult
    Private varAntwNieuwsBericht() As nl.vwe.diensten.orb.CNieuwsBericht
    Private varAntwClient As nl.vwe.diensten.orb.cClient
    Private varAntwTransactieOutput As nl.vwe.diensten.orb.cTransactieOutput
    Private varAntwVoertuig As nl.vwe.diensten.orb.cVoertuigInputV2

#Region "Properties"

    Public Property PrpVweXmlError() As clsVweXmlError
        Get
            Return varVweXmlError
        End Get
        Set(ByVal Value As clsVweXmlError)
            ' Comparison is by reference, so only the identical instance is skipped.
            If varVweXmlError Is Value Then Exit Property
            varVweXmlError = Value
        End Set
    End Property

    Public Property prpKenteken() As String
        Get
            Return varKenteken
        End Get
        Set(ByVal Value As String)
            ' VB string "=" treats Nothing and "" as equal. Setting Nothing while the field holds
            ' "" is skipped, and the field stays "".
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

    Public Property prpBlokkerenbijwokstatus() As Boolean
        Get
            Return varBlokkerenbijwokstatus
        End Get
        Set(ByVal Value As Boolean)
            If varBlokkerenbijwokstatus = Value Then Exit Property
            varBlokkerenbijwokstatus = Value
        End Set
    End Property

    Public Property prpKenmerkvrijwaring() As String
        Get
            Return varKenmerkvrijwaring
        End Get
        Set(ByVal Value As String)
            If varKenmerkvrijwaring = Value Then Exit Property
            varKenmerkvrijwaring = Value
        End Set
    End Property

    Public Property prpKilometerstand() As Integer
        Get
            Return varKilometerstand
        End Get
        Set(ByVal Value As Integer)
            ' For an Integer the early exit only skips storing a value that is already there. The
            ' outcome equals a plain assignment.
            If varKilometerstand = Value Then Exit Property
            varKilometerstand = Value
        End Set
    End Property

    Public Property prpNapepasaanvragen() As Boolean
        Get
            Return varNapepasaanvragen
        End Get
        Set(ByVal Value As Boolean)
            If varNapepasaanvragen = Value Then Exit Property
            varNapepasaanvragen = Value
        End Set
    End Property

    Public Property prpRdwverkopernummer() As String
        Get
            Return varRdwverkopernummer
        End Get
        Set(ByVal Value As String)
            If varRdwverkopernummer = Value Then Exit Property
            varRdwverkopernummer = Value
        End Set
    End Property

    Public Property prpGeenTeller() As Boolean
        Get
            Return varGeenTeller
        End Get
        Set(ByVal Value As Boolean)
            ' Read by mtdOrbMelden to choose between the no-counter path and the reading-with-unit
            ' path.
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

    Public Property prpControleLetter() As String
        Get
            Return varControleLetter
        End Get
        Set(ByVal Value As String)
            ' Stored as given with no equality check, and copied straight into the request's
            ' controleletter.
            varControleLetter = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Fills the client block through parVweAlgemeen, copies the vehicle fields into a new
    ''' cVoertuigInputV2, configures the proxy, and calls VersturenV2. The outcome is then reduced
    ''' to PrpVweXmlError, and the answer parts are stored only when the login code is 0. Every
    ''' failure path exits early with a fatal error, and the fields from an earlier success stay in
    ''' place.
    ''' </summary>
    Public Sub mtdOrbMelden(ByRef parVweAlgemeen As clsVweXmlAlgemeen)

        Dim objWsORB As New nl.vwe.diensten.orb.wsORB
        Dim objCIn As New nl.vwe.diensten.orb.cORB_XMLInVersturenV2
        Dim objACOut As nl.vwe.diensten.orb.cORB_XMLOutVersturenV2 = Nothing

        ' Keeps a reference to the shared settings object on the instance before the request is
        ' built.
        varVweAlgemeen = parVweAlgemeen

        With objCIn

            ' The request's client block is filled by parVweAlgemeen, so this class sends whatever
            ' that object provides there.
            Call parVweAlgemeen.mtdVweAlgemeenOrb(objCIn.client)

            .voertuig = New nl.vwe.diensten.orb.cVoertuigInputV2

            With .voertuig
                .kenteken = varKenteken
                .meldcode = varMeldcode
                .duplicaatcode = varDuplicaatcode
                ' The Boolean and the text fields go in unchanged. No validation or trimming
                ' happens on this side.
                .blokkerenbijwokstatus = varBlokkerenbijwokstatus
                .kenmerkvrijwaring = varKenmerkvrijwaring
                .controleletter = prpControleLetter
                .rdwverkopernummer = varRdwverkopernummer

                ' Example: prpGeenTeller True with prpKilometerstand 50000 still sends tellerstand
                ' 0 and status "X", and leaves afstandseenheidtellerstand unassigned.
                If prpGeenTeller Then
                    .statuscodetellerstand = "X"
                    .tellerstand = 0
                Else
                    .statuscodetellerstand = ""

                    ' Example: prpTellerEenheid other than encKilometer with a reading of 30000
                    ' sends "M" and 30000. The number is never converted between units.
                    If prpTellerEenheid = enmTellerEenheid.encKilometer Then
                        .afstandseenheidtellerstand = "K"
                    Else
                        .afstandseenheidtellerstand = "M"
                    End If

                    .tellerstand = prpKilometerstand
                End If

                .rdwverkopernummer = varRdwverkopernummer

            End With

        End With

        ' True only when the EasyKey code is neither Nothing nor empty. The flag is passed to the
        ' connection setup together with the proxy and the internal service name.
        Dim blnIsEasyKey As Boolean = Not String.IsNullOrEmpty(parVweAlgemeen.prpVweEasyKeyCode)

        mtdSetupVweConnectionProperties(objWsORB, conServiceNameIntern, blnIsEasyKey)

        ' Cleared before sending so that an error from a previous call cannot survive into this
        ' one.
        PrpVweXmlError = Nothing
        Try
            objACOut = objWsORB.VersturenV2(objCIn)

        Catch ex As Exception

            If objACOut IsNot Nothing Then

                If objACOut.loginresult IsNot Nothing Then
                    PrpVweXmlError = New clsVweXmlError(objACOut.loginresult.code, objACOut.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                Else
                    PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                End If

            Else
                ' A thrown exception is turned into a fatal error with code -1 carrying the
                ' exception's message.
                PrpVweXmlError = New clsVweXmlError(-1, ex.Message, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If

        End Try

        If objACOut Is Nothing Then
            ' The error is set only when none exists, so the exception message from the Catch is
            ' kept. An answer that is absent without any exception gets the generic text.
            If PrpVweXmlError Is Nothing Then PrpVweXmlError = New clsVweXmlError(-1, "Missend aanroep resultaat", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            Exit Sub
        End If

        ' Without a login result the answer cannot be judged, so it is rejected as unrecognised.
        If objACOut.loginresult Is Nothing Then
            PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            Exit Sub
        End If
        ' Any non-zero login code is reported with the service's own code and message. Zero is the
        ' only success value.
        If objACOut.loginresult.code <> 0 Then
            With objACOut
                PrpVweXmlError = New clsVweXmlError(.loginresult.code, .loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                Exit Sub
            End With
        End If

        ' Reaching this point means success, and PrpVweXmlError being Nothing is how the caller
        ' sees it.
        Me.PrpVweXmlError = Nothing

        ' The response objects are kept by reference. Wrappers are built from them only when the
        ' prpAntw members are read.
        With objACOut
            varAntwClient = .client
            varAntwLoginResult = .loginresult
            varAntwNieuwsBericht = .nieuwsberichten
            varAntwTransactieOutput = .transactie
            varAntwVoertuig = .voertuig

        End With

    End Sub


#Region "Antwoordobjecten"

#Region "Client"

    ''' <summary>
    ''' Returns a new clsAntwClient on every read, typed as Object, from the answer's end-user
    ''' details, reference info and session key. It throws when no client was stored or when any
    ''' nested block on that path is Nothing.
    ''' </summary>
    Public ReadOnly Property prpAntwClient() As Object
        Get
            Return New clsAntwClient(Me.varAntwClient.authenticatie.eindgebruiker.easykeycode, _
                                     Me.varAntwClient.authenticatie.eindgebruiker.klantnummer, _
                                     Me.varAntwClient.authenticatie.eindgebruiker.inlognaam, _
                                     Me.varAntwClient.authenticatie.eindgebruiker.wachtwoord, _
                                     Me.varAntwClient.referentie.info, _
                                     Me.varAntwClient.sessie.sessionkey)
        End Get
    End Property

#End Region

#Region "LoginResult"

    Public ReadOnly Property prpAntwLoginResult() As clsAntwLoginResult
        Get
            ' The code passed on is always 0, since a login result is stored only on success.
            Return New clsAntwLoginResult(Me.varAntwLoginResult.code, Me.varAntwLoginResult.melding)
        End Get
    End Property

#End Region

#Region "NieuwsBericht"

    Public ReadOnly Property prpAntwNieuwsBerichtCount() As Integer
        Get
            ' A missing array counts as zero messages, so a loop from 0 to Count - 1 runs no
            ' times.
            If Me.varAntwNieuwsBericht Is Nothing Then Return 0
            Return Me.varAntwNieuwsBericht.Length
        End Get
    End Property

    ''' <summary>
    ''' Returns the message at zero-based parIndex, or Nothing for any failure, such as a negative
    ''' index, an index at or past Count, no stored array, or a Nothing element. Example: with a
    ''' Count of 3, index 3 returns Nothing instead of throwing.
    ''' </summary>
    Public Function prpAntwNieuwsBericht(ByVal parIndex As Integer) As clsAntwNieuwsBericht
        Dim obj As clsAntwNieuwsBericht

        Try
            obj = New clsAntwNieuwsBericht(varAntwNieuwsBericht(parIndex).kop, varAntwNieuwsBericht(parIndex).bericht)

        Catch ex As Exception

            obj = Nothing

        End Try
        Return obj
    End Function

#End Region

#Region "TransactieOutput"

    Public ReadOnly Property prpAntwTransactieOutput() As clsAntwTransactieOutputBase
        Get
            ' Passes seven fields of the stored transaction output, in the constructor's
            ' positional order, to a new clsAntwTransactieOutputBase.
            Return New clsAntwTransactieOutputBase(Me.varAntwTransactieOutput.statuscode, _
                                                   Me.varAntwTransactieOutput.kortemelding, _
                                                   Me.varAntwTransactieOutput.extramelding, _
                                                   Me.varAntwTransactieOutput.referentieidhen, _
                                                   Me.varAntwTransactieOutput.isteruggemeldrdw, _
                                                   Me.varAntwTransactieOutput.datumtijdregistratierdw, _
                                                   Me.varAntwTransactieOutput.transactiecoderdw)
        End Get
    End Property

#End Region

#Region "Voertuig"

    Public ReadOnly Property prpAntwVoertuig() As clsVweOrbAntwVoertuig
        Get
            ' Built from the vehicle block echoed in the answer, not from this instance's
            ' properties. The ten arguments are positional and must stay in the
            ' clsVweOrbAntwVoertuig constructor order.
            Return New clsVweOrbAntwVoertuig(Me.varAntwVoertuig.blokkerenbijwokstatus, _
                                             Me.varAntwVoertuig.duplicaatcode, _
                                             Me.varAntwVoertuig.kenmerkvrijwaring, _
                                             Me.varAntwVoertuig.kenteken, _
                                             Me.varAntwVoertuig.statuscodetellerstand, _
                                             Me.varAntwVoertuig.tellerstand, _
                                             Me.varAntwVoertuig.afstandseenheidtellerstand, _
                                             Me.varAntwVoertuig.meldcode, _
                                             Me.varAntwVoertuig.rdwverkopernummer, _
                                             Me.varAntwVoertuig.controleletter)
        End Get
    End Property

#End Region

#End Region

End Class
