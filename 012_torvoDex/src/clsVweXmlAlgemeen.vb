' Builds preconfigured SOAP client objects for several web services from one set of end-user login
' data. The caller first fills the public properties with the extranet number, login name,
' password, key code, reference text and session key, then calls one of the mtdVweAlgemeen builder
' methods. Each builder creates a fresh client of its own service namespace and gives it an
' authentication block that pairs fixed reseller values with the end-user values. It then sets the
' reference info and session key, keeps the client in a private field and returns it through the
' ByRef parameter. Values are read at build time, so properties must be set before the builder is
' called.
Option Strict On
Option Explicit On

''' <summary>
''' Exposed to COM through the ComClass attribute, whose three GUID arguments equal the ClassId,
''' InterfaceId and EventsId constants below; both places must change together or registration and
''' the constants disagree.
''' </summary>
<Microsoft.VisualBasic.ComClass("CA989E86-6191-46A5-B821-A5A61787C72C", "D8936A22-0EBC-4AFD-8F63-20F6B9E28462", "09408BC6-1563-40AE-BCEB-6948C1008840")> Public Class clsVweXmlAlgemeen

#Region " Reseller "

    ''' <summary>
    ''' Reseller credentials are fixed per instance and copied unchanged into the reseller block of
    ''' every client built; no property exposes or changes them.
    ''' </summary>
    Private conVweResellerKlantNummer As String = "<reseller-klantnummer>"
    Private conVweResellerInlogNaam As String = "<reseller-inlognaam>"
    Private conVweResellerWachtWoord As String = "<reseller-wachtwoord>"

#End Region

#Region " COM-GUID's "

    ''' <summary>
    ''' Public copies of the GUIDs passed to the ComClass attribute.
    ''' </summary>
    Public Const ClassId As String = "CA989E86-6191-46A5-B821-A5A61787C72C"
    Public Const InterfaceId As String = "D8936A22-0EBC-4AFD-8F63-20F6B9E28462"
    Public Const EventsId As String = "09408BC6-1563-40AE-BCEB-6948C1008840"

#End Region

#Region " Cliënt "

    ''' <summary>
    ''' End-user state shared by all builder methods; each builder reads these through their
    ''' properties at the moment it runs.
    ''' </summary>
    Private varVweExtraNetNummer As String = ""
    Private varVweInlogNaam As String = ""
    Private varVweWachtwoord As String = ""
    Private varVweEasyKeyCode As String = ""
    Private varVweSessionKey As String = ""
    Private varVweReferentie As String = ""
    Private varCertificateSerialCode As String = ""

#End Region

#Region " Soap cliënten "

    ''' <summary>
    ''' One field per service client, each replaced by a new instance on every call of its builder;
    ''' a client returned earlier stays with the caller and is not touched by later builds.
    ''' </summary>
    Private varVweApkClient As torvoDex.nl.vwe.diensten.apk.cClient
    ''' <summary>
    ''' Kept apart from varVweApkClient although the type is the same, so building through one
    ''' method does not replace the object held for the other.
    ''' </summary>
    Private varVweApk2Client As torvoDex.nl.vwe.diensten.apk.cClient
    Private varVweRvClient As torvoDex.nl.vwe.xmlmode_easyRV.cClient
    Private varVweTviClient As torvoDex.nl.vwe.diensten.tvi.cClient
    Private varVweOradClient As torvoDex.nl.vwe.diensten.orad.cClient
    Private varVweOrbClient As torvoDex.nl.vwe.diensten.orb.cClient
    Private varVweOrehClient As torvoDex.nl.vwe.diensten.oreh.cClient
    Private varVweNapClient As torvoDex.nl.vwe.diensten.nap.cClient
    Private varVweOkrClient As torvoDex.nl.vwe.xmlmode_easyOkr.cClient

#End Region

    ''' <summary>
    ''' Empty-string defaults mean any value the caller never sets reaches the clients as "" rather
    ''' than Nothing; a caller can still pass Nothing through a setter.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        varVweExtraNetNummer = ""
        varVweInlogNaam = ""
        varVweWachtwoord = ""
        varVweEasyKeyCode = ""
        varVweSessionKey = ""
        varVweReferentie = ""
        varCertificateSerialCode = ""
    End Sub

#Region " Onderdeel van methode 'mtdConnect' "

#Region " Cliënt "

    ''' <summary>
    ''' The extranet number lands in eindgebruiker.klantnummer in every client, and in the Rv and
    ''' Tvi clients also in authenticatie.extranetnummer.
    ''' </summary>
    Public Property prpVweExtraNetNummer() As String
        Get
            prpVweExtraNetNummer = varVweExtraNetNummer
        End Get
        Set(ByVal value As String)
            varVweExtraNetNummer = value
        End Set
    End Property

    Public Property prpVweInlogNaam() As String
        Get
            prpVweInlogNaam = varVweInlogNaam
        End Get
        Set(ByVal value As String)
            varVweInlogNaam = value
        End Set
    End Property

    Public Property prpVweWachtwoord() As String
        Get
            prpVweWachtwoord = varVweWachtwoord
        End Get
        Set(ByVal value As String)
            varVweWachtwoord = value
        End Set
    End Property

    Public Property prpVweEasyKeyCode() As String
        Get
            prpVweEasyKeyCode = varVweEasyKeyCode
        End Get
        Set(ByVal value As String)
            varVweEasyKeyCode = value
        End Set
    End Property

    ''' <summary>
    ''' Only copied into sessie.sessionkey; nothing in this class obtains or refreshes a session
    ''' key, so the caller must supply it before building.
    ''' </summary>
    Public Property prpVweSessionKey() As String
        Get
            prpVweSessionKey = varVweSessionKey
        End Get
        Set(ByVal value As String)
            varVweSessionKey = value
        End Set
    End Property

    ''' <summary>
    ''' Copied into referentie.info of each built client.
    ''' </summary>
    Public Property prpVweReferentie() As String
        Get
            prpVweReferentie = varVweReferentie
        End Get
        Set(ByVal value As String)
            varVweReferentie = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other setters, this one returns early when the new value equals the stored one;
    ''' for strings the stored result is the same either way.
    ''' </summary>
    Public Property prpCertificateSerialCode() As String
        Get
            prpCertificateSerialCode = varCertificateSerialCode
        End Get
        Set(ByVal value As String)
            If (varCertificateSerialCode = value) Then Exit Property
            varCertificateSerialCode = value
        End Set
    End Property
#End Region

#End Region

#Region " Onderdeel van methode 'mtdGoed' "

    ''' <summary>
    ''' Builds a client for the apk namespace. Strings are immutable, so changing a property after
    ''' this call does not alter the values already copied into the returned client.
    ''' </summary>
    Public Sub mtdVweAlgemeenApk(ByRef parVweApkClient As nl.vwe.diensten.apk.cClient)

        ' A new client per call means repeated calls never share nested authentication, reference
        ' or session objects between returned clients.
        varVweApkClient = New nl.vwe.diensten.apk.cClient()

        With varVweApkClient

            ' All three nested objects are created before they are filled; the With blocks below
            ' assign straight into them and would fail on Nothing otherwise.
            .authenticatie = New nl.vwe.diensten.apk.cAuthenticatie
            .referentie = New nl.vwe.diensten.apk.cClientReferentie()
            .sessie = New nl.vwe.diensten.apk.cSessie()

            With .authenticatie
                .reseller = New nl.vwe.diensten.apk.cReseller
                .eindgebruiker = New nl.vwe.diensten.apk.cEindgebruiker()

                ' Reseller block always gets the three fixed reseller values, the same for every
                ' service.
                With .reseller
                    .klantnummer = conVweResellerKlantNummer
                    .inlognaam = conVweResellerInlogNaam
                    .wachtwoord = conVweResellerWachtWoord
                End With

                ' End-user block: for example, with prpVweExtraNetNummer = "12345" and
                ' prpVweInlogNaam = "jan", klantnummer becomes "12345" and inlognaam "jan".
                With .eindgebruiker
                    .easykeycode = prpVweEasyKeyCode
                    .klantnummer = prpVweExtraNetNummer
                    .inlognaam = prpVweInlogNaam
                    .wachtwoord = prpVweWachtwoord
                End With

            End With

            ' Reference and session key are set last, outside the authentication block, on their
            ' own nested objects created above.
            .referentie.info = prpVweReferentie

            .sessie.sessionkey = prpVweSessionKey

        End With

        ' The ByRef assignment hands the caller the same object kept in varVweApkClient, not a
        ' copy, so changes made by the caller show up in the field too.
        parVweApkClient = varVweApkClient

    End Sub

    ''' <summary>
    ''' Same construction as mtdVweAlgemeenApk, with the same apk types, but stored in
    ''' varVweApk2Client.
    ''' </summary>
    Public Sub mtdVweAlgemeenApk2(ByRef parVweApkClient As nl.vwe.diensten.apk.cClient)

        varVweApk2Client = New nl.vwe.diensten.apk.cClient()

        With varVweApk2Client

            .authenticatie = New nl.vwe.diensten.apk.cAuthenticatie
            .referentie = New nl.vwe.diensten.apk.cClientReferentie()
            .sessie = New nl.vwe.diensten.apk.cSessie()

            With .authenticatie
                .reseller = New nl.vwe.diensten.apk.cReseller
                .eindgebruiker = New nl.vwe.diensten.apk.cEindgebruiker()

                With .reseller
                    .klantnummer = conVweResellerKlantNummer
                    .inlognaam = conVweResellerInlogNaam
                    .wachtwoord = conVweResellerWachtWoord
                End With

                With .eindgebruiker
                    .easykeycode = prpVweEasyKeyCode
                    .klantnummer = prpVweExtraNetNummer
                    .inlognaam = prpVweInlogNaam
                    .wachtwoord = prpVweWachtwoord
                End With

            End With

            .referentie.info = prpVweReferentie

            .sessie.sessionkey = prpVweSessionKey

        End With

        parVweApkClient = varVweApk2Client

    End Sub

    ''' <summary>
    ''' Builds a client for the easyRV namespace. Besides the nested reseller and end-user blocks,
    ''' this authentication type also carries end-user fields of its own, filled below.
    ''' </summary>
    Public Sub mtdVweAlgemeenRv(ByRef parVweRvClient As nl.vwe.xmlmode_easyRV.cClient)

        varVweRvClient = New nl.vwe.xmlmode_easyRV.cClient()

        With varVweRvClient

            .authenticatie = New nl.vwe.xmlmode_easyRV.cAuthenticatie
            .referentie = New nl.vwe.xmlmode_easyRV.cClientReferentie()
            .sessie = New nl.vwe.xmlmode_easyRV.cSessie()

            With .authenticatie
                .reseller = New nl.vwe.xmlmode_easyRV.cReseller
                .eindgebruiker = New nl.vwe.xmlmode_easyRV.cEindgebruiker()

                With .reseller
                    .klantnummer = conVweResellerKlantNummer
                    .inlognaam = conVweResellerInlogNaam
                    .wachtwoord = conVweResellerWachtWoord
                End With

                With .eindgebruiker
                    .easykeycode = prpVweEasyKeyCode
                    .klantnummer = prpVweExtraNetNummer
                    .inlognaam = prpVweInlogNaam
                    .wachtwoord = prpVweWachtwoord
                End With

                ' The same end-user values are written a second time directly on the
                ' authentication object; here the extranet number goes into extranetnummer, while
                ' in the nested block it went into klantnummer.
                .easykeycode = prpVweEasyKeyCode
                .extranetnummer = prpVweExtraNetNummer
                .inlognaam = prpVweInlogNaam
                .wachtwoord = prpVweWachtwoord

            End With

            .referentie.info = prpVweReferentie

            .sessie.sessionkey = prpVweSessionKey

        End With

        parVweRvClient = varVweRvClient

    End Sub

    ''' <summary>
    ''' Builds a client for the tvi namespace with the same double filling of end-user values as the
    ''' easyRV builder.
    ''' </summary>
    Public Sub mtdVweAlgemeenTvi(ByRef parVweTviClient As nl.vwe.diensten.tvi.cClient)

        varVweTviClient = New nl.vwe.diensten.tvi.cClient()

        With varVweTviClient

            .authenticatie = New nl.vwe.diensten.tvi.cAuthenticatie
            .referentie = New nl.vwe.diensten.tvi.cClientReferentie()
            .sessie = New nl.vwe.diensten.tvi.cSessie()

            With .authenticatie
                .reseller = New nl.vwe.diensten.tvi.cReseller
                .eindgebruiker = New nl.vwe.diensten.tvi.cEindgebruiker()

                With .reseller
                    .klantnummer = conVweResellerKlantNummer
                    .inlognaam = conVweResellerInlogNaam
                    .wachtwoord = conVweResellerWachtWoord
                End With

                With .eindgebruiker
                    .easykeycode = prpVweEasyKeyCode
                    .klantnummer = prpVweExtraNetNummer
                    .inlognaam = prpVweInlogNaam
                    .wachtwoord = prpVweWachtwoord
                End With

                ' Flat end-user fields on the tvi authentication object, set from the same
                ' properties as the nested eindgebruiker block.
                .easykeycode = prpVweEasyKeyCode
                .extranetnummer = prpVweExtraNetNummer
                .inlognaam = prpVweInlogNaam
                .wachtwoord = prpVweWachtwoord

            End With

            .referentie.info = prpVweReferentie

            .sessie.sessionkey = prpVweSessionKey

        End With

        parVweTviClient = varVweTviClient

    End Sub

    ''' <summary>
    ''' Builds a client for the orad namespace; only the nested reseller and end-user blocks are
    ''' filled, without the flat fields used by the easyRV and tvi builders.
    ''' </summary>
    Public Sub mtdVweAlgemeenOrad(ByRef parVweOradClient As nl.vwe.diensten.orad.cClient)

        varVweOradClient = New nl.vwe.diensten.orad.cClient()

        With varVweOradClient

            .authenticatie = New nl.vwe.diensten.orad.cAuthenticatie
            .referentie = New nl.vwe.diensten.orad.cClientReferentie()
            .sessie = New nl.vwe.diensten.orad.cSessie()

            With .authenticatie
                .reseller = New nl.vwe.diensten.orad.cReseller
                .eindgebruiker = New nl.vwe.diensten.orad.cEindgebruiker()

                With .reseller
                    .klantnummer = conVweResellerKlantNummer
                    .inlognaam = conVweResellerInlogNaam
                    .wachtwoord = conVweResellerWachtWoord
                End With

                With .eindgebruiker
                    .easykeycode = prpVweEasyKeyCode
                    .klantnummer = prpVweExtraNetNummer
                    .inlognaam = prpVweInlogNaam
                    .wachtwoord = prpVweWachtwoord
                End With

            End With

            .referentie.info = prpVweReferentie

            .sessie.sessionkey = prpVweSessionKey

        End With

        parVweOradClient = varVweOradClient

    End Sub

    ''' <summary>
    ''' Builds a client for the orb namespace in the same way as the orad builder, using orb types
    ''' throughout.
    ''' </summary>
    Public Sub mtdVweAlgemeenOrb(ByRef parVweOrbClient As nl.vwe.diensten.orb.cClient)

        varVweOrbClient = New nl.vwe.diensten.orb.cClient()

        With varVweOrbClient

            .authenticatie = New nl.vwe.diensten.orb.cAuthenticatie
            .referentie = New nl.vwe.diensten.orb.cClientReferentie()
            .sessie = New nl.vwe.diensten.orb.cSessie()

            With .authenticatie
                .reseller = New nl.vwe.diensten.orb.cReseller
                .eindgebruiker = New nl.vwe.diensten.orb.cEindgebruiker()

                With .reseller
                    .klantnummer = conVweResellerKlantNummer
                    .inlognaam = conVweResellerInlogNaam
                    .wachtwoord = conVweResellerWachtWoord
                End With

                With .eindgebruiker
                    .easykeycode = prpVweEasyKeyCode
                    .klantnummer = prpVweExtraNetNummer
                    .inlognaam = prpVweInlogNaam
                    .wachtwoord = prpVweWachtwoord
                End With

            End With

            .referentie.info = prpVweReferentie

            .sessie.sessionkey = prpVweSessionKey

        End With

        parVweOrbClient = varVweOrbClient

    End Sub

    ''' <summary>
    ''' Builds a client for the oreh namespace in the same way, using oreh types throughout.
    ''' </summary>
    Public Sub mtdVweAlgemeenOreh(ByRef parVweOrehClient As nl.vwe.diensten.oreh.cClient)

        varVweOrehClient = New nl.vwe.diensten.oreh.cClient()

        With varVweOrehClient

            .authenticatie = New nl.vwe.diensten.oreh.cAuthenticatie
            .referentie = New nl.vwe.diensten.oreh.cClientReferentie()
            .sessie = New nl.vwe.diensten.oreh.cSessie()

            With .authenticatie
                .reseller = New nl.vwe.diensten.oreh.cReseller
                .eindgebruiker = New nl.vwe.diensten.oreh.cEindgebruiker()

                With .reseller
                    .klantnummer = conVweResellerKlantNummer
                    .inlognaam = conVweResellerInlogNaam
                    .wachtwoord = conVweResellerWachtWoord
                End With

                With .eindgebruiker
                    .easykeycode = prpVweEasyKeyCode
                    .klantnummer = prpVweExtraNetNummer
                    .inlognaam = prpVweInlogNaam
                    .wachtwoord = prpVweWachtwoord
                End With

            End With

            .referentie.info = prpVweReferentie

            .sessie.sessionkey = prpVweSessionKey

        End With

        parVweOrehClient = varVweOrehClient

    End Sub

    ''' <summary>
    ''' Builds a client for the nap namespace in the same way, using nap types throughout.
    ''' </summary>
    Public Sub mtdVweAlgemeenNap(ByRef parVweNapClient As nl.vwe.diensten.nap.cClient)

        varVweNapClient = New nl.vwe.diensten.nap.cClient()

        With varVweNapClient

            .authenticatie = New nl.vwe.diensten.nap.cAuthenticatie
            .referentie = New nl.vwe.diensten.nap.cClientReferentie()
            .sessie = New nl.vwe.diensten.nap.cSessie()

            With .authenticatie
                .reseller = New nl.vwe.diensten.nap.cReseller
                .eindgebruiker = New nl.vwe.diensten.nap.cEindgebruiker()

                With .reseller
                    .klantnummer = conVweResellerKlantNummer
                    .inlognaam = conVweResellerInlogNaam
                    .wachtwoord = conVweResellerWachtWoord
                End With

                With .eindgebruiker
                    .easykeycode = prpVweEasyKeyCode
                    .klantnummer = prpVweExtraNetNummer
                    .inlognaam = prpVweInlogNaam
                    .wachtwoord = prpVweWachtwoord
                End With

            End With

            .referentie.info = prpVweReferentie

            .sessie.sessionkey = prpVweSessionKey

        End With

        parVweNapClient = varVweNapClient

    End Sub

    ''' <summary>
    ''' Builds a client for the easyOkr namespace in the same way as the orad builder, with only
    ''' nested reseller and end-user blocks.
    ''' </summary>
    Public Sub mtdVweAlgemeenOkr(ByRef parVweOkrClient As nl.vwe.xmlmode_easyOkr.cClient)

        varVweOkrClient = New nl.vwe.xmlmode_easyOkr.cClient()

        With varVweOkrClient

            .authenticatie = New nl.vwe.xmlmode_easyOkr.cAuthenticatie
            .referentie = New nl.vwe.xmlmode_easyOkr.cClientReferentie()
            .sessie = New nl.vwe.xmlmode_easyOkr.cSessie()

            With .authenticatie
                .reseller = New nl.vwe.xmlmode_easyOkr.cReseller
                .eindgebruiker = New nl.vwe.xmlmode_easyOkr.cEindgebruiker()

                With .reseller
                    .klantnummer = conVweResellerKlantNummer
                    .inlognaam = conVweResellerInlogNaam
                    .wachtwoord = conVweResellerWachtWoord
                End With

                With .eindgebruiker
                    .easykeycode = prpVweEasyKeyCode
                    .klantnummer = prpVweExtraNetNummer
                    .inlognaam = prpVweInlogNaam
                    .wachtwoord = prpVweWachtwoord
                End With

            End With

            .referentie.info = prpVweReferentie

            .sessie.sessionkey = prpVweSessionKey

        End With

        ' Returns the newly built easyOkr client, which is also held in varVweOkrClient until the
        ' next call replaces it.
        parVweOkrClient = varVweOkrClient

    End Sub

#End Region

End Class
