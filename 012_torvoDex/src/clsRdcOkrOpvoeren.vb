' Registers a vehicle counter reading, or the absence of a counter, with a remote OKR service and
' records only whether the call succeeded. The caller first fills the properties. mtdOkrOpvoeren
' then builds an opvoerenTellerstandOnderhoud request from them, adding the RDC number and
' reference from the supplied clsRdcXmlAlgemeen. It sends the request through an OKR client that
' mtdSetupRdcConnectionProperties configures under conServiceNameIntern. The reply contents are
' not kept. A missing reply fills PrpRdcXmlError from mtdRdcXmlPrepareErrorInfo, and a received
' reply clears it to Nothing.
Imports torvoDex.nl.rdc.servicesOkr

<ComClass(clsRdcOkrOpvoeren.ClassId, clsRdcOkrOpvoeren.InterfaceId, clsRdcOkrOpvoeren.EventsId)> _
Public Class clsRdcOkrOpvoeren
    Public Const ClassId As String = "C9B09178-C353-4eee-AEE0-0B3F8791798D"
    Public Const InterfaceId As String = "A4919E8E-9DAA-453a-97C5-A5573CF829F0"
    Public Const EventsId As String = "4B08142D-2A99-427b-BB70-93056FD4AEBB"

    Public Const conServiceNameIntern As String = "RdcOkrXml"
    Public Const conAangeleverd As String = "~"


    Private varKENTEKEN As String = ""
    Private varRDWBedrijfsnummer As String = ""
    ''' <summary>
    ''' Unit selector for the counter reading: 0 sends Kilometer, any other value sends Mile.
    ''' </summary>
    Private varTellerstandEenheid As Integer
    Private varKilometerstand As Integer

    ''' <summary>
    ''' Source selector: 0 sends encRdw0543, any other value sends encRdc0027.
    ''' </summary>
    Private varBroncode As Integer
    ''' <summary>
    ''' When True, the request carries an empty GeenTeller marker instead of a Tellerstand, so the
    ''' unit and reading are ignored.
    ''' </summary>
    Private varGeenTeller As Boolean
    ''' <summary>
    ''' An empty string means no e-pass is requested; any other value both requests one and supplies
    ''' its address.
    ''' </summary>
    Private varEpasEmailAdres As String = ""

    'retourwaarden
    Private varAntwRdcXmlError As clsRdcXmlError

    Public Property prpKENTEKEN() As String
        Get
            prpKENTEKEN = Me.varKENTEKEN
        End Get
        Set(ByVal Value As String)
            If Me.varKENTEKEN = Value Then Exit Property
            Me.varKENTEKEN = Value
        End Set
    End Property
    Public Property prpRDWBedrijfsnummer() As String
        Get
            prpRDWBedrijfsnummer = Me.varRDWBedrijfsnummer
        End Get
        Set(ByVal Value As String)
            If Me.varRDWBedrijfsnummer = Value Then Exit Property
            Me.varRDWBedrijfsnummer = Value
        End Set
    End Property
    Public Property prpKilometerstand() As Integer
        Get
            prpKilometerstand = Me.varKilometerstand
        End Get
        Set(ByVal Value As Integer)
            If Me.varKilometerstand = Value Then Exit Property
            Me.varKilometerstand = Value
        End Set
    End Property
    Public Property prpTellerstandEenheid() As Integer
        Get
            prpTellerstandEenheid = Me.varTellerstandEenheid
        End Get
        Set(ByVal Value As Integer)
            If Me.varTellerstandEenheid = Value Then Exit Property
            Me.varTellerstandEenheid = Value
        End Set
    End Property
    Public Property prpBroncode() As Integer
        Get
            prpBroncode = Me.varBroncode
        End Get
        Set(ByVal Value As Integer)
            If Me.varBroncode = Value Then Exit Property
            Me.varBroncode = Value
        End Set
    End Property
    Public Property prpGeenTeller() As Boolean
        Get
            prpGeenTeller = Me.varGeenTeller
        End Get
        Set(ByVal Value As Boolean)
            If Me.varGeenTeller = Value Then Exit Property
            Me.varGeenTeller = Value
        End Set
    End Property
    Public Property prpEpasEmailAdres() As String
        Get
            prpEpasEmailAdres = Me.varEpasEmailAdres
        End Get
        Set(ByVal Value As String)
            If Me.varEpasEmailAdres = Value Then Exit Property
            Me.varEpasEmailAdres = Value
        End Set
    End Property

    ''' <summary>
    ''' parRdcAlgemeen is only read here, never reassigned, so passing it ByRef has no effect on the
    ''' caller's variable.
    ''' </summary>
    Public Sub mtdOkrOpvoeren(ByRef parRdcAlgemeen As clsRdcXmlAlgemeen)
        Dim BrilariaServices As New OKR
        Dim ReqDocument As New opvoerenTellerstandOnderhoud
        Dim RepDocument As opvoerenTellerstandOnderhoudAntw = Nothing


        varRdcAlgemeen = parRdcAlgemeen

        With ReqDocument
            ' The flag and its Specified companion come from the same test, so with an empty
            ' address the optional element is left out of the serialized XML instead of being sent
            ' as False.
            .AanvragenEPas = (prpEpasEmailAdres <> "")
            .AanvragenEPasSpecified = (prpEpasEmailAdres <> "")


            .Broncode = If(prpBroncode = 0, OKRBroncode.encRdw0543, OKRBroncode.encRdc0027)
            ' The registration time is the local clock when the request is built;
            ' DatumTijdRegistratieSpecified must be True or the serializer omits the value.
            .DatumTijdRegistratie = Now()
            .DatumTijdRegistratieSpecified = True
            .EntiteitSysteemLeverancier = "0000000000000"
            If prpEpasEmailAdres <> "" Then
                .EPasEmailAdres = prpEpasEmailAdres
            End If
            ' GeenTeller and Tellerstand are mutually exclusive branches, so exactly one of them
            ' is set on each request.
            If prpGeenTeller Then
                .GeenTeller = New [void]
            Else
                .Tellerstand = New TellerstandSpecificatie
                With .Tellerstand
                    .Eenheid = If(prpTellerstandEenheid = 0, TellerstandEenheid.Kilometer, TellerstandEenheid.Mile)
                    ' The integer is sent as text without conversion, so 1500 with unit 1 goes out
                    ' as "1500" Mile.
                    .Value = prpKilometerstand.ToString()
                End With
            End If
            .Kenteken = prpKENTEKEN
            .RDCNummer = parRdcAlgemeen.prpRDCNUMMER
            .RDWBedrijfsnummer = prpRDWBedrijfsnummer
            .Referentie = parRdcAlgemeen.prpREFERENTIE

        End With

        ' The client has to be configured before the call below; the order of these two steps
        ' matters.
        Call modOmniXmlUtilities.mtdSetupRdcConnectionProperties(BrilariaServices, conServiceNameIntern)

        ' Any exception from the call is caught, leaving RepDocument as Nothing, so failure is
        ' detected only by the check after this block.
        Try
            RepDocument = BrilariaServices.opvoerenTellerstandOnderhoud(ReqDocument)

        Catch ex As Exception
        Finally

        End Try

        If RepDocument Is Nothing Then
            PrpRdcXmlError = modOmniXmlUtilities.mtdRdcXmlPrepareErrorInfo()
        Else
            PrpRdcXmlError = Nothing
        End If

    End Sub

    ''' <summary>
    ''' After each call to mtdOkrOpvoeren this holds either prepared error info or Nothing; reading
    ''' it before any call returns Nothing.
    ''' </summary>
    Public Property PrpRdcXmlError() As clsRdcXmlError
        Get
            PrpRdcXmlError = Me.varAntwRdcXmlError
        End Get

        Set(ByVal value As clsRdcXmlError)
            If Me.varAntwRdcXmlError Is value Then Exit Property
            Me.varAntwRdcXmlError = value
        End Set
    End Property
End Class
