' Prepares SOAP proxies for two groups of web services and collects error information for one of
' them. The setup routines give a proxy fixed connection settings and attach a client certificate
' from the current user's personal store, matched on the serial number held in the shared settings
' objects. They then read the endpoint URL from the registry and fall back to a production
' default. RDC setup clears the module-level error state and records locally produced errors,
' which mtdRdcXmlPrepareErrorInfo later weighs against the service error. The remaining helpers
' wrap XML text in a root element and convert APK advice codes to and from Boolean flags.
Option Strict On
Option Explicit On

Imports System.Text
Imports System.Web.Services.Protocols
Imports System.Security
Imports RDCSV = torvoDex.fendavel.webservices.rdc
Imports ADSV = torvoDex.fendavel.webservices.dso
Imports ACCOMSV = torvoDex.nl.fendavel.services.accountant
Imports MINFINSV = torvoDex.vwe.ondernemer.ws.dfd2009
Imports CRMSV = torvoDex.nl.vwe.diensten.crm
Imports APKSV = torvoDex.nl.vwe.diensten.apk
Imports RDWSV = torvoDex.nl.dns.diensten.ondernemer.wbd
Imports NT = torvoDex.fendavel.webservices.rdc
Imports System.Security.Cryptography.X509Certificates

Module modOmniXmlUtilities

#Region "Member Variables"
    ''' <summary>
    ''' Error number that marks an error as produced here rather than by the service;
    ''' mtdRdcXmlPrepareErrorInfo uses it to give such an error priority.
    ''' </summary>
    Private Const conLokaalGegenereerdeFout As Integer = 9
    Public varRdcXmlError As clsRdcXmlError
    ''' <summary>
    ''' Holds errors raised locally during setup, such as a missing certificate, separately from
    ''' varRdcXmlError.
    ''' </summary>
    Public varShadowError As clsRdcXmlError

    ''' <summary>
    ''' Must be assigned before either certificate lookup or setup routine runs, because those read
    ''' the serial code through it without a Nothing check.
    ''' </summary>
    Public varRdcAlgemeen As clsRdcXmlAlgemeen = Nothing
    Public varVweAlgemeen As clsVweXmlAlgemeen = Nothing
    Public varRdwAlgemeen As clsRdwXmlAlgemeen = Nothing

    ''' <summary>
    ''' Starts as "" but RDC setup resets it to Nothing. Whether it is Nothing decides between the
    ''' fatal and the communication message in mtdRdcXmlPrepareErrorInfo.
    ''' </summary>
    Dim varExceptionMsg As String = ""
#End Region

#Region "Routines Certificaten"
    ''' <summary>
    ''' Returns the first certificate in store order whose serial number equals the configured
    ''' serial code, ignoring case, or Nothing if no code is set or nothing matches.
    ''' </summary>
    Public Function mtdGetRDWCertificate() As X509Certificate2
        Dim theSettings As New StringBuilder
        Dim theCertificates As X509CertificateCollection

        Dim store As New X509Store("MY", StoreLocation.CurrentUser)
        store.Open(OpenFlags.ReadOnly)
        Try
            If varRdcAlgemeen.prpCertificateSerialCode Is Nothing Then Return Nothing

            Dim results = store.Certificates.GetEnumerator()
            While results.MoveNext()
                Dim tbufCertificate = results.Current()
                ' The prefix test plus the equal-length test together amount to case-insensitive
                ' equality. For example, code "0a1b" matches serial "0A1B", while code "0A1B2C"
                ' passes the prefix test against "0A1B" but fails on length.
                If varRdcAlgemeen.prpCertificateSerialCode.StartsWith(tbufCertificate.GetSerialNumberString, StringComparison.OrdinalIgnoreCase) Then
                    If varRdcAlgemeen.prpCertificateSerialCode.Length = tbufCertificate.GetSerialNumberString.Length Then
                        Return tbufCertificate
                    End If
                End If
            End While

            Return Nothing
        Finally
            ' The store is closed on every path, including the early Return Nothing.
            store.Close()
        End Try

    End Function
#End Region
#Region "Routines RDC"
    ''' <summary>
    ''' Must run before the service call, because it clears all three error values that
    ''' mtdRdcXmlPrepareErrorInfo reads afterwards.
    ''' </summary>
    Public Sub mtdSetupRdcConnectionProperties(ByVal parServiceProxie As SoapHttpClientProtocol, ByVal parServiceName As String)
        'Alle vaste waarden geven
        varRdcXmlError = Nothing
        varShadowError = Nothing
        varExceptionMsg = Nothing
        parServiceProxie.AllowAutoRedirect = True
        parServiceProxie.Credentials = System.Net.CredentialCache.DefaultCredentials
        parServiceProxie.PreAuthenticate = True
        parServiceProxie.SoapVersion = SoapProtocolVersion.Default
        Dim tbufCertificateFound As X509Certificate2
        tbufCertificateFound = mtdGetRDWCertificate()

        'methode die vanuit systeem de certificaten gaat zoeken
        If tbufCertificateFound Is Nothing Then
            ' In Visual Basic a Nothing string compares equal to "", so an unset serial code also
            ' produces the "no certificate configured" error. Both cases carry number
            ' conLokaalGegenereerdeFout, and the proxy is still prepared without a certificate.
            If varRdcAlgemeen.prpCertificateSerialCode = "" Then
                varShadowError = New clsRdcXmlError(conLokaalGegenereerdeFout, "Er is geen certificaat ingesteld.", clsRdcXmlError.enmErrorCatagorys.encErrCatCommunicatie)
            Else
                varShadowError = New clsRdcXmlError(conLokaalGegenereerdeFout, "Het ingestelde certificaat kon niet worden gevonden.", clsRdcXmlError.enmErrorCatagorys.encErrCatCommunicatie)
            End If
            'foutmelding komt in copy
        Else
            parServiceProxie.ClientCertificates.Add(tbufCertificateFound)
        End If

        'Ophalen Url
        parServiceProxie.Url = mtdRegistryReadIgnoreEmpty("HKEY_CURRENT_USER\Software\Fendavel\V7\Url", parServiceName, clsProductieURLWaardes.mtdURLProductieGet(parServiceName))

    End Sub

#End Region
#Region "Routines Vwe"
    Public Function mtdGetVWECertificate() As X509Certificate2
        Dim theSettings As New StringBuilder
        Dim theCertificates As X509CertificateCollection

        Dim store As New X509Store("MY", StoreLocation.CurrentUser)
        store.Open(OpenFlags.ReadOnly)
        Try
            If varVweAlgemeen.prpCertificateSerialCode Is Nothing Then Return Nothing

            Dim results = store.Certificates.GetEnumerator()
            While results.MoveNext()
                Dim tbufCertificate = results.Current()
                If varVweAlgemeen.prpCertificateSerialCode.StartsWith(tbufCertificate.GetSerialNumberString, StringComparison.OrdinalIgnoreCase) Then
                    If varVweAlgemeen.prpCertificateSerialCode.Length = tbufCertificate.GetSerialNumberString.Length Then
                        Return tbufCertificate
                    End If
                End If
            End While

            Return Nothing
        Finally
            store.Close()
        End Try

    End Function
    ''' <summary>
    ''' Same preparation as the RDC routine, but it touches no error state, and a missing
    ''' certificate only leaves the proxy without a client certificate.
    ''' </summary>
    Public Sub mtdSetupVweConnectionProperties(ByVal parServiceProxie As SoapHttpClientProtocol, ByVal parServiceName As String, ByVal parUseKey As Boolean)
        'Alle vaste waarden geven
        parServiceProxie.AllowAutoRedirect = True
        parServiceProxie.Credentials = System.Net.CredentialCache.DefaultCredentials
        parServiceProxie.PreAuthenticate = True
        parServiceProxie.SoapVersion = SoapProtocolVersion.Default
        Dim tbufCertificateFound As X509Certificate2
        tbufCertificateFound = mtdGetVWECertificate()

        'methode die vanuit systeem de certificaten gaat zoeken
        If tbufCertificateFound Is Nothing Then
            If varVweAlgemeen.prpCertificateSerialCode Is Nothing Then
                'Geen certificaat in te stellen dus hier geen actie
            End If
        Else
            parServiceProxie.ClientCertificates.Add(tbufCertificateFound)
        End If

        'Ophalen Url
        If parUseKey Then
            parServiceProxie.Url = mtdRegistryReadIgnoreEmpty("HKEY_CURRENT_USER\Software\Fendavel\V7\Url", parServiceName & "Key", clsProductieURLWaardes.mtdURLProductieGet(parServiceName & "Key"))
        Else
            parServiceProxie.Url = mtdRegistryReadIgnoreEmpty("HKEY_CURRENT_USER\Software\Fendavel\V7\Url", parServiceName, clsProductieURLWaardes.mtdURLProductieGet(parServiceName))
        End If

    End Sub
#End Region
#Region "Routines algemeen (RDC en Vwe)"
    ''' <summary>
    ''' Registry.GetValue returns the default when the value is absent and Nothing when the key is
    ''' absent. The IsNullOrEmpty check also maps those cases, and an empty stored value, to
    ''' parDefaltValue.
    ''' </summary>
    Private Function mtdRegistryReadIgnoreEmpty(ByVal parKeyName As String, ByVal parValueName As String, ByVal parDefaltValue As String) As String
        Dim tmpResult As String

        tmpResult = CStr(Microsoft.Win32.Registry.GetValue(parKeyName, parValueName, parDefaltValue))
        If String.IsNullOrEmpty(tmpResult) Then
            Return parDefaltValue
        Else
            Return tmpResult
        End If
    End Function

#End Region
#Region "Routines niet meer gebruikt?"
    Private Function mtdGetVweUrlByNameFromGergistery(ByVal parServiceName As String) As String
        ' Returns "" when the value is missing, but Nothing when the key itself does not exist.
        Return CStr(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Fendavel\V7\Url", parServiceName, ""))
    End Function
    ''' <summary>
    ''' Chooses the error to report after an RDC call. With neither error set, it builds a -1 error
    ''' from varExceptionMsg, or a fatal one if that is Nothing. With only the shadow error set, it
    ''' returns that.
    ''' </summary>
    Public Function mtdRdcXmlPrepareErrorInfo() As clsRdcXmlError
        Dim tbufError As clsRdcXmlError
        If varRdcXmlError Is Nothing Then
            If (varShadowError Is Nothing) Then
                If varExceptionMsg Is Nothing Then
                    tbufError = New clsRdcXmlError(-1, "Missend aanroep resultaat", torvoDex.clsRdcXmlError.enmErrorCatagorys.encErrCatFatal)
                Else
                    tbufError = New clsRdcXmlError(-1, varExceptionMsg, torvoDex.clsRdcXmlError.enmErrorCatagorys.encErrCatCommunicatie)
                End If
            Else
                tbufError = varShadowError
            End If
        Else
            ' When both are set, the local error wins only if its number is
            ' conLokaalGegenereerdeFout (9); any other shadow error yields to the service error.
            If varShadowError Is Nothing Then
                tbufError = varRdcXmlError
                'Als het een lokaal gegenereerde fout is die terug geven, anders die van RDC
            ElseIf varShadowError.prpErrorNumber = conLokaalGegenereerdeFout Then
                tbufError = varShadowError
            Else
                tbufError = varRdcXmlError
            End If
            ' This changes the category on the shared instance itself, so varRdcXmlError or
            ' varShadowError keeps the RDCServer category after the call.
            If tbufError.prpErrorCat = clsRdcXmlError.enmErrorCatagorys.encErrCatNone Then
                tbufError.prpErrorCat = clsRdcXmlError.enmErrorCatagorys.encErrCatRDCServer
            End If
        End If
        Return tbufError
    End Function
    Public Sub mtdStrSetToNotNothing(ByRef parStringTarget As String, ByVal parStringSource As String)
        If parStringSource Is Nothing Then
            parStringTarget = ""
        Else
            parStringTarget = parStringSource
        End If
    End Sub
    ''' <summary>
    ''' Wraps the text in a root element named parClassName, with the xsi and xsd namespace
    ''' declarations and a utf-16 declaration. For example, ("Foo", "&lt;a/&gt;") gives the
    ''' declaration followed by &lt;Foo xmlns:xsi=… xmlns:xsd=…&gt;&lt;a/&gt;&lt;/Foo&gt;. The text
    ''' is inserted as-is, so it must already be valid XML content.
    ''' </summary>
    Public Function mtdAddStufSoMSGetsIt(ByVal parClassName As String, ByVal parMessageTekst As String) As String
        Dim tbufMesgStringBuilder As New StringBuilder

        tbufMesgStringBuilder.Append("<?xml version=""1.0"" encoding=""utf-16""?><")
        tbufMesgStringBuilder.Append(parClassName)
        tbufMesgStringBuilder.Append(" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">")
        tbufMesgStringBuilder.Append(parMessageTekst)
        tbufMesgStringBuilder.Append("</")
        tbufMesgStringBuilder.Append(parClassName)
        tbufMesgStringBuilder.Append(">")


        Return tbufMesgStringBuilder.ToString
    End Function
    ''' <summary>
    ''' Only ever sets flags to True, and codes it does not list are ignored. The match is
    ''' case-sensitive, so "ac1" sets nothing here. A Nothing code compares equal to "" and so
    ''' matches no case.
    ''' </summary>
    Public Sub mtdVweDienstenApkAdviespuntenGet( _
        ByVal parAntwApk As APKSV.cApkInvoerV2, _
        ByRef parAdviesProfielDiepte As Boolean, _
        ByRef parAdvieslekkageschokdemper As Boolean, _
        ByRef parAdviesgeroestdeel As Boolean, _
        ByRef parAdviesslijtagespeling As Boolean, _
        ByRef parAdviesslijtagemechaniek As Boolean)

        If parAntwApk.adviespunten IsNot Nothing Then
            'variabelen zijn allemaal niet waar als ze binnen komen bij aanroep er waar van maken
            For Each tbufAdviesPunt As APKSV.Adviespunt In parAntwApk.adviespunten
                Select Case tbufAdviesPunt.code
                    Case "AC1"
                        parAdviesProfielDiepte = True
                    Case "AC2"
                        parAdvieslekkageschokdemper = True
                    Case "AC3"
                        parAdviesgeroestdeel = True
                    Case "AC4"
                        parAdviesslijtagespeling = True
                    Case "AC5"
                        parAdviesslijtagemechaniek = True
                End Select
            Next
        End If
    End Sub
    Public Sub mtdVweDienstenApkAdviespuntenGet( _
       ByVal parAntwApk As APKSV.cApkInvoerV2, _
       ByRef parAdviesProfielDiepte As Boolean, _
       ByRef parAdvieslekkageschokdemper As Boolean, _
       ByRef parAdviesgeroestdeel As Boolean, _
       ByRef parAdviesslijtagespeling As Boolean, _
       ByRef parAdviesslijtagemechaniek As Boolean, _
       ByRef parAdviesAirbagGordel As Boolean)

        If parAntwApk.adviespunten IsNot Nothing Then
            'variabelen zijn allemaal niet waar als ze binnen komen bij aanroep er waar van maken
            For Each tbufAdviesPunt As APKSV.Adviespunt In parAntwApk.adviespunten
                ' Unlike the shorter overload, codes are upper-cased first, so "ac1" matches; a
                ' Nothing code throws here on ToUpper.
                Select Case tbufAdviesPunt.code.ToUpper
                    Case "AC1"
                        parAdviesProfielDiepte = True
                    Case "AC2"
                        parAdvieslekkageschokdemper = True
                    Case "AC3"
                        parAdviesgeroestdeel = True
                    Case "AC4"
                        parAdviesslijtagespeling = True
                    Case "AC5"
                        parAdviesslijtagemechaniek = True
                    Case "RA1"
                        parAdviesAirbagGordel = True
                End Select
            Next
        End If
    End Sub
    ''' <summary>
    ''' Replaces the whole adviespunten array with one entry per True flag, in the fixed order AC1
    ''' to AC5.
    ''' </summary>
    Public Sub mtdVweDienstenApkAdviespuntenSet( _
        ByRef parAntwApk As APKSV.cApkInvoerV2, _
        ByVal parAdviesProfielDiepte As Boolean, _
        ByVal parAdvieslekkageschokdemper As Boolean, _
        ByVal parAdviesgeroestdeel As Boolean, _
        ByVal parAdviesslijtagespeling As Boolean, _
        ByVal parAdviesslijtagemechaniek As Boolean)

        'Kijken of er iets is waar van

        Dim tbufArrAdviespunt As APKSV.Adviespunt() = Nothing
        ' Starts at -1 so the first ReDim creates index 0. For example, with only the second and
        ' fourth flags True the count goes -1, 0, 1 and the array becomes {AC2, AC4}.
        Dim tbufCount As Integer = -1

        If parAdviesProfielDiepte Then
            Dim tbufAdviesPunt As APKSV.Adviespunt = New APKSV.Adviespunt
            tbufAdviesPunt.code = "AC1"
            tbufCount += 1
            ReDim Preserve tbufArrAdviespunt(tbufCount)
            tbufArrAdviespunt(tbufCount) = tbufAdviesPunt
        End If
        If parAdvieslekkageschokdemper Then
            Dim tbufAdviesPunt As APKSV.Adviespunt = New APKSV.Adviespunt
            tbufAdviesPunt.code = "AC2"
            tbufCount += 1
            ReDim Preserve tbufArrAdviespunt(tbufCount)
            tbufArrAdviespunt(tbufCount) = tbufAdviesPunt
        End If
        If parAdviesgeroestdeel Then
            Dim tbufAdviesPunt As APKSV.Adviespunt = New APKSV.Adviespunt
            tbufAdviesPunt.code = "AC3"
            tbufCount += 1
            ReDim Preserve tbufArrAdviespunt(tbufCount)
            tbufArrAdviespunt(tbufCount) = tbufAdviesPunt
        End If
        If parAdviesslijtagespeling Then
            Dim tbufAdviesPunt As APKSV.Adviespunt = New APKSV.Adviespunt
            tbufAdviesPunt.code = "AC4"
            tbufCount += 1
            ReDim Preserve tbufArrAdviespunt(tbufCount)
            tbufArrAdviespunt(tbufCount) = tbufAdviesPunt
        End If
        If parAdviesslijtagemechaniek Then
            Dim tbufAdviesPunt As APKSV.Adviespunt = New APKSV.Adviespunt
            tbufAdviesPunt.code = "AC5"
            tbufCount += 1
            ReDim Preserve tbufArrAdviespunt(tbufCount)
            tbufArrAdviespunt(tbufCount) = tbufAdviesPunt
        End If

        ' With every flag False the array is never created, so adviespunten becomes Nothing rather
        ' than an empty array.
        parAntwApk.adviespunten = tbufArrAdviespunt
    End Sub

#End Region

End Module
