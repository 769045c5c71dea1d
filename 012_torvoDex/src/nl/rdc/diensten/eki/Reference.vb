' Calls one SOAP operation, opvragenAPKrapport, in a blocking form and an event-based form, and
' defines the request and reply messages it exchanges. EKI's constructor sets the endpoint. Its
' shadowed Url and UseDefaultCredentials properties share the useDefaultCredentialsSetExplicitly
' flag, so default credentials picked up for a localhost endpoint are dropped when the endpoint
' moves elsewhere, unless a caller set them on purpose. The blocking call sends an
' opvragenAPKrapport as the body and returns the opvragenAPKrapportAntw read back. The async call
' returns at once and later raises opvragenAPKrapportCompleted. Both message classes pair each
' Date with a Specified flag that decides whether the date travels.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.rdc.diensten.eki
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="eki", [Namespace]:="http://nsp.rdc.nl/RDC/diensten")>  _
    Partial Public Class EKI
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The completion delegate, built on the first async call and reused by every later one.
        ''' InvokeAsync posts each finished call to it.
        ''' </summary>
        Private opvragenAPKrapportOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is True once the Url setter no longer manages credentials: after the
        ''' constructor with a non-local endpoint, or after any assignment to UseDefaultCredentials.
        ''' Only while it is False can a Url change switch default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter. MyBase.Url is still unset
            ' here, so the local test on it returns False and no credential reset happens. The
            ' endpoint set here is not localhost, so the Else branch below runs.
            Me.Url = "https://rdwservices.rdc.nl/eki/2.1"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property also sets the flag to True, so the next
                ' line must come after it to put the flag back to False. With the two lines
                ' swapped, credentials picked up for a local endpoint would count as explicit and
                ' would never be reset.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote starting endpoint, credentials are treated as explicit, so later
                ' Url changes leave UseDefaultCredentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that every assignment made through an EKI reference passes the
        ''' credential check. Code that holds the object as SoapHttpClientProtocol reaches the base
        ''' property and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Resets credentials in one case only: the old URL is local, the flag is False and
                ' the new URL is not local. Example: a client built for localhost on port 8080
                ' starts with default credentials. Moving it to a remote host turns them off,
                ' while moving it to localhost on port 9090 keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Nothing switches
                    ' default credentials back on if the Url later returns to localhost.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL changes only after the check, because the check needs the old value from
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment by a caller, True or False, is recorded
        ''' as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on, the Url setter never resets credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event opvragenAPKrapportCompleted As opvragenAPKrapportCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("opvragenAPKrapport", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare),  _
         ActivateExtensionAttribute(Active:=True)>  _
        Public Function opvragenAPKrapport(<System.Xml.Serialization.XmlElementAttribute("opvragenAPKrapport", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal opvragenAPKrapport1 As opvragenAPKrapport) As <System.Xml.Serialization.XmlElementAttribute("opvragenAPKrapportAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> opvragenAPKrapportAntw
            ' Invoke finds this method's SOAP settings by the name string, which must match the
            ' method name. Because the style is Bare, the request object itself becomes the body
            ' element opvragenAPKrapport. SOAP faults and transport errors come out as exceptions
            ' from Invoke.
            Dim results() As Object = Me.Invoke("opvragenAPKrapport", New Object() {opvragenAPKrapport1})
            ' Item 0 is the body element opvragenAPKrapportAntw, read back into its class. It is
            ' Nothing if the reply carries no such element.
            Return CType(results(0),opvragenAPKrapportAntw)
        End Function
        
        '''<remarks/>
        Public Overloads Sub opvragenAPKrapportAsync(ByVal opvragenAPKrapport1 As opvragenAPKrapport)
            ' Passes Nothing as userState, so the completion event reports Nothing in UserState.
            Me.opvragenAPKrapportAsync(opvragenAPKrapport1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub opvragenAPKrapportAsync(ByVal opvragenAPKrapport1 As opvragenAPKrapport, ByVal userState As Object)
            ' The delegate is created lazily, once per instance, and every async call on this
            ' instance shares it.
            If (Me.opvragenAPKrapportOperationCompleted Is Nothing) Then
                Me.opvragenAPKrapportOperationCompleted = AddressOf Me.OnopvragenAPKrapportOperationCompleted
            End If
            ' Returns immediately. The reply, the error or the cancellation arrives later in
            ' OnopvragenAPKrapportOperationCompleted, carrying the same userState.
            Me.InvokeAsync("opvragenAPKrapport", New Object() {opvragenAPKrapport1}, Me.opvragenAPKrapportOperationCompleted, userState)
        End Sub
        
        Private Sub OnopvragenAPKrapportOperationCompleted(ByVal arg As Object)
            ' opvragenAPKrapportCompletedEvent is the hidden field Visual Basic declares for the
            ' event. It is Nothing while no handler is attached, and then the outcome, including
            ' any error, is dropped.
            If (Not (Me.opvragenAPKrapportCompletedEvent) Is Nothing) Then
                ' The state object that InvokeAsync hands to the callback is an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed arguments.
                ' Reading Result on them rethrows a stored error instead of returning a value.
                RaiseEvent opvragenAPKrapportCompleted(Me, New opvragenAPKrapportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Delegates straight to the base class. Which call is cancelled depends on the
            ' userState given when it started.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Drives both the constructor's choice to switch on default credentials and the Url
        ''' setter's reset.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before any Uri is built.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed string. A
            ' bad Url assignment therefore fails here, before MyBase.Url changes.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Partial Public Class opvragenAPKrapport
        
        ''' <summary>
        ''' The request body. Its element name and namespace come from the parameter's
        ''' XmlElementAttribute, because AnonymousType leaves the class without a named schema type.
        ''' A String field left Nothing is omitted from the XML.
        ''' </summary>
        Private kentekenField As String
        
        Private soortErkenningKeuringsinstantieField As SoortErkenningKeuringsinstantie
        
        ''' <summary>
        ''' DataType date makes the serializer write only the calendar date and drop the time of
        ''' day.
        ''' </summary>
        Private meldingsdatumKeuringsinstantieField As Date
        
        ''' <summary>
        ''' The serializer writes the date element only when this flag is True. A new request starts
        ''' with it False, so setting the date alone sends nothing for it.
        ''' </summary>
        Private meldingsdatumKeuringsinstantieFieldSpecified As Boolean
        
        ''' <summary>
        ''' DataType time makes the serializer write only the time of day. This field has its own
        ''' flag, independent of the date flag.
        ''' </summary>
        Private meldingstijdKeuringsinstantieField As Date
        
        Private meldingstijdKeuringsinstantieFieldSpecified As Boolean
        
        Private kINummerMeldingField As String
        
        ''' <summary>
        ''' Held as a String although its schema type is nonNegativeInteger, so this class checks no
        ''' numeric range.
        ''' </summary>
        Private rDCNummerField As String
        
        Private transactiecodeErkenningField As String
        
        ''' <summary>
        ''' Written as an XML attribute named Referentie on the request element, not as a child
        ''' element.
        ''' </summary>
        Private referentieField As String
        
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
        Public Property SoortErkenningKeuringsinstantie() As SoortErkenningKeuringsinstantie
            Get
                Return Me.soortErkenningKeuringsinstantieField
            End Get
            Set
                Me.soortErkenningKeuringsinstantieField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property MeldingsdatumKeuringsinstantie() As Date
            Get
                Return Me.meldingsdatumKeuringsinstantieField
            End Get
            Set
                Me.meldingsdatumKeuringsinstantieField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MeldingsdatumKeuringsinstantieSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML. The serializer reads it only to
                ' decide whether to write the date.
                Return Me.meldingsdatumKeuringsinstantieFieldSpecified
            End Get
            Set
                Me.meldingsdatumKeuringsinstantieFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property MeldingstijdKeuringsinstantie() As Date
            Get
                Return Me.meldingstijdKeuringsinstantieField
            End Get
            Set
                Me.meldingstijdKeuringsinstantieField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MeldingstijdKeuringsinstantieSpecified() As Boolean
            Get
                Return Me.meldingstijdKeuringsinstantieFieldSpecified
            End Get
            Set
                Me.meldingstijdKeuringsinstantieFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KINummerMelding() As String
            Get
                Return Me.kINummerMeldingField
            End Get
            Set
                Me.kINummerMeldingField = value
            End Set
        End Property
        
        '''<remarks/>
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
        Public Property TransactiecodeErkenning() As String
            Get
                Return Me.transactiecodeErkenningField
            End Get
            Set
                Me.transactiecodeErkenningField = value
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Partial Public Class opvragenAPKrapportAntw
        
        ''' <summary>
        ''' The reply body, with the same fields as the request plus two more strings. On reading,
        ''' the serializer sets each Specified flag True only when the matching element was present.
        ''' </summary>
        Private kentekenField As String
        
        Private soortErkenningKeuringsinstantieField As SoortErkenningKeuringsinstantie
        
        Private meldingsdatumKeuringsinstantieField As Date
        
        ''' <summary>
        ''' Check this flag before using the date. When the reply lacks the element, the flag stays
        ''' False and the date keeps the default Date value.
        ''' </summary>
        Private meldingsdatumKeuringsinstantieFieldSpecified As Boolean
        
        Private meldingstijdKeuringsinstantieField As Date
        
        ''' <summary>
        ''' Same rule for the time of day: False means the reply sent no time.
        ''' </summary>
        Private meldingstijdKeuringsinstantieFieldSpecified As Boolean
        
        Private kINummerMeldingField As String
        
        Private rDCNummerField As String
        
        ''' <summary>
        ''' A single string. Any structure inside it is not parsed in this class.
        ''' </summary>
        Private aPKrapportField As String
        
        Private rDWMeldingField As String
        
        ''' <summary>
        ''' Read from the Referentie attribute on the reply element. It is Nothing when the
        ''' attribute is absent.
        ''' </summary>
        Private referentieField As String
        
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
        Public Property SoortErkenningKeuringsinstantie() As SoortErkenningKeuringsinstantie
            Get
                Return Me.soortErkenningKeuringsinstantieField
            End Get
            Set
                Me.soortErkenningKeuringsinstantieField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property MeldingsdatumKeuringsinstantie() As Date
            Get
                Return Me.meldingsdatumKeuringsinstantieField
            End Get
            Set
                Me.meldingsdatumKeuringsinstantieField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MeldingsdatumKeuringsinstantieSpecified() As Boolean
            Get
                Return Me.meldingsdatumKeuringsinstantieFieldSpecified
            End Get
            Set
                Me.meldingsdatumKeuringsinstantieFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property MeldingstijdKeuringsinstantie() As Date
            Get
                Return Me.meldingstijdKeuringsinstantieField
            End Get
            Set
                Me.meldingstijdKeuringsinstantieField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MeldingstijdKeuringsinstantieSpecified() As Boolean
            Get
                Return Me.meldingstijdKeuringsinstantieFieldSpecified
            End Get
            Set
                Me.meldingstijdKeuringsinstantieFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KINummerMelding() As String
            Get
                Return Me.kINummerMeldingField
            End Get
            Set
                Me.kINummerMeldingField = value
            End Set
        End Property
        
        '''<remarks/>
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
        Public Property APKrapport() As String
            Get
                Return Me.aPKrapportField
            End Get
            Set
                Me.aPKrapportField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class opvragenAPKrapportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw array taken from InvokeCompletedEventArgs, where item 0 holds the reply once the
        ''' call has succeeded.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As opvragenAPKrapportAntw
            Get
                ' Throws the stored error or a cancellation exception first, so the cast below
                ' runs only for a call that completed.
                Me.RaiseExceptionIfNecessary
                ' Gives Nothing if the reply had no body element, and InvalidCastException if item
                ' 0 is of another type.
                Return CType(Me.results(0),opvragenAPKrapportAntw)
            End Get
        End Property
    End Class
    
End Namespace
