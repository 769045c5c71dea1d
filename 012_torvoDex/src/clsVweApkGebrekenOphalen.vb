' Fetches APK defect records from the VWE APK web service for a given query date and exposes the
' answer to COM callers. Set voorDatum first, then call mtdAPKGebrekenOphalen with the shared
' connection settings. That call fills the request, invokes OpvragenGebreken and sorts every
' failure into PrpVweXmlError. It copies the answer parts into private fields only when the login
' code is 0. The read-only response properties and prpAntwGebreken then read those fields, so they
' reflect the last successful call.
Option Strict On
Option Explicit On

Imports torvoDex.nl.vwe.diensten.apk
Imports torvoDex.nl.vwe.xmlmode_easy

''' <summary>
''' The three constants below supply the COM class, interface and events identifiers, so they must
''' stay unchanged for existing COM clients.
''' </summary>
<ComClass(clsVweApkGebrekenOphalen.ClassId, clsVweApkGebrekenOphalen.InterfaceId, clsVweApkGebrekenOphalen.EventsId)> _
Public Class clsVweApkGebrekenOphalen

    Public Const ClassId As String = "CE29573E-C435-4F09-B90A-EF93452FF188"
    Public Const InterfaceId As String = "51C8482A-38D8-43C8-9397-F3AC33AF9567"
    Public Const EventsId As String = "B29CF540-984E-41CE-8886-B54D06F6DF14"

    ''' <summary>
    ''' Passed to mtdSetupVweConnectionProperties to choose which service's connection settings
    ''' apply.
    ''' </summary>
    Public Const conServiceNameIntern As String = "VweApk"

    Private varVweXmlError As clsVweXmlError

    'Antwoord berichten 
    Private varAntwApkV2 As cApkInvoerV2


    Private varAntwLoginResult As cLoginResult
    Private varAntwAFKEURCODE As cSessie
    Private varAntwNieuwsBericht() As CNieuwsBericht
    Private varAntwClient As cClient
    Private varAntwTransactieOutput As cTransactieOutput
    Private varAntwVoertuigSimple As cVoertuigAPKV2
    Private varAntwTransactieType As String = ""
    Private varAntwEINDEQUARANTAINETIJD As String = ""
    Private varAntwKENTEKEN As String = ""
    Private varAntwKILOMETERSTAND As String = ""
    Private varAntwKORTEMELDINGRDW As String = ""
    Private varAntwSOORTERKENNING As String = ""
    Private varAntwSTEEKPROEF As String = ""
    Private varAntwTIJDMELDING As String = ""
    Private varAntwTRANSACTIECODERDW As String = ""
    ''' <summary>
    ''' Holds the default Date value until voorDatum is set, and that value is then sent as the
    ''' query date.
    ''' </summary>
    Private vardatum As Date = CDate(Nothing)
    Private varAntwfoutomschrijving As String
    Private varAntwtransactieok As Boolean
    Private varGebreken As cGebrek()


    Public Property PrpVweXmlError() As clsVweXmlError
        Get
            PrpVweXmlError = varVweXmlError
        End Get

        Set(ByVal New_VweXmlError As clsVweXmlError)
            ' Assigning the same instance again is skipped.
            If varVweXmlError Is New_VweXmlError Then Exit Property

            varVweXmlError = New_VweXmlError

        End Set

    End Property

    Public Property voorDatum() As Date
        Get
            Return vardatum
        End Get
        Set(ByVal value As Date)
            vardatum = value
        End Set
    End Property


    Public Sub mtdAPKGebrekenOphalen(ByRef parVweAlgemeen As clsVweXmlAlgemeen)
        Dim lvwsAPKv4 As New wsAPK
        ' Request object: client credentials come from parVweAlgemeen and the query date from
        ' voorDatum.
        Dim lintInfoI As New cAPK_XMLInOpvragenGebreken
        Dim lintInfoO As cAPK_XMLOutOpvragenGebreken = Nothing
        varVweAlgemeen = parVweAlgemeen

        Dim blnIsEasyKey As Boolean


        With lintInfoI
            parVweAlgemeen.mtdVweAlgemeenApk2(.client)
            .gebrekengegevens = New cOpvragenGebrekenInput
            .gebrekengegevens.datumopvraging = vardatum
        End With

        ' A non-empty easy key code selects the easy-key address of the service.
        blnIsEasyKey = Not String.IsNullOrEmpty(parVweAlgemeen.prpVweEasyKeyCode)

        mtdSetupVweConnectionProperties(lvwsAPKv4, conServiceNameIntern, blnIsEasyKey)
        ' Cleared before the call so that only errors from this call remain afterwards.
        PrpVweXmlError = Nothing
        Try
            lintInfoO = lvwsAPKv4.OpvragenGebreken(lintInfoI)
        Catch lobjException As Exception
            If lintInfoO IsNot Nothing Then
                If lintInfoO.loginresult IsNot Nothing Then
                    PrpVweXmlError = New clsVweXmlError(lintInfoO.loginresult.code, lintInfoO.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                Else
                    PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                End If
            Else
                PrpVweXmlError = New clsVweXmlError(-1, lobjException.Message, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If
        Finally
        End Try

        ' Decides the final error state. A missing result, a missing loginresult or a non-zero
        ' login code each produce a fatal error. On these paths the answer fields keep whatever an
        ' earlier successful call stored.
        If lintInfoO Is Nothing Then
            ' Only sets a generic error when the catch block has not already recorded a more
            ' specific one.
            If PrpVweXmlError Is Nothing Then PrpVweXmlError = New clsVweXmlError(-1, "Missend aanroep resultaat", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
        Else
            If lintInfoO.loginresult Is Nothing Then
                PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            ElseIf lintInfoO.loginresult.code <> 0 Then
                PrpVweXmlError = New clsVweXmlError(lintInfoO.loginresult.code, lintInfoO.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            Else
                PrpVweXmlError = Nothing

                varAntwClient = lintInfoO.client
                varAntwLoginResult = lintInfoO.loginresult
                varAntwNieuwsBericht = lintInfoO.nieuwsberichten


                ' An absent opvragengebrekenresult is treated as a successful transaction. When
                ' transactieok is False, the service's failure description is kept in
                ' varAntwfoutomschrijving.
                If lintInfoO.opvragengebrekenresult IsNot Nothing Then
                    If lintInfoO.opvragengebrekenresult.transactieok Then
                        varAntwtransactieok = True
                    Else
                        varAntwfoutomschrijving = lintInfoO.opvragengebrekenresult.foutomschrijving
                        varAntwtransactieok = False
                    End If
                Else
                    varAntwtransactieok = True
                End If

                varGebreken = lintInfoO.gebreken
            End If
        End If
    End Sub


#Region " Response "

    Public ReadOnly Property prpAntwClient() As Object
        Get
            ' Reads nested authentication, reference and session fields of the stored client, so
            ' it needs a successful call first. Otherwise varAntwClient is Nothing and the access
            ' throws.
            prpAntwClient = New clsAntwClient(varAntwClient.authenticatie.eindgebruiker.easykeycode, varAntwClient.authenticatie.eindgebruiker.klantnummer.ToString, varAntwClient.authenticatie.eindgebruiker.inlognaam, varAntwClient.authenticatie.eindgebruiker.wachtwoord, varAntwClient.referentie.info, varAntwClient.sessie.sessionkey)
        End Get
    End Property


    'Algemene velden
    Public ReadOnly Property prpAntwLoginResult() As clsAntwLoginResult
        Get
            ' Also relies on a successful call having stored varAntwLoginResult.
            prpAntwLoginResult = New clsAntwLoginResult(varAntwLoginResult.code, varAntwLoginResult.melding)
        End Get
    End Property

    'Property met een antwoord velden
    Public ReadOnly Property prpAntwNieuwsBerichtCount() As Integer
        Get
            ' Returns 0 when the service sent no news messages, so callers can loop from 0 to
            ' Count - 1 safely.
            If ((varAntwNieuwsBericht Is Nothing)) Then
                Return 0
            Else
                Return varAntwNieuwsBericht.Length
            End If
        End Get

    End Property

    Public Function prpAntwNieuwsBericht(ByVal parIndex As Integer) As clsAntwNieuwsBericht
        ' An index outside the array, or no messages at all, yields Nothing instead of an
        ' exception. For example, with a count of 2, index 2 returns Nothing.
        Try
            prpAntwNieuwsBericht = New clsAntwNieuwsBericht(varAntwNieuwsBericht(parIndex).kop, varAntwNieuwsBericht(parIndex).bericht)
        Catch objException As Exception
            prpAntwNieuwsBericht = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the array exactly as the service delivered it and may be Nothing. The setter lets
    ''' callers replace the stored defects directly.
    ''' </summary>
    Public Property prpAntwGebreken() As cGebrek()
        Get
            Return varGebreken
        End Get
        Set(ByVal value As cGebrek())
            varGebreken = value
        End Set
    End Property

#End Region
End Class
