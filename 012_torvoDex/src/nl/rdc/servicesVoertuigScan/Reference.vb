' Defines a SOAP client for the voertuigscan binding together with the XML message types it
' exchanges. Each of the two operations has a blocking form that calls Invoke, and an Async form
' that calls InvokeAsync and later raises a Completed event through a lazily created callback.
' Before every call, the SoftwareSupplier property is attached as a SOAP header. The constructor
' and the shadowed Url and UseDefaultCredentials properties share a flag that controls whether
' default credentials are dropped when the endpoint moves away from a localhost address. The
' remaining classes are serializer mappings: a supplier header, valuation records built from
' decimal amounts, and an option list whose optional attributes are driven by Specified flags.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.rdc.servicesVoertuigScan
    
    ''' <summary>
    ''' The XmlInclude attributes register the listed types with the serializer for this binding, so
    ''' instances of them can be written and read in messages without being declared on each method.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="voertuigscan", [Namespace]:="http://nsp.rdc.nl/RDC/webservices"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(opvragenVoertuigscan)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(opvragenVoertuigscanAntw)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Voertuigscan)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VoertuigscanQuery)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(KentekenInformatie)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MerkModelTypeBasis)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UitvoeringBasis)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Prijs)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(JaarkilometragegegevensBasis)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TaxatiegegevensBasis)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Gegevensblokken)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Optie()))>  _
    Public Class VOERTUIGSCANSERVICE
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The SoapHeaderAttribute("SoftwareSupplier") on both operations names the property backed
        ''' by this field. Whatever it holds when a call starts is serialized as the SOAP header of
        ''' that call, so set it before calling.
        ''' </summary>
        Private softwareSupplierField As SWleverancier

        ''' <summary>
        ''' Created on the first FSI Async call and then reused by every later FSI call. It routes
        ''' completion to OnopvragenVoertuigscanFSIOperationCompleted.
        ''' </summary>
        Private opvragenVoertuigscanFSIOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Same lazy, reused callback as above, for the MSI operation.
        ''' </summary>
        Private opvragenVoertuigscanMSIOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once a caller, or the constructor for a non-local URL, has fixed
        ''' UseDefaultCredentials. While it is False, the Url setter may switch default credentials
        ''' off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' This goes through the shadowed Url setter. At this point MyBase.Url is still unset,
            ' so the local check in the setter is False and the value is simply assigned.
            Me.Url = My.MySettings.Default.torvoDex_nl_rdc_servicesVoertuigScan_VOERTUIGSCANSERVICE
            ' A URL counts as local when its host is named localhost and its port is 1024 or
            ' above. See IsLocalFileSystemWebService.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which also sets the explicit flag to
                ' True. The next line must therefore come after it to mark the credentials as
                ' automatic.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is fixed at True, so later Url changes never
                ' alter credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        Public Property SoftwareSupplier() As SWleverancier
            Get
                Return Me.softwareSupplierField
            End Get
            Set
                Me.softwareSupplierField = Value
            End Set
        End Property

        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are turned off only when three things hold: the current URL
                ' is local, the credentials were switched on automatically rather than by a
                ' caller, and the new URL is not local. Credentials enabled just for the localhost
                ' endpoint therefore do not follow the client to another host. Writing
                ' MyBase.UseDefaultCredentials leaves the explicit flag unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even of the current value, marks the setting as the caller's
                ' choice. Later Url changes then no longer override it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        '''<remarks/>
        Public Event opvragenVoertuigscanFSICompleted As opvragenVoertuigscanFSICompletedEventHandler

        '''<remarks/>
        Public Event opvragenVoertuigscanMSICompleted As opvragenVoertuigscanMSICompletedEventHandler

        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("SoftwareSupplier"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("opvragenVoertuigscanFSI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function opvragenVoertuigscanFSI(<System.Xml.Serialization.XmlElementAttribute("opvragenVoertuigscanFSI", [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")> ByVal opvragenVoertuigscanFSI1 As opvragenVoertuigscanFSI) As <System.Xml.Serialization.XmlElementAttribute("opvragenVoertuigscanFSIAntw", [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")> opvragenVoertuigscanFSIAntw
            ' Invoke serializes the single argument as the message body, because Bare parameter
            ' style uses the argument as the body element rather than wrapping it. It sends the
            ' SoftwareSupplier header, blocks until the reply arrives, and returns the
            ' deserialized values. Index 0 is the response element.
            Dim results() As Object = Me.Invoke("opvragenVoertuigscanFSI", New Object() {opvragenVoertuigscanFSI1})
            Return CType(results(0),opvragenVoertuigscanFSIAntw)
        End Function

        '''<remarks/>
        Public Overloads Sub opvragenVoertuigscanFSIAsync(ByVal opvragenVoertuigscanFSI1 As opvragenVoertuigscanFSI)
            ' Convenience overload that passes no userState. Calls started this way pass Nothing
            ' to CancelAsync.
            Me.opvragenVoertuigscanFSIAsync(opvragenVoertuigscanFSI1, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub opvragenVoertuigscanFSIAsync(ByVal opvragenVoertuigscanFSI1 As opvragenVoertuigscanFSI, ByVal userState As Object)
            ' The delegate is built only once, so repeated Async calls share one callback
            ' instance.
            If (Me.opvragenVoertuigscanFSIOperationCompleted Is Nothing) Then
                Me.opvragenVoertuigscanFSIOperationCompleted = AddressOf Me.OnopvragenVoertuigscanFSIOperationCompleted
            End If
            ' Returns at once. On completion, the base class calls the stored SendOrPostCallback
            ' with an InvokeCompletedEventArgs carrying results, error, cancel flag and userState.
            Me.InvokeAsync("opvragenVoertuigscanFSI", New Object() {opvragenVoertuigscanFSI1}, Me.opvragenVoertuigscanFSIOperationCompleted, userState)
        End Sub

        Private Sub OnopvragenVoertuigscanFSIOperationCompleted(ByVal arg As Object)
            ' opvragenVoertuigscanFSICompletedEvent is the hidden delegate field Visual Basic
            ' creates for the event. When no handler is attached, the result of the call is
            ' discarded without being unwrapped.
            If (Not (Me.opvragenVoertuigscanFSICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages the generic invoke arguments into the typed event arguments, whose
                ' Result rethrows any error the call produced.
                RaiseEvent opvragenVoertuigscanFSICompleted(Me, New opvragenVoertuigscanFSICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("SoftwareSupplier"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("opvragenVoertuigscanMSI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare),  _
         ActivateExtensionAttribute(Active:=true)>  _
        Public Function opvragenVoertuigscanMSI(<System.Xml.Serialization.XmlElementAttribute("opvragenVoertuigscanMSI", [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")> ByVal opvragenVoertuigscanMSI1 As opvragenVoertuigscanMSI) As <System.Xml.Serialization.XmlElementAttribute("opvragenVoertuigscanMSIAntw", [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")> opvragenVoertuigscanMSIAntw
            ' Apart from its own message types, this operation differs from FSI only by also
            ' carrying ActivateExtensionAttribute with Active set to True.
            Dim results() As Object = Me.Invoke("opvragenVoertuigscanMSI", New Object() {opvragenVoertuigscanMSI1})
            Return CType(results(0),opvragenVoertuigscanMSIAntw)
        End Function

        '''<remarks/>
        Public Overloads Sub opvragenVoertuigscanMSIAsync(ByVal opvragenVoertuigscanMSI1 As opvragenVoertuigscanMSI)
            Me.opvragenVoertuigscanMSIAsync(opvragenVoertuigscanMSI1, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub opvragenVoertuigscanMSIAsync(ByVal opvragenVoertuigscanMSI1 As opvragenVoertuigscanMSI, ByVal userState As Object)
            If (Me.opvragenVoertuigscanMSIOperationCompleted Is Nothing) Then
                Me.opvragenVoertuigscanMSIOperationCompleted = AddressOf Me.OnopvragenVoertuigscanMSIOperationCompleted
            End If
            ' Shares the MSI callback field, so concurrent MSI calls are told apart only by their
            ' userState.
            Me.InvokeAsync("opvragenVoertuigscanMSI", New Object() {opvragenVoertuigscanMSI1}, Me.opvragenVoertuigscanMSIOperationCompleted, userState)
        End Sub

        Private Sub OnopvragenVoertuigscanMSIOperationCompleted(ByVal arg As Object)
            ' Same no-handler check as the FSI callback, here against the hidden MSI event field.
            If (Not (Me.opvragenVoertuigscanMSICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent opvragenVoertuigscanMSICompleted(Me, New opvragenVoertuigscanMSICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending call started with this same userState object. Calls from the
            ' one-argument Async overloads were started with Nothing.
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Only the host name and port of the URL decide the result. For example, host LOCALHOST
        ''' with port 8080 gives True, while the same host on port 80 gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing gives False before the Uri constructor runs, so a missing URL never throws
            ' here.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Malformed or relative text makes the Uri constructor throw UriFormatException, which
            ' reaches the constructor or the Url setter that called this.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The host is compared by name only, ignoring case. A numeric loopback address is not
            ' treated as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/commontypes"),  _
     System.Xml.Serialization.XmlRootAttribute("SoftwareSupplier", [Namespace]:="http://nsp.rdc.nl/RDC/webservices", IsNullable:=false)>  _
    Public Class SWleverancier
        Inherits System.Web.Services.Protocols.SoapHeader

        ''' <summary>
        ''' SWleverancier is the SOAP header type. XmlRoot gives it the element name
        ''' SoftwareSupplier in the webservices namespace, while its content type lives in
        ''' commontypes. These three strings are its only content.
        ''' </summary>
        Private naamField As String

        Private softwarePakketField As String

        Private softwareVersieField As String

        '''<remarks/>
        Public Property Naam() As String
            Get
                Return Me.naamField
            End Get
            Set
                Me.naamField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property SoftwarePakket() As String
            Get
                Return Me.softwarePakketField
            End Get
            Set
                Me.softwarePakketField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property SoftwareVersie() As String
            Get
                Return Me.softwareVersieField
            End Get
            Set
                Me.softwareVersieField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class JaarkilometragegegevensBasis

        ''' <summary>
        ''' Held as a String because its schema type is nonNegativeInteger, which has no fixed upper
        ''' bound. It is written as given.
        ''' </summary>
        Private gemiddeldJaarkilometrageField As String

        ''' <summary>
        ''' Written as an attribute of the kilometrage element, not as a child element.
        ''' </summary>
        Private verwerkingsstatusField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property GemiddeldJaarkilometrage() As String
            Get
                Return Me.gemiddeldJaarkilometrageField
            End Get
            Set
                Me.gemiddeldJaarkilometrageField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Verwerkingsstatus() As String
            Get
                Return Me.verwerkingsstatusField
            End Get
            Set
                Me.verwerkingsstatusField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/commontypes")>  _
    Public Class ATXTaxatieType

        ''' <summary>
        ''' Restwaarde is a reference type and is omitted from the XML while it is Nothing.
        ''' </summary>
        Private restwaardeField As ATXTaxatieTypeRestwaarde

        ''' <summary>
        ''' BPM and BTW are Decimal with no Specified companion, so both are always written. A value
        ''' never set goes out as 0.
        ''' </summary>
        Private bPMField As Decimal

        Private bTWField As Decimal

        '''<remarks/>
        Public Property Restwaarde() As ATXTaxatieTypeRestwaarde
            Get
                Return Me.restwaardeField
            End Get
            Set
                Me.restwaardeField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property BPM() As Decimal
            Get
                Return Me.bPMField
            End Get
            Set
                Me.bPMField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property BTW() As Decimal
            Get
                Return Me.bTWField
            End Get
            Set
                Me.bTWField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/commontypes")>  _
    Public Class ATXTaxatieTypeRestwaarde

        ''' <summary>
        ''' Both attribute values are enums whose member names fix the allowed attribute text. With
        ''' no Specified flags, both attributes are always written.
        ''' </summary>
        Private btwField As ATXTaxatieTypeRestwaardeBtw

        Private bpmField As ATXTaxatieTypeRestwaardeBpm

        ''' <summary>
        ''' Serialized as the text content of the Restwaarde element, so the element carries the
        ''' amount directly and the two tax attributes beside it.
        ''' </summary>
        Private valueField As Decimal

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property btw() As ATXTaxatieTypeRestwaardeBtw
            Get
                Return Me.btwField
            End Get
            Set
                Me.btwField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property bpm() As ATXTaxatieTypeRestwaardeBpm
            Get
                Return Me.bpmField
            End Get
            Set
                Me.bpmField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As Decimal
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class TaxatiegegevensBasis

        ''' <summary>
        ''' Each valuation is a full ATXTaxatieType. A valuation left at Nothing produces no
        ''' element.
        ''' </summary>
        Private handelswaardeField As ATXTaxatieType

        Private inruilwaardeField As ATXTaxatieType

        Private verkoopwaardeField As ATXTaxatieType

        Private bedrijfswaardeField As ATXTaxatieType

        ''' <summary>
        ''' Attribute on the valuation block, written only when the string is not Nothing.
        ''' </summary>
        Private verwerkingsstatusField As String

        '''<remarks/>
        Public Property Handelswaarde() As ATXTaxatieType
            Get
                Return Me.handelswaardeField
            End Get
            Set
                Me.handelswaardeField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property Inruilwaarde() As ATXTaxatieType
            Get
                Return Me.inruilwaardeField
            End Get
            Set
                Me.inruilwaardeField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property Verkoopwaarde() As ATXTaxatieType
            Get
                Return Me.verkoopwaardeField
            End Get
            Set
                Me.verkoopwaardeField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property Bedrijfswaarde() As ATXTaxatieType
            Get
                Return Me.bedrijfswaardeField
            End Get
            Set
                Me.bedrijfswaardeField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Verwerkingsstatus() As String
            Get
                Return Me.verwerkingsstatusField
            End Get
            Set
                Me.verwerkingsstatusField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UitvoeringSpecificatieOpties)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Optielijst

        ''' <summary>
        ''' XmlElement("Optie") on an array writes each entry as a repeated Optie element directly
        ''' under the list, with no wrapper element. An array left at Nothing writes no entries.
        ''' XmlInclude on the class lets a UitvoeringSpecificatieOpties instance stand wherever an
        ''' Optielijst is expected.
        ''' </summary>
        Private optieField() As Optie

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Optie")>  _
        Public Property Optie() As Optie()
            Get
                Return Me.optieField
            End Get
            Set
                Me.optieField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class Optie

        Private optiecodeField As String

        ''' <summary>
        ''' An enum attribute. It is only emitted when OptieAanwezigSpecified is True.
        ''' </summary>
        Private optieAanwezigField As OptieAanwezig

        ''' <summary>
        ''' The serializer pairs this flag with OptieAanwezig by the Specified suffix. On write the
        ''' attribute appears only if the flag is True. On read the flag becomes True only when the
        ''' attribute is present.
        ''' </summary>
        Private optieAanwezigFieldSpecified As Boolean

        ''' <summary>
        ''' On read, a missing attribute leaves this at 0. Check OptieprijsSpecified to tell that
        ''' case from a real zero price.
        ''' </summary>
        Private optieprijsField As Decimal

        ''' <summary>
        ''' For example, setting Optieprijs to 1500 without also setting this to True sends the
        ''' option with no price attribute at all.
        ''' </summary>
        Private optieprijsFieldSpecified As Boolean

        ''' <summary>
        ''' Text content of the Optie element, written between its tags next to the code, presence
        ''' and price attributes.
        ''' </summary>
        Private valueField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Optiecode() As String
            Get
                Return Me.optiecodeField
            End Get
            Set
                Me.optiecodeField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OptieAanwezig() As OptieAanwezig
            Get
                Return Me.optieAanwezigField
            End Get
            Set
                Me.optieAanwezigField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OptieAanwezigSpecified() As Boolean
            Get
                Return Me.optieAanwezigFieldSpecified
            End Get
            Set
                Me.optieAanwezigFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Optieprijs() As Decimal
            Get
                Return Me.optieprijsField
            End Get
            Set
                Me.optieprijsField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OptieprijsSpecified() As Boolean
            Get
                Return Me.optieprijsFieldSpecified
            End Get
            Set
                Me.optieprijsFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class UitvoeringSpecificatieOpties
        Inherits Optielijst

        ''' <summary>
        ''' Adds a processing-status attribute to the inherited Optie list. The list itself is still
        ''' written as repeated Optie elements.
        ''' </summary>
        Private verwerkingsstatusField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Verwerkingsstatus() As String
            Get
                Return Me.verwerkingsstatusField
            End Get
            Set
                Me.verwerkingsstatusField = Value
            End Set
        End Property
    End Class

End Namespace
