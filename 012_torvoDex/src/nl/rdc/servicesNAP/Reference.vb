' Wraps a SOAP web service in a client class that sends four document-literal operations, and in
' plain serializable classes that form their request and response bodies. Each operation has a
' blocking method that calls Invoke and casts the first result. It also has an Async pair that
' calls InvokeAsync and, on completion, raises a per-operation event through a lazily created
' callback. The constructor reads the endpoint from application settings; the shadowed Url and
' UseDefaultCredentials properties share one flag that decides when default credentials switched
' on for a local endpoint are switched off again. The data classes carry XmlSerializer attributes
' that fix element names, attribute placement and XML schema types.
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
    ''' All four operations share the base class's connection settings, so one instance serves every
    ''' call, and each call goes to whatever Url holds at that moment. DebuggerStepThroughAttribute
    ''' makes the debugger step over these members instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="napfacade", [Namespace]:="http://nsp.rdc.nl/RDC/diensten")>  _
    Public Class NAPFACADE
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for wijzigenNAPDeelnemerAsync; it stays Nothing until the first
        ''' asynchronous call creates it, and is then reused for every later call on this instance.
        ''' </summary>
        Private wijzigenNAPDeelnemerOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for opvoerenKilometerstandAsync, created on first use and kept like
        ''' the one above.
        ''' </summary>
        Private opvoerenKilometerstandOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for corrigerenKilometerstandAsync, created on first use and kept.
        ''' </summary>
        Private corrigerenKilometerstandOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for aanvragenWeblabelAsync, created on first use and kept.
        ''' </summary>
        Private aanvragenWeblabelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credentials choice belongs to the caller: the constructor sets it for a
        ''' non-local endpoint, and every assignment through the shadowed UseDefaultCredentials sets
        ''' it. While it is False, the Url setter may undo the default credentials the constructor
        ''' switched on for a local endpoint.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowed Url setter, so its credential check already runs here,
            ' with the flag still at its default of False.
            Me.Url = My.MySettings.Default.torvoDex_nl_rdc_servicesNAP_NAPFACADE
            ' Local means a host of localhost on a port of 1024 or above. For example, a settings
            ' URL with host localhost and port 8080 gives True and default credentials are
            ' switched on; the same host on port 80 gives False.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed setter, which also sets the explicit flag to True, so
                ' the next line has to come after it to record that this choice was made
                ' automatically.
                Me.UseDefaultCredentials = true
                ' With the flag False, a later move to a non-local Url switches these credentials
                ' off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote endpoint leaves the base default untouched and marks the choice as
                ' fixed, so no later Url change alters UseDefaultCredentials on this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
		''' <summary>
		''' Declared Shadows rather than Overrides, so the credential check runs only when the
		''' property is reached through a reference typed as this class; a reference typed as the
		''' base class sets the base Url directly.
		''' </summary>
		Public Shadows Property Url() As String
			Get
				Return MyBase.Url
			End Get
			Set
				' The check reads MyBase.Url before the assignment below, so it compares the old
				' endpoint with the new value. All three parts must hold: the old URL was local,
				' the credentials were switched on automatically, and the new URL is not local.
				' Example: old host localhost on port 8080, flag False, new host another machine
				' on port 443 turns default credentials off; a new host of localhost on port 9000
				' leaves them on.
				If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
							AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
							AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
					' Written to MyBase so the shadowed setter does not run and the flag stays
					' False; moving back to a local URL later does not switch the credentials on
					' again.
					MyBase.UseDefaultCredentials = false
				End If
				' Stored after the check in every case, so the credential rule never blocks a URL
				' change.
				MyBase.Url = value
			End Set
		End Property
        
		''' <summary>
		''' Shadows like Url, so only assignments through this class's type record the choice as
		''' explicit.
		''' </summary>
		Public Shadows Property UseDefaultCredentials() As Boolean
			Get
				Return MyBase.UseDefaultCredentials
			End Get
			Set
				MyBase.UseDefaultCredentials = value
				' Any assignment, even of the value already held, marks the choice as the
				' caller's, and after that the Url setter leaves the credentials alone.
				Me.useDefaultCredentialsSetExplicitly = true
			End Set
		End Property
        
        '''<remarks/>
        Public Event wijzigenNAPDeelnemerCompleted As wijzigenNAPDeelnemerCompletedEventHandler
        
        '''<remarks/>
        Public Event opvoerenKilometerstandCompleted As opvoerenKilometerstandCompletedEventHandler
        
        '''<remarks/>
        Public Event corrigerenKilometerstandCompleted As corrigerenKilometerstandCompletedEventHandler
        
        '''<remarks/>
        Public Event aanvragenWeblabelCompleted As aanvragenWeblabelCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("wijzigenNAPDeelnemer", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare),  _
         ActivateExtensionAttribute(active:=true)>  _
        Public Function wijzigenNAPDeelnemer(<System.Xml.Serialization.XmlElementAttribute("wijzigenNAPDeelnemer", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal wijzigenNAPDeelnemer1 As wijzigenNAPDeelnemer) As <System.Xml.Serialization.XmlElementAttribute("wijzigenNAPDeelnemerAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> wijzigenNAPDeelnemerAntw
            ' Invoke serializes the argument as the request body under the element name given on
            ' the parameter, sends it to the current Url, and deserializes the reply into an array
            ' whose first element is the response body. A SOAP fault or transport error comes out
            ' as an exception from Invoke instead of a result. The cast matches the response type
            ' named in the return-value attribute.
            Dim results() As Object = Me.Invoke("wijzigenNAPDeelnemer", New Object() {wijzigenNAPDeelnemer1})
            Return CType(results(0),wijzigenNAPDeelnemerAntw)
        End Function
        
        '''<remarks/>
        Public Overloads Sub wijzigenNAPDeelnemerAsync(ByVal wijzigenNAPDeelnemer1 As wijzigenNAPDeelnemer)
            ' Passes Nothing as userState, so the completion event reports Nothing as UserState.
            Me.wijzigenNAPDeelnemerAsync(wijzigenNAPDeelnemer1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub wijzigenNAPDeelnemerAsync(ByVal wijzigenNAPDeelnemer1 As wijzigenNAPDeelnemer, ByVal userState As Object)
            ' The delegate is built only on the first asynchronous call and kept in the field
            ' afterwards.
            If (Me.wijzigenNAPDeelnemerOperationCompleted Is Nothing) Then
                Me.wijzigenNAPDeelnemerOperationCompleted = AddressOf Me.OnwijzigenNAPDeelnemerOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call ends, the base class posts the completion
            ' delegate with an InvokeCompletedEventArgs through the synchronization context
            ' captured at the call, so in a UI application handlers run on the calling thread.
            ' userState is the key that CancelAsync uses to find this call.
            Me.InvokeAsync("wijzigenNAPDeelnemer", New Object() {wijzigenNAPDeelnemer1}, Me.wijzigenNAPDeelnemerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished asynchronous wijzigenNAPDeelnemer call, whether it succeeded,
        ''' failed or was cancelled.
        ''' </summary>
        Private Sub OnwijzigenNAPDeelnemerOperationCompleted(ByVal arg As Object)
            ' wijzigenNAPDeelnemerCompletedEvent is the hidden delegate field Visual Basic creates
            ' for the event. When no handler is attached, the outcome, including any error, is
            ' dropped without notice.
            If (Not (Me.wijzigenNAPDeelnemerCompletedEvent) Is Nothing) Then
                ' The cast holds because the base class hands this argument type to the completion
                ' delegate.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into the operation's own event
                ' argument type, which carries them to every attached handler.
                RaiseEvent wijzigenNAPDeelnemerCompleted(Me, New wijzigenNAPDeelnemerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("opvoerenKilometerstand", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare),  _
         ActivateExtensionAttribute(active:=true)>  _
        Public Function opvoerenKilometerstand(<System.Xml.Serialization.XmlElementAttribute("opvoerenKilometerstand", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal opvoerenKilometerstand1 As opvoerenKilometerstand) As <System.Xml.Serialization.XmlElementAttribute("opvoerenKilometerstandAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> opvoerenKilometerstandAntw
            ' Same round trip as wijzigenNAPDeelnemer: the request goes out as element
            ' opvoerenKilometerstand, and the reply element opvoerenKilometerstandAntw comes back
            ' as results(0).
            Dim results() As Object = Me.Invoke("opvoerenKilometerstand", New Object() {opvoerenKilometerstand1})
            Return CType(results(0),opvoerenKilometerstandAntw)
        End Function
        
        '''<remarks/>
        Public Overloads Sub opvoerenKilometerstandAsync(ByVal opvoerenKilometerstand1 As opvoerenKilometerstand)
            ' Overload without caller state; the event reports Nothing as UserState.
            Me.opvoerenKilometerstandAsync(opvoerenKilometerstand1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub opvoerenKilometerstandAsync(ByVal opvoerenKilometerstand1 As opvoerenKilometerstand, ByVal userState As Object)
            ' Lazy creation of the completion delegate, as for the other operations.
            If (Me.opvoerenKilometerstandOperationCompleted Is Nothing) Then
                Me.opvoerenKilometerstandOperationCompleted = AddressOf Me.OnopvoerenKilometerstandOperationCompleted
            End If
            ' Starts the call and returns immediately; the outcome arrives only through the
            ' opvoerenKilometerstandCompleted event.
            Me.InvokeAsync("opvoerenKilometerstand", New Object() {opvoerenKilometerstand1}, Me.opvoerenKilometerstandOperationCompleted, userState)
        End Sub
        
        Private Sub OnopvoerenKilometerstandOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result or error of the call is discarded here.
            If (Not (Me.opvoerenKilometerstandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the raw results array, the error, the cancel flag and the
                ' state object, wrapped in the operation's own argument type.
                RaiseEvent opvoerenKilometerstandCompleted(Me, New opvoerenKilometerstandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <ActivateExtensionAttribute(active:=true),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("corrigerenKilometerstand", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function corrigerenKilometerstand(<System.Xml.Serialization.XmlElementAttribute("corrigerenKilometerstand", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal corrigerenKilometerstand1 As corrigerenKilometerstand) As <System.Xml.Serialization.XmlElementAttribute("corrigerenKilometerstandAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> corrigerenKilometerstandAntw
            ' Blocking call; a fault or network failure throws from Invoke, otherwise the first
            ' result is cast to corrigerenKilometerstandAntw.
            Dim results() As Object = Me.Invoke("corrigerenKilometerstand", New Object() {corrigerenKilometerstand1})
            Return CType(results(0),corrigerenKilometerstandAntw)
        End Function
        
        '''<remarks/>
        Public Overloads Sub corrigerenKilometerstandAsync(ByVal corrigerenKilometerstand1 As corrigerenKilometerstand)
            ' Overload without caller state.
            Me.corrigerenKilometerstandAsync(corrigerenKilometerstand1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub corrigerenKilometerstandAsync(ByVal corrigerenKilometerstand1 As corrigerenKilometerstand, ByVal userState As Object)
            ' The completion delegate is created once and reused.
            If (Me.corrigerenKilometerstandOperationCompleted Is Nothing) Then
                Me.corrigerenKilometerstandOperationCompleted = AddressOf Me.OncorrigerenKilometerstandOperationCompleted
            End If
            ' Returns immediately; the outcome is delivered through
            ' corrigerenKilometerstandCompleted.
            Me.InvokeAsync("corrigerenKilometerstand", New Object() {corrigerenKilometerstand1}, Me.corrigerenKilometerstandOperationCompleted, userState)
        End Sub
        
        Private Sub OncorrigerenKilometerstandOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached.
            If (Not (Me.corrigerenKilometerstandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the four completion values into the typed event arguments for the
                ' handler.
                RaiseEvent corrigerenKilometerstandCompleted(Me, New corrigerenKilometerstandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("aanvragenWeblabel", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare),  _
         ActivateExtensionAttribute(active:=true)>  _
        Public Function aanvragenWeblabel(<System.Xml.Serialization.XmlElementAttribute("aanvragenWeblabel", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal aanvragenWeblabel1 As aanvragenWeblabel) As <System.Xml.Serialization.XmlElementAttribute("aanvragenWeblabelAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> aanvragenWeblabelAntw
            ' Blocking call with request element aanvragenWeblabel; the reply element
            ' aanvragenWeblabelAntw is returned as results(0) cast to its type.
            Dim results() As Object = Me.Invoke("aanvragenWeblabel", New Object() {aanvragenWeblabel1})
            Return CType(results(0),aanvragenWeblabelAntw)
        End Function
        
        '''<remarks/>
        Public Overloads Sub aanvragenWeblabelAsync(ByVal aanvragenWeblabel1 As aanvragenWeblabel)
            ' Overload without caller state.
            Me.aanvragenWeblabelAsync(aanvragenWeblabel1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub aanvragenWeblabelAsync(ByVal aanvragenWeblabel1 As aanvragenWeblabel, ByVal userState As Object)
            ' The completion delegate is created once and reused.
            If (Me.aanvragenWeblabelOperationCompleted Is Nothing) Then
                Me.aanvragenWeblabelOperationCompleted = AddressOf Me.OnaanvragenWeblabelOperationCompleted
            End If
            ' Returns immediately; the outcome is delivered through aanvragenWeblabelCompleted.
            Me.InvokeAsync("aanvragenWeblabel", New Object() {aanvragenWeblabel1}, Me.aanvragenWeblabelOperationCompleted, userState)
        End Sub
        
        Private Sub OnaanvragenWeblabelOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the outcome is dropped here.
            If (Not (Me.aanvragenWeblabelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the four completion values into the typed event arguments for the
                ' handler.
                RaiseEvent aanvragenWeblabelCompleted(Me, New aanvragenWeblabelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which stops the pending asynchronous call started with
            ' this same userState object; that call's completion event then reports Cancelled.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as local for the credential rules. Nothing returns False
        ''' before any parsing. Other text is parsed as an absolute URI, so a relative or malformed
        ''' URL makes the Uri constructor throw, and the exception propagates out of the constructor
        ''' or the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class wijzigenNAPDeelnemer
        
        ''' <summary>
        ''' Request body for wijzigenNAPDeelnemer. AnonymousType means the class has no schema type
        ''' name of its own and is written under the element name given on the proxy method's
        ''' parameter.
        ''' </summary>
        Private rDCNummerField As String
        
        Private ePasEmailAdresField As String
        
        ''' <summary>
        ''' Backs Referentie, which XmlAttributeAttribute writes as an attribute of the request
        ''' element rather than as a child element.
        ''' </summary>
        Private referentieField As String
        
        ''' <summary>
        ''' Held as a String, not a numeric type; the DataType names the XML schema type the digits
        ''' must follow.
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
        
        '''<remarks/>
        Public Property EPasEmailAdres() As String
            Get
                Return Me.ePasEmailAdresField
            End Get
            Set
                Me.ePasEmailAdresField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class VoertuigNAP
        
        ''' <summary>
        ''' Named schema type, used as opvoerenKilometerstandAntw.Voertuig; its fields map one to
        ''' one onto the public properties below.
        ''' </summary>
        Private merkField As String
        
        Private modelField As String
        
        Private uitvoeringField As String
        
        ''' <summary>
        ''' The date DataType on the property writes and reads only the calendar date and drops the
        ''' time of day. With no Specified companion the element is always written, so an unset
        ''' field goes out as the Date default.
        ''' </summary>
        Private datumEersteInschrijvingField As Date
        
        ''' <summary>
        ''' Kept as a String typed gYear in the schema, so the year is carried as text.
        ''' </summary>
        Private bouwjaarField As String
        
        ''' <summary>
        ''' Always serialized, because there is no Specified companion, so the value it holds when
        ''' never set is sent too.
        ''' </summary>
        Private brandstofcodeField As Brandstofcode
        
        ''' <summary>
        ''' Like the registration date, only the date part crosses the wire, and the element is
        ''' always present.
        ''' </summary>
        Private datumVervalAPKField As Date
        
        Private tellersoortField As Tellersoort
        
        ''' <summary>
        ''' Follows the XmlSerializer Specified convention: while False, Tellersoort is left out of
        ''' the XML, and on reading it becomes True only when the element was present. A caller that
        ''' sets Tellersoort must also set TellersoortSpecified to True, or the value is not sent.
        ''' </summary>
        Private tellersoortFieldSpecified As Boolean
        
        Private wijzeInvoerField As String
        
        '''<remarks/>
        Public Property Merk() As String
            Get
                Return Me.merkField
            End Get
            Set
                Me.merkField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Model() As String
            Get
                Return Me.modelField
            End Get
            Set
                Me.modelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Uitvoering() As String
            Get
                Return Me.uitvoeringField
            End Get
            Set
                Me.uitvoeringField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DatumEersteInschrijving() As Date
            Get
                Return Me.datumEersteInschrijvingField
            End Get
            Set
                Me.datumEersteInschrijvingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="gYear")>  _
        Public Property Bouwjaar() As String
            Get
                Return Me.bouwjaarField
            End Get
            Set
                Me.bouwjaarField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Brandstofcode() As Brandstofcode
            Get
                Return Me.brandstofcodeField
            End Get
            Set
                Me.brandstofcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DatumVervalAPK() As Date
            Get
                Return Me.datumVervalAPKField
            End Get
            Set
                Me.datumVervalAPKField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Tellersoort() As Tellersoort
            Get
                Return Me.tellersoortField
            End Get
            Set
                Me.tellersoortField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TellersoortSpecified() As Boolean
            Get
                ' XmlIgnoreAttribute keeps the flag itself out of the XML; it only steers whether
                ' Tellersoort is written.
                Return Me.tellersoortFieldSpecified
            End Get
            Set
                Me.tellersoortFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property WijzeInvoer() As String
            Get
                Return Me.wijzeInvoerField
            End Get
            Set
                Me.wijzeInvoerField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class KilometerRegistratie
        
        ''' <summary>
        ''' Used singly as InvoerKilometerRegistratie and as the item type of KilometerRegistraties
        ''' in opvoerenKilometerstandAntw. KilometerStand is text typed nonNegativeInteger, and
        ''' DatumMutatie keeps only its date part.
        ''' </summary>
        Private kilometerStandField As String
        
        Private datumMutatieField As Date
        
        ''' <summary>
        ''' A plain Boolean is always written, so an unset field is sent as False and a reply
        ''' lacking the element reads as False.
        ''' </summary>
        Private tellervervangingField As Boolean
        
        ''' <summary>
        ''' Nullable, so Nothing, meaning no value, stays distinct from False; check HasValue before
        ''' reading Value, which throws when no value is held.
        ''' </summary>
        Private eigenStandField As System.Nullable(Of Boolean)
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property KilometerStand() As String
            Get
                Return Me.kilometerStandField
            End Get
            Set
                Me.kilometerStandField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DatumMutatie() As Date
            Get
                Return Me.datumMutatieField
            End Get
            Set
                Me.datumMutatieField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Tellervervanging() As Boolean
            Get
                Return Me.tellervervangingField
            End Get
            Set
                Me.tellervervangingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EigenStand() As System.Nullable(Of Boolean)
            Get
                Return Me.eigenStandField
            End Get
            Set
                Me.eigenStandField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class Adres
        
        ''' <summary>
        ''' Nested in wijzigenNAPDeelnemerAntw.Adres; every part is a String, so house number and
        ''' postal code keep their text form, including any leading zeros or letters.
        ''' </summary>
        Private straatField As String
        
        Private huisnummerField As String
        
        Private huisnummerToevoegingField As String
        
        Private postcodeField As String
        
        Private woonplaatsField As String
        
        ''' <summary>
        ''' Written only when WoonwagenAanBoordVerwijzingSpecified is True, by the same Specified
        ''' convention as Tellersoort.
        ''' </summary>
        Private woonwagenAanBoordVerwijzingField As WoonwagenAanBoordVerwijzing
        
        ''' <summary>
        ''' Set this to True together with WoonwagenAanBoordVerwijzing, or the value is omitted;
        ''' after reading a reply it tells whether the element was present.
        ''' </summary>
        Private woonwagenAanBoordVerwijzingFieldSpecified As Boolean
        
        Private landcodeField As String
        
        '''<remarks/>
        Public Property Straat() As String
            Get
                Return Me.straatField
            End Get
            Set
                Me.straatField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Huisnummer() As String
            Get
                Return Me.huisnummerField
            End Get
            Set
                Me.huisnummerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HuisnummerToevoeging() As String
            Get
                Return Me.huisnummerToevoegingField
            End Get
            Set
                Me.huisnummerToevoegingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set
                Me.postcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Woonplaats() As String
            Get
                Return Me.woonplaatsField
            End Get
            Set
                Me.woonplaatsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property WoonwagenAanBoordVerwijzing() As WoonwagenAanBoordVerwijzing
            Get
                Return Me.woonwagenAanBoordVerwijzingField
            End Get
            Set
                Me.woonwagenAanBoordVerwijzingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property WoonwagenAanBoordVerwijzingSpecified() As Boolean
            Get
                Return Me.woonwagenAanBoordVerwijzingFieldSpecified
            End Get
            Set
                Me.woonwagenAanBoordVerwijzingFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Landcode() As String
            Get
                Return Me.landcodeField
            End Get
            Set
                Me.landcodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class wijzigenNAPDeelnemerAntw
        
        ''' <summary>
        ''' Response body for wijzigenNAPDeelnemer. It repeats RDCNummer, EPasEmailAdres and
        ''' Referentie from the request and adds Naam, Adres and Gewijzigd.
        ''' </summary>
        Private rDCNummerField As String
        
        Private ePasEmailAdresField As String
        
        Private naamField As String
        
        ''' <summary>
        ''' Stays Nothing when the reply has no Adres element, so check it before reading its parts.
        ''' </summary>
        Private adresField As Adres
        
        ''' <summary>
        ''' No Specified companion, so a reply without this element reads as False.
        ''' </summary>
        Private gewijzigdField As Boolean
        
        ''' <summary>
        ''' Read from an attribute of the response element, like the request's Referentie.
        ''' </summary>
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
        
        '''<remarks/>
        Public Property EPasEmailAdres() As String
            Get
                Return Me.ePasEmailAdresField
            End Get
            Set
                Me.ePasEmailAdresField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Naam() As String
            Get
                Return Me.naamField
            End Get
            Set
                Me.naamField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Adres() As Adres
            Get
                Return Me.adresField
            End Get
            Set
                Me.adresField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Gewijzigd() As Boolean
            Get
                Return Me.gewijzigdField
            End Get
            Set
                Me.gewijzigdField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvoerenKilometerstand
        
        ''' <summary>
        ''' Request body for opvoerenKilometerstand, anonymous like the other request types, with
        ''' Referentie written as an attribute.
        ''' </summary>
        Private rDCNummerField As String
        
        Private kentekenField As String
        
        ''' <summary>
        ''' Text typed nonNegativeInteger, like RDCNummer.
        ''' </summary>
        Private kilometerstandField As String
        
        ''' <summary>
        ''' Always sent; an unset request sends False.
        ''' </summary>
        Private aanvragenEPasField As Boolean
        
        Private ePasEmailAdresField As String
        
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
        
        '''<remarks/>
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property Kilometerstand() As String
            Get
                Return Me.kilometerstandField
            End Get
            Set
                Me.kilometerstandField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AanvragenEPas() As Boolean
            Get
                Return Me.aanvragenEPasField
            End Get
            Set
                Me.aanvragenEPasField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EPasEmailAdres() As String
            Get
                Return Me.ePasEmailAdresField
            End Get
            Set
                Me.ePasEmailAdresField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvoerenKilometerstandAntw
        
        ''' <summary>
        ''' Response body for opvoerenKilometerstand: the identifiers from the request, the
        ''' registration just entered, vehicle data, a return code, a Boolean flag and the list of
        ''' registrations.
        ''' </summary>
        Private rDCNummerField As String
        
        Private kentekenField As String
        
        ''' <summary>
        ''' A single KilometerRegistratie, separate from the KilometerRegistraties array below.
        ''' </summary>
        Private invoerKilometerRegistratieField As KilometerRegistratie
        
        ''' <summary>
        ''' Stays Nothing when the reply has no Voertuig element.
        ''' </summary>
        Private voertuigField As VoertuigNAP
        
        ''' <summary>
        ''' ReturnCode is plain text; no values are defined for it in this client.
        ''' </summary>
        Private returnCodeField As String
        
        ''' <summary>
        ''' Always present after reading, defaulting to False when the reply leaves it out.
        ''' </summary>
        Private trendbreukField As Boolean
        
        Private ePasNummerField As String
        
        Private ePasEmailAdresField As String
        
        ''' <summary>
        ''' Serialized as one wrapper element holding one item element per entry; IsNullable:=False
        ''' means a Nothing entry is skipped instead of written as a nil item. When the reply lacks
        ''' the wrapper element, the array stays Nothing, so check it before iterating.
        ''' </summary>
        Private kilometerRegistratiesField() As KilometerRegistratie
        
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
        
        '''<remarks/>
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InvoerKilometerRegistratie() As KilometerRegistratie
            Get
                Return Me.invoerKilometerRegistratieField
            End Get
            Set
                Me.invoerKilometerRegistratieField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Voertuig() As VoertuigNAP
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReturnCode() As String
            Get
                Return Me.returnCodeField
            End Get
            Set
                Me.returnCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Trendbreuk() As Boolean
            Get
                Return Me.trendbreukField
            End Get
            Set
                Me.trendbreukField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EPasNummer() As String
            Get
                Return Me.ePasNummerField
            End Get
            Set
                Me.ePasNummerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EPasEmailAdres() As String
            Get
                Return Me.ePasEmailAdresField
            End Get
            Set
                Me.ePasEmailAdresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property KilometerRegistraties() As KilometerRegistratie()
            Get
                Return Me.kilometerRegistratiesField
            End Get
            Set
                Me.kilometerRegistratiesField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class corrigerenKilometerstand
        
        ''' <summary>
        ''' Request body for corrigerenKilometerstand: the registration to add, the one to remove
        ''' with its date, and NAPCorrectieredencode, with Referentie as an attribute.
        ''' </summary>
        Private rDCNummerField As String
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        ''' <summary>
        ''' Both stands are text typed nonNegativeInteger; the property attributes set the schema
        ''' type, not a numeric range in .NET.
        ''' </summary>
        Private toeTeVoegenKilometerstandField As String
        
        Private teVerwijderenKilometerstandField As String
        
        ''' <summary>
        ''' Only the date part is sent, and the element is always present, so an unset field sends
        ''' the Date default.
        ''' </summary>
        Private datumTeVerwijderenKilometerstandField As Date
        
        ''' <summary>
        ''' A free String; this client places no restriction on its values.
        ''' </summary>
        Private nAPCorrectieredencodeField As String
        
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
        
        '''<remarks/>
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property ToeTeVoegenKilometerstand() As String
            Get
                Return Me.toeTeVoegenKilometerstandField
            End Get
            Set
                Me.toeTeVoegenKilometerstandField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property TeVerwijderenKilometerstand() As String
            Get
                Return Me.teVerwijderenKilometerstandField
            End Get
            Set
                Me.teVerwijderenKilometerstandField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DatumTeVerwijderenKilometerstand() As Date
            Get
                Return Me.datumTeVerwijderenKilometerstandField
            End Get
            Set
                Me.datumTeVerwijderenKilometerstandField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NAPCorrectieredencode() As String
            Get
                Return Me.nAPCorrectieredencodeField
            End Get
            Set
                Me.nAPCorrectieredencodeField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class corrigerenKilometerstandAntw
        
        ''' <summary>
        ''' Response body for corrigerenKilometerstand: it mirrors every request field and adds
        ''' ReturnCode.
        ''' </summary>
        Private rDCNummerField As String
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private toeTeVoegenKilometerstandField As String
        
        Private teVerwijderenKilometerstandField As String
        
        ''' <summary>
        ''' Read with the date DataType, so the time of day is always midnight after
        ''' deserialization.
        ''' </summary>
        Private datumTeVerwijderenKilometerstandField As Date
        
        Private nAPCorrectieredencodeField As String
        
        ''' <summary>
        ''' The only field not echoed from the request; its values are not interpreted in this
        ''' client.
        ''' </summary>
        Private returnCodeField As String
        
        ''' <summary>
        ''' Read from an attribute of the response element, so it can be matched with the Referentie
        ''' sent in the request.
        ''' </summary>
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
        
        '''<remarks/>
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property ToeTeVoegenKilometerstand() As String
            Get
                Return Me.toeTeVoegenKilometerstandField
            End Get
            Set
                Me.toeTeVoegenKilometerstandField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property TeVerwijderenKilometerstand() As String
            Get
                Return Me.teVerwijderenKilometerstandField
            End Get
            Set
                Me.teVerwijderenKilometerstandField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DatumTeVerwijderenKilometerstand() As Date
            Get
                Return Me.datumTeVerwijderenKilometerstandField
            End Get
            Set
                Me.datumTeVerwijderenKilometerstandField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NAPCorrectieredencode() As String
            Get
                Return Me.nAPCorrectieredencodeField
            End Get
            Set
                Me.nAPCorrectieredencodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReturnCode() As String
            Get
                Return Me.returnCodeField
            End Get
            Set
                Me.returnCodeField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
End Namespace
