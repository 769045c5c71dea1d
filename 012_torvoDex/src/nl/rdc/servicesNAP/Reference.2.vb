' Holds the message classes and client plumbing for SOAP calls in two namespaces, all serialized
' through XmlSerializer. The request and answer classes are plain property bags. Their attributes
' decide whether each value is written as an XML element, an attribute or text, and their
' companion Specified flags decide whether optional value-type members appear at all. The OKR
' client sends a request object with Invoke or InvokeAsync and gets back the answer object
' deserialized from the reply. For asynchronous calls it wraps that reply in a completed-event
' args class whose Result rethrows any failure. The client also tracks whether default credentials
' were chosen explicitly, so that moving its URL away from a local host can switch them off.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.rdc.servicesNAP

    ''' <summary>
    ''' Request message serialized as an anonymous XML type, so its members are written inline
    ''' inside the operation's element rather than under a named schema type; Referentie is the only
    ''' member that goes out as an XML attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class aanvragenWeblabel

        Private rDCNummerField As String

        Private kentekenField As String

        Private datumMutatieField As Date

        ''' <summary>
        ''' Paired with DatumMutatie: XmlSerializer writes the date element only when this flag is
        ''' True and sets it True when the element is read, so leaving it False omits the date even
        ''' if a value was assigned.
        ''' </summary>
        Private datumMutatieFieldSpecified As Boolean

        Private kilometerstandField As String

        Private referentieField As String

        ''' <summary>
        ''' Held as a String because the serializer maps the XSD nonNegativeInteger type to String;
        ''' the value travels as text rather than as a numeric type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property

        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property

        ''' <summary>
        ''' The date DataType makes the serializer write only the calendar date, so any time-of-day
        ''' part of the value is not sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DatumMutatie() As Date
            Get
                Return Me.datumMutatieField
            End Get
            Set
                Me.datumMutatieField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML; the serializer finds it only by its name
        ''' ending in Specified.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumMutatieSpecified() As Boolean
            Get
                Return Me.datumMutatieFieldSpecified
            End Get
            Set
                Me.datumMutatieFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property Kilometerstand() As String
            Get
                Return Me.kilometerstandField
            End Get
            Set
                Me.kilometerstandField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an attribute on the message element rather than as a child element, so it
        ''' travels alongside the payload members.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Answer message matching aanvragenWeblabel: it echoes RDCNummer, Kenteken and Referentie and
    ''' adds ReturnCode and an optional Tellersoort.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class aanvragenWeblabelAntw

        Private rDCNummerField As String

        Private kentekenField As String

        Private returnCodeField As String

        Private tellersoortField As Tellersoort

        ''' <summary>
        ''' Tellersoort is a value type, so after deserialization this flag tells whether the reply
        ''' actually contained it; when False the Tellersoort property holds the type's default, not
        ''' a received value.
        ''' </summary>
        Private tellersoortFieldSpecified As Boolean

        Private referentieField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property

        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property

        Public Property ReturnCode() As String
            Get
                Return Me.returnCodeField
            End Get
            Set
                Me.returnCodeField = value
            End Set
        End Property

        Public Property Tellersoort() As Tellersoort
            Get
                Return Me.tellersoortField
            End Get
            Set
                Me.tellersoortField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TellersoortSpecified() As Boolean
            Get
                Return Me.tellersoortFieldSpecified
            End Get
            Set
                Me.tellersoortFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries the outcome of an asynchronous wijzigenNAPDeelnemer call to completed-event
    ''' handlers; the base class holds the error, the cancellation flag and the caller's userState.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class wijzigenNAPDeelnemerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw reply array from the protocol layer; only element 0, the deserialized answer, is
        ''' read.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in the same assembly, such as a client's completion callback, can
        ''' create these.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As wijzigenNAPDeelnemerAntw
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' the call failed, or an InvalidOperationException when it was cancelled, so
                ' handlers should check Error or Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Reached only when no exception was raised above; the cast relies on the answer
                ' object sitting at index 0.
                Return CType(Me.results(0),wijzigenNAPDeelnemerAntw)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern as the class above, for opvoerenKilometerstand replies.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class opvoerenKilometerstandCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As opvoerenKilometerstandAntw
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),opvoerenKilometerstandAntw)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern again, for corrigerenKilometerstand replies.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class corrigerenKilometerstandCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As corrigerenKilometerstandAntw
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),corrigerenKilometerstandAntw)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern again, for aanvragenWeblabel replies, whose Result is the aanvragenWeblabelAntw
    ''' answer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class aanvragenWeblabelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As aanvragenWeblabelAntw
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),aanvragenWeblabelAntw)
            End Get
        End Property
    End Class

End Namespace

Namespace nl.rdc.servicesOkr

    ''' <summary>
    ''' SOAP client for the okr binding: each call is posted over HTTP by the base
    ''' SoapHttpClientProtocol, which serializes the request and deserializes the answer with
    ''' XmlSerializer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="okr", [Namespace]:="http://nsp.rdc.nl/RDC/diensten")>  _
    Public Class OKR
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion delegate created on the first asynchronous call and reused afterwards, so
        ''' repeated calls do not allocate a new delegate.
        ''' </summary>
        Private opvoerenTellerstandOnderhoudOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once the caller, or the constructor for a non-local URL, has settled the credential
        ''' setting; the Url setter only clears default credentials while this is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, so a different server is chosen by
            ' changing the setting rather than this code.
            Me.Url = My.MySettings.Default.torvoDex_nl_rdc_services_OKR
            ' For a local endpoint, default credentials are switched on but marked as not
            ' explicit, which lets the Url setter switch them off again if the client is later
            ' pointed at a remote host.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the credential choice is treated as settled, so later URL
                ' changes leave UseDefaultCredentials as it is.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base Url so that changing the address can also undo the automatic credential
        ''' choice made for a local endpoint.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, credentials were set
                ' automatically, and the new URL is not local. For example, moving from localhost
                ' on port 8080 to another host turns default credentials off, while moving between
                ' two local URLs leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Assigns the base property directly so the explicit flag stays False; going
                    ' through the shadowed setter would mark it explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Shadows the base property so that any assignment by a caller is recorded as an explicit
        ''' choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on, the Url setter no longer changes the credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised when opvoerenTellerstandOnderhoudAsync completes; under the event-based async
        ''' pattern of SoapHttpClientProtocol, the handler runs on the synchronization context
        ''' captured when the call started.
        ''' </summary>
        Public Event opvoerenTellerstandOnderhoudCompleted As opvoerenTellerstandOnderhoudCompletedEventHandler

        ''' <summary>
        ''' Bare parameter style with literal use makes the request object itself the SOAP body
        ''' element, named by the XmlElement attribute on the parameter, and the answer is read from
        ''' the body element named on the return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("opvoerenTellerstandOnderhoud", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        <ActivateExtension(Active:=true)>  _
        Public Function opvoerenTellerstandOnderhoud(<System.Xml.Serialization.XmlElementAttribute("opvoerenTellerstandOnderhoud", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal opvoerenTellerstandOnderhoud1 As opvoerenTellerstandOnderhoud) As <System.Xml.Serialization.XmlElementAttribute("opvoerenTellerstandOnderhoudAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> opvoerenTellerstandOnderhoudAntw
            ' Blocks until the reply arrives; a SOAP fault or an HTTP failure surfaces as an
            ' exception from Invoke rather than as a return value.
            Dim results() As Object = Me.Invoke("opvoerenTellerstandOnderhoud", New Object() {opvoerenTellerstandOnderhoud1})
            ' The deserialized answer is the first element of the results array.
            Return CType(results(0),opvoerenTellerstandOnderhoudAntw)
        End Function

        ''' <summary>
        ''' Overload without a userState; passing Nothing means handlers cannot tell overlapping
        ''' calls apart by their state.
        ''' </summary>
        Public Overloads Sub opvoerenTellerstandOnderhoudAsync(ByVal opvoerenTellerstandOnderhoud1 As opvoerenTellerstandOnderhoud)
            Me.opvoerenTellerstandOnderhoudAsync(opvoerenTellerstandOnderhoud1, Nothing)
        End Sub

        Public Overloads Sub opvoerenTellerstandOnderhoudAsync(ByVal opvoerenTellerstandOnderhoud1 As opvoerenTellerstandOnderhoud, ByVal userState As Object)
            ' Lazy creation keeps one delegate for the lifetime of the client.
            If (Me.opvoerenTellerstandOnderhoudOperationCompleted Is Nothing) Then
                Me.opvoerenTellerstandOnderhoudOperationCompleted = AddressOf Me.OnopvoerenTellerstandOnderhoudOperationCompleted
            End If
            ' Returns immediately; the reply, error or cancellation is delivered later to
            ' OnopvoerenTellerstandOnderhoudOperationCompleted together with userState.
            Me.InvokeAsync("opvoerenTellerstandOnderhoud", New Object() {opvoerenTellerstandOnderhoud1}, Me.opvoerenTellerstandOnderhoudOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns the protocol layer's generic completion object into the typed event args; arg is
        ''' expected to be an InvokeCompletedEventArgs, and the CType below throws if it is not.
        ''' </summary>
        Private Sub OnopvoerenTellerstandOnderhoudOperationCompleted(ByVal arg As Object)
            ' opvoerenTellerstandOnderhoudCompletedEvent is the hidden field behind the event;
            ' when no handler is attached, the reply is dropped without building event args.
            If (Not (Me.opvoerenTellerstandOnderhoudCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent opvoerenTellerstandOnderhoudCompleted(Me, New opvoerenTellerstandOnderhoudCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Cancels the pending asynchronous call started with the same userState; that call then
        ''' completes with Cancelled set, and reading its Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether a URL points at a local web server, meaning host localhost in any letter
        ''' case and a port of 1024 or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal urlToCheck As String) As Boolean
            ' A null URL counts as not local instead of failing in the Uri constructor.
            If ((urlToCheck Is Nothing)  _
                        OrElse (urlToCheck Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException,
            ' which propagates to the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(urlToCheck)
            ' For example, localhost with port 8080 gives True, while localhost on the default
            ' HTTP port 80 gives False, as does any other host name, because only the host name
            ' and the port are compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Request for opvoerenTellerstandOnderhoud, written inline as an anonymous type; Tellerstand
    ''' and GeenTeller are both reference-typed, and the serializer emits each one only when it is
    ''' not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvoerenTellerstandOnderhoud

        Private kentekenField As String

        Private tellerstandField As TellerstandSpecificatie

        ''' <summary>
        ''' An empty [void] instance serializes as an empty element, so its presence alone carries
        ''' the meaning; Nothing leaves the element out.
        ''' </summary>
        Private geenTellerField As [void]

        Private broncodeField As OKRBroncode

        Private rDWBedrijfsnummerField As String

        Private kVKNummerField As String

        Private rDCNummerField As String

        Private datumTijdRegistratieField As Date

        Private datumTijdRegistratieFieldSpecified As Boolean

        Private entiteitProviderField As String

        Private entiteitSysteemLeverancierField As String

        Private aanvragenEPasField As Boolean

        ''' <summary>
        ''' AanvragenEPas is a Boolean, so unless this flag is True the serializer leaves the
        ''' element out and False cannot be told apart from not sent.
        ''' </summary>
        Private aanvragenEPasFieldSpecified As Boolean

        Private ePasEmailAdresField As String

        Private referentieField As String

        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property

        Public Property Tellerstand() As TellerstandSpecificatie
            Get
                Return Me.tellerstandField
            End Get
            Set
                Me.tellerstandField = value
            End Set
        End Property

        ''' <summary>
        ''' Typed as the member-less [void], so setting this only decides whether an empty
        ''' GeenTeller element appears.
        ''' </summary>
        Public Property GeenTeller() As [void]
            Get
                Return Me.geenTellerField
            End Get
            Set
                Me.geenTellerField = value
            End Set
        End Property

        Public Property Broncode() As OKRBroncode
            Get
                Return Me.broncodeField
            End Get
            Set
                Me.broncodeField = value
            End Set
        End Property

        ''' <summary>
        ''' Like RDCNummer, held as text for an XSD nonNegativeInteger; KVKNummer below has no
        ''' DataType and is a plain string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDWBedrijfsnummer() As String
            Get
                Return Me.rDWBedrijfsnummerField
            End Get
            Set
                Me.rDWBedrijfsnummerField = value
            End Set
        End Property

        Public Property KVKNummer() As String
            Get
                Return Me.kVKNummerField
            End Get
            Set
                Me.kVKNummerField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property

        ''' <summary>
        ''' Carries no DataType, so it is written as a full date and time, and only when
        ''' DatumTijdRegistratieSpecified is True.
        ''' </summary>
        Public Property DatumTijdRegistratie() As Date
            Get
                Return Me.datumTijdRegistratieField
            End Get
            Set
                Me.datumTijdRegistratieField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumTijdRegistratieSpecified() As Boolean
            Get
                Return Me.datumTijdRegistratieFieldSpecified
            End Get
            Set
                Me.datumTijdRegistratieFieldSpecified = value
            End Set
        End Property

        Public Property EntiteitProvider() As String
            Get
                Return Me.entiteitProviderField
            End Get
            Set
                Me.entiteitProviderField = value
            End Set
        End Property

        Public Property EntiteitSysteemLeverancier() As String
            Get
                Return Me.entiteitSysteemLeverancierField
            End Get
            Set
                Me.entiteitSysteemLeverancierField = value
            End Set
        End Property

        Public Property AanvragenEPas() As Boolean
            Get
                Return Me.aanvragenEPasField
            End Get
            Set
                Me.aanvragenEPasField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AanvragenEPasSpecified() As Boolean
            Get
                Return Me.aanvragenEPasFieldSpecified
            End Get
            Set
                Me.aanvragenEPasFieldSpecified = value
            End Set
        End Property

        Public Property EPasEmailAdres() As String
            Get
                Return Me.ePasEmailAdresField
            End Get
            Set
                Me.ePasEmailAdresField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Named schema type shared by the request and the answer: a counter value in the element's
    ''' text, with its unit as an attribute. For example, Value "12345" with Eenheid set serializes
    ''' as one element whose text is 12345 and whose Eenheid attribute holds the enum member's XML
    ''' name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class TellerstandSpecificatie

        Private eenheidField As TellerstandEenheid

        Private valueField As String

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Eenheid() As TellerstandEenheid
            Get
                Return Me.eenheidField
            End Get
            Set
                Me.eenheidField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlText puts this string in the element's own text instead of in a child element;
        ''' because Eenheid is an attribute, the element has no child elements at all.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute(DataType:="nonNegativeInteger")>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Marker type with no members, so its element is always written empty and only its presence
    ''' matters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class [void]
    End Class

    ''' <summary>
    ''' Answer to opvoerenTellerstandOnderhoud: it repeats the request's members and adds the
    ''' registration date, the registration time and an RDWMelding text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvoerenTellerstandOnderhoudAntw

        Private registratiedatumTellerstandField As Date

        Private registratietijdTellerstandField As Date

        Private kentekenField As String

        Private tellerstandField As TellerstandSpecificatie

        Private geenTellerField As [void]

        Private broncodeField As OKRBroncode

        Private rDWBedrijfsnummerField As String

        Private kVKNummerField As String

        Private rDCNummerField As String

        Private datumTijdRegistratieField As Date

        Private datumTijdRegistratieFieldSpecified As Boolean

        Private entiteitProviderField As String

        Private entiteitSysteemLeverancierField As String

        Private aanvragenEPasField As Boolean

        Private aanvragenEPasFieldSpecified As Boolean

        Private ePasEmailAdresField As String

        Private rDWMeldingField As String

        Private referentieField As String

        ''' <summary>
        ''' Only the calendar date is read or written; the time of the same registration arrives
        ''' separately in RegistratietijdTellerstand.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property RegistratiedatumTellerstand() As Date
            Get
                Return Me.registratiedatumTellerstandField
            End Get
            Set
                Me.registratiedatumTellerstandField = value
            End Set
        End Property

        ''' <summary>
        ''' The time DataType carries only the time of day, and the date part of this value is not
        ''' taken from the reply, so combine it with RegistratiedatumTellerstand to get the full
        ''' moment.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property RegistratietijdTellerstand() As Date
            Get
                Return Me.registratietijdTellerstandField
            End Get
            Set
                Me.registratietijdTellerstandField = value
            End Set
        End Property

        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property

        Public Property Tellerstand() As TellerstandSpecificatie
            Get
                Return Me.tellerstandField
            End Get
            Set
                Me.tellerstandField = value
            End Set
        End Property

        Public Property GeenTeller() As [void]
            Get
                Return Me.geenTellerField
            End Get
            Set
                Me.geenTellerField = value
            End Set
        End Property

        Public Property Broncode() As OKRBroncode
            Get
                Return Me.broncodeField
            End Get
            Set
                Me.broncodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDWBedrijfsnummer() As String
            Get
                Return Me.rDWBedrijfsnummerField
            End Get
            Set
                Me.rDWBedrijfsnummerField = value
            End Set
        End Property

        Public Property KVKNummer() As String
            Get
                Return Me.kVKNummerField
            End Get
            Set
                Me.kVKNummerField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property

        Public Property DatumTijdRegistratie() As Date
            Get
                Return Me.datumTijdRegistratieField
            End Get
            Set
                Me.datumTijdRegistratieField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumTijdRegistratieSpecified() As Boolean
            Get
                Return Me.datumTijdRegistratieFieldSpecified
            End Get
            Set
                Me.datumTijdRegistratieFieldSpecified = value
            End Set
        End Property

        Public Property EntiteitProvider() As String
            Get
                Return Me.entiteitProviderField
            End Get
            Set
                Me.entiteitProviderField = value
            End Set
        End Property

        Public Property EntiteitSysteemLeverancier() As String
            Get
                Return Me.entiteitSysteemLeverancierField
            End Get
            Set
                Me.entiteitSysteemLeverancierField = value
            End Set
        End Property

        Public Property AanvragenEPas() As Boolean
            Get
                Return Me.aanvragenEPasField
            End Get
            Set
                Me.aanvragenEPasField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AanvragenEPasSpecified() As Boolean
            Get
                Return Me.aanvragenEPasFieldSpecified
            End Get
            Set
                Me.aanvragenEPasFieldSpecified = value
            End Set
        End Property

        Public Property EPasEmailAdres() As String
            Get
                Return Me.ePasEmailAdresField
            End Get
            Set
                Me.ePasEmailAdresField = value
            End Set
        End Property

        ''' <summary>
        ''' Plain text returned only in the answer; it has no counterpart in the request.
        ''' </summary>
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Outcome of opvoerenTellerstandOnderhoudAsync, built by
    ''' OnopvoerenTellerstandOnderhoudOperationCompleted from the protocol layer's results, error,
    ''' cancellation flag and userState.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class opvoerenTellerstandOnderhoudCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As opvoerenTellerstandOnderhoudAntw
            Get
                ' Same rule as the other event args: a failure or cancellation throws here instead
                ' of returning a partial answer.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),opvoerenTellerstandOnderhoudAntw)
            End Get
        End Property
    End Class

End Namespace
