' Collects the vehicle, inspector and result data of one report, sends it in a single web service
' call, and keeps the parts of the reply for later reading, exposed to COM callers. Callers fill
' the input properties and the four point lists, call mtdAPKMelden, then check PrpVweXmlError and
' read the prpAntw members only when it is Nothing. Before copying the lists into the request,
' mtdAPKMelden turns the six advice flags into coded list entries, and the shared field
' varFindCode links each duplicate check to FindByCode. Sending never empties the point lists, so
' they carry over into the next report unless the clear methods are called.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Web.Services.Protocols
Imports brilariaControls1000.brilariaControls


Imports System.Data.SqlClient

Imports brilariaMethods1000


''' <summary>
''' Registers the class for COM with class, interface and events identifiers; the three constants
''' below repeat them, and each must stay equal to its place in the attribute.
''' </summary>
<ComClass("036C2EC0-8833-4C60-9081-11F8F24EFEE2", "BD5AA65E-477D-4780-A14B-26A11E514904", "1C558169-3E06-4D08-A9D6-E945E9B14719")> _
Public Class clsVweApk2Melden
    Public Const ClassId As String = "036C2EC0-8833-4C60-9081-11F8F24EFEE2"
    Public Const InterfaceId As String = "BD5AA65E-477D-4780-A14B-26A11E514904"
    Public Const EventsId As String = "1C558169-3E06-4D08-A9D6-E945E9B14719"
    ''' <summary>
    ''' Service name handed to mtdSetupVweConnectionProperties to select the connection settings for
    ''' this call.
    ''' </summary>
    Public Const conServiceNameIntern As String = "VweApk"


    ''' <summary>
    ''' Input fields copied into the request's vehicle and result sections; each property setter
    ''' only assigns when the value differs, so setting has no other side effect.
    ''' </summary>
    Dim varKENTEKEN As String = ""
    Dim varMELDCODE As String = ""
    Dim varMERK As String = ""
    Dim varMODELTYPE As String = ""
    Dim varCHASSISNUMMER As String = ""
    Dim varKILOMETERSTAND As Integer
    Dim varKeurmeesterPasnummer As String = ""
    Dim varkeurmeesterpincode As String = ""
    Dim varsoorterkenning As String = ""
    ''' <summary>
    ''' These flags are not sent as such: mtdAPKMelden turns each true flag into a code entry in
    ''' varAdviespunten or, for the airbag flag, in varReparatieadviespunten.
    ''' </summary>
    Dim varAdviesgeroestdeel As Boolean
    Dim varAdvieslekkageschokdemper As Boolean
    Dim varAdviesprofieldiepte As Boolean
    Dim varAdviesslijtagemechaniek As Boolean
    Dim varAdviesslijtagespeling As Boolean
    Dim varAdviesAirbagGordel As Boolean
    Dim varGOEDGEKEURD As Boolean

    ''' <summary>
    ''' Outcome of the last mtdAPKMelden call: Nothing after a successful reply, otherwise a fatal
    ''' error carrying the service code or -1.
    ''' </summary>
    Dim varVweXmlError As clsVweXmlError
    ''' <summary>
    ''' These lists accumulate across calls and sends; only the clear methods empty them.
    ''' </summary>
    Dim varReparatiepunten As New List(Of nl.vwe.diensten.apk.Reparatiepunt)
    Dim varReparatieadviespunten As New List(Of nl.vwe.diensten.apk.ReparatieAdviespunt)
    Dim varAdviespunten As New List(Of nl.vwe.diensten.apk.Adviespunt)
    Dim varOpmerkingen As New List(Of nl.vwe.diensten.apk.Opmerking)

    ''' <summary>
    ''' Parts of the last successful reply; they stay Nothing until a call succeeds, and a failed
    ''' call leaves the previous reply in place.
    ''' </summary>
    Dim varAntwApk As nl.vwe.diensten.apk.cApkInvoerV2
    Dim varAntwLoginResult As nl.vwe.diensten.apk.cLoginResult
    Dim varAntwAFKEURCODE As nl.vwe.diensten.apk.cSessie
    Dim varAntwNieuwsBericht() As nl.vwe.diensten.apk.CNieuwsBericht
    Dim varAntwClient As nl.vwe.diensten.apk.cClient
    Dim varAntwTransactieOutput As nl.vwe.diensten.apk.cTransactieOutput
    Dim varAntwVoertuigSimple As nl.vwe.diensten.apk.cVoertuigAPKV3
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
    ''' <summary>
    ''' Code that FindByCode looks for; mtdAPKMelden sets it right before each Exists call because
    ''' the predicate has no other way to receive it.
    ''' </summary>
    Dim varFindCode As String

    Public Property PrpVweXmlError() As clsVweXmlError
        Get
            PrpVweXmlError = varVweXmlError
        End Get
        Set(ByVal value As clsVweXmlError)
            If varVweXmlError Is value Then Exit Property
            varVweXmlError = value
        End Set
    End Property
    Public Property prpKENTEKEN() As String
        Get
            prpKENTEKEN = varKENTEKEN
        End Get
        Set(ByVal value As String)
            If varKENTEKEN = value Then Exit Property
            varKENTEKEN = value
        End Set
    End Property
    Public Property prpMELDCODE() As String
        Get
            prpMELDCODE = varMELDCODE
        End Get
        Set(ByVal value As String)
            If varMELDCODE = value Then Exit Property
            varMELDCODE = value
        End Set
    End Property
    Public Property prpMERK() As String
        Get
            prpMERK = varMERK
        End Get
        Set(ByVal value As String)
            If varMERK = value Then Exit Property
            varMERK = value
        End Set
    End Property
    Public Property prpMODELTYPE() As String
        Get
            prpMODELTYPE = varMODELTYPE
        End Get
        Set(ByVal value As String)
            If varMODELTYPE = value Then Exit Property
            varMODELTYPE = value
        End Set
    End Property
    Public Property prpCHASSISNUMMER() As String
        Get
            prpCHASSISNUMMER = varCHASSISNUMMER
        End Get
        Set(ByVal value As String)
            If varCHASSISNUMMER = value Then Exit Property
            varCHASSISNUMMER = value
        End Set
    End Property
    Public Property prpKILOMETERSTAND() As Integer
        Get
            prpKILOMETERSTAND = varKILOMETERSTAND
        End Get
        Set(ByVal value As Integer)
            If varKILOMETERSTAND = value Then Exit Property
            varKILOMETERSTAND = value
        End Set
    End Property
    ''' <summary>
    ''' Counter unit sent with the reading: only encKilometer yields "K", every other value yields
    ''' "M".
    ''' </summary>
    Dim varTellerEenheid As enmTellerEenheid
    Public Property prpTellerEenheid() As enmTellerEenheid
        Get
            prpTellerEenheid = varTellerEenheid
        End Get
        Set(ByVal value As enmTellerEenheid)
            If varTellerEenheid = value Then Exit Property
            varTellerEenheid = value
        End Set
    End Property

    Public Property prpKeurmeesterPasnummer() As String
        Get
            prpKeurmeesterPasnummer = varKeurmeesterPasnummer
        End Get
        Set(ByVal value As String)
            If varKeurmeesterPasnummer = value Then Exit Property
            varKeurmeesterPasnummer = value
        End Set
    End Property

    Public Property prpkeurmeesterpincode() As String
        Get
            prpkeurmeesterpincode = varkeurmeesterpincode
        End Get
        Set(ByVal value As String)
            If varkeurmeesterpincode = value Then Exit Property
            varkeurmeesterpincode = value
        End Set
    End Property

    Public Property prpsoorterkenning() As String
        Get
            prpsoorterkenning = varsoorterkenning
        End Get
        Set(ByVal value As String)
            If varsoorterkenning = value Then Exit Property
            varsoorterkenning = value
        End Set
    End Property

    Public Property prpAdviesgeroestdeel() As Boolean
        Get
            prpAdviesgeroestdeel = varAdviesgeroestdeel
        End Get
        Set(ByVal value As Boolean)
            If varAdviesgeroestdeel = value Then Exit Property
            varAdviesgeroestdeel = value
        End Set
    End Property

    Public Property prpAdvieslekkageschokdemper() As Boolean
        Get
            prpAdvieslekkageschokdemper = varAdvieslekkageschokdemper
        End Get
        Set(ByVal value As Boolean)
            If varAdvieslekkageschokdemper = value Then Exit Property
            varAdvieslekkageschokdemper = value
        End Set
    End Property

    Public Property prpAdviesprofieldiepte() As Boolean
        Get
            prpAdviesprofieldiepte = varAdviesprofieldiepte
        End Get
        Set(ByVal value As Boolean)
            If varAdviesprofieldiepte = value Then Exit Property
            varAdviesprofieldiepte = value
        End Set
    End Property

    Public Property prpAdviesslijtagemechaniek() As Boolean
        Get
            prpAdviesslijtagemechaniek = varAdviesslijtagemechaniek
        End Get
        Set(ByVal value As Boolean)
            If varAdviesslijtagemechaniek = value Then Exit Property
            varAdviesslijtagemechaniek = value
        End Set
    End Property

    Public Property prpAdviesslijtagespeling() As Boolean
        Get
            prpAdviesslijtagespeling = varAdviesslijtagespeling
        End Get
        Set(ByVal value As Boolean)
            If varAdviesslijtagespeling = value Then Exit Property
            varAdviesslijtagespeling = value
        End Set
    End Property

    Public Property prpAdviesAirbagGordel() As Boolean
        Get
            prpAdviesAirbagGordel = varAdviesAirbagGordel
        End Get
        Set(ByVal value As Boolean)
            If varAdviesAirbagGordel = value Then Exit Property
            varAdviesAirbagGordel = value
        End Set
    End Property

    Public Property prpGOEDGEKEURD() As Boolean
        Get
            prpGOEDGEKEURD = varGOEDGEKEURD
        End Get
        Set(ByVal value As Boolean)
            If varGOEDGEKEURD = value Then Exit Property
            varGOEDGEKEURD = value
        End Set
    End Property

    ''' <summary>
    ''' Call the clear methods between reports, since the lists outlive each send and would
    ''' otherwise add the old points to the next request.
    ''' </summary>
    Public Sub clearReparatiepunten()
        varReparatiepunten.Clear()
    End Sub

    Public Sub clearReparatieadviespunten()
        varReparatieadviespunten.Clear()
    End Sub

    Public Sub clearAdviespunten()
        varAdviespunten.Clear()
    End Sub

    Public Sub clearOpmerkingen()
        varOpmerkingen.Clear()
    End Sub

    ''' <summary>
    ''' No duplicate check here: adding the same code twice gives two separate entries in the
    ''' request.
    ''' </summary>
    Public Sub addReparatiepunt(ByVal parAantal As Short, ByVal parCode As String)
        varReparatiepunten.Add(New nl.vwe.diensten.apk.Reparatiepunt With {.aantal = parAantal, .code = parCode})
    End Sub

    Public Sub addReparatieAdviespunt(ByVal parCode As String)
        varReparatieadviespunten.Add(New nl.vwe.diensten.apk.ReparatieAdviespunt With {.code = parCode})
    End Sub

    Public Sub addAdviespunt(ByVal parCode As String)
        varAdviespunten.Add(New nl.vwe.diensten.apk.Adviespunt With {.code = parCode})
    End Sub

    Public Sub addOpmerking(ByVal parCode As String)
        varOpmerkingen.Add(New nl.vwe.diensten.apk.Opmerking With {.code = parCode})
    End Sub

    ''' <summary>
    ''' Builds the request from the fields and lists, sends it once, and leaves the outcome in
    ''' PrpVweXmlError and, on success, in the varAntw fields. parVweAlgemeen supplies the client
    ''' section and decides whether the easy key connection is used.
    ''' </summary>
    Public Sub mtdAPKMelden(ByRef parVweAlgemeen As clsVweXmlAlgemeen)
        Dim lokService As New nl.vwe.diensten.apk.wsAPK
        Dim lokOmniAanroep As New nl.vwe.diensten.apk.cAPK_XMLInVersturenV3
        Dim lokOmniResultaat As nl.vwe.diensten.apk.cAPK_XMLOutVersturenV3 = Nothing
        varVweAlgemeen = parVweAlgemeen


        With lokOmniAanroep
            ' The general settings object fills in the request's client part before the vehicle
            ' and result parts are added.
            parVweAlgemeen.mtdVweAlgemeenApk2(.client)
            .voertuig = New nl.vwe.diensten.apk.cVoertuigAPKV3
            With .voertuig
                .chassisnummer = varCHASSISNUMMER
                .kenteken = varKENTEKEN
                .tellerstand = varKILOMETERSTAND
                If varTellerEenheid = enmTellerEenheid.encKilometer Then
                    .afstandseenheidtellerstand = "K"
                Else
                    .afstandseenheidtellerstand = "M"
                End If
                .meldcode = varMELDCODE
                .merk = varMERK
                .modeltype = varMODELTYPE
            End With

            ' Each set flag adds its code only once: with profieldiepte set and AC1 already
            ' present from the caller or an earlier send, Exists finds it and nothing is added. A
            ' flag set back to False does not remove a code added earlier.
            If varAdviesprofieldiepte = True Then
                varFindCode = "AC1"
                If varAdviespunten.Exists(AddressOf FindByCode) Then

                Else
                    addAdviespunt("AC1")
                End If

            End If
            If varAdvieslekkageschokdemper = True Then
                varFindCode = "AC2"
                If varAdviespunten.Exists(AddressOf FindByCode) Then

                Else
                    addAdviespunt("AC2")
                End If

            End If
            If varAdviesgeroestdeel = True Then
                varFindCode = "AC3"
                If varAdviespunten.Exists(AddressOf FindByCode) Then

                Else
                    addAdviespunt("AC3")
                End If

            End If
            If varAdviesslijtagespeling = True Then
                varFindCode = "AC4"
                If varAdviespunten.Exists(AddressOf FindByCode) Then

                Else
                    addAdviespunt("AC4")
                End If

            End If
            If varAdviesslijtagemechaniek = True Then
                varFindCode = "AC5"
                If varAdviespunten.Exists(AddressOf FindByCode) Then

                Else
                    addAdviespunt("AC5")
                End If

            End If
            ' The airbag flag writes to the repair advice list instead, so it is checked with an
            ' inline lambda; FindByCode only accepts Adviespunt items.
            If varAdviesAirbagGordel = True Then
                varFindCode = "RA1"
                If varReparatieadviespunten.Exists(Function(p) p.code = varFindCode) Then

                Else
                    addReparatieAdviespunt("RA1")
                End If

            End If
            ' ToArray copies the current list contents into the request, so later changes to the
            ' lists do not alter this request.
            .apk = New nl.vwe.diensten.apk.cApkInvoerV2
            With .apk
                .goedgekeurd = varGOEDGEKEURD
                .reparatiepunten = varReparatiepunten.ToArray
                .reparatieadviespunten = varReparatieadviespunten.ToArray
                .adviespunten = varAdviespunten.ToArray
                .opmerkingen = varOpmerkingen.ToArray
                .keurmeesterpasnummer = varKeurmeesterPasnummer
                .keurmeesterpincode = varkeurmeesterpincode
                .soorterkenning = varsoorterkenning
            End With

        End With


        Dim tmpVweEasyKey As Boolean
        ' Easy key mode is chosen when the general settings hold a non-empty easy key code; the
        ' flag and the service name together set up the connection.
        tmpVweEasyKey = Not String.IsNullOrEmpty(parVweAlgemeen.prpVweEasyKeyCode)
        mtdSetupVweConnectionProperties(lokService, conServiceNameIntern, tmpVweEasyKey)

        ' Cleared first so an error left by an earlier call cannot survive a successful one.
        PrpVweXmlError = Nothing
        Try
            lokOmniResultaat = lokService.VersturenV3(lokOmniAanroep)
        Catch ex As Exception
            If lokOmniResultaat IsNot Nothing Then
                If lokOmniResultaat.loginresult IsNot Nothing Then
                    PrpVweXmlError = New clsVweXmlError(lokOmniResultaat.loginresult.code, lokOmniResultaat.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                Else
                    PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                End If
            Else
                PrpVweXmlError = New clsVweXmlError(-1, ex.Message, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If
        Finally

        End Try
        ' Decides the final outcome: no result and no error yet gives a missing-result error; a
        ' result without loginresult is unrecognised; a non-zero login code is passed through,
        ' e.g. code 5 with its melding becomes error 5.
        If lokOmniResultaat Is Nothing Then
            If PrpVweXmlError Is Nothing Then
                PrpVweXmlError = New clsVweXmlError(-1, "Missend aanroep resultaat", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If
        Else
            If lokOmniResultaat.loginresult Is Nothing Then
                PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            ElseIf lokOmniResultaat.loginresult.code <> 0 Then
                '' Aanroep niet okay....
                PrpVweXmlError = New clsVweXmlError(lokOmniResultaat.loginresult.code, lokOmniResultaat.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            Else
                ' Only a zero login code stores the reply; the prpAntw members read these fields.
                PrpVweXmlError = Nothing
                varAntwApk = lokOmniResultaat.apk
                varAntwClient = lokOmniResultaat.client
                varAntwLoginResult = lokOmniResultaat.loginresult
                varAntwNieuwsBericht = lokOmniResultaat.nieuwsberichten
                varAntwTransactieOutput = lokOmniResultaat.transactie
                varAntwTransactieType = lokOmniResultaat.transactietype
                varAntwVoertuigSimple = lokOmniResultaat.voertuig
            End If
        End If
    End Sub

    ''' <summary>
    ''' Predicate for List.Exists over advice points; it compares against varFindCode, so the caller
    ''' must set that field first.
    ''' </summary>
    Private Function FindByCode(ByVal p As nl.vwe.diensten.apk.Adviespunt) As Boolean
        If p.code = varFindCode Then
            Return True
        End If
        Return False
    End Function

    Public Property prpAntwTransactieType() As String
        Get
            prpAntwTransactieType = varAntwTransactieType
        End Get
        Set(ByVal value As String)
            If varAntwTransactieType = value Then Exit Property
            varAntwTransactieType = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new clsAntwAPK from the stored reply on every read;
    ''' mtdVweDienstenApkAdviespuntenGet fills the five advice flags and a second approval value
    ''' through its ByRef arguments. Reading before any successful send dereferences Nothing and
    ''' throws.
    ''' </summary>
    Public ReadOnly Property prpAntwAPK() As clsAntwAPK
        Get
            Dim lokGoedgekeurd As Boolean
            Dim lokAdviesprofieldiepte As Boolean
            Dim lokAdvieslekkageschokdemper As Boolean
            Dim lokAdviesgeroestdeel As Boolean
            Dim lokAdviesslijtagespeling As Boolean
            Dim lokAdviesslijtagemechaniek As Boolean

            mtdVweDienstenApkAdviespuntenGet(varAntwApk, lokAdviesprofieldiepte, lokAdvieslekkageschokdemper, lokAdviesgeroestdeel, lokAdviesslijtagespeling, lokAdviesslijtagemechaniek, lokGoedgekeurd)
            prpAntwAPK = New clsAntwAPK(varAntwApk.keurmeesterpasnummer, varAntwApk.keurmeesterpincode, varAntwApk.goedgekeurd, varAntwApk.soorterkenning, lokAdviesprofieldiepte, lokAdvieslekkageschokdemper, lokAdviesgeroestdeel, lokAdviesslijtagespeling, lokAdviesslijtagemechaniek, lokGoedgekeurd)
        End Get
    End Property

    ''' <summary>
    ''' Has no As clause, so under Option Strict Off it returns Object and callers need late binding
    ''' or a cast. Each read walks authentication, end user, reference and session of the stored
    ''' client, so a missing level throws.
    ''' </summary>
    Public ReadOnly Property prpAntwClient()
        Get
            prpAntwClient = New clsAntwClient(varAntwClient.authenticatie.eindgebruiker.easykeycode, varAntwClient.authenticatie.eindgebruiker.klantnummer, varAntwClient.authenticatie.eindgebruiker.inlognaam, varAntwClient.authenticatie.eindgebruiker.wachtwoord, varAntwClient.referentie.info, varAntwClient.sessie.sessionkey)
        End Get
    End Property

    ''' <summary>
    ''' Since only replies with login code 0 are stored, the code wrapped here is 0 whenever this
    ''' succeeds.
    ''' </summary>
    Public ReadOnly Property prpAntwLoginResult() As clsAntwLoginResult
        Get
            prpAntwLoginResult = New clsAntwLoginResult(varAntwLoginResult.code, varAntwLoginResult.melding)
        End Get
    End Property

    ''' <summary>
    ''' Zero when no successful call has happened or the reply had no news array; use it as the
    ''' exclusive upper bound for the zero-based prpAntwNieuwsBericht.
    ''' </summary>
    Public ReadOnly Property prpAntwNieuwsBerichtCount() As Integer
        Get
            If varAntwNieuwsBericht Is Nothing Then
                prpAntwNieuwsBerichtCount = 0
            Else
                prpAntwNieuwsBerichtCount = varAntwNieuwsBericht.Length
            End If
        End Get
    End Property
    ''' <summary>
    ''' Zero-based; any failure, such as an index outside the array or no array at all, is caught
    ''' and yields Nothing instead of an exception.
    ''' </summary>
    Public Function prpAntwNieuwsBericht(ByVal parIndex As Integer) As clsAntwNieuwsBericht
        Try
            prpAntwNieuwsBericht = New clsAntwNieuwsBericht(varAntwNieuwsBericht(parIndex).kop, varAntwNieuwsBericht(parIndex).bericht)
        Catch ex As Exception
            prpAntwNieuwsBericht = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Copies the ten transaction fields of the stored reply into a new object on each read; throws
    ''' if no successful reply is stored.
    ''' </summary>
    Public ReadOnly Property prpAntwTransactieOutput() As clsAntwTransactieOutput
        Get
            prpAntwTransactieOutput = New clsAntwTransactieOutput(varAntwTransactieOutput.statuscode, varAntwTransactieOutput.kortemelding, varAntwTransactieOutput.extramelding, varAntwTransactieOutput.referentieidhen, varAntwTransactieOutput.isteruggemeldrdw, varAntwTransactieOutput.datumtijdregistratierdw, varAntwTransactieOutput.datumtijdeerstetoelating, varAntwTransactieOutput.vervaldatumkeuring, varAntwTransactieOutput.transactiecoderdw, varAntwTransactieOutput.wachttijd)
        End Get
    End Property

    Public ReadOnly Property prpAntwVoertuigSimple() As clsAntwVoertuigSimple
        Get
            prpAntwVoertuigSimple = New clsAntwVoertuigSimple(varAntwVoertuigSimple.kenteken, varAntwVoertuigSimple.meldcode, varAntwVoertuigSimple.merk, varAntwVoertuigSimple.modeltype, varAntwVoertuigSimple.chassisnummer, varAntwVoertuigSimple.tellerstand)
        End Get
    End Property

    ''' <summary>
    ''' Counts the repair points returned in the reply; 0 when there is no reply or the reply has no
    ''' repair point array.
    ''' </summary>
    Public ReadOnly Property prpAntwAdviezenCount() As Integer
        Get

            If varAntwApk Is Nothing Then
                prpAntwAdviezenCount = 0
            ElseIf varAntwApk.reparatiepunten Is Nothing Then
                prpAntwAdviezenCount = 0
            Else

                prpAntwAdviezenCount = varAntwApk.reparatiepunten.Length
            End If


        End Get
    End Property
    ''' <summary>
    ''' Zero-based like prpAntwNieuwsBericht but unguarded: an index at or above
    ''' prpAntwAdviezenCount, or no stored reply, throws.
    ''' </summary>
    Public Function prpAntwAdviezen(ByVal parIndex As Integer) As clsAntwApkAdviezen
        prpAntwAdviezen = New clsAntwApkAdviezen(varAntwApk.reparatiepunten(parIndex).code, varAntwApk.reparatiepunten(parIndex).aantal)
    End Function

    ''' <summary>
    ''' Shows one repair point from the request list, not from the reply, in a message box; parIndex
    ''' is one-based and clamped into range. With 3 points, parIndex 5 gives min 3, max 3, index 2,
    ''' the last point; parIndex 0 gives min 0, max 1, index 0, the first.
    ''' </summary>
    Public Sub mtdMsgBoxAdvies(ByVal parIndex As Integer)
        Dim lokIndex As Integer
        Dim lokAPKAdviesArrayMaxIndex As Integer

        lokAPKAdviesArrayMaxIndex = varReparatiepunten.Count

        ' An empty list shows a notice and returns, which also keeps the clamping below from
        ' producing index -1.
        If lokAPKAdviesArrayMaxIndex = 0 Then
            MsgBox("Geen advies aanwezig.", vbInformation, "FendaVel")
            Exit Sub
        End If
        lokIndex = Math.Min(parIndex, lokAPKAdviesArrayMaxIndex)
        lokIndex = Math.Max(lokIndex, 1)
        lokIndex -= 1
        MsgBox(varReparatiepunten.Item(lokIndex).code & "  " & varReparatiepunten.Item(lokIndex).aantal, vbInformation, "FendaVel")
    End Sub

End Class
