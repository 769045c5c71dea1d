' Sends one request to a web service through wsRV and keeps the answer for later reads. A caller
' sets prpKenteken and prpMeldcode, then calls mtdVweVoertuigGegevens with a clsVweXmlAlgemeen
' that supplies the request's client block and, through its easy key code, the choice of URL. The
' method either stores a fatal clsVweXmlError in PrpVweXmlError or copies the news, measurement,
' technical and transaction parts of the response into private fields. The count properties,
' clamped index accessors and wrapper properties read only those fields.
Imports System.Runtime.InteropServices
Imports torvoDex.nl.vwe.xmlmode_easyRV

<ComClass("32830079-BC11-412A-A7FE-300094DEDA07", "36B364DC-6025-4371-89F6-DC0814B4D223", "8080E510-58AE-4BA1-B947-F4BA89E2A34C")> Public Class clsVweRV

#Region "COM GUIDs"
    Public Const ClassId As String = "32830079-BC11-412A-A7FE-300094DEDA07"
    Public Const InterfaceId As String = "36B364DC-6025-4371-89F6-DC0814B4D223"
    Public Const EventsId As String = "8080E510-58AE-4BA1-B947-F4BA89E2A34C"
#End Region

    ''' <summary>
    ''' Handed to mtdSetupVweConnectionProperties together with the enterprise flag when the
    ''' connection is configured.
    ''' </summary>
    Public Const conServiceNameIntern As String = "VweRv"

    ''' <summary>
    ''' Reset to Nothing at the start of every request, so after a call it describes only that call:
    ''' Nothing on success, a fatal error otherwise.
    ''' </summary>
    Public Property PrpVweXmlError() As clsVweXmlError
        Get
            Return Me.varVweXmlError
        End Get
        Set(ByVal value As clsVweXmlError)
            If Me.varVweXmlError = value Then Exit Property
            Me.varVweXmlError = value
        End Set
    End Property

    ''' <summary>
    ''' Read when the request is built, so set this and prpMeldcode before calling
    ''' mtdVweVoertuigGegevens.
    ''' </summary>
    Public Property prpKenteken() As String
        Get
            prpKenteken = varKenteken
        End Get
        Set(ByVal value As String)
            varKenteken = value
        End Set
    End Property

    Public Property prpMeldcode() As String
        Get
            prpMeldcode = varMeldcode
        End Get
        Set(ByVal value As String)
            varMeldcode = value
        End Set
    End Property

    ''' <summary>
    ''' Exceptions thrown by the service call itself are caught and reported only through
    ''' PrpVweXmlError, so callers must check that property rather than rely on an exception.
    ''' </summary>
    Public Sub mtdVweVoertuigGegevens(ByRef parVweAlgemeen As clsVweXmlAlgemeen)
        Dim Webservice As wsRV
        Dim Service As cRV_XMLOutVersturenV2
        Dim request As cRV_XMLInVersturen
        Dim blnUseEnterPriseUrl As Boolean

        Webservice = New wsRV
        request = New cRV_XMLInVersturen
        Service = Nothing
        PrpVweXmlError = Nothing

        varVweAlgemeen = parVweAlgemeen

        With request
            parVweAlgemeen.mtdVweAlgemeenRv(.client)
            .voertuig = New cVoertuigInput

            With .voertuig
                .kenteken = varKenteken
                .meldcode = varMeldcode
            End With
        End With

        ' A non-empty easy key code selects the enterprise URL; Nothing and "" both give False.
        blnUseEnterPriseUrl = Not String.IsNullOrEmpty(parVweAlgemeen.prpVweEasyKeyCode)
        modOmniXmlUtilities.mtdSetupVweConnectionProperties(Webservice, conServiceNameIntern, blnUseEnterPriseUrl)

        Try
            ' Service was set to Nothing above, so if this call throws it stays Nothing and the
            ' check after the Try keeps the caught message.
            Service = Webservice.VersturenV2(request)
        Catch ex As Exception
            ' Local failures use error number -1 with the exception text as message.
            PrpVweXmlError = New clsVweXmlError(-1, ex.Message, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            If Not Service Is Nothing Then
                PrpVweXmlError.prpErrorNumber = Service.loginresult.code
                PrpVweXmlError.prpDetail = Service.loginresult.melding
            End If
        Finally

        End Try

        ' Checked in order: no result, no login block, a non-zero login code, then success; only
        ' code 0 copies the answer.
        If Service Is Nothing Then
            If PrpVweXmlError Is Nothing Then
                PrpVweXmlError = New clsVweXmlError(-1, "Missend aanroep resultaat", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If
        ElseIf Service.loginresult Is Nothing Then
            PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
        ElseIf Service.loginresult.code <> 0 Then
            PrpVweXmlError = New clsVweXmlError(Service.loginresult.code, Service.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
        Else
            ' No failure branch touches these fields, so answers from an earlier successful call
            ' on the same instance remain readable; check PrpVweXmlError first.
            Me.varAntwNieuws = Service.nieuwsberichten
            Me.varAntwRoetmeet = Service.roetmeet
            Me.varAntwTechGeg = Service.technischegegevens

            varAntwExtramelding = Service.transactie.extramelding
            varAntwIsteruggemeldrdw = Service.transactie.isteruggemeldrdw
            varAntwKortemelding = Service.transactie.kortemelding
            varAntwReferentieidhen = Service.transactie.referentieidhen
            varAntwStatuscode = Service.transactie.statuscode
        End If

    End Sub

    Public ReadOnly Property prpAntwNieuwsCount() As Integer
        Get
            If varAntwNieuws Is Nothing Then Return 0
            Return varAntwNieuws.Length
        End Get
    End Property

    Public Function prpAntwNieuwsbericht(ByVal parIndex As Integer) As clsAntwNieuwsBericht
        If Me.prpAntwNieuwsCount = 0 Then Return Nothing
        ' Out-of-range indexes are clamped instead of rejected: with 3 messages, -2 reads item 0
        ' and 7 reads item 2. Each call returns a new wrapper.
        parIndex = Math.Max(parIndex, 0)
        parIndex = Math.Min(parIndex, varAntwNieuws.Length - 1)
        Return New clsAntwNieuwsBericht(varAntwNieuws(parIndex).kop, varAntwNieuws(parIndex).bericht)
    End Function

    Public ReadOnly Property prpAntwRoetmeetCount() As Integer
        Get
            If varAntwRoetmeet Is Nothing Then Return 0
            Return varAntwRoetmeet.Length
        End Get
    End Property

    Public Function prpAntwRoetmeet(ByVal parIndex As Integer) As clsVweRoetmeet
        If Me.prpAntwRoetmeetCount = 0 Then Return Nothing
        parIndex = Math.Max(parIndex, 0)
        parIndex = Math.Min(parIndex, varAntwRoetmeet.Length - 1)
        Return New clsVweRoetmeet(varAntwRoetmeet(parIndex))
    End Function

    Public ReadOnly Property prpAntwTechGeg() As clsVweTechGeg
        Get
            ' A new wrapper is built on every read around whatever the last successful call
            ' stored, which is Nothing before any call has succeeded.
            Return New clsVweTechGeg(varAntwTechGeg)
        End Get
    End Property

    Public Property prpAntwExtramelding() As String
        Get
            prpAntwExtramelding = varAntwExtramelding
        End Get
        Set(ByVal value As String)
            If varAntwExtramelding = value Then Exit Property
            varAntwExtramelding = value
        End Set
    End Property

    Public Property prpAntwIsteruggemeldrdw() As Boolean
        Get
            prpAntwIsteruggemeldrdw = varAntwIsteruggemeldrdw
        End Get
        Set(ByVal value As Boolean)
            If varAntwIsteruggemeldrdw = value Then Exit Property
            varAntwIsteruggemeldrdw = value
        End Set
    End Property

    Public Property prpAntwKortemelding() As String
        Get
            prpAntwKortemelding = varAntwKortemelding
        End Get
        Set(ByVal value As String)
            If varAntwKortemelding = value Then Exit Property
            varAntwKortemelding = value
        End Set
    End Property

    Public Property prpAntwReferentieidhen() As String
        Get
            prpAntwReferentieidhen = varAntwReferentieidhen
        End Get
        Set(ByVal value As String)
            If varAntwReferentieidhen = value Then Exit Property
            varAntwReferentieidhen = value
        End Set
    End Property

    Public Property prpAntwStatuscode() As String
        Get
            prpAntwStatuscode = varAntwStatuscode
        End Get
        Set(ByVal value As String)
            If varAntwStatuscode = value Then Exit Property
            varAntwStatuscode = value
        End Set
    End Property

    Private varKenteken As String = ""
    Private varMeldcode As String = ""
    Private varAntwNieuws() As CNieuwsBericht
    Private varAntwRoetmeet() As cRoetmeet
    Private varAntwTechGeg As cTechGegV2
    Private varAntwExtramelding As String = ""
    Private varAntwIsteruggemeldrdw As Boolean
    Private varAntwKortemelding As String = ""
    Private varAntwReferentieidhen As String = ""
    Private varAntwStatuscode As String = ""
    Private varVweXmlError As clsVweXmlError
End Class
