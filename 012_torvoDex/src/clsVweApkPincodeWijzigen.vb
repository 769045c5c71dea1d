' Changes a keurmeester PIN through the APK web service's WijzigKmPincode operation and exposes
' the reply to COM callers. The caller sets the pass number, current PIN and new PIN, calls
' mtdAPKMelden with the shared settings object, then checks PrpVweXmlError: Nothing means the
' reply parts were stored. Reply fields change only on a successful call, so after a failure the
' prpAntw* members still show an earlier success or find Nothing. Error handling and result
' classification follow the same steps as the inspection-report request, but the client block is
' filled by mtdVweAlgemeenApk2 and the reply adds a transaction block and an echo of the PIN
' request.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' The fixed class, interface and events IDs keep this class's COM registration stable between
''' builds.
''' </summary>
<ComClass(clsVweApkPincodeWijzigen.ClassId, clsVweApkPincodeWijzigen.InterfaceId, clsVweApkPincodeWijzigen.EventsId)>
Public Class clsVweApkPincodeWijzigen
    Public Const ClassId As String = "6C2DA462-A7CD-434D-AC88-31BB58FE82C3"
    Public Const InterfaceId As String = "FEDC26C0-1E68-4658-BF36-E4B694F602B9"
    Public Const EventsId As String = "8550B73B-8827-4AB8-85D9-577FC6DDA1B1"
    ''' <summary>
    ''' Passed as the service name when the proxy's connection settings are applied.
    ''' </summary>
    Public Const conServiceNameIntern As String = "VweApk"

    Private varVweXmlError As clsVweXmlError
    ''' <summary>
    ''' The three request inputs start as empty strings, so an unset value is sent as empty text
    ''' rather than Nothing.
    ''' </summary>
    Private varKeurmeesterpasnummer As String = ""
    Private varKeurmeesterpincode As String = ""
    Private varKeurmeesterpincodenieuw As String = ""
    Private varAntwLoginResult As nl.vwe.diensten.apk.cLoginResult
    Private varAntwAFKEURCODE As nl.vwe.diensten.apk.cSessie
    Private varAntwNieuwsBericht() As nl.vwe.diensten.apk.CNieuwsBericht
    ''' <summary>
    ''' The varAntw* fields hold parts of the last successful reply for the prpAntw* members.
    ''' </summary>
    Private varAntwClient As nl.vwe.diensten.apk.cClient
    Private varAntwTransactieOutput As nl.vwe.diensten.apk.cTransactieOutput
    Private varAntwWijzigkmpincode As nl.vwe.diensten.apk.cWijzigKmPincode
    Private varAntwWijzigkmpincodeResult As nl.vwe.diensten.apk.cWijzigKmPincodeResult
    Private varAntwALGEMENEGEGEVENS As nl.rdc.diensten.apk.AlgemeneGegevensAntwoord = Nothing

    ''' <summary>
    ''' Nothing after a call means success; any failure leaves a fatal-category error with either
    ''' the server's code or -1.
    ''' </summary>
    Public Property PrpVweXmlError() As clsVweXmlError
        Get
            PrpVweXmlError = varVweXmlError
        End Get
        Set(ByVal Value As clsVweXmlError)
            If varVweXmlError Is Value Then
                Return
            End If

            varVweXmlError = Value
        End Set
    End Property
    Public Property prpKeurmeesterpasnummer() As String
        Get
            prpKeurmeesterpasnummer = varKeurmeesterpasnummer
        End Get
        Set(ByVal Value As String)
            If varKeurmeesterpasnummer = Value Then
                Return
            End If

            varKeurmeesterpasnummer = Value
        End Set
    End Property
    Public Property prpKeurmeesterpincode() As String
        Get
            prpKeurmeesterpincode = varKeurmeesterpincode
        End Get
        Set(ByVal Value As String)
            If varKeurmeesterpincode = Value Then
                Return
            End If

            varKeurmeesterpincode = Value
        End Set
    End Property
    Public Property prpKeurmeesterpincodenieuw() As String
        Get
            prpKeurmeesterpincodenieuw = varKeurmeesterpincodenieuw
        End Get
        Set(ByVal Value As String)
            If varKeurmeesterpincodenieuw = Value Then
                Return
            End If

            varKeurmeesterpincodenieuw = Value
        End Set
    End Property

    Sub mtdAPKMelden(ByRef parVweAlgemeen As clsVweXmlAlgemeen)
        Dim lokService As New nl.vwe.diensten.apk.wsAPK
        Dim lokDataIn As New nl.vwe.diensten.apk.cAPK_XMLInWijzigKmPincode
        Dim lokDataUt As nl.vwe.diensten.apk.cAPK_XMLOutWijzigKmPincode = Nothing

        ' Stores the settings in a module-level field shared by all instances, so the latest
        ' caller's object is the one held there.
        modOmniXmlUtilities.varVweAlgemeen = parVweAlgemeen
        With lokDataIn
            ' Fills the client block with mtdVweAlgemeenApk2, whereas the inspection-report
            ' request uses mtdVweAlgemeenApk.
            parVweAlgemeen.mtdVweAlgemeenApk2(.client)
            .wijzigkmpincode = New nl.vwe.diensten.apk.cWijzigKmPincode
            .wijzigkmpincode.keurmeesterpasnummer = varKeurmeesterpasnummer
            .wijzigkmpincode.keurmeesterpincode = varKeurmeesterpincode
            .wijzigkmpincode.keurmeesterpincodenieuw = varKeurmeesterpincodenieuw

        End With

        ' The last argument is True only when an easy key code is present in the settings.
        modOmniXmlUtilities.mtdSetupVweConnectionProperties(lokService, conServiceNameIntern, Not (String.IsNullOrEmpty(parVweAlgemeen.prpVweEasyKeyCode)))

        ' Reset first so a stale error from an earlier call cannot remain after this one succeeds.
        PrpVweXmlError = Nothing
        Try
            lokDataUt = lokService.WijzigKmPincode(lokDataIn)
        Catch Err As Exception
            If lokDataUt IsNot Nothing Then
                If lokDataUt.loginresult IsNot Nothing Then
                    PrpVweXmlError = New clsVweXmlError(lokDataUt.loginresult.code, lokDataUt.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                Else
                    PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                End If
            Else
                PrpVweXmlError = New clsVweXmlError(-1, Err.Message, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If
        Finally

        End Try

        ' No reply without an error yields a missing-result error; a reply without loginresult
        ' yields an unrecognised-shape error; a non-zero code such as 7 yields error code 7 with
        ' the server's message; only code 0 reaches the storing branch.
        If lokDataUt Is Nothing Then
            If PrpVweXmlError Is Nothing Then
                PrpVweXmlError = New clsVweXmlError(-1, "Missend aanroep resultaat", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If
        Else
            If lokDataUt.loginresult Is Nothing Then
                PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            ElseIf lokDataUt.loginresult.code <> 0 Then
                PrpVweXmlError = New clsVweXmlError(lokDataUt.loginresult.code, lokDataUt.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            Else
                PrpVweXmlError = Nothing
                varAntwClient = lokDataUt.client
                varAntwLoginResult = lokDataUt.loginresult
                varAntwNieuwsBericht = lokDataUt.nieuwsberichten
                varAntwTransactieOutput = lokDataUt.transactie
                varAntwWijzigkmpincode = lokDataUt.wijzigkmpincode
                varAntwWijzigkmpincodeResult = lokDataUt.wijzigkmpincoderesult
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates a fresh wrapper on every read and throws if no successful call has stored a client.
    ''' </summary>
    Public ReadOnly Property prpAntwClient() As Object
        Get
            prpAntwClient = New clsAntwClient(varAntwClient.authenticatie.eindgebruiker.easykeycode, varAntwClient.authenticatie.eindgebruiker.klantnummer.ToString, varAntwClient.authenticatie.eindgebruiker.inlognaam, varAntwClient.authenticatie.eindgebruiker.wachtwoord, varAntwClient.referentie.info, varAntwClient.sessie.sessionkey)
        End Get
    End Property
    Public ReadOnly Property prpAntwLoginResult() As clsAntwLoginResult
        Get
            prpAntwLoginResult = New clsAntwLoginResult(varAntwLoginResult.code, varAntwLoginResult.melding)
        End Get
    End Property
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
    ''' Zero-based; an index past the end, a negative index or a missing array returns Nothing
    ''' instead of raising.
    ''' </summary>
    Public Function prpAntwNieuwsBericht(ByVal parIndex As Integer) As clsAntwNieuwsBericht
        Dim lokError As Exception

        Try
            prpAntwNieuwsBericht = New clsAntwNieuwsBericht(varAntwNieuwsBericht(parIndex).kop, varAntwNieuwsBericht(parIndex).bericht)
        Catch lokError
            prpAntwNieuwsBericht = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Unlike the other reply readers, returns Nothing when the reply had no transaction block, and
    ''' otherwise copies its ten fields into a new wrapper.
    ''' </summary>
    Public ReadOnly Property prpAntwTransactieOutput() As clsAntwTransactieOutput
        Get
            If varAntwTransactieOutput Is Nothing Then
                prpAntwTransactieOutput = Nothing
            Else
                prpAntwTransactieOutput = New clsAntwTransactieOutput(varAntwTransactieOutput.statuscode, varAntwTransactieOutput.kortemelding, varAntwTransactieOutput.extramelding, varAntwTransactieOutput.referentieidhen, varAntwTransactieOutput.isteruggemeldrdw, varAntwTransactieOutput.datumtijdregistratierdw, varAntwTransactieOutput.datumtijdeerstetoelating, varAntwTransactieOutput.vervaldatumkeuring, varAntwTransactieOutput.transactiecoderdw, varAntwTransactieOutput.wachttijd)
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reads the pass number echoed in the reply's wijzigkmpincode block, not the value set through
    ''' prpKeurmeesterpasnummer; it throws if that block was not stored.
    ''' </summary>
    Public ReadOnly Property prpAntwKeurmeesterPasnummer() As String
        Get
            prpAntwKeurmeesterPasnummer = varAntwWijzigkmpincode.keurmeesterpasnummer
        End Get
    End Property
    ''' <summary>
    ''' Current PIN as echoed in the stored reply block, with the same requirement that the block
    ''' exists.
    ''' </summary>
    Public ReadOnly Property prpAntwKeurmeesterPincode() As String
        Get
            prpAntwKeurmeesterPincode = varAntwWijzigkmpincode.keurmeesterpincode
        End Get
    End Property
    ''' <summary>
    ''' New PIN as echoed in the stored reply block, with the same requirement that the block
    ''' exists.
    ''' </summary>
    Public ReadOnly Property prpAntwKeurmeesterPincodenieuw() As String
        Get
            prpAntwKeurmeesterPincodenieuw = varAntwWijzigkmpincode.keurmeesterpincodenieuw
        End Get
    End Property
    ''' <summary>
    ''' Reads the failure description from the stored result block, which must exist after a
    ''' successful call.
    ''' </summary>
    Public ReadOnly Property prpAntwWijzigkmPINfoutomschrijving() As String
        Get
            prpAntwWijzigkmPINfoutomschrijving = varAntwWijzigkmpincodeResult.foutomschrijving
        End Get
    End Property
    ''' <summary>
    ''' Reports the result block's transaction flag; this reader has no Nothing check, so it needs a
    ''' stored result block.
    ''' </summary>
    Public ReadOnly Property prpAntwWijzigkmPINtransactieok() As Boolean
        Get
            prpAntwWijzigkmPINtransactieok = varAntwWijzigkmpincodeResult.transactieok
        End Get
    End Property
End Class
