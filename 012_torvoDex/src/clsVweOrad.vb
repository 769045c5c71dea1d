''' <summary>
''' Builds one request for the wsORAD service from the vehicle and odometer values set through the
''' properties and sends it. The client block of the request is filled by the clsVweXmlAlgemeen
''' passed to mtdOradMelden. The parts of a successful answer are kept for later reading. Callers
''' set the properties, call mtdOradMelden, then check PrpVweXmlError, which is Nothing only after a
''' call whose login result code is 0. The prpAntw members wrap the stored answer parts in new
''' objects on each read, so they work only after such a successful call.
''' </summary>
<ComClass(clsVweOrad.ClassId, clsVweOrad.InterfaceId, clsVweOrad.EventsId)> Public Class clsVweOrad

#Region "COM GUIDs"
    Public Const ClassId As String = "E1C6475A-F3DB-4743-96F5-9C7C6B94C92A"
    Public Const InterfaceId As String = "9AB2641F-A7BE-416F-823E-48F7E5DDF5AB"
    Public Const EventsId As String = "4D34DAA9-8485-419E-A106-F1A62A292B47"
#End Region

    ''' <summary>
    ''' Internal service name handed to mtdSetupVweConnectionProperties together with the proxy when
    ''' mtdOradMelden sets up the connection.
    ''' </summary>
    Public Const conServiceNameIntern As String = "VweOrad"

    ''' <summary>
    ''' Outcome of the last mtdOradMelden call: reset to Nothing before each send, and left Nothing
    ''' only when the service answered with login code 0.
    ''' </summary>
    Private varVweXmlError As clsVweXmlError

    Private varKenteken As String = ""
    Private varChassisnummer As String = ""
    Private varMeldcode As String = ""
    Private varDuplicaatcode As String = ""

    ''' <summary>
    ''' Picks the unit letter sent with the reading: encKilometer gives "K" and any other value
    ''' gives "M". It is not used when varGeenTeller is True.
    ''' </summary>
    Private varTellerEenheid As enmTellerEenheid

    Private varKilometerStand As Integer

    ''' <summary>
    ''' When True, the request reports status "X" with reading 0, and neither the unit nor
    ''' varKilometerStand is sent.
    ''' </summary>
    Private varGeenTeller As Boolean

    ''' <summary>
    ''' Parts of the last successful answer, copied only when the login code is 0. A failed call
    ''' leaves the previous values in place, so PrpVweXmlError must be checked before these are
    ''' read.
    ''' </summary>
    Private varAntwLoginResult As nl.vwe.diensten.orad.cLoginResult
    Private varAntwNieuwsBericht() As nl.vwe.diensten.orad.CNieuwsBericht
    Private varAntwClient As nl.vwe.diensten.orad.cClient
    Private varAntwTransactieOutput As nl.vwe.diensten.orad.cTransactieOutput
    Private varAntwVoertuig As nl.vwe.diensten.orad.cVoertuigInputV2

#Region "Properties"

    Public Property PrpVweXmlError() As clsVweXmlError
        Get
            Return varVweXmlError
        End Get
        Set(ByVal Value As clsVweXmlError)
            ' Only assigning the very same instance is skipped, since the comparison is by
            ' reference. A distinct error object always replaces the stored one.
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
            ' "" therefore exits early, and the field stays "".
            If varKenteken = Value Then Exit Property
            varKenteken = Value
        End Set
    End Property

    Public Property prpChassisnummer() As String
        Get
            Return varChassisnummer
        End Get
        Set(ByVal Value As String)
            If varChassisnummer = Value Then Exit Property
            varChassisnummer = Value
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

    Public Property prpTellerEenheid() As enmTellerEenheid
        Get
            Return varTellerEenheid
        End Get
        Set(ByVal Value As enmTellerEenheid)
            varTellerEenheid = Value
        End Set
    End Property

    Public Property prpKilometerStand() As Integer
        Get
            Return varKilometerStand
        End Get
        Set(ByVal Value As Integer)
            varKilometerStand = Value
        End Set
    End Property

    Public Property prpGeenTeller() As Boolean
        Get
            Return varGeenTeller
        End Get
        Set(ByVal Value As Boolean)
            varGeenTeller = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Fills the client block through parVweAlgemeen, copies the vehicle fields, configures the
    ''' proxy, calls VersturenV2, then maps the outcome to PrpVweXmlError. Every failure path exits
    ''' with a fatal-category error and leaves the stored answer fields untouched.
    ''' </summary>
    Public Sub mtdOradMelden(ByRef parVweAlgemeen As clsVweXmlAlgemeen)

        Dim objWsORAD As New nl.vwe.diensten.orad.wsORAD
        Dim objCIn As New nl.vwe.diensten.orad.cORAD_XMLInVersturenV2
        Dim objACOut As nl.vwe.diensten.orad.cORAD_XMLOutVersturenV2 = Nothing

        ' Keeps a reference to the shared settings object on the instance before the request is
        ' built.
        varVweAlgemeen = parVweAlgemeen

        With objCIn

            ' The client part of the request is filled by parVweAlgemeen rather than here, so its
            ' state decides what the service receives in that block.
            Call parVweAlgemeen.mtdVweAlgemeenOrad(objCIn.client)

            .voertuig = New nl.vwe.diensten.orad.cVoertuigInputV2

            With .voertuig
                .kenteken = varKenteken
                .chassisnummer = varChassisnummer
                .meldcode = varMeldcode
                .duplicaatcode = varDuplicaatcode

                ' Example: prpGeenTeller True sends statuscodetellerstand "X" and tellerstand 0
                ' whatever prpKilometerStand holds. afstandseenheidtellerstand is not assigned on
                ' this path.
                If prpGeenTeller Then
                    .statuscodetellerstand = "X"
                    .tellerstand = 0
                Else
                    .statuscodetellerstand = ""

                    ' Example: encKilometer with a reading of 12000 sends "K" and 12000. Any other
                    ' enum value sends "M" with the same number, with no conversion.
                    If prpTellerEenheid = enmTellerEenheid.encKilometer Then
                        .afstandseenheidtellerstand = "K"
                    Else
                        .afstandseenheidtellerstand = "M"
                    End If

                    .tellerstand = prpKilometerStand
                End If
            End With

        End With


        ' The flag records whether parVweAlgemeen holds an EasyKey code that is neither Nothing
        ' nor empty. It is passed to the connection setup along with the proxy and the internal
        ' service name.
        Dim blnIsEasyKey As Boolean = Not String.IsNullOrEmpty(parVweAlgemeen.prpVweEasyKeyCode)

        mtdSetupVweConnectionProperties(objWsORAD, conServiceNameIntern, blnIsEasyKey)

        ' Cleared first so that an error left from an earlier call is not read as the result of
        ' this one.
        PrpVweXmlError = Nothing
        Try
            objACOut = objWsORAD.VersturenV2(objCIn)

        Catch ex As Exception

            If objACOut IsNot Nothing Then

                If objACOut.loginresult IsNot Nothing Then
                    PrpVweXmlError = New clsVweXmlError(objACOut.loginresult.code, objACOut.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                Else
                    PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                End If

            Else
                ' An exception from the call becomes a fatal error with code -1 and the
                ' exception's own message.
                PrpVweXmlError = New clsVweXmlError(-1, ex.Message, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If

        End Try

        If objACOut Is Nothing Then
            ' The Nothing check keeps the exception message set in the Catch. Only an answer that
            ' is missing without an exception gets the generic text.
            If PrpVweXmlError Is Nothing Then PrpVweXmlError = New clsVweXmlError(-1, "Missend aanroep resultaat", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            Exit Sub
        End If

        ' A response without a login result cannot be judged, so it is reported as unrecognised
        ' and fatal.
        If objACOut.loginresult Is Nothing Then
            PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            Exit Sub
        End If
        ' Any non-zero login code is passed on with the service's own code and message. Only 0
        ' counts as success.
        If objACOut.loginresult.code <> 0 Then
            With objACOut
                PrpVweXmlError = New clsVweXmlError(.loginresult.code, .loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                Exit Sub
            End With
        End If

        ' From here on, PrpVweXmlError being Nothing is what tells the caller that the stored
        ' answer parts come from this call.
        Me.PrpVweXmlError = Nothing

        ' References to the response parts are kept as they are. The prpAntw members build their
        ' wrapper objects from them on each read.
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
    ''' Builds a new clsAntwClient on each read from the stored client's end-user login details,
    ''' reference info and session key, typed as Object. This throws when no successful call has
    ''' stored a client, or when authenticatie, eindgebruiker, referentie or sessie is Nothing.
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
            ' The wrapped code is always 0 here, because a login result is stored only on success.
            ' Before any successful call the access throws.
            Return New clsAntwLoginResult(Me.varAntwLoginResult.code, Me.varAntwLoginResult.melding)
        End Get
    End Property

#End Region

#Region "NieuwsBericht"

    Public ReadOnly Property prpAntwNieuwsBerichtCount() As Integer
        Get
            ' No stored array, because there has been no successful call yet or the answer had no
            ' news list, counts as zero messages.
            If Me.varAntwNieuwsBericht Is Nothing Then Return 0
            Return Me.varAntwNieuwsBericht.Length
        End Get
    End Property

    ''' <summary>
    ''' Returns the news message at zero-based parIndex as a new clsAntwNieuwsBericht, or Nothing
    ''' when reading fails for any reason: an index out of range, no stored array, or a Nothing
    ''' element. Example: with a Count of 2, indexes 0 and 1 give objects and index 2 gives Nothing.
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

    Public ReadOnly Property prpAntwTransactieOutput() As clsAntwTransactieOutputV1
        Get
            ' Copies nine fields of the stored transaction output into a new
            ' clsAntwTransactieOutputV1, in the order the constructor takes them. A successful
            ' call is needed first.
            Return New clsAntwTransactieOutputV1(Me.varAntwTransactieOutput.statuscode, _
                                                 Me.varAntwTransactieOutput.kortemelding, _
                                                 Me.varAntwTransactieOutput.extramelding, _
                                                 Me.varAntwTransactieOutput.referentieidhen, _
                                                 Me.varAntwTransactieOutput.isteruggemeldrdw, _
                                                 Me.varAntwTransactieOutput.datumtijdregistratierdw, _
                                                 Me.varAntwTransactieOutput.datumtijdeerstetoelating, _
                                                 Me.varAntwTransactieOutput.transactiecoderdw, _
                                                 Me.varAntwTransactieOutput.wachttijd)
        End Get
    End Property

#End Region

#Region "Voertuig"

    Public ReadOnly Property prpAntwVoertuig() As clsVweAntwVoertuig
        Get
            ' Built from the vehicle block in the answer, not from the input properties. The
            ' arguments are positional, so their order must match the clsVweAntwVoertuig
            ' constructor.
            Return New clsVweAntwVoertuig(Me.varAntwVoertuig.chassisnummer, _
                                          Me.varAntwVoertuig.duplicaatcode, _
                                          Me.varAntwVoertuig.kenteken, _
                                          Me.varAntwVoertuig.meldcode, _
                                          Me.varAntwVoertuig.afstandseenheidtellerstand, _
                                          Me.varAntwVoertuig.tellerstand, _
                                          Me.varAntwVoertuig.statuscodetellerstand)
        End Get
    End Property

#End Region

#End Region

End Class
