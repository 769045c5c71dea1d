' Sends a vehicle's kenteken, kilometerstand and wachtwoord to the OpvoerenKMstand operation of a
' web service, then holds the reply for later reads; the class is exposed to COM. A caller first
' sets the input properties, then calls mtdNapOpvoerenKMstand with a general settings object. That
' method builds the request, sets up the connection through modOmniXmlUtilities and makes the
' call. It then either puts an error in PrpVweXmlError or copies parts of the reply into the
' private varAntw fields. The read-only accessors at the end rebuild those stored parts as small
' result objects or a structure.
Option Strict Off
Option Explicit On

Imports System.Web.Services.Protocols
Imports brilariaMethods1000

<ComClass(clsVweNapOpvoerenKMstand.ClassId, clsVweNapOpvoerenKMstand.InterfaceId, clsVweNapOpvoerenKMstand.EventsId)> _
Public Class clsVweNapOpvoerenKMstand

#Region "COM GUIDs"
    ' These GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "D9C9B37A-5241-429C-B908-05822961B1E5"
    Public Const InterfaceId As String = "F7FBEBB0-86DD-436F-B5C4-AEC1522F8F2B"
    Public Const EventsId As String = "F48AB498-CF70-4B47-B05D-3E6DD0AD65DD"
#End Region

  ''' <summary>
  ''' Passed as the service name to mtdSetupVweConnectionProperties when the proxy's connection is
  ''' set up.
  ''' </summary>
  Public Const conServiceNameIntern As String = "VweNap"

  ''' <summary>
  ''' Result of the last call: Nothing after a success, otherwise an error whose category is always
  ''' fatal.
  ''' </summary>
  Private varVweXmlError As clsVweXmlError

  Private varDuplicaatcode As String = ""
  Private varKenmerkvrijwaring As String = ""
  Private varKenteken As String = ""
  Private varKilometerstand As Integer
  Private varMeldcode As String = ""
  Private varNapepasaanvragen As Boolean
  Private varRdwverkopernummer As String = ""
  Private varNaamtav As String = ""
  Private varWachtwoord As String = ""
  Private varMaandenGarantieAanvullend As Integer
  Private varMaandenGarantieStandaard As Integer
  Private varMerkCodeBovag As String = ""
    
    Public Property PrpVweXmlError() As clsVweXmlError
        Get
            PrpVweXmlError = varVweXmlError
        End Get
        Set(ByVal Value As clsVweXmlError)
            ' Compares by reference, so assigning the same instance again does nothing.
            If VarVweXmlError Is Value Then Exit Property
            VarVweXmlError = Value
        End Set
    End Property
    
  Property prpKenteken() As String
    Get
      prpKenteken = varKenteken
    End Get
    Set(ByVal Value As String)
      ' VB string equality treats Nothing and "" as equal, so assigning Nothing to a field that
      ' holds "" leaves "" in place.
      If varKenteken = Value Then Exit Property
      varKenteken = Value
    End Set
  End Property

  Property prpMeldcode() As String
    Get
      prpMeldcode = varMeldcode
    End Get
    Set(ByVal Value As String)
      If varMeldcode = Value Then Exit Property
      varMeldcode = Value
    End Set
  End Property

  Property prpKilometerstand() As Integer
    Get
      prpKilometerstand = varKilometerstand
    End Get
    Set(ByVal Value As Integer)
      If varKilometerstand = Value Then Exit Property
      varKilometerstand = Value
    End Set
  End Property

  Property prpNaamtav() As String
    Get
      prpNaamtav = varNaamtav
    End Get
    Set(ByVal Value As String)
      If varNaamtav = Value Then Exit Property
      varNaamtav = Value
    End Set
  End Property

  Property prpWachtwoord() As String
    Get
      prpWachtwoord = varWachtwoord
    End Get
    Set(ByVal Value As String)
      If varWachtwoord = Value Then Exit Property
      varWachtwoord = Value
    End Set
  End Property

  Property prpMaandenGarantieAanvullend() As Integer
    Get
      prpMaandenGarantieAanvullend = varMaandenGarantieAanvullend
    End Get
    Set(ByVal Value As Integer)
      If varMaandenGarantieAanvullend = Value Then Exit Property
      varMaandenGarantieAanvullend = Value
    End Set
  End Property

  Property prpMaandenGarantieStandaard() As Integer
    Get
      prpMaandenGarantieStandaard = varMaandenGarantieStandaard
    End Get
    Set(ByVal Value As Integer)
      If varMaandenGarantieStandaard = Value Then Exit Property
      varMaandenGarantieStandaard = Value
    End Set
  End Property

  Property prpMerkCodeBovag() As String
    Get
      prpMerkCodeBovag = varMerkCodeBovag
    End Get
    Set(ByVal Value As String)
      If varMerkCodeBovag = Value Then Exit Property
      varMerkCodeBovag = Value
    End Set
  End Property


  ''' <summary>
  ''' parVweAlgemeen must not be Nothing, because it is dereferenced at once. It is also stored in a
  ''' module-level variable shared with other code. Run this before reading any prpAntw accessor,
  ''' and check PrpVweXmlError afterwards.
  ''' </summary>
  Sub mtdNapOpvoerenKMstand(ByRef parVweAlgemeen As clsVweXmlAlgemeen)

    Dim objWS As New nl.vwe.diensten.nap.wsNAP
    Dim objIn As New nl.vwe.diensten.nap.OpvoerenKMStandIn
    Dim objOut As nl.vwe.diensten.nap.OpvoerenKMStandOut = Nothing
    Dim blnIsEasyKey As Boolean

    'CODE SHARED VOOR COM OBJECTEN
    modOmniXmlUtilities.varVweAlgemeen = parVweAlgemeen

    ' Vullen van RDW algemeen gedeelte van parameter structuure 
    parVweAlgemeen.mtdVweAlgemeenNap(objIn.client)

    ' The client section was filled by the settings object just above; the vehicle and nap
    ' sections are created here so the With blocks below have objects to fill.
    objIn.voertuig = New nl.vwe.diensten.nap.VoertuigIn
    objIn.nap = New nl.vwe.diensten.nap.NAPOpvoerenKMstandIn

    With objIn.voertuig
      .kenteken = varKenteken
      .kilometerstand = varKilometerstand
    End With
    With objIn.nap
      .wachtwoord = varWachtwoord
    End With

    ' A non-empty easy key code changes how mtdSetupVweConnectionProperties configures the proxy;
    ' both Nothing and "" count as absent.
    blnIsEasyKey = Not String.IsNullOrEmpty(parVweAlgemeen.prpVweEasyKeyCode)

    modOmniXmlUtilities.mtdSetupVweConnectionProperties(objWS, conServiceNameIntern, blnIsEasyKey)

    ' Cleared before the call so an error from an earlier run cannot survive, and so the check
    ' after the Try can tell whether the Catch already set one.
    PrpVweXmlError = Nothing
    Try
      objOut = objWS.OpvoerenKMstand(objIn)
    Catch ex As Exception
      If Not (objOut Is Nothing) Then
        If objOut.loginresult IsNot Nothing Then
          PrpVweXmlError = New clsVweXmlError(objOut.loginresult.code, objOut.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
        Else
          PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
        End If
      Else
        ' A transport or SOAP failure becomes error code -1, with the exception message as its
        ' text.
        PrpVweXmlError = New clsVweXmlError(-1, ex.Message, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
      End If
    Finally
    End Try

    ' Outcome table: no reply keeps the Catch error or reports a missing result; a reply without
    ' loginresult is reported as unrecognised; a nonzero loginresult.code, e.g. 5, becomes error 5
    ' with the service's own melding. Only code 0 counts as success. On any failure the varAntw
    ' fields keep the values from an earlier successful call.
    If objOut Is Nothing Then
      If PrpVweXmlError Is Nothing Then PrpVweXmlError = New clsVweXmlError(-1, "Missend aanroep resultaat", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
    ElseIf objOut.loginresult Is Nothing Then
      PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
    ElseIf objOut.loginresult.code <> 0 Then
      PrpVweXmlError = New clsVweXmlError(objOut.loginresult.code, objOut.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
    Else
      PrpVweXmlError = Nothing
      ' The raw proxy objects are kept as they are; the prpAntw accessors turn them into result
      ' objects only when they are read.
      varAntwClient = objOut.client
      varAntwLoginResult = objOut.loginresult
      varAntwNieuwsBericht = objOut.nieuwsberichten
      varAntwTransactieOutput = objOut.transactie
      ' The nap and voertuig parts of the reply are optional. When one is absent, its fields keep
      ' their earlier values instead of being reset.
      If objOut.nap IsNot Nothing Then
        With objOut.nap
          varAntwAantalKilometerStanden = .aantalkilometerstanden
          varAntwkilometerhistorie = .kilometerhistorie
          varAntwTrendbreukAanwezig = .trendbreukaanwezig
          varAntwTrendbreukOpgetreden = .trendbreukopgetreden
        End With
      End If

      If objOut.voertuig IsNot Nothing Then
        With objOut.voertuig
          varAntwBouwjaar = .bouwjaar
          varAntwDatumdeel1 = .datumDeel1
          varAntwKmStand = .kmstand
          varAntwMerk = .merk
          varAntwModeltype = .modeltype
          varAntwKenteken = .kenteken
        End With
      End If

    End If

  End Sub
  
  ''' <summary>
  ''' Builds a new clsAntwClient on every read from nested parts of the stored client. It needs a
  ''' prior successful call, and authenticatie.eindgebruiker, referentie and sessie in the reply
  ''' must all be present, or the read throws.
  ''' </summary>
  Public ReadOnly Property prpAntwClient() As Object
    Get
      prpAntwClient = New clsAntwClient(varAntwClient.authenticatie.eindgebruiker.easykeycode, _
                                        varAntwClient.authenticatie.eindgebruiker.klantnummer, _
                                        varAntwClient.authenticatie.eindgebruiker.inlognaam, _
                                        varAntwClient.authenticatie.eindgebruiker.wachtwoord, _
                                        varAntwClient.referentie.info, _
                                        varAntwClient.sessie.sessionkey)
    End Get
  End Property

  Public ReadOnly Property prpAntwLoginResult() As clsAntwLoginResult
    Get
      ' Like prpAntwClient, this needs a prior successful call; before one, varAntwLoginResult is
      ' Nothing and the read throws.
      prpAntwLoginResult = New clsAntwLoginResult(varAntwLoginResult.code, varAntwLoginResult.melding)
    End Get
  End Property

  ''' <summary>
  ''' Returns 0 both before any successful call and when the reply carried no news messages.
  ''' </summary>
  Public ReadOnly Property prpAntwNieuwsBerichtCount() As Integer
    Get
      If varAntwNieuwsBericht Is Nothing Then
        Return 0
      Else
        Return varAntwNieuwsBericht.Length
      End If
    End Get
  End Property

  ''' <summary>
  ''' Uses a zero-based index. Any failure, such as an index out of range or no stored array, gives
  ''' Nothing instead of an exception. Example: with a count of 2, indexes 0 and 1 return messages
  ''' and index 2 returns Nothing.
  ''' </summary>
  Public ReadOnly Property prpAntwNieuwsBericht(ByVal parIndex As Integer) As clsAntwNieuwsBericht
    Get
      Try
        prpAntwNieuwsBericht = New clsAntwNieuwsBericht(varAntwNieuwsBericht(parIndex).kop, varAntwNieuwsBericht(parIndex).bericht)
      Catch ex As Exception
        prpAntwNieuwsBericht = Nothing
      End Try
    End Get
  End Property

  ''' <summary>
  ''' Raw reply parts from the last successful call, set only inside mtdNapOpvoerenKMstand.
  ''' </summary>
  Private varAntwLoginResult As nl.vwe.diensten.nap.cLoginResult
  Private varAntwNieuwsBericht() As nl.vwe.diensten.nap.CNieuwsBericht
  Private varAntwClient As nl.vwe.diensten.nap.cClient
  Private varAntwTransactieOutput As nl.vwe.diensten.nap.cTransactieOutput

  Private varAntwKenteken As String
  Private varAntwAantalKilometerStanden As Integer
  ''' <summary>
  ''' Mileage history from the reply's nap part, read one entry at a time through
  ''' prpAntwkilometerhistorie.
  ''' </summary>
  Private varAntwkilometerhistorie() As nl.vwe.diensten.nap.NAPKMstand
  Private varAntwTrendbreukAanwezig As Boolean
  Private varAntwTrendbreukOpgetreden As Boolean

  Private varAntwBouwjaar As Integer
  Private varAntwDatumdeel1 As Date
  Private varAntwKmStand As Integer
  Private varAntwMerk As String
  Private varAntwModeltype As String

  ''' <summary>
  ''' These reply properties have public setters, so a caller can overwrite them. The next
  ''' successful call replaces them again, but only when the matching reply part is present.
  ''' </summary>
  Public Property prpAntwKenteken() As String
    Get
      prpAntwKenteken = varAntwKenteken
    End Get
    Set(ByVal Value As String)
      If varAntwKenteken = Value Then Exit Property
      varAntwKenteken = Value
    End Set
  End Property

  Public Property prpAntwTrendbreukAanwezig() As Boolean
    Get
      prpAntwTrendbreukAanwezig = varAntwTrendbreukAanwezig
    End Get
    Set(ByVal Value As Boolean)
      If varAntwTrendbreukAanwezig = Value Then Exit Property
      varAntwTrendbreukAanwezig = Value
    End Set
  End Property

  Public Property prpAntwTrendbreukOpgetreden() As Boolean
    Get
      prpAntwTrendbreukOpgetreden = varAntwTrendbreukOpgetreden
    End Get
    Set(ByVal Value As Boolean)
      If varAntwTrendbreukOpgetreden = Value Then Exit Property
      varAntwTrendbreukOpgetreden = Value
    End Set
  End Property

  Public Property prpAntwBouwjaar() As Integer
    Get
      prpAntwBouwjaar = varAntwBouwjaar
    End Get
    Set(ByVal Value As Integer)
      If varAntwBouwjaar = Value Then Exit Property
      varAntwBouwjaar = Value
    End Set
  End Property

  Public Property prpAntwDatumdeel1() As Date
    Get
      prpAntwDatumdeel1 = varAntwDatumdeel1
    End Get
    Set(ByVal Value As Date)
      If varAntwDatumdeel1 = Value Then Exit Property
      varAntwDatumdeel1 = Value
    End Set
  End Property

  Public Property prpAntwKmStand() As Integer
    Get
      prpAntwKmStand = varAntwKmStand
    End Get
    Set(ByVal Value As Integer)
      If varAntwKmStand = Value Then Exit Property
      varAntwKmStand = Value
    End Set
  End Property

  Public Property prpAntwMerk() As String
    Get
      prpAntwMerk = varAntwMerk
    End Get
    Set(ByVal Value As String)
      If varAntwMerk = Value Then Exit Property
      varAntwMerk = Value
    End Set
  End Property

  Public Property prpAntwModeltype() As String
    Get
      prpAntwModeltype = varAntwModeltype
    End Get
    Set(ByVal Value As String)
      If varAntwModeltype = Value Then Exit Property
      varAntwModeltype = Value
    End Set
  End Property

  ''' <summary>
  ''' Holds the count as the service reported it in the nap part of the reply.
  ''' </summary>
  Public Property prpAntwAantalKilometerStanden() As Integer
    Get
      prpAntwAantalKilometerStanden = varAntwAantalKilometerStanden
    End Get
    Set(ByVal Value As Integer)
      If varAntwAantalKilometerStanden = Value Then Exit Property
      varAntwAantalKilometerStanden = Value
    End Set
  End Property
  
  ''' <summary>
  ''' A plain copy of one history entry, so callers need no access to the proxy's NAPKMstand type.
  ''' </summary>
  Public Structure typVweNapKmStand
    Dim datum As Date
    Dim kmstand As Integer
    Dim vervangenteller As Boolean
  End Structure
  
  ''' <summary>
  ''' Uses a zero-based index into the stored history. Unlike the news accessor there is no Try
  ''' here, so an index out of range, or a history that was never received, throws to the caller.
  ''' </summary>
  Public ReadOnly Property prpAntwkilometerhistorie(ByVal parIndex As Integer) As typVweNapKmStand
    Get
      prpAntwkilometerhistorie.datum = varAntwkilometerhistorie(parIndex).datum
      prpAntwkilometerhistorie.kmstand = varAntwkilometerhistorie(parIndex).kmstand
      prpAntwkilometerhistorie.vervangenteller = varAntwkilometerhistorie(parIndex).vervangenteller
    End Get
  End Property


End Class
