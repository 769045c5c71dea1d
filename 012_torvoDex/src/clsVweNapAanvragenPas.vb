' Requests a pass from the NAP web service in three steps. The caller first sets the prp* input
' properties, then calls mtdNapAanvragenPas, which builds an AanvragenPasIn request, sends it
' through a wsNAP proxy and classifies the outcome into PrpVweXmlError. On success it copies the
' response into the varAntw* fields, which the prpAntw* members then expose. PrpVweXmlError should
' be checked before any of those are read. After a failed call, the varAntw* fields keep the
' values of the last successful call, or stay Nothing if there has been none.
Imports System.Math
Imports <xmlns:ns="http://vwe.nl/diensten/nap/">
Imports <xmlns:SOAP="http://schemas.xmlsoap.org/soap/envelope/">
Imports <xmlns:xsd="http://www.w3.org/2001/XMLSchema-instance">

Imports torvoDex.nl.vwe.diensten.nap


<ComClass(clsVweNapAanvragenPas.ClassId, clsVweNapAanvragenPas.InterfaceId, clsVweNapAanvragenPas.EventsId)> _
Public Class clsVweNapAanvragenPas
#Region "COM GUIDs"
    ' These GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "32D7F377-AD2C-4AE1-994B-42396408C567"
    Public Const InterfaceId As String = "6D7B92F7-E8E9-4639-91D8-FEE0BD5D6649"
    Public Const EventsId As String = "8814EB19-27B3-4EAD-8889-9C3136090E56"
#End Region

#Region "Eigen variabelen en constanten"

    ''' <summary>
    ''' Passed to mtdSetupVweConnectionProperties as the service name when the proxy is set up.
    ''' </summary>
    Public Const conServiceNameIntern As String = "VweNap"

#End Region

#Region "Properties, Methods & Events"

    Public Sub New()
        MyBase.New()
    End Sub

    ' Fouten van Xml
    Dim varVweXmlError As torvoDex.clsVweXmlError

    ' STANDAARD
    Private varDuplicaatcode As String = ""
    Private varKenmerkvrijwaring As String = ""

#Region "Properties"
    ' Fouten van Xml
    Public Property PrpVweXmlError() As clsVweXmlError
        Get
            PrpVweXmlError = varVweXmlError
        End Get
        Set(ByVal Value As clsVweXmlError)
            ' Compares by reference, so assigning the same error object again is a no-op, while an
            ' equal but distinct object replaces it.
            If varVweXmlError Is Value Then Exit Property
            varVweXmlError = Value
        End Set
    End Property

#End Region
#Region "Property Get"
#End Region
#Region "Property Set"
#End Region
#Region "Methods"
#End Region
#Region "Properties read/write"

    ' Identificatie
    Private varKenteken As String = ""
    Public Property prpKenteken() As String
        Get
            Return varKenteken
        End Get
        Set(ByVal Value As String)
            ' VB's string = operator treats Nothing as "". Setting Nothing while the field holds
            ' "" therefore exits early and leaves ""; if the field holds "AB12CD", Nothing is
            ' stored.
            If varKenteken = Value Then Exit Property
            varKenteken = Value
        End Set
    End Property

    Private varMeldcode As String = ""
    Public Property prpMeldcode() As String
        Get
            Return varMeldcode
        End Get
        Set(ByVal Value As String)
            If varMeldcode = Value Then Exit Property
            varMeldcode = Value
        End Set
    End Property
    Private varKilometerstand As Integer
    Public Property prpKilometerstand() As Integer
        Get
            Return varKilometerstand
        End Get
        Set(ByVal Value As Integer)
            If varKilometerstand = Value Then Exit Property
            varKilometerstand = Value
        End Set
    End Property

    ' VersienummerNap
    ' Laten we achterwege
    ' Aanpassing maart/april 2009, noteert gewijzigd
    ' Blijkbar toch niet achterwege gelaten
    ' BeheerAttributen

    Private varNapepasaanvragen As Boolean

    Private varNaamtav As String = ""
    Public Property prpNaamtav() As String
        Get
            Return varNaamtav
        End Get
        Set(ByVal Value As String)
            If varNaamtav = Value Then Exit Property
            varNaamtav = Value
        End Set
    End Property

    Private varWachtwoord As String = ""
    Public Property prpWachtwoord() As String
        Get
            Return varWachtwoord
        End Get
        Set(ByVal Value As String)
            If varWachtwoord = Value Then Exit Property
            varWachtwoord = Value
        End Set
    End Property

    Private varRdwverkopernummer As String = ""
    ' Laten we achterwege Dit verhaal klopt niet, het is in de XML wel aanwezig!
    ' Evt. ophalen in pasopvragen responsemessage Autobovaggarantie?


    ' AUTOBOVAGGARANTIE
    Private varMaandenGarantieAanvullend As Integer
    ''' <summary>
    ''' Together with the two properties below, this is copied into the request's autobovaggarantie
    ''' section by mtdNapAanvragenPas.
    ''' </summary>
    Public Property prpMaandenGarantieAanvullend() As Integer
        Get
            Return varMaandenGarantieAanvullend
        End Get
        Set(ByVal Value As Integer)
            If varMaandenGarantieAanvullend = Value Then Exit Property
            varMaandenGarantieAanvullend = Value
        End Set
    End Property
    Private varMaandenGarantieStandaard As Integer
    Public Property prpMaandenGarantieStandaard() As Integer
        Get
            Return varMaandenGarantieStandaard
        End Get
        Set(ByVal Value As Integer)
            If varMaandenGarantieStandaard = Value Then Exit Property
            varMaandenGarantieStandaard = Value
        End Set
    End Property
    Private varMerkCodeBovag As String = ""
    Public Property prpMerkCodeBovag() As String
        Get
            Return varMerkCodeBovag
        End Get
        Set(ByVal Value As String)
            If varMerkCodeBovag = Value Then Exit Property
            varMerkCodeBovag = Value
        End Set
    End Property

#End Region
#Region "Methods"

    ''' <summary>
    ''' These four fields keep the service's own proxy objects from the last successful response;
    ''' the prpAntw* readers turn them into COM-visible copies.
    ''' </summary>
    Private varAntwLoginResult As nl.vwe.diensten.nap.cLoginResult
    Private varAntwNieuwsBericht() As nl.vwe.diensten.nap.CNieuwsBericht
    Private varAntwClient As nl.vwe.diensten.nap.cClient
    Private varAntwTransactieOutput As nl.vwe.diensten.nap.cTransactieOutput

    ' Identificatie/ Vraag voertuig
    Private varAntwMaandenGarantieAanvullend As Integer
    Private varAntwMaandenGarantieStandaard As Integer
    Private varAntwMerkCodeBovag As String
    Private varAntwNaamtav As String
    Private varAntwWachtwoord As String
    Private varAntwKenteken As String
    Private varAntwKilometerstand As Integer
    Private varAntwMeldcode As String

    ''' <summary>
    ''' Each call builds a new request and a new proxy, so no connection state carries over between
    ''' calls.
    ''' </summary>
    Public Sub mtdNapAanvragenPas(ByRef parVweAlgemeen As clsVweXmlAlgemeen)
        Const cProcName As String = "mtdPasOpvragen"

        Dim varNapAanvragenpas As New nl.vwe.diensten.nap.AanvragenPasIn
        Dim varNapWsGlobal As New nl.vwe.diensten.nap.wsNAP

        ' Starts as Nothing so the checks after the Try can tell whether the service returned
        ' anything.
        Dim varNapAanvragenpasRsp As AanvragenPasOut = Nothing
        varVweAlgemeen = parVweAlgemeen

        With varNapAanvragenpas
            ' Hands the request's client member to the shared settings object before the vehicle
            ' and nap sections are built.
            parVweAlgemeen.mtdVweAlgemeenNap(.client)
            .voertuig = New VoertuigInPas
            .nap = New NAPAanvragenPasIn

            With .voertuig
                .kenteken = varKenteken
                .meldcode = varMeldcode
                .kilometerstand = varKilometerstand
            End With

            With .nap
                ' This must be created before the With below; writing members through a Nothing
                ' object would raise NullReferenceException.
                .autobovaggarantie = New NAPAutoBovagGarantie
                .naamtav = varNaamtav
                .wachtwoord = varWachtwoord
                With .autobovaggarantie
                    .maandengarantieaanvullend = varMaandenGarantieAanvullend
                    .maandengarantiestandaard = varMaandenGarantieStandaard
                    .merkcodebovag = varMerkCodeBovag
                End With
            End With

        End With

        ' The easy-key option is chosen only when prpVweEasyKeyCode is neither Nothing nor empty.
        ' A code of "" therefore counts as no key.
        Dim varUseEasyKey As Boolean = Not String.IsNullOrEmpty(parVweAlgemeen.prpVweEasyKeyCode)
        mtdSetupVweConnectionProperties(varNapWsGlobal, conServiceNameIntern, varUseEasyKey)

        ' Cleared first so that an error from an earlier call cannot be mistaken for this call's
        ' outcome.
        PrpVweXmlError = Nothing
        Try
            varNapAanvragenpasRsp = varNapWsGlobal.AanvragenPas(varNapAanvragenpas)
        Catch excExceptie As Exception
            If Not varNapAanvragenpasRsp Is Nothing Then
                If Not varNapAanvragenpasRsp.loginresult Is Nothing Then
                    PrpVweXmlError = New clsVweXmlError(varNapAanvragenpasRsp.loginresult.code, varNapAanvragenpasRsp.loginresult.melding, _
                        clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                Else
                    ' Voorzorg, maar niet mogelijk
                    PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", _
                        clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                End If
            Else
                ' A thrown exception becomes a fatal error with code -1 and the exception's
                ' message; in that case the response variable stays Nothing.
                PrpVweXmlError = New clsVweXmlError(-1, excExceptie.Message, _
                    clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If
        Finally
        End Try

        ' A null response with no exception caught still becomes a fatal error, so a caller never
        ' sees Nothing both for the response and for PrpVweXmlError.
        If varNapAanvragenpasRsp Is Nothing Then
            If PrpVweXmlError Is Nothing Then
                PrpVweXmlError = New clsVweXmlError(-1, "Missend aanroep resultaat", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If
        Else
            ' Without a loginresult the outcome cannot be judged, so it is reported as an
            ' unrecognised result shape.
            If varNapAanvragenpasRsp.loginresult Is Nothing Then
                PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            ElseIf varNapAanvragenpasRsp.loginresult.code <> 0 Then
                PrpVweXmlError = New clsVweXmlError(varNapAanvragenpasRsp.loginresult.code, varNapAanvragenpasRsp.loginresult.melding, _
                    clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            Else
                ' The success path reads nap, autobovaggarantie and voertuig from the response
                ' directly. These reads sit outside the Try, so an exception raised here reaches
                ' the caller.
                PrpVweXmlError = Nothing
                With varNapAanvragenpasRsp
                    varAntwClient = .client

                    ' Antwoord error/foutafhandeling server
                    ' Login result (server/ voertuig)
                    varAntwLoginResult = .loginresult
                    ' May be Nothing when the response has no news; prpAntwNieuwsBerichtCount then
                    ' reports 0.
                    varAntwNieuwsBericht = .nieuwsberichten
                    varAntwTransactieOutput = .transactie

                    With .nap
                        With .autobovaggarantie
                            varAntwMaandenGarantieAanvullend = .maandengarantieaanvullend
                            varAntwMaandenGarantieStandaard = .maandengarantiestandaard
                            varAntwMerkCodeBovag = .merkcodebovag
                        End With
                        varAntwNaamtav = .naamtav
                        varAntwWachtwoord = .wachtwoord
                    End With

                    With .voertuig
                        varAntwKenteken = .kenteken
                        varAntwKilometerstand = .kilometerstand
                        varAntwMeldcode = .meldcode
                    End With
                End With
            End If
        End If
    End Sub

#End Region
#Region "Properties read"

    ''' <summary>
    ''' Builds a new clsAntwClient on every read from the stored authentication, reference and
    ''' session data. varAntwClient is only set by a successful call; before that it is Nothing and
    ''' this read throws.
    ''' </summary>
    Public ReadOnly Property prpAntwClient() As Object
        Get
            Return New clsAntwClient(varAntwClient.authenticatie.eindgebruiker.easykeycode, varAntwClient.authenticatie.eindgebruiker.klantnummer, varAntwClient.authenticatie.eindgebruiker.inlognaam, varAntwClient.authenticatie.eindgebruiker.wachtwoord, varAntwClient.referentie.info, varAntwClient.sessie.sessionkey)
        End Get
    End Property

    Public ReadOnly Property prpAntwLoginResult() As clsAntwLoginResult
        Get
            ' Returns a new snapshot each time, so changing the returned object does not alter the
            ' stored login result. Like prpAntwClient, it needs a prior successful call.
            Return New clsAntwLoginResult(varAntwLoginResult.code, varAntwLoginResult.melding)
        End Get
    End Property

    Public ReadOnly Property prpAntwNieuwsBerichtCount() As Integer
        Get
            ' When the response carried no news array, this reports 0 rather than failing. The
            ' valid indexes for prpAntwNieuwsBericht run from 0 to Count-1.
            If varAntwNieuwsBericht Is Nothing Then
                Return 0
            Else
                Return varAntwNieuwsBericht.Length
            End If
        End Get
    End Property

    Public Function prpAntwNieuwsBericht(ByVal parIndex As Integer) As clsAntwNieuwsBericht
        ' Any failure here returns Nothing instead of raising: an index outside the array, a null
        ' entry, or no array at all. With Count 2, index 2 gives Nothing.
        Try
            Return New clsAntwNieuwsBericht(varAntwNieuwsBericht(parIndex).kop, varAntwNieuwsBericht(parIndex).bericht)
        Catch excExceptie As Exception
            Return Nothing
        End Try
    End Function

    ' Inloggegevens
    Public Property prpAntwMaandenGarantieAanvullend() As Integer
        Get
            ' These prpAntw* properties return the values copied from the response. They are also
            ' writable, so a caller may overwrite them, and the next successful call replaces
            ' those values.
            prpAntwMaandenGarantieAanvullend = varAntwMaandenGarantieAanvullend
        End Get
        Set(ByVal Value As Integer)
            If varAntwMaandenGarantieAanvullend = Value Then Exit Property
            varAntwMaandenGarantieAanvullend = Value
        End Set
    End Property

    Public Property prpAntwMaandenGarantieStandaard() As Integer
        Get
            prpAntwMaandenGarantieStandaard = varAntwMaandenGarantieStandaard
        End Get
        Set(ByVal Value As Integer)
            If varAntwMaandenGarantieStandaard = Value Then Exit Property
            varAntwMaandenGarantieStandaard = Value
        End Set
    End Property

    Public Property prpAntwMerkCodeBovag() As String
        Get
            prpAntwMerkCodeBovag = varAntwMerkCodeBovag
        End Get
        Set(ByVal Value As String)
            If varAntwMerkCodeBovag = Value Then Exit Property
            varAntwMerkCodeBovag = Value
        End Set
    End Property

    Public Property prpAntwNaamtav() As String
        Get
            prpAntwNaamtav = varAntwNaamtav
        End Get
        Set(ByVal Value As String)
            If varAntwNaamtav = Value Then Exit Property
            varAntwNaamtav = Value
        End Set
    End Property

    Public Property prpAntwWachtwoord() As String
        Get
            prpAntwWachtwoord = varAntwWachtwoord
        End Get
        Set(ByVal Value As String)
            If varAntwWachtwoord = Value Then Exit Property
            varAntwWachtwoord = Value
        End Set
    End Property

    Public Property prpAntwKenteken() As String
        Get
            prpAntwKenteken = varAntwKenteken
        End Get
        Set(ByVal Value As String)
            If varAntwKenteken = Value Then Exit Property
            varAntwKenteken = Value
        End Set
    End Property

    Public Property prpAntwKilometerstand() As Integer
        Get
            prpAntwKilometerstand = varAntwKilometerstand
        End Get
        Set(ByVal Value As Integer)
            ' Writing 0 before any call is a no-op, because the field already defaults to 0.
            If varAntwKilometerstand = Value Then Exit Property
            varAntwKilometerstand = Value
        End Set
    End Property

    Public Property prpAntwMeldcode() As String
        Get
            prpAntwMeldcode = varAntwMeldcode
        End Get
        Set(ByVal Value As String)
            If varAntwMeldcode = Value Then Exit Property
            varAntwMeldcode = Value
        End Set
    End Property

#End Region
#End Region

End Class
