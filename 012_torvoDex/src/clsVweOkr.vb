''' <summary>
''' Registers a vehicle meter reading with the wsOKR web service and is exposed to COM. Callers set
''' the input properties and then call mtdOkrMelden with a clsVweXmlAlgemeen object, which fills the
''' request's client section and decides how the connection is set up. The method converts the enum
''' inputs to the service's letter codes and sends the request. It leaves the outcome in
''' PrpVweXmlError, which is Nothing only on success, and only then refreshes the answer fields that
''' the prpAntw* members expose.
''' </summary>
<ComClass(clsVweOkr.ClassId, clsVweOkr.InterfaceId, clsVweOkr.EventsId)> _
Public Class clsVweOkr

#Region "COM GUIDs"
    ''' <summary>
    ''' These identifiers register the class, its interface and its events with COM, so COM clients
    ''' that are already registered depend on them staying the same.
    ''' </summary>
    Public Const ClassId As String = "236BAC9F-736A-4C08-BD69-C048107C72D1"
    Public Const InterfaceId As String = "7C499821-D34E-43AF-AF07-998516D452AD"
    Public Const EventsId As String = "98EFA73A-3683-458E-A8E5-D915C4107DF8"
#End Region

    ''' <summary>
    ''' Passed as the service name when mtdOkrMelden configures the connection.
    ''' </summary>
    Public Const conServiceNameIntern As String = "VweOkr"

    ''' <summary>
    ''' Holds the error from the last mtdOkrMelden call, and is cleared before each call is sent.
    ''' </summary>
    Private varVweXmlError As clsVweXmlError

    ' Parameters
    Private varBlokkerenbijwokstatus As Boolean
    Private varDuplicaatcode As String = ""
    Private varKenmerkvrijwaring As String = ""
    Private varKenteken As String = ""
    Private varKilometerstand As Integer

    Private varMeldcode As String = ""
    Private varNapepasaanvragen As Boolean
    Private varRdwverkopernummer As String = ""
    ''' <summary>
    ''' Unit and source are sent as letter codes by mtdOkrMelden, so any value other than
    ''' encKilometer or enmROB ends up as the alternative code.
    ''' </summary>
    Private varTellerEenheid As enmTellerEenheid
    Private varBronCode As enmBronCode

    ''' <summary>
    ''' The answer fields are overwritten only by a successful call, so after a failure they still
    ''' hold the values of the previous success.
    ''' </summary>
    Private varAntwKenteken As String
    Private varAntwAfstandseenheidtellerstand As enmTellerEenheid
    Private varAntwKilometerStand As Integer
    Private varAntwBroncodetellerstand As enmBronCode
    Private varAntwGeenTeller As Boolean
    ''' <summary>
    ''' When True, the request sends a status of "x" and a reading of 0, and prpKilometerStand is
    ''' ignored.
    ''' </summary>
    Private varGeenTeller As Boolean

    ''' <summary>
    ''' Raw service objects from the last success, which the wrapper properties at the end of the
    ''' class convert on every read.
    ''' </summary>
    Private varAntwLoginResult As nl.vwe.xmlmode_easyOkr.cLoginResult
    Private varAntwNieuwsBericht() As nl.vwe.xmlmode_easyOkr.CNieuwsBericht
    Private varAntwClient As nl.vwe.xmlmode_easyOkr.cClient
    Private varAntwTransactieOutput As nl.vwe.xmlmode_easyOkr.RegistratieTellerstandTransactieData


    Public Property PrpVweXmlError() As clsVweXmlError
        Get
            Return varVweXmlError
        End Get
        Set(ByVal value As clsVweXmlError)
            If varVweXmlError = value Then Exit Property
            varVweXmlError = value
        End Set
    End Property

    Public Property prpKenteken() As String
        Get
            Return varKenteken
        End Get
        Set(ByVal value As String)
            If varKenteken = value Then Exit Property
            varKenteken = value
        End Set
    End Property

    Public Property prpKilometerStand() As Integer
        Get
            Return varKilometerstand
        End Get
        Set(ByVal value As Integer)
            If varKilometerstand = value Then Exit Property
            varKilometerstand = value
        End Set
    End Property

    Public Property prpTellerEenheid() As enmTellerEenheid
        Get
            Return varTellerEenheid
        End Get
        Set(ByVal value As enmTellerEenheid)
            varTellerEenheid = value
        End Set
    End Property

    Public Property prpBronCode() As enmBronCode
        Get
            Return varBronCode
        End Get
        Set(ByVal value As enmBronCode)
            varBronCode = value
        End Set
    End Property

    Public Property prpAntwKenteken() As String
        Get
            Return varAntwKenteken
        End Get
        Set(ByVal value As String)
            varAntwKenteken = value
        End Set
    End Property

    Public Property prpAntwAfstandseenheidtellerstand() As enmTellerEenheid
        Get
            Return varAntwAfstandseenheidtellerstand
        End Get
        Set(ByVal value As enmTellerEenheid)
            varAntwAfstandseenheidtellerstand = value
        End Set
    End Property

    Public Property prpAntwKilometerStand() As Integer
        Get
            Return varAntwKilometerStand
        End Get
        Set(ByVal value As Integer)
            varAntwKilometerStand = value
        End Set
    End Property

    Public Property prpAntwBroncodetellerstand() As enmBronCode
        Get
            Return varAntwBroncodetellerstand
        End Get
        Set(ByVal value As enmBronCode)
            varAntwBroncodetellerstand = value
        End Set
    End Property

    Public Property prpAntwGeenTeller() As Boolean
        Get
            Return varAntwGeenTeller
        End Get
        Set(ByVal value As Boolean)
            varAntwGeenTeller = value
        End Set
    End Property

    Public Property prpGeenTeller() As Boolean
        Get
            Return varGeenTeller
        End Get
        Set(ByVal value As Boolean)
            varGeenTeller = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the request from the input properties, calls RegistrerenTellerstand, and then either
    ''' records an error or copies the response into the answer fields.
    ''' </summary>
    Public Sub mtdOkrMelden(ByRef parVweAlgemeen As clsVweXmlAlgemeen)
        Dim lvarWS As New nl.vwe.xmlmode_easyOkr.wsOKR
        Dim lvarReq As New nl.vwe.xmlmode_easyOkr.RegistrerenTellerstandRequest
        Dim lvarResp As nl.vwe.xmlmode_easyOkr.RegistrerenTellerstandResponse = Nothing

        varVweAlgemeen = parVweAlgemeen
        With lvarReq
            ' Lets the general settings object fill the client part of the request.
            parVweAlgemeen.mtdVweAlgemeenOkr(.client)

            .tellerstanddata = New nl.vwe.xmlmode_easyOkr.RegistrerenTellerstandData
            With .tellerstanddata
                .kenteken = varKenteken
                ' Example: with prpGeenTeller True and prpKilometerStand 12345, the request
                ' carries a reading of 0 and the status "x".
                If prpGeenTeller = True Then
                    .statuscodetellerstand = "x"
                    .tellerstand = 0
                Else
                    .tellerstand = prpKilometerStand
                End If
                ' Only encKilometer maps to "K", and every other unit is sent as "M".
                If prpTellerEenheid = enmTellerEenheid.encKilometer Then
                    .afstandseenheidtellerstand = "K"
                Else
                    .afstandseenheidtellerstand = "M"
                End If
                ' Only enmROB maps to "ROB", and every other source is sent as "SCH".
                If prpBronCode = enmBronCode.enmROB Then
                    .broncodetellerstand = "ROB"
                Else
                    .broncodetellerstand = "SCH"
                End If
            End With
        End With

        ' The easy-key mode counts as active whenever prpVweEasyKeyCode is neither Nothing nor
        ' empty, and that flag shapes the connection setup.
        Dim lvarIsEasyKey As Boolean = Not String.IsNullOrEmpty(parVweAlgemeen.prpVweEasyKeyCode)
        mtdSetupVweConnectionProperties(lvarWS, conServiceNameIntern, lvarIsEasyKey)
        ' Clears any earlier error so that one cannot outlive a successful call.
        PrpVweXmlError = Nothing
        Try
            lvarResp = lvarWS.RegistrerenTellerstand(lvarReq)

        Catch ex As Exception
            ' lvarResp is assigned only when the call returns, so an exception thrown by the call
            ' leaves it Nothing and the error carries ex.Message.
            If Not lvarResp Is Nothing Then
                If Not lvarResp.loginresult Is Nothing Then
                    PrpVweXmlError = New clsVweXmlError(lvarResp.loginresult.code,
                                        lvarResp.loginresult.melding,
                                        clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                Else
                    PrpVweXmlError = New clsVweXmlError(-1,
                                        "De vorm van het resultaat wordt niet herkend.",
                                        clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                End If
            Else
                PrpVweXmlError = New clsVweXmlError(-1,
                                                    ex.Message,
                                                    clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If

        Finally
            ' niets te doen te sluiten

        End Try

        ' The catch may already have stored an error with the exception text, so a generic message
        ' is only added when none is present.
        If lvarResp Is Nothing Then
            If PrpVweXmlError Is Nothing Then
                PrpVweXmlError = New clsVweXmlError(-1, "Missend aanroep resultaat",
                                                    clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If
        ElseIf lvarResp.loginresult Is Nothing Then
            PrpVweXmlError = New clsVweXmlError(-1,
                                                "De vorm van het resultaat wordt niet herkend.",
                                                clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
        ElseIf lvarResp.loginresult.code <> 0 Then
            PrpVweXmlError = New clsVweXmlError(lvarResp.loginresult.code,
                                                lvarResp.loginresult.melding,
                                                clsVweXmlError.enmErrorCatagorys.encErrCatFatal)

        Else
            ' The call succeeds only when a response arrived and its loginresult code is 0.
            PrpVweXmlError = Nothing ' foutloze afhandeling 

            ' Stored for prpAntwLoginResult, the news accessors and prpAntwTransactieOutput.
            varAntwClient = lvarResp.client
            varAntwLoginResult = lvarResp.loginresult
            varAntwNieuwsBericht = lvarResp.nieuwsberichten
            varAntwTransactieOutput = lvarResp.transactie

            With lvarResp.tellerstanddata
                prpAntwKenteken = .kenteken
                ' Only an exact "K" maps to kilometres, and any other value, such as "M", maps to
                ' miles.
                If .afstandseenheidtellerstand = "K" Then
                    prpAntwAfstandseenheidtellerstand = enmTellerEenheid.encKilometer
                Else
                    prpAntwAfstandseenheidtellerstand = enmTellerEenheid.encMiles
                End If
                prpAntwKilometerStand = .tellerstand
                ' The check is case-sensitive: "SCH" anywhere in the code gives enmSCH, while
                ' "ROB", "sch" or any other text gives enmROB.
                If .broncodetellerstand.Contains("SCH") Then
                    prpAntwBroncodetellerstand = enmBronCode.enmSCH
                Else
                    prpAntwBroncodetellerstand = enmBronCode.enmROB
                End If
                ' The flag becomes True only when the status is present and contains an uppercase
                ' "X"; Nothing or any other value sets it to False.
                If .statuscodetellerstand IsNot Nothing AndAlso .statuscodetellerstand.Contains("X") Then
                    prpAntwGeenTeller = True
                Else
                    prpAntwGeenTeller = False
                End If
            End With

        End If

    End Sub

    ''' <summary>
    ''' Builds a new wrapper on each read from the stored login result, which is set only by a
    ''' successful mtdOkrMelden, so read it only after one.
    ''' </summary>
    Public ReadOnly Property prpAntwLoginResult() As clsAntwLoginResult
        Get
            Return New clsAntwLoginResult(varAntwLoginResult.code,
                                       varAntwLoginResult.melding)
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 when no news messages have been stored.
    ''' </summary>
    Public ReadOnly Property prpAntwNieuwsBerichtCount() As Integer
        Get
            If varAntwNieuwsBericht Is Nothing Then Return 0
            Return varAntwNieuwsBericht.Length
        End Get
    End Property

    ''' <summary>
    ''' The index is zero-based, and an index outside the array or a missing array is caught and
    ''' gives Nothing. For example, with a count of 2, index 2 returns Nothing.
    ''' </summary>
    Public Function prpAntwNieuwsBericht(ByVal parIndex As Integer) As clsAntwNieuwsBericht
        Try
            Return New clsAntwNieuwsBericht(varAntwNieuwsBericht(parIndex).kop,
                                          varAntwNieuwsBericht(parIndex).bericht)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Builds a new object on each read from the stored transaction data. The transaction id text
    ''' fills two argument positions, and "" and False fill two others.
    ''' </summary>
    Public ReadOnly Property prpAntwTransactieOutput() As clsAntwTransactieOutputBase
        Get
            Return New clsAntwTransactieOutputBase(varAntwTransactieOutput.statuscode,
                                                   varAntwTransactieOutput.melding,
                                                   "",
                                                   varAntwTransactieOutput.transactieid.ToString,
                                                   False,
                                                   varAntwTransactieOutput.datumtijdregistratierdw,
                                                   varAntwTransactieOutput.transactieid.ToString)
        End Get
    End Property
End Class
