''' <summary>
''' Carries the client part of a service answer as a COM-visible object: the end user's easykey
''' code, customer number as text, login name, password, reference info and session key.
''' clsVweApkSteekproef.prpAntwClient fills one from the raw cClient. Constructor values are stored
''' exactly as given, while the setters skip writes of an equal value.
''' </summary>
<	Microsoft.VisualBasic.ComClass(clsAntwClient.ClassId, clsAntwClient.InterfaceId, clsAntwClient.EventsId)> _
Public Class clsAntwClient
	Public Const ClassId As String = "00037D17-32F5-4ADE-99F6-4740A907BFC5"
    Public Const InterfaceId As String = "F7583135-F53C-4E4E-9B66-69F99D328C9B"
    Public Const EventsId As String = "5CB82BB3-6119-4133-941B-9E004C6D4BFD"

    ''' <summary>
    ''' All six fields start as "", so a default-built object returns "" until Nothing is passed in
    ''' through the constructor.
    ''' </summary>
    Dim varAntwClientAuthEasykeycode As String = ""
    Dim varAntwClientAuthExtranetnummer As String = ""
    Dim varAntwClientAuthInlognaam As String = ""
    Dim varAntwClientAuthWachtwoord As String = ""
    Dim varAntwClientReferentieInfo As String = ""
    Dim varAntwClientSessiekey As String = ""

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' All six parameters are strings, so swapping two arguments still compiles but puts values in
    ''' the wrong fields.
    ''' </summary>
    Sub New(ByVal parAntwClientAuthEasykeycode As String, ByVal parAntwClientAuthExtranetnummer As String, ByVal parAntwClientAuthInlognaam As String, ByVal parAntwClientAuthWachtwoord As String, ByVal parAntwClientReferentieInfo As String, ByVal parAntwClientSessiekey As String)
        MyBase.New()
        varAntwClientAuthEasykeycode = parAntwClientAuthEasykeycode
        varAntwClientAuthExtranetnummer = parAntwClientAuthExtranetnummer
        varAntwClientAuthInlognaam = parAntwClientAuthInlognaam
        varAntwClientAuthWachtwoord = parAntwClientAuthWachtwoord
        varAntwClientReferentieInfo = parAntwClientReferentieInfo
        varAntwClientSessiekey = parAntwClientSessiekey

    End Sub

    'Dit is de response van Soap berichten, als er een soap bericht word
    'uitgewisseld moet worden na gewezen op de response gegevens! 
    '**************************************************************
    'cClient
    '#######
    'De login gegevens van de vestiging + de medewerker die er inlogt.
    Property prpAntwClientAuthEasykeycode() As String
        Get
            prpAntwClientAuthEasykeycode = varAntwClientAuthEasykeycode
        End Get
        Set(ByVal Value As String)
            ' Returns early on an equal value. VB string equality treats Nothing and "" as equal,
            ' so assigning Nothing over a "" field keeps "", and assigning "" over a Nothing field
            ' keeps Nothing.
            If varAntwClientAuthEasykeycode = Value Then Return
            varAntwClientAuthEasykeycode = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds the customer number as text because prpAntwClient converts the service's number with
    ''' ToString; for example, 12345 is stored as "12345".
    ''' </summary>
    Property prpAntwClientAuthExtranetnummer() As String
        Get
            prpAntwClientAuthExtranetnummer = varAntwClientAuthExtranetnummer
        End Get
        Set(ByVal Value As String)
            If varAntwClientAuthExtranetnummer = Value Then Return
            varAntwClientAuthExtranetnummer = Value
        End Set
    End Property
    Property prpAntwClientAuthInlognaam() As String
        Get
            prpAntwClientAuthInlognaam = varAntwClientAuthInlognaam
        End Get
        Set(ByVal Value As String)
            If varAntwClientAuthInlognaam = Value Then Return
            varAntwClientAuthInlognaam = Value
        End Set
    End Property
    Property prpAntwClientAuthWachtwoord() As String
        Get
            prpAntwClientAuthWachtwoord = varAntwClientAuthWachtwoord
        End Get
        Set(ByVal Value As String)
            If varAntwClientAuthWachtwoord = Value Then Return
            varAntwClientAuthWachtwoord = Value
        End Set
    End Property
    Property prpAntwClientReferentieInfo() As String
        Get
            prpAntwClientReferentieInfo = varAntwClientReferentieInfo
        End Get
        Set(ByVal Value As String)
            If varAntwClientReferentieInfo = Value Then Return
            varAntwClientReferentieInfo = Value
        End Set
    End Property
    ''' <summary>
    ''' Like the other setters, an equal value (including Nothing versus "") leaves the field
    ''' untouched.
    ''' </summary>
    Property prpAntwClientSessiekey() As String
        Get
            prpAntwClientSessiekey = varAntwClientSessiekey
        End Get
        Set(ByVal Value As String)
            If varAntwClientSessiekey = Value Then Return
            varAntwClientSessiekey = Value
        End Set
    End Property

End Class
