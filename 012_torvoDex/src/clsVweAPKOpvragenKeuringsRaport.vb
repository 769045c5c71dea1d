' Requests an inspection report for a kenteken and reference from the APK web service and exposes
' the reply to COM callers. The caller sets prpKenteken and prpReferentieidhen, calls
' mtdAPKOpvragenKeuringsrapport with the shared settings object, then checks PrpVweXmlError:
' Nothing means the reply was stored and the prpAntw* members may be read. The stored reply fields
' are replaced only on a successful call, so after a failure they keep what an earlier success
' left, or stay Nothing. mtdWritePdfKeuringsrapport turns the stored Base64 report text into a
' file and needs a successful call first.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' The fixed class, interface and events IDs keep the COM registration of this class the same from
''' build to build.
''' </summary>
<ComClass(clsVweAPKOpvragenKeuringsRaport.ClassId, clsVweAPKOpvragenKeuringsRaport.InterfaceId, clsVweAPKOpvragenKeuringsRaport.EventsId)>
Public Class clsVweAPKOpvragenKeuringsRaport
    Public Const ClassId As String = "03C8622C-E99B-4E27-93F1-46FBC0DEEE7C"
    Public Const InterfaceId As String = "1C259449-D921-4C62-9282-723B1C68196B"
    Public Const EventsId As String = "A0289652-0483-4121-937A-6E7DD20441FF"

    ''' <summary>
    ''' Passed as the service name to mtdSetupVweConnectionProperties when the proxy is configured.
    ''' </summary>
    Public Const conServiceNameIntern As String = "VweApk"
    Private varVweXmlError As clsVweXmlError
    Private varKenteken As String = ""
    Private varReferentieidhen As String
    ''' <summary>
    ''' The varAntw* fields hold parts of the last successful reply and are read by the prpAntw*
    ''' members.
    ''' </summary>
    Private varAntwLoginResult As nl.vwe.diensten.apk.cLoginResult
    Private varAntwAFKEURCODE As nl.vwe.diensten.apk.cSessie
    Private varAntwNieuwsBericht() As nl.vwe.diensten.apk.CNieuwsBericht
    Private varAntwClient As nl.vwe.diensten.apk.cClient
    Private varAntwOpvragenkeuringsrapportResult As nl.vwe.diensten.apk.cOpvragenKeuringsrapportResult
    Private varAntwpdfkeuringsrapport As String
    Private varAntwALGEMENEGEGEVENS As nl.rdc.diensten.apk.AlgemeneGegevensAntwoord = Nothing
    ''' <summary>
    ''' Nothing after a call means success; any failure leaves a fatal-category error here with
    ''' either the server's code or -1.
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
    Public Property prpKenteken() As String
        Get
            prpKenteken = varKenteken
        End Get
        Set(ByVal Value As String)
            If varKenteken = Value Then
                Return
            End If

            varKenteken = Value
        End Set
    End Property

    Public Property prpReferentieidhen() As String
        Get
            prpReferentieidhen = varReferentieidhen
        End Get
        Set(ByVal Value As String)
            If varReferentieidhen = Value Then
                Return
            End If

            varReferentieidhen = Value
        End Set
    End Property
    Sub mtdAPKOpvragenKeuringsrapport(ByRef parVweAlgemeen As clsVweXmlAlgemeen)
        Dim lokService As New nl.vwe.diensten.apk.wsAPK
        Dim lokDataIn As New nl.vwe.diensten.apk.cAPK_XMLInOpvragenKeuringsrapport()
        Dim lokDataUt As nl.vwe.diensten.apk.cAPK_XMLOutOpvragenKeuringsrapport = Nothing

        ' Stores the settings object in a module-level field, which is shared by every instance,
        ' so the most recent caller's settings are the ones held there.
        modOmniXmlUtilities.varVweAlgemeen = parVweAlgemeen
        With lokDataIn
            ' Fills the request's client block from the shared settings; the PIN-change class uses
            ' mtdVweAlgemeenApk2 for the same step.
            parVweAlgemeen.mtdVweAlgemeenApk(.client)
            .opvragenkeuringsrapport = New nl.vwe.diensten.apk.cOpvragenKeuringsrapport
            .opvragenkeuringsrapport.kenteken = varKenteken
            .opvragenkeuringsrapport.referentieidhen = varReferentieidhen
        End With

        ' The third argument is True only when the settings carry a non-empty easy key code.
        modOmniXmlUtilities.mtdSetupVweConnectionProperties(lokService, conServiceNameIntern, Not (String.IsNullOrEmpty(parVweAlgemeen.prpVweEasyKeyCode)))

        ' Cleared before the call so an error from an earlier call cannot survive a later success.
        PrpVweXmlError = Nothing
        Try
            lokDataUt = lokService.OpvragenKeuringsrapport(lokDataIn)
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

        ' Classifies the reply: no reply and no error gives a missing-result error, no loginresult
        ' gives an unrecognised-shape error, a non-zero code such as 12 gives error code 12 with
        ' the server's message, and only code 0 stores the reply.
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
                varAntwOpvragenkeuringsrapportResult = lokDataUt.opvragenkeuringsrapportresult
                varAntwpdfkeuringsrapport = lokDataUt.pdfkeuringsrapport

            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a new wrapper on every read; before a successful call the stored client is Nothing,
    ''' so the nested access throws.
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
    ''' <summary>
    ''' Returns 0 when the reply carried no news array, so callers can loop without a null check.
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
    ''' Index is zero-based; an out-of-range index or a missing array returns Nothing instead of
    ''' throwing, so with two messages index 2 gives Nothing.
    ''' </summary>
    Public Function prpAntwNieuwsBericht(ByVal parIndex As Integer) As clsAntwNieuwsBericht
        Dim lokError As Exception

        Try
            prpAntwNieuwsBericht = New clsAntwNieuwsBericht(varAntwNieuwsBericht(parIndex).kop, varAntwNieuwsBericht(parIndex).bericht)
        Catch lokError
            prpAntwNieuwsBericht = Nothing
        End Try
    End Function

    Public ReadOnly Property prpAntwpdfkeuringsrapport() As String
        Get
            prpAntwpdfkeuringsrapport = varAntwpdfkeuringsrapport
        End Get
    End Property

    ''' <summary>
    ''' Needs a successful call whose reply included a result block, because the block is read
    ''' without a check.
    ''' </summary>
    Public ReadOnly Property prpAntwOpvragenkeuringsrapportfoutomschrijving() As String
        Get
            prpAntwOpvragenkeuringsrapportfoutomschrijving = varAntwOpvragenkeuringsrapportResult.foutomschrijving
        End Get
    End Property
    ''' <summary>
    ''' Returns False when no result block was stored, so a failed or never-made call reads as not
    ''' OK.
    ''' </summary>
    Public ReadOnly Property prpAntwOpvragenkeuringsrapporttransactieok() As Boolean
        Get
            If varAntwOpvragenkeuringsrapportResult Is Nothing Then
                prpAntwOpvragenkeuringsrapporttransactieok = False
            Else
                prpAntwOpvragenkeuringsrapporttransactieok = varAntwOpvragenkeuringsrapportResult.transactieok
            End If
        End Get
    End Property

    Function mtdWritePdfKeuringsrapport(ByVal parDoelFile As String) As Boolean
        Dim lokBytes() As Byte
        Dim lokStream As System.IO.FileStream
        Dim lokBase64modulo As Integer

        ' Base64 text must be a multiple of four characters; the remainder picks how many "=" to
        ' append, so length 10 gives remainder 2 and (4-2) Mod 4 = 2 pads, while length 8 gives
        ' (4-0) Mod 4 = 0 pads.
        lokBase64modulo = varAntwpdfkeuringsrapport.Length Mod 4
        lokBytes = System.Convert.FromBase64String(prpAntwpdfkeuringsrapport & "===".Substring(0, (4 - lokBase64modulo) Mod 4))
        ' The file is created only after decoding succeeded, so malformed text throws before any
        ' file is touched; File.Create replaces an existing file.
        lokStream = System.IO.File.Create(parDoelFile)
        Try
            lokStream.Write(lokBytes, 0, lokBytes.Length)
        Finally
            ' Closing in Finally releases the file handle even when the write throws.
            lokStream.Close()
        End Try
        ' Returns True on every normal exit; failures reach the caller as exceptions, never as
        ' False.
        mtdWritePdfKeuringsrapport = True
    End Function
End Class
