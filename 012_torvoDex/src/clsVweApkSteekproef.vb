' Sends a SteekproefGezienV2 request for one vehicle to the APK web service behind wsAPK and keeps
' the answer for later reading. The caller sets prpKENTEKEN and prpReferentieidhen, then calls
' mtdSteekProefGezien with the general settings object. That method either sets PrpVweXmlError or
' stores the answer's parts in private fields. The read-only prpAntw properties then wrap those
' stored parts in new COM-visible objects on every read. A failed call leaves any earlier answer
' in place, so PrpVweXmlError must be checked first.
Option Explicit On
Imports torvoDex.nl.vwe.diensten.apk

<	Microsoft.VisualBasic.ComClass(clsVweApkSteekproef.ClassId, clsVweApkSteekproef.InterfaceId, clsVweApkSteekproef.EventsId)> _
Public Class clsVweApkSteekproef

	Public Const ClassId As String = "D6029DF2-7BBB-4060-B905-4534FBD6CD73"
    Public Const InterfaceId As String = "A7B448EC-49FF-47A4-B055-08304C8BB6F0"
    Public Const EventsId As String = "9AF14748-8424-4D5A-8888-42B8B067CEC7"
    Public Const conServiceNameIntern As String = "VweApk"

    Private varKENTEKEN As String = ""
    Private varReferentieidhen As String = ""

    'Het protperty PrpVweXmlError bevat: Als het gevuld is dan is er een fout uitgekomen
    'Is het niet gevuld dan kan het object gebruikt wordern.
    Dim varVweXmlError As clsVweXmlError
    ''' <summary>
    ''' Nothing after mtdSteekProefGezien means the call succeeded and the prpAntw properties can be
    ''' read. Every failure path sets this property, always with the fatal category.
    ''' </summary>
    Property PrpVweXmlError() As clsVweXmlError
        Get
            PrpVweXmlError = varVweXmlError
        End Get
        Set(ByVal Value As clsVweXmlError)
            If varVweXmlError = Value Then Return
            varVweXmlError = Value
        End Set
    End Property

    ''' <summary>
    ''' Input value: mtdSteekProefGezien copies it into the request's transactieopvraging, so it has
    ''' to be set before that call.
    ''' </summary>
    Property prpKENTEKEN() As String
        Get
            prpKENTEKEN = varKENTEKEN
        End Get
        Set(ByVal Value As String)
            If varKENTEKEN = Value Then Return
            varKENTEKEN = Value
        End Set
    End Property

    'Referentieidhen (hier staat het referentieidhen waar de data in zit die je wilt opvragen
    'of over wilt nemen in het brilaria systeem
    Property prpReferentieidhen() As String
        Get
            prpReferentieidhen = varReferentieidhen
        End Get
        Set(ByVal Value As String)
            If varReferentieidhen = Value Then Return
            varReferentieidhen = Value
        End Set
    End Property

    ''' <summary>
    ''' The object fields below hold the parts of the last successful answer. They stay Nothing
    ''' until a call succeeds and are replaced only on success.
    ''' </summary>
    Dim varAntwApk As cApkInvoerV2
    Dim varAntwLoginResult As cLoginResult
    Dim varAntwAFKEURCODE As cSessie
    Dim varAntwNieuwsBericht() As CNieuwsBericht
    Dim varAntwClient As cClient
    Dim varAntwTransactieOutput As cTransactieOutput
    Dim varAntwVoertuigSimple As cVoertuigAPKV2
    Dim varAntwTransactieType As String = ""

    Dim varAntwEINDEQUARANTAINETIJD As String = ""
    Dim varAntwKENTEKEN As String = ""
    Dim varAntwKILOMETERSTAND As String = ""
    Dim varAntwKORTEMELDINGRDW As String = ""
    Dim varAntwMELDCODE As String = ""
    Dim varAntwMELDING As nl.rdc.diensten.apk.MeldingtextAntwoord
    Dim varAntwPASNUMMERKEURMEESTER As String = ""
    Dim varAntwREPARATIEAANTAL As nl.rdc.diensten.apk.ReparatieaantalArray
    Dim varAntwREPARATIECODE As nl.rdc.diensten.apk.ReparatiecodeArray
    Dim varAntwSOORTERKENNING As String = ""
    Dim varAntwSTEEKPROEF As String = ""
    Dim varAntwTIJDMELDING As String = ""
    Dim varAntwTRANSACTIECODERDW As String = ""
    Dim varAntwVERVALDATUMKEURING As String = ""
    Dim varAntwALGEMENEGEGEVENS As nl.rdc.diensten.apk.AlgemeneGegevensAntwoord = Nothing

    '******************************************************
    '
    ' function/sub:     Public Sub mtdSteekProefGezien(ByRef parVweAlgemeen As clsVweXmlAlgemeen)
    '
    ' file:             clsVweApkSteekproef.vb
    '
    '*****************************************************
    Public Sub mtdSteekProefGezien(ByRef parVweAlgemeen As clsVweXmlAlgemeen)
        ' A new proxy and request are built on every call, so each call configures its own proxy.
        Dim objApkService As New nl.vwe.diensten.apk.wsAPK
        Dim varInputData As New nl.vwe.diensten.apk.cAPK_XMLInSteekproef
        Dim varOutputData As cAPK_XMLOutSteekproefV2 = Nothing
        ' Stores the caller's settings in a module-wide field of modOmniXmlUtilities. That field
        ' is shared with other code using the module, and the last caller's settings stay there
        ' after this method returns.
        modOmniXmlUtilities.varVweAlgemeen = parVweAlgemeen

        With varInputData
            parVweAlgemeen.mtdVweAlgemeenApk2(.client)
            .transactieopvraging = New cTransOpvraging
            With .transactieopvraging
                .kenteken = varKENTEKEN
                .referentieidhen = varReferentieidhen
            End With 'varInputData.transactieopvraging
        End With 'varInputData
        ' The last argument is True only when the settings carry a non-empty easykey code.
        mtdSetupVweConnectionProperties(objApkService, conServiceNameIntern, Not String.IsNullOrEmpty(parVweAlgemeen.prpVweEasyKeyCode))
        ' Cleared before the call so that an error from an earlier call cannot survive a
        ' successful one.
        PrpVweXmlError = Nothing
        Try
            varOutputData = objApkService.SteekproefGezienV2(varInputData)
        Catch ex As System.Exception
            If Not varOutputData Is Nothing Then
                If Not varOutputData.loginresult Is Nothing Then
                    PrpVweXmlError = New clsVweXmlError(varOutputData.loginresult.code, varOutputData.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                Else
                    PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                End If
            Else
                PrpVweXmlError = New clsVweXmlError(-1, ex.Message, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If
        Finally
        End Try


        ' After the Try, the result is checked in this order: no result, a result without
        ' loginresult, a non-zero login code, and only then success. An error already set in the
        ' Catch is kept for the no-result case.
        If varOutputData Is Nothing Then
            If PrpVweXmlError Is Nothing Then
                PrpVweXmlError = New clsVweXmlError(-1, "Missend aanroep resultaat", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If
        ElseIf varOutputData.loginresult Is Nothing Then
            PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
        ElseIf Not varOutputData.loginresult.code = 0 Then
            PrpVweXmlError = New clsVweXmlError(varOutputData.loginresult.code, varOutputData.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
        Else
            'Alles is ok ! 
            PrpVweXmlError = Nothing

            varAntwApk = varOutputData.apk
            varAntwClient = varOutputData.client
            varAntwLoginResult = varOutputData.loginresult
            varAntwNieuwsBericht = varOutputData.nieuwsberichten
            varAntwTransactieOutput = varOutputData.transactie
            varAntwTransactieType = varOutputData.transactietype
            varAntwVoertuigSimple = varOutputData.voertuig
        End If

    End Sub
    ''' <summary>
    ''' Unlike the other answer values, this one has a setter, so a caller can overwrite the type
    ''' taken from the last answer.
    ''' </summary>
    Property prpAntwTransactieType() As String
        Get
            prpAntwTransactieType = varAntwTransactieType
        End Get
        Set(ByVal Value As String)
            If varAntwTransactieType = Value Then Return
            varAntwTransactieType = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads the advice points of the stored apk into local flags through modOmniXmlUtilities, then
    ''' passes five of them in order to the nine-value clsAntwAPK constructor. Because of that
    ''' constructor, the airbag/belt advice is always False. This property needs a prior successful
    ''' call, since varAntwApk is Nothing until then.
    ''' </summary>
    ReadOnly Property prpAntwAPK() As clsAntwAPK
        Get
            Dim parAdviesZwaareBedrijfsmiddelen As Boolean
            Dim parAdviesJaarlijks As Boolean
            Dim parAdviesIntensieveControle As Boolean
            Dim parAdviesBewijsnummerAnders As Boolean
            Dim parAdviesMaanden As Boolean
            Dim parAdviesjaren As Boolean

            ' The helper fills the local flags through its ByRef parameters, in the argument order
            ' shown here.
            Call modOmniXmlUtilities.mtdVweDienstenApkAdviespuntenGet(varAntwApk, parAdviesBewijsnummerAnders, parAdviesIntensieveControle, parAdviesJaarlijks, parAdviesjaren, parAdviesMaanden, parAdviesZwaareBedrijfsmiddelen)

            prpAntwAPK = New clsAntwAPK(varAntwApk.keurmeesterpasnummer, varAntwApk.keurmeesterpincode,
                varAntwApk.goedgekeurd, varAntwApk.soorterkenning,
                parAdviesBewijsnummerAnders, parAdviesIntensieveControle, parAdviesJaarlijks, parAdviesjaren, parAdviesMaanden)

        End Get
    End Property
    ''' <summary>
    ''' Returns Object rather than clsAntwClient. It walks authenticatie.eindgebruiker, referentie
    ''' and sessie of the stored client, so if any of them is Nothing the read fails.
    ''' </summary>
    ReadOnly Property prpAntwClient() As Object
        Get
            prpAntwClient = New clsAntwClient(varAntwClient.authenticatie.eindgebruiker.easykeycode,
                varAntwClient.authenticatie.eindgebruiker.klantnummer.ToString,
                varAntwClient.authenticatie.eindgebruiker.inlognaam,
                varAntwClient.authenticatie.eindgebruiker.wachtwoord,
                varAntwClient.referentie.info,
                varAntwClient.sessie.sessionkey)

        End Get
    End Property
    ReadOnly Property prpAntwLoginResult() As clsAntwLoginResult
        Get
            prpAntwLoginResult = New clsAntwLoginResult(varAntwLoginResult.code, varAntwLoginResult.melding)
        End Get
    End Property
    ''' <summary>
    ''' Returns 0 when the answer had no news array, so callers can loop from 0 to Count - 1 without
    ''' a Nothing check.
    ''' </summary>
    ReadOnly Property prpAntwNieuwsBerichtCount() As Integer
        Get
            If varAntwNieuwsBericht Is Nothing Then
                prpAntwNieuwsBerichtCount = 0
            Else
                prpAntwNieuwsBerichtCount = varAntwNieuwsBericht.Length
            End If
        End Get
    End Property
    ''' <summary>
    ''' The index is zero-based. Any failure, such as an index past the end or a missing array,
    ''' returns Nothing instead of raising; for example, with 3 messages, index 3 gives Nothing.
    ''' </summary>
    Function prpAntwNieuwsBericht(ByVal parIndex As Integer) As clsAntwNieuwsBericht
        Try
            prpAntwNieuwsBericht = New clsAntwNieuwsBericht(varAntwNieuwsBericht(parIndex).kop, varAntwNieuwsBericht(parIndex).bericht)
        Catch ex As Exception
            prpAntwNieuwsBericht = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Copies the ten transaction values into a new clsAntwTransactieOutput in this fixed
    ''' positional order, which the constructor's parameter order must match.
    ''' </summary>
    ReadOnly Property prpAntwTransactieOutput() As clsAntwTransactieOutput
        Get
            prpAntwTransactieOutput = New clsAntwTransactieOutput(varAntwTransactieOutput.statuscode,
                varAntwTransactieOutput.kortemelding,
                varAntwTransactieOutput.extramelding,
                varAntwTransactieOutput.referentieidhen,
                varAntwTransactieOutput.isteruggemeldrdw,
                varAntwTransactieOutput.datumtijdregistratierdw,
                varAntwTransactieOutput.datumtijdeerstetoelating,
                varAntwTransactieOutput.vervaldatumkeuring,
                varAntwTransactieOutput.transactiecoderdw,
                varAntwTransactieOutput.wachttijd)
        End Get
    End Property
    ''' <summary>
    ''' Builds a new vehicle wrapper from the stored vehicle's values. Reading it before a
    ''' successful call fails because that vehicle is still Nothing.
    ''' </summary>
    ReadOnly Property prpAntwVoertuigSimple() As clsAntwVoertuigSimple
        Get
            prpAntwVoertuigSimple = New clsAntwVoertuigSimple(varAntwVoertuigSimple.kenteken,
                varAntwVoertuigSimple.meldcode,
                varAntwVoertuigSimple.merk,
                varAntwVoertuigSimple.modeltype,
                varAntwVoertuigSimple.chassisnummer,
                varAntwVoertuigSimple.kilometerstand)
        End Get
    End Property
End Class
