' Collects the inputs of an APK report through properties, sends them as one request to the
' ACCAPKv1 web-service proxy, and exposes the reply through read properties. A caller sets the
' request properties first and then calls mtdAPKMelden with a clsRdcXmlAlgemeen that supplies the
' RDC number, reference and both passwords. mtdAPKMelden copies every request field into a
' Melden_Apk request, sets up the proxy's connection and calls meldenApk. If a reply arrives, it
' clears PrpRdcXmlError and copies each reply field; if no reply arrives, it fills PrpRdcXmlError
' instead. Repeated request items sit in numbered fields reached through indexed properties
' clamped to 1-based ranges, while reply lists stay as XML element arrays read through Count
' properties and 0-based functions.
Option Strict On
Option Explicit On

Imports System.Xml
Imports torvoDex.nl.rdc.diensten.apk

''' <summary>
''' The ComClass attribute makes the class visible to COM clients under these three GUIDs, which are
''' repeated in the constants below. Changing any of them gives the class a new COM identity, so
''' clients registered against the old one no longer find it.
''' </summary>
<Microsoft.VisualBasic.ComClass("DF2D0B70-5F9C-473E-8D20-1A98DED006F8", "0FBF3BBB-1268-4002-B4A1-A9ABD3F80956", "90086CE6-014C-4B5C-A846-031813739AAC")> _
Public Class clsRdcApkMelden

    ''' <summary>
    ''' Must stay identical to the first GUID in the ComClass attribute; InterfaceId and EventsId
    ''' match the second and third in the same way.
    ''' </summary>
    Public Const ClassId As String = "DF2D0B70-5F9C-473E-8D20-1A98DED006F8"
    Public Const InterfaceId As String = "0FBF3BBB-1268-4002-B4A1-A9ABD3F80956"
    Public Const EventsId As String = "90086CE6-014C-4B5C-A846-031813739AAC"
    ''' <summary>
    ''' Caller-facing Yes/No choice. prpBEVESTIGINGMELDING maps it to the service's
    ''' BevestigingMelding values J and N, so COM clients never need the proxy enum.
    ''' </summary>
    Public Enum enmBevestigingMelding
        encJa
        encNee
    End Enum
    ''' <summary>
    ''' Caller-facing light/heavy choice, which prpLICHTZWAARINDICATIE maps to the service's
    ''' LichtZwaar values L and Z.
    ''' </summary>
    Public Enum enmLichtZwaar
        encLicht
        encZwaar
    End Enum
    Private varKENTEKEN As String = ""
    Private varMELDCODE As String = ""
    ''' <summary>
    ''' Holds the proxy's enum value directly. Until prpBEVESTIGINGMELDING is set, it keeps the zero
    ''' value of BevestigingMelding, and that value is what gets sent.
    ''' </summary>
    Private varBEVESTIGINGMELDING As BevestigingMelding
    Private varKILOMETERSTAND As String = ""
    Private varLICHTZWAARINDICATIE As LichtZwaar
    ''' <summary>
    ''' Sent as an Integer, while the reply returns the same item as a String in
    ''' varAntwPASNUMMERKEURMEESTER.
    ''' </summary>
    Private varPASNUMMERKEURMEESTER As Integer
    Private varPINCODEKEURMEESTER As String = ""
    ''' <summary>
    ''' Five advice-code slots, reached only through prpADVIESCODE(1..5). Slots left unset are sent
    ''' as empty strings.
    ''' </summary>
    Private varADVIESCODE1 As String = ""
    Private varADVIESCODE2 As String = ""
    Private varADVIESCODE3 As String = ""
    Private varADVIESCODE4 As String = ""
    Private varADVIESCODE5 As String = ""
    ''' <summary>
    ''' The twelve slots for each of the four repeated groups (afkeur aantal, afkeur code, reparatie
    ''' aantal, reparatie code) are reached through their indexed properties. Unset slots are sent
    ''' as 0.
    ''' </summary>
    Private varAFKEURAANTAL1 As Integer
    Private varAFKEURAANTAL2 As Integer
    Private varAFKEURAANTAL3 As Integer
    Private varAFKEURAANTAL4 As Integer
    Private varAFKEURAANTAL5 As Integer
    Private varAFKEURAANTAL6 As Integer
    Private varAFKEURAANTAL7 As Integer
    Private varAFKEURAANTAL8 As Integer
    Private varAFKEURAANTAL9 As Integer
    Private varAFKEURAANTAL10 As Integer
    Private varAFKEURAANTAL11 As Integer
    Private varAFKEURAANTAL12 As Integer
    Private varAFKEURCODE1 As Integer
    Private varAFKEURCODE2 As Integer
    Private varAFKEURCODE3 As Integer
    Private varAFKEURCODE4 As Integer
    Private varAFKEURCODE5 As Integer
    Private varAFKEURCODE6 As Integer
    Private varAFKEURCODE7 As Integer
    Private varAFKEURCODE8 As Integer
    Private varAFKEURCODE9 As Integer
    Private varAFKEURCODE10 As Integer
    Private varAFKEURCODE11 As Integer
    Private varAFKEURCODE12 As Integer
    Private varREPARATIEAANTAL1 As Integer
    Private varREPARATIEAANTAL2 As Integer
    Private varREPARATIEAANTAL3 As Integer
    Private varREPARATIEAANTAL4 As Integer
    Private varREPARATIEAANTAL5 As Integer
    Private varREPARATIEAANTAL6 As Integer
    Private varREPARATIEAANTAL7 As Integer
    Private varREPARATIEAANTAL8 As Integer
    Private varREPARATIEAANTAL9 As Integer
    Private varREPARATIEAANTAL10 As Integer
    Private varREPARATIEAANTAL11 As Integer
    Private varREPARATIEAANTAL12 As Integer
    Private varREPARATIECODE1 As Integer
    Private varREPARATIECODE2 As Integer
    Private varREPARATIECODE3 As Integer
    Private varREPARATIECODE4 As Integer
    Private varREPARATIECODE5 As Integer
    Private varREPARATIECODE6 As Integer
    Private varREPARATIECODE7 As Integer
    Private varREPARATIECODE8 As Integer
    Private varREPARATIECODE9 As Integer
    Private varREPARATIECODE10 As Integer
    Private varREPARATIECODE11 As Integer
    Private varREPARATIECODE12 As Integer
    ''' <summary>
    ''' Error information from the most recent mtdAPKMelden call. It is Nothing after a call that
    ''' got a reply.
    ''' </summary>
    Private varRdcXmlError As clsRdcXmlError
    ''' <summary>
    ''' The reply's list fields keep the proxy's array objects, whose Any member holds one
    ''' XmlElement per entry. They stay Nothing until a call succeeds.
    ''' </summary>
    Private varAntwADVIESCODE As AdviescodeArray
    Private varAntwAFKEURAANTAL As AfkeuraantalArray
    Private varAntwAFKEURCODE As AfkeurcodeArray
    Private varAntwALGEMENEGEGEVENS As AlgemeneGegevensAntwoord
    ''' <summary>
    ''' Scalar reply fields start as empty strings, so reading them before any successful call gives
    ''' "" rather than Nothing.
    ''' </summary>
    Private varAntwDATUMMELDING As String = ""
    Private varAntwEINDEQUARANTAINETIJD As String = ""
    Private varAntwKENTEKEN As String = ""
    Private varAntwKILOMETERSTAND As String = ""
    Private varAntwKORTEMELDINGRDW As String = ""
    Private varAntwMELDCODE As String = ""
    Private varAntwMELDING As MeldingtextAntwoord
    Private varAntwPASNUMMERKEURMEESTER As String = ""
    Private varAntwREPARATIEAANTAL As ReparatieaantalArray
    Private varAntwREPARATIECODE As ReparatiecodeArray
    Private varAntwSOORTERKENNING As String = ""
    Private varAntwSTEEKPROEF As String = ""
    Private varAntwTIJDMELDING As String = ""
    Private varAntwTRANSACTIECODERDW As String = ""
    Private varAntwVERVALDATUMKEURING As String = ""

    Public Property prpKENTEKEN() As String
        Get
            Return varKENTEKEN
        End Get
        Set(ByVal Value As String)
            Me.varKENTEKEN = Value
        End Set
    End Property
    Public Property prpMELDCODE() As String
        Get
            Return varMELDCODE
        End Get
        Set(ByVal Value As String)
            Me.varMELDCODE = Value
        End Set
    End Property
    ''' <summary>
    ''' Sends the current request fields in one call and stores the outcome on this object. The
    ''' request is built from the fields as they are at this moment, so all request properties must
    ''' be set before the call.
    ''' </summary>
    Public Sub mtdAPKMelden(ByRef parRdcAlgemeen As clsRdcXmlAlgemeen)
        Dim wobjProxy As New ACCAPKv1
        Dim wobjAntwoord As MELDENAPKANTWOORD = Nothing
        Dim wobjOpdracht As New Melden_Apk
        Dim wobjException As Exception

        ' Keeps the caller's general-data object in varRdcAlgemeen before anything is sent.
        varRdcAlgemeen = parRdcAlgemeen

        ' Builds the request tree top-down: the MELDENAPK body and its ALGEMENEGEGEVENS block are
        ' created here. Each child must be assigned before its members are set, or the nested With
        ' would act on Nothing.
        With wobjOpdracht
            .MELDENAPK = New MELDENAPK
            With .MELDENAPK
                .ALGEMENEGEGEVENS = New AlgemeneGegevens
                With .ALGEMENEGEGEVENS
                    .RDCNUMMER = parRdcAlgemeen.prpRDCNUMMER
                    .REFERENTIE = parRdcAlgemeen.prpREFERENTIE
                    .WACHTWOORD1 = parRdcAlgemeen.prpWACHTWOORD1
                    .WACHTWOORD2 = parRdcAlgemeen.prpWACHTWOORD2
                End With
                ' From here on, each request item is copied one-to-one from this object's fields,
                ' including the unset slots with their defaults.
                .PASNUMMERKEURMEESTER = varPASNUMMERKEURMEESTER
                .PINCODEKEURMEESTER = varPINCODEKEURMEESTER
                .KENTEKEN = varKENTEKEN
                .MELDCODE = varMELDCODE
                ' Both enum fields already hold the proxy's own enum values, so they are assigned
                ' without conversion.
                .BEVESTIGINGMELDING = varBEVESTIGINGMELDING
                .KILOMETERSTAND = varKILOMETERSTAND
                .LICHTZWAARINDICATIE = varLICHTZWAARINDICATIE
                .ADVIESCODE1 = varADVIESCODE1
                .ADVIESCODE2 = varADVIESCODE2
                .ADVIESCODE3 = varADVIESCODE3
                .ADVIESCODE4 = varADVIESCODE4
                .ADVIESCODE5 = varADVIESCODE5
                .AFKEURAANTAL1 = varAFKEURAANTAL1
                .AFKEURAANTAL2 = varAFKEURAANTAL2
                .AFKEURAANTAL3 = varAFKEURAANTAL3
                .AFKEURAANTAL4 = varAFKEURAANTAL4
                .AFKEURAANTAL5 = varAFKEURAANTAL5
                .AFKEURAANTAL6 = varAFKEURAANTAL6
                .AFKEURAANTAL7 = varAFKEURAANTAL7
                .AFKEURAANTAL8 = varAFKEURAANTAL8
                .AFKEURAANTAL9 = varAFKEURAANTAL9
                .AFKEURAANTAL10 = varAFKEURAANTAL10
                .AFKEURAANTAL11 = varAFKEURAANTAL11
                .AFKEURAANTAL12 = varAFKEURAANTAL12
                .AFKEURCODE1 = varAFKEURCODE1
                .AFKEURCODE2 = varAFKEURCODE2
                .AFKEURCODE3 = varAFKEURCODE3
                .AFKEURCODE4 = varAFKEURCODE4
                .AFKEURCODE5 = varAFKEURCODE5
                .AFKEURCODE6 = varAFKEURCODE6
                .AFKEURCODE7 = varAFKEURCODE7
                .AFKEURCODE8 = varAFKEURCODE8
                .AFKEURCODE9 = varAFKEURCODE9
                .AFKEURCODE10 = varAFKEURCODE10
                .AFKEURCODE11 = varAFKEURCODE11
                .AFKEURCODE12 = varAFKEURCODE12
                .REPARATIEAANTAL1 = varREPARATIEAANTAL1
                .REPARATIEAANTAL2 = varREPARATIEAANTAL2
                .REPARATIEAANTAL3 = varREPARATIEAANTAL3
                .REPARATIEAANTAL4 = varREPARATIEAANTAL4
                .REPARATIEAANTAL5 = varREPARATIEAANTAL5
                .REPARATIEAANTAL6 = varREPARATIEAANTAL6
                .REPARATIEAANTAL7 = varREPARATIEAANTAL7
                .REPARATIEAANTAL8 = varREPARATIEAANTAL8
                .REPARATIEAANTAL9 = varREPARATIEAANTAL9
                .REPARATIEAANTAL10 = varREPARATIEAANTAL10
                .REPARATIEAANTAL11 = varREPARATIEAANTAL11
                .REPARATIEAANTAL12 = varREPARATIEAANTAL12
                .REPARATIECODE1 = varREPARATIECODE1
                .REPARATIECODE2 = varREPARATIECODE2
                .REPARATIECODE3 = varREPARATIECODE3
                .REPARATIECODE4 = varREPARATIECODE4
                .REPARATIECODE5 = varREPARATIECODE5
                .REPARATIECODE6 = varREPARATIECODE6
                .REPARATIECODE7 = varREPARATIECODE7
                .REPARATIECODE8 = varREPARATIECODE8
                .REPARATIECODE9 = varREPARATIECODE9
                .REPARATIECODE10 = varREPARATIECODE10
                .REPARATIECODE11 = varREPARATIECODE11
                .REPARATIECODE12 = varREPARATIECODE12
            End With
        End With
        ' Connection settings for the proxy are applied under the key "RdcApk". This must happen
        ' after the proxy is created and before meldenApk is called.
        modOmniXmlUtilities.mtdSetupRdcConnectionProperties(wobjProxy, "RdcApk")
        ' Any exception from the call is caught and discarded. wobjAntwoord then stays Nothing, so
        ' a thrown failure and a missing reply both end up in the same error branch below.
        Try
            wobjAntwoord = wobjProxy.meldenApk(wobjOpdracht)
        Catch wobjException
        Finally
        End Try
        ' The whole outcome rests on whether a reply object came back. The reply's content is not
        ' checked here.
        If wobjAntwoord Is Nothing Then
            ' Reply fields are left untouched on this path, so they still hold whatever an earlier
            ' successful call stored. Callers should test PrpRdcXmlError before reading them.
            PrpRdcXmlError = modOmniXmlUtilities.mtdRdcXmlPrepareErrorInfo()
        Else
            ' Cleared first, so after a successful call the error property never shows a failure
            ' from a previous call.
            PrpRdcXmlError = Nothing
            ' The five list fields are stored as the proxy's array objects and are read later
            ' through the Count properties and the indexed prpAntw functions.
            varAntwADVIESCODE = wobjAntwoord.ADVIESCODE
            varAntwAFKEURAANTAL = wobjAntwoord.AFKEURAANTAL
            varAntwAFKEURCODE = wobjAntwoord.AFKEURCODE
            varAntwREPARATIEAANTAL = wobjAntwoord.REPARATIEAANTAL
            varAntwREPARATIECODE = wobjAntwoord.REPARATIECODE
            varAntwALGEMENEGEGEVENS = wobjAntwoord.ALGEMENEGEGEVENS
            varAntwDATUMMELDING = wobjAntwoord.DATUMMELDING
            varAntwEINDEQUARANTAINETIJD = wobjAntwoord.EINDEQUARANTAINETIJD
            varAntwKENTEKEN = wobjAntwoord.KENTEKEN
            varAntwKILOMETERSTAND = wobjAntwoord.KILOMETERSTAND
            varAntwKORTEMELDINGRDW = wobjAntwoord.KORTEMELDINGRDW
            varAntwMELDCODE = wobjAntwoord.MELDCODE
            varAntwMELDING = wobjAntwoord.MELDING
            varAntwPASNUMMERKEURMEESTER = wobjAntwoord.PASNUMMERKEURMEESTER
            varAntwSOORTERKENNING = wobjAntwoord.SOORTERKENNING
            varAntwSTEEKPROEF = wobjAntwoord.STEEKPROEF
            varAntwTIJDMELDING = wobjAntwoord.TIJDMELDING
            varAntwTRANSACTIECODERDW = wobjAntwoord.TRANSACTIECODERDW
            varAntwVERVALDATUMKEURING = wobjAntwoord.VERVALDATUMKEURING

        End If

    End Sub
    ''' <summary>
    ''' The setter compares by reference (Is), so assigning the same object again is a no-op, while
    ''' a different object with equal content still replaces it.
    ''' </summary>
    Public Property PrpRdcXmlError() As clsRdcXmlError
        Get
            Return varRdcXmlError
        End Get
        Set(ByVal Value As clsRdcXmlError)
            If Me.varRdcXmlError Is Value Then Exit Property
            Me.varRdcXmlError = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter maps J to encJa and every other stored value to encNee. The setter maps encJa to
    ''' J and any other argument, including an out-of-range integer from a COM client, to N.
    ''' </summary>
    Public Property prpBEVESTIGINGMELDING() As enmBevestigingMelding
        Get
            If BevestigingMelding.J = Me.varBEVESTIGINGMELDING Then
                Return enmBevestigingMelding.encJa
            Else
                Return enmBevestigingMelding.encNee
            End If
        End Get
        Set(ByVal Value As enmBevestigingMelding)
            If Value = enmBevestigingMelding.encJa Then
                Me.varBEVESTIGINGMELDING = BevestigingMelding.J
            Else
                Me.varBEVESTIGINGMELDING = BevestigingMelding.N
            End If
        End Set
    End Property
    Public Property prpKILOMETERSTAND() As String
        Get
            Return varKILOMETERSTAND
        End Get
        Set(ByVal Value As String)
            ' VB's = on strings treats Nothing and "" as equal. Setting Nothing while the field
            ' holds "" therefore exits early and keeps "". The same holds for every String setter
            ' guarded this way.
            If Me.varKILOMETERSTAND = Value Then Exit Property
            Me.varKILOMETERSTAND = Value
        End Set
    End Property
    ''' <summary>
    ''' Maps like prpBEVESTIGINGMELDING: L reads as encLicht and anything else as encZwaar. On
    ''' setting, only encLicht gives L and every other value gives Z.
    ''' </summary>
    Public Property prpLICHTZWAARINDICATIE() As enmLichtZwaar
        Get
            If LichtZwaar.L = Me.varLICHTZWAARINDICATIE Then
                Return enmLichtZwaar.encLicht
            Else
                Return enmLichtZwaar.encZwaar
            End If
        End Get
        Set(ByVal Value As enmLichtZwaar)
            If Value = enmLichtZwaar.encLicht Then
                Me.varLICHTZWAARINDICATIE = LichtZwaar.L
            Else
                Me.varLICHTZWAARINDICATIE = LichtZwaar.Z
            End If
        End Set
    End Property
    Public Property prpPASNUMMERKEURMEESTER() As Integer
        Get
            Return varPASNUMMERKEURMEESTER
        End Get
        Set(ByVal Value As Integer)
            If Me.varPASNUMMERKEURMEESTER = Value Then Exit Property
            Me.varPASNUMMERKEURMEESTER = Value
        End Set
    End Property
    Public Property prpPINCODEKEURMEESTER() As String
        Get
            Return varPINCODEKEURMEESTER
        End Get
        Set(ByVal Value As String)
            If Me.varPINCODEKEURMEESTER = Value Then Exit Property
            Me.varPINCODEKEURMEESTER = Value
        End Set
    End Property
    ''' <summary>
    ''' Indexed access to the five advice-code slots, numbered from 1.
    ''' </summary>
    Public Property prpADVIESCODE(ByVal parIndex As Integer) As String
        Get
            ' Clamps the index into 1..5 instead of rejecting it. For example, 7 becomes
            ' Min(7,5)=5 and reads slot 5, while 0 or -3 becomes Max(…,1)=1 and reads slot 1.
            parIndex = Math.Max(Math.Min(parIndex, 5), 1)
            Select Case parIndex
                Case 1 : Return varADVIESCODE1
                Case 2 : Return varADVIESCODE2
                Case 3 : Return varADVIESCODE3
                Case 4 : Return varADVIESCODE4
                Case 5 : Return varADVIESCODE5
                ' After the clamp, this branch can only run if the clamp bounds and the Case list
                ' fall out of step, for instance when a slot is added to one but not the other.
                Case Else : Debug.Assert(False, "sanity check failed") : Return varADVIESCODE1
            End Select
        End Get
        Set(ByVal Value As String)
            ' The setter clamps the same way as the getter, so an out-of-range write silently
            ' overwrites the first or last slot. For example, setting index 6 writes
            ' varADVIESCODE5.
            parIndex = Math.Max(Math.Min(parIndex, 5), 1)
            Select Case parIndex
                Case 1 : varADVIESCODE1 = Value
                Case 2 : varADVIESCODE2 = Value
                Case 3 : varADVIESCODE3 = Value
                Case 4 : varADVIESCODE4 = Value
                Case 5 : varADVIESCODE5 = Value
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Same pattern as prpADVIESCODE but over twelve slots: indexes are clamped to 1..12, so 13
    ''' reaches slot 12 and 0 reaches slot 1, for both reading and writing.
    ''' </summary>
    Public Property prpAFKEURAANTAL(ByVal parIndex As Integer) As Integer
        Get
            parIndex = Math.Max(Math.Min(parIndex, 12), 1)
            Select Case parIndex
                Case 1 : Return varAFKEURAANTAL1
                Case 2 : Return varAFKEURAANTAL2
                Case 3 : Return varAFKEURAANTAL3
                Case 4 : Return varAFKEURAANTAL4
                Case 5 : Return varAFKEURAANTAL5
                Case 6 : Return varAFKEURAANTAL6
                Case 7 : Return varAFKEURAANTAL7
                Case 8 : Return varAFKEURAANTAL8
                Case 9 : Return varAFKEURAANTAL9
                Case 10 : Return varAFKEURAANTAL10
                Case 11 : Return varAFKEURAANTAL11
                Case 12 : Return varAFKEURAANTAL12
                Case Else : Debug.Assert(False, "sanity check failed") : Return varAFKEURAANTAL1
            End Select
        End Get
        Set(ByVal Value As Integer)
            parIndex = Math.Max(Math.Min(parIndex, 12), 1)
            Select Case parIndex
                Case 1 : varAFKEURAANTAL1 = Value
                Case 2 : varAFKEURAANTAL2 = Value
                Case 3 : varAFKEURAANTAL3 = Value
                Case 4 : varAFKEURAANTAL4 = Value
                Case 5 : varAFKEURAANTAL5 = Value
                Case 6 : varAFKEURAANTAL6 = Value
                Case 7 : varAFKEURAANTAL7 = Value
                Case 8 : varAFKEURAANTAL8 = Value
                Case 9 : varAFKEURAANTAL9 = Value
                Case 10 : varAFKEURAANTAL10 = Value
                Case 11 : varAFKEURAANTAL11 = Value
                Case 12 : varAFKEURAANTAL12 = Value
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Twelve afkeur-code slots, clamped to 1..12 exactly like prpAFKEURAANTAL. The position pairs
    ''' this code with the count at the same index there, since both go out as items numbered 1 to
    ''' 12.
    ''' </summary>
    Public Property prpAFKEURCODE(ByVal parIndex As Integer) As Integer
        Get
            parIndex = Math.Max(Math.Min(parIndex, 12), 1)
            Select Case parIndex
                Case 1 : Return varAFKEURCODE1
                Case 2 : Return varAFKEURCODE2
                Case 3 : Return varAFKEURCODE3
                Case 4 : Return varAFKEURCODE4
                Case 5 : Return varAFKEURCODE5
                Case 6 : Return varAFKEURCODE6
                Case 7 : Return varAFKEURCODE7
                Case 8 : Return varAFKEURCODE8
                Case 9 : Return varAFKEURCODE9
                Case 10 : Return varAFKEURCODE10
                Case 11 : Return varAFKEURCODE11
                Case 12 : Return varAFKEURCODE12
                Case Else : Debug.Assert(False, "sanity check failed") : Return varAFKEURCODE1
            End Select
        End Get
        Set(ByVal Value As Integer)
            parIndex = Math.Max(Math.Min(parIndex, 12), 1)
            Select Case parIndex
                Case 1 : varAFKEURCODE1 = Value
                Case 2 : varAFKEURCODE2 = Value
                Case 3 : varAFKEURCODE3 = Value
                Case 4 : varAFKEURCODE4 = Value
                Case 5 : varAFKEURCODE5 = Value
                Case 6 : varAFKEURCODE6 = Value
                Case 7 : varAFKEURCODE7 = Value
                Case 8 : varAFKEURCODE8 = Value
                Case 9 : varAFKEURCODE9 = Value
                Case 10 : varAFKEURCODE10 = Value
                Case 11 : varAFKEURCODE11 = Value
                Case 12 : varAFKEURCODE12 = Value
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Twelve reparatie-aantal slots with the same 1..12 clamping. Index n sits beside
    ''' prpREPARATIECODE(n) in the request.
    ''' </summary>
    Public Property prpREPARATIEAANTAL(ByVal parIndex As Integer) As Integer
        Get
            parIndex = Math.Max(Math.Min(parIndex, 12), 1)
            Select Case parIndex
                Case 1 : Return varREPARATIEAANTAL1
                Case 2 : Return varREPARATIEAANTAL2
                Case 3 : Return varREPARATIEAANTAL3
                Case 4 : Return varREPARATIEAANTAL4
                Case 5 : Return varREPARATIEAANTAL5
                Case 6 : Return varREPARATIEAANTAL6
                Case 7 : Return varREPARATIEAANTAL7
                Case 8 : Return varREPARATIEAANTAL8
                Case 9 : Return varREPARATIEAANTAL9
                Case 10 : Return varREPARATIEAANTAL10
                Case 11 : Return varREPARATIEAANTAL11
                Case 12 : Return varREPARATIEAANTAL12
                Case Else : Debug.Assert(False, "sanity check failed") : Return varREPARATIEAANTAL1
            End Select
        End Get
        Set(ByVal Value As Integer)
            parIndex = Math.Max(Math.Min(parIndex, 12), 1)
            Select Case parIndex
                Case 1 : varREPARATIEAANTAL1 = Value
                Case 2 : varREPARATIEAANTAL2 = Value
                Case 3 : varREPARATIEAANTAL3 = Value
                Case 4 : varREPARATIEAANTAL4 = Value
                Case 5 : varREPARATIEAANTAL5 = Value
                Case 6 : varREPARATIEAANTAL6 = Value
                Case 7 : varREPARATIEAANTAL7 = Value
                Case 8 : varREPARATIEAANTAL8 = Value
                Case 9 : varREPARATIEAANTAL9 = Value
                Case 10 : varREPARATIEAANTAL10 = Value
                Case 11 : varREPARATIEAANTAL11 = Value
                Case 12 : varREPARATIEAANTAL12 = Value
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Twelve reparatie-code slots with the same 1..12 clamping as the other indexed request
    ''' properties.
    ''' </summary>
    Public Property prpREPARATIECODE(ByVal parIndex As Integer) As Integer
        Get
            parIndex = Math.Max(Math.Min(parIndex, 12), 1)
            Select Case parIndex
                Case 1 : Return varREPARATIECODE1
                Case 2 : Return varREPARATIECODE2
                Case 3 : Return varREPARATIECODE3
                Case 4 : Return varREPARATIECODE4
                Case 5 : Return varREPARATIECODE5
                Case 6 : Return varREPARATIECODE6
                Case 7 : Return varREPARATIECODE7
                Case 8 : Return varREPARATIECODE8
                Case 9 : Return varREPARATIECODE9
                Case 10 : Return varREPARATIECODE10
                Case 11 : Return varREPARATIECODE11
                Case 12 : Return varREPARATIECODE12
                Case Else : Debug.Assert(False, "sanity check failed") : Return varREPARATIECODE1
            End Select
        End Get
        Set(ByVal Value As Integer)
            parIndex = Math.Max(Math.Min(parIndex, 12), 1)
            Select Case parIndex
                Case 1 : varREPARATIECODE1 = Value
                Case 2 : varREPARATIECODE2 = Value
                Case 3 : varREPARATIECODE3 = Value
                Case 4 : varREPARATIECODE4 = Value
                Case 5 : varREPARATIECODE5 = Value
                Case 6 : varREPARATIECODE6 = Value
                Case 7 : varREPARATIECODE7 = Value
                Case 8 : varREPARATIECODE8 = Value
                Case 9 : varREPARATIECODE9 = Value
                Case 10 : varREPARATIECODE10 = Value
                Case 11 : varREPARATIECODE11 = Value
                Case 12 : varREPARATIECODE12 = Value
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Reply lists are indexed from 0, unlike the request slots, which start at 1. The count is 0
    ''' when no reply has been received or the reply's list is empty.
    ''' </summary>
    Public ReadOnly Property PrpAntwADVIESCODECount() As Integer
        Get
            If varAntwADVIESCODE Is Nothing OrElse varAntwADVIESCODE.Any Is Nothing Then Return 0
            Return varAntwADVIESCODE.Any.Length
        End Get
    End Property
    ''' <summary>
    ''' Returns the text of one advice code from the reply, or Nothing for an index outside
    ''' 0..Count-1. For example, with three entries, index 3 and index -1 both give Nothing.
    ''' </summary>
    Public Function prpAntwADVIESCODE(ByVal parIndex As Integer) As String
        Dim wobjAntw As XmlElement

        ' Because the count is 0 without a reply, this check also keeps the function from touching
        ' varAntwADVIESCODE when no reply is stored.
        If parIndex < 0 Or parIndex >= PrpAntwADVIESCODECount Then Return Nothing
        wobjAntw = varAntwADVIESCODE.Any(parIndex)
        ' FirstChild takes the entry's first child node, and ("ADVIESCODE") applies XmlNode's
        ' default indexer to it, selecting that node's first child element with that name. Its
        ' InnerText is the returned value.
        Return wobjAntw.FirstChild("ADVIESCODE").InnerText
    End Function
    ''' <summary>
    ''' Gives 0 both when no reply is stored and when the reply's list has no Any array. Otherwise
    ''' it gives the array length, which is the exclusive upper bound for prpAntwAFKEURAANTAL.
    ''' </summary>
    Public ReadOnly Property PrpAntwAFKEURAANTALCount() As Integer
        Get
            If varAntwAFKEURAANTAL Is Nothing OrElse varAntwAFKEURAANTAL.Any Is Nothing Then Return 0
            Return varAntwAFKEURAANTAL.Any.Length
        End Get
    End Property
    ''' <summary>
    ''' Returns the text as a String, unlike the Integer request slots. It reads through the entry's
    ''' first child node and that node's AFKEURAANTAL element, just as prpAntwADVIESCODE does.
    ''' </summary>
    Public Function prpAntwAFKEURAANTAL(ByVal parIndex As Integer) As String
        Dim wobjAntw As XmlElement

        If parIndex < 0 Or parIndex >= PrpAntwAFKEURAANTALCount Then Return Nothing
        wobjAntw = varAntwAFKEURAANTAL.Any(parIndex)
        Return wobjAntw.FirstChild("AFKEURAANTAL").InnerText
    End Function
    Public ReadOnly Property PrpAntwAFKEURCODECount() As Integer
        Get
            If varAntwAFKEURCODE Is Nothing OrElse varAntwAFKEURCODE.Any Is Nothing Then Return 0
            Return varAntwAFKEURCODE.Any.Length
        End Get
    End Property
    ''' <summary>
    ''' Index range and lookup follow prpAntwADVIESCODE, with the AFKEURCODE element giving the
    ''' text.
    ''' </summary>
    Public Function prpAntwAFKEURCODE(ByVal parIndex As Integer) As String
        Dim wobjAntw As XmlElement

        If parIndex < 0 Or parIndex >= PrpAntwAFKEURCODECount Then Return Nothing
        wobjAntw = varAntwAFKEURCODE.Any(parIndex)
        Return wobjAntw.FirstChild("AFKEURCODE").InnerText
    End Function
    ''' <summary>
    ''' Exposes the reply's general data as a clsRdcXmlAntwAlgemeen built on each read, so editing
    ''' the returned object does not change the stored reply. Write back through the setter instead.
    ''' </summary>
    Public Property prpAntwALGEMENEGEGEVENS() As clsRdcXmlAntwAlgemeen
        Get
            ' Without a stored reply, this returns a default-constructed object, so callers always
            ' get an object rather than Nothing.
            If varAntwALGEMENEGEGEVENS Is Nothing Then
                Return New clsRdcXmlAntwAlgemeen
            Else
                Return New clsRdcXmlAntwAlgemeen(varAntwALGEMENEGEGEVENS.RDCNUMMER, varAntwALGEMENEGEGEVENS.REFERENTIE)
            End If
        End Get
        Set(ByVal Value As clsRdcXmlAntwAlgemeen)
            ' The setter creates the reply block on demand, so it works before any call. It copies
            ' only RDCNUMMER and REFERENTIE from the given object.
            If varAntwALGEMENEGEGEVENS Is Nothing Then
                varAntwALGEMENEGEGEVENS = New AlgemeneGegevensAntwoord
            End If
            varAntwALGEMENEGEGEVENS.RDCNUMMER = Value.prpRDCNUMMER
            varAntwALGEMENEGEGEVENS.REFERENTIE = Value.prpREFERENTIE
        End Set
    End Property
    Public Property prpAntwDATUMMELDING() As String
        Get
            Return varAntwDATUMMELDING
        End Get
        Set(ByVal Value As String)
            If Me.varAntwDATUMMELDING = Value Then Exit Property
            Me.varAntwDATUMMELDING = Value
        End Set
    End Property
    Public Property prpAntwEINDEQUARANTAINETIJD() As String
        Get
            Return varAntwEINDEQUARANTAINETIJD
        End Get
        Set(ByVal Value As String)
            If Me.varAntwEINDEQUARANTAINETIJD = Value Then Exit Property
            Me.varAntwEINDEQUARANTAINETIJD = Value
        End Set
    End Property
    Public Property prpAntwKENTEKEN() As String
        Get
            Return varAntwKENTEKEN
        End Get
        Set(ByVal Value As String)
            If Me.varAntwKENTEKEN = Value Then Exit Property
            Me.varAntwKENTEKEN = Value
        End Set
    End Property
    Public Property prpAntwKILOMETERSTAND() As String
        Get
            Return varAntwKILOMETERSTAND
        End Get
        Set(ByVal Value As String)
            If Me.varAntwKILOMETERSTAND = Value Then Exit Property
            Me.varAntwKILOMETERSTAND = Value
        End Set
    End Property
    Public Property prpAntwKORTEMELDINGRDW() As String
        Get
            Return varAntwKORTEMELDINGRDW
        End Get
        Set(ByVal Value As String)
            If Me.varAntwKORTEMELDINGRDW = Value Then Exit Property
            Me.varAntwKORTEMELDINGRDW = Value
        End Set
    End Property
    Public Property prpAntwMELDCODE() As String
        Get
            Return varAntwMELDCODE
        End Get
        Set(ByVal Value As String)
            If Me.varAntwMELDCODE = Value Then Exit Property
            Me.varAntwMELDCODE = Value
        End Set
    End Property
    Public Property prpAntwMELDING() As String
        Get
            ' Reads the text through the reply's MELDING object, which is filled in only by a
            ' successful call. Without that object the text reads as empty.
            If varAntwMELDING Is Nothing Then Return ""
            Return varAntwMELDING.MELDINGTEXT
        End Get
        Set(ByVal Value As String)
            ' Creates the MELDING object on demand, so setting the text before any call works, and
            ' a later getter returns this text rather than "".
            If varAntwMELDING Is Nothing Then
                varAntwMELDING = New MeldingtextAntwoord
            End If
            varAntwMELDING.MELDINGTEXT = Value
        End Set
    End Property
    Public Property prpAntwPASNUMMERKEURMEESTER() As String
        Get
            Return varAntwPASNUMMERKEURMEESTER
        End Get
        Set(ByVal Value As String)
            If Me.varAntwPASNUMMERKEURMEESTER = Value Then Exit Property
            Me.varAntwPASNUMMERKEURMEESTER = Value
        End Set
    End Property
    ''' <summary>
    ''' Counts entries the same way as the other reply lists and bounds the index accepted by
    ''' prpAntwREPARATIEAANTAL.
    ''' </summary>
    Public ReadOnly Property PrpAntwREPARATIEAANTALCount() As Integer
        Get
            If varAntwREPARATIEAANTAL Is Nothing OrElse varAntwREPARATIEAANTAL.Any Is Nothing Then Return 0
            Return varAntwREPARATIEAANTAL.Any.Length
        End Get
    End Property
    ''' <summary>
    ''' Returns Nothing outside 0..Count-1. Otherwise it returns the text of the REPARATIEAANTAL
    ''' element under the entry's first child node.
    ''' </summary>
    Public Function prpAntwREPARATIEAANTAL(ByVal parIndex As Integer) As String
        Dim wobjAntw As XmlElement

        If parIndex < 0 Or parIndex >= PrpAntwREPARATIEAANTALCount Then Return Nothing
        wobjAntw = varAntwREPARATIEAANTAL.Any(parIndex)
        Return wobjAntw.FirstChild("REPARATIEAANTAL").InnerText
    End Function
    Public ReadOnly Property PrpAntwREPARATIECODECount() As Integer
        Get
            If varAntwREPARATIECODE Is Nothing OrElse varAntwREPARATIECODE.Any Is Nothing Then Return 0
            Return varAntwREPARATIECODE.Any.Length
        End Get
    End Property
    ''' <summary>
    ''' Same lookup as prpAntwREPARATIEAANTAL, reading the REPARATIECODE element instead.
    ''' </summary>
    Public Function prpAntwREPARATIECODE(ByVal parIndex As Integer) As String
        Dim wobjAntw As XmlElement

        If parIndex < 0 Or parIndex >= PrpAntwREPARATIECODECount Then Return Nothing
        wobjAntw = varAntwREPARATIECODE.Any(parIndex)
        Return wobjAntw.FirstChild("REPARATIECODE").InnerText
    End Function
    Public Property prpAntwSOORTERKENNING() As String
        Get
            Return varAntwSOORTERKENNING
        End Get
        Set(ByVal Value As String)
            If Me.varAntwSOORTERKENNING = Value Then Exit Property
            Me.varAntwSOORTERKENNING = Value
        End Set
    End Property
    Public Property prpAntwSTEEKPROEF() As String
        Get
            Return varAntwSTEEKPROEF
        End Get
        Set(ByVal Value As String)
            If Me.varAntwSTEEKPROEF = Value Then Exit Property
            Me.varAntwSTEEKPROEF = Value
        End Set
    End Property
    ''' <summary>
    ''' Like the other scalar reply properties, this is filled only by a successful mtdAPKMelden.
    ''' The setter lets a caller overwrite the stored value, and the guard skips the write when the
    ''' value is unchanged.
    ''' </summary>
    Public Property prpAntwTRANSACTIECODERDW() As String
        Get
            Return varAntwTRANSACTIECODERDW
        End Get
        Set(ByVal Value As String)
            If Me.varAntwTRANSACTIECODERDW = Value Then Exit Property
            Me.varAntwTRANSACTIECODERDW = Value
        End Set
    End Property
    Public Property prpAntwVERVALDATUMKEURING() As String
        Get
            Return varAntwVERVALDATUMKEURING
        End Get
        Set(ByVal Value As String)
            If Me.varAntwVERVALDATUMKEURING = Value Then Exit Property
            Me.varAntwVERVALDATUMKEURING = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds the reply's TIJDMELDING text, set together with prpAntwDATUMMELDING from the same
    ''' reply. After a failed call, both keep their earlier values.
    ''' </summary>
    Public Property prpAntwTIJDMELDING() As String
        Get
            Return varAntwTIJDMELDING
        End Get
        Set(ByVal Value As String)
            If Me.varAntwTIJDMELDING = Value Then Exit Property
            Me.varAntwTIJDMELDING = Value
        End Set
    End Property

End Class
