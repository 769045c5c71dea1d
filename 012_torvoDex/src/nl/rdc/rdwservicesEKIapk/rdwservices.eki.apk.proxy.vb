Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' The EKI proxy (rdwservices eki/apk): the operations the clsRdc* classes call, their delegates
' and the message types that Reference.vb's answer and EventArgs classes name.
Namespace nl.rdc.rdwservicesEKIapk

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="eki", [Namespace]:="http://nsp.rdc.nl/RDC/diensten")>  _
    Public Class EKI
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for bevestigenSteekproefAsync, created on its first use and kept for
        ''' the life of the object, so repeated asynchronous calls reuse one delegate instead of
        ''' building a new one each time; the four fields below follow the same lazy pattern for
        ''' their own operations.
        ''' </summary>
        Private bevestigenSteekproefOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled by the two-argument opvoerenMeldingAfkeuringAPKAsync and passed to InvokeAsync,
        ''' which calls it once per finished call.
        ''' </summary>
        Private opvoerenMeldingAfkeuringAPKOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Stays Nothing until opvoerenMeldingGoedkeuringAPKAsync is first called; synchronous
        ''' calls never set it.
        ''' </summary>
        Private opvoerenMeldingGoedkeuringAPKOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazy callback for the technical-data query; once set it points at
        ''' OnopvragenTechnischeGegevensTbvKeuringsinstantieOperationCompleted.
        ''' </summary>
        Private opvragenTechnischeGegevensTbvKeuringsinstantieOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback slot for wijzigenPincodeAsync; like the others it is private, so handlers
        ''' attach to the public wijzigenPincodeCompleted event, not here.
        ''' </summary>
        Private wijzigenPincodeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once UseDefaultCredentials counts as chosen, either by a caller through the
        ''' shadowed property or by the constructor for a non-local address; while it is False, the
        ''' Url setter may turn default credentials off again when the address moves off the local
        ''' host.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base protocol object is built first, so Url and the credential properties below
            ' act on an initialised instance.
            MyBase.New
            ' Goes through the shadowed Url setter, not MyBase.Url, so its local-address check
            ' runs even here; the flag still holds its default False at this point. The address
            ' comes from application settings, so changing the endpoint needs only a configuration
            ' change.
            Me.Url = My.MySettings.Default.torvoDex_nl_rdc_rdwservicesEKIapk_EKI
            ' Example: a configured address on host localhost, port 8080, takes this branch; one
            ' on port 80, or on any other host name, goes to Else.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Assigning the shadowed UseDefaultCredentials just set the flag to True, so it is
                ' put back to False here; the credentials then count as automatic and the Url
                ' setter may undo them later.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local address the flag is marked as chosen without touching the
                ' credentials themselves, so later Url changes never alter UseDefaultCredentials
                ' on this object.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides: code that holds this object through a variable of the
        ''' base type calls the base Url and skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three must hold: the stored address is local, the credentials were set
                ' automatically, and the new address is not local. Example: built with a localhost
                ' address on port 8080, then given a remote address, the object drops default
                ' credentials; had the caller assigned UseDefaultCredentials in between, they
                ' would stay as assigned.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False; going through
                    ' Me.UseDefaultCredentials would mark the value as chosen.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the check reads the previous address from
                ' MyBase.Url; swapping the order would compare the new address with itself.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed only to record that a choice was made; the value itself goes straight to the
        ''' base property.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set for any assigned value, False included, so from now on Url changes leave the
                ' credentials as the caller left them.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event bevestigenSteekproefCompleted As bevestigenSteekproefCompletedEventHandler
        
        '''<remarks/>
        Public Event opvoerenMeldingAfkeuringAPKCompleted As opvoerenMeldingAfkeuringAPKCompletedEventHandler
        
        '''<remarks/>
        Public Event opvoerenMeldingGoedkeuringAPKCompleted As opvoerenMeldingGoedkeuringAPKCompletedEventHandler
        
        '''<remarks/>
        Public Event opvragenTechnischeGegevensTbvKeuringsinstantieCompleted As opvragenTechnischeGegevensTbvKeuringsinstantieCompletedEventHandler
        
        '''<remarks/>
        Public Event wijzigenPincodeCompleted As wijzigenPincodeCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("bevestigenSteekproef", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare),  _
         ActivateExtensionAttribute(active:=true)>  _
        Public Function bevestigenSteekproef(<System.Xml.Serialization.XmlElementAttribute("bevestigenSteekproef", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal bevestigenSteekproef1 As bevestigenSteekproef) As <System.Xml.Serialization.XmlElementAttribute("bevestigenSteekproefAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> bevestigenSteekproefAntw
            ' With the Bare parameter style the argument object becomes the whole SOAP body
            ' element, named by the XmlElement on the parameter; Invoke sends it, waits for the
            ' reply and returns the deserialized body parts, while a SOAP fault comes back as a
            ' SoapException thrown from here.
            Dim results() As Object = Me.Invoke("bevestigenSteekproef", New Object() {bevestigenSteekproef1})
            ' The reply has a single body part, so slot 0 holds the answer, typed by the
            ' XmlElement on the return value.
            Return CType(results(0),bevestigenSteekproefAntw)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bevestigenSteekproefAsync(ByVal bevestigenSteekproef1 As bevestigenSteekproef)
            ' Starts the call with Nothing as user state, so completion handlers get Nothing in
            ' UserState and cannot tell calls started this way apart.
            Me.bevestigenSteekproefAsync(bevestigenSteekproef1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bevestigenSteekproefAsync(ByVal bevestigenSteekproef1 As bevestigenSteekproef, ByVal userState As Object)
            ' Checked on every call but assigned only on the first, so all later calls share the
            ' same delegate.
            If (Me.bevestigenSteekproefOperationCompleted Is Nothing) Then
                Me.bevestigenSteekproefOperationCompleted = AddressOf Me.OnbevestigenSteekproefOperationCompleted
            End If
            ' Returns at once. The base class sends the request in the background and, when it
            ' ends, passes an InvokeCompletedEventArgs to the cached callback through the
            ' synchronization context current at this call, so a Windows Forms caller gets the
            ' event on its own thread. userState comes back unchanged in the event and is the key
            ' CancelAsync uses to find this call.
            Me.InvokeAsync("bevestigenSteekproef", New Object() {bevestigenSteekproef1}, Me.bevestigenSteekproefOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished asynchronous call, whether it succeeded, failed or was cancelled;
        ''' a failure arrives as data in the arguments and is not thrown here.
        ''' </summary>
        Private Sub OnbevestigenSteekproefOperationCompleted(ByVal arg As Object)
            ' bevestigenSteekproefCompletedEvent is the hidden field VB declares for the event;
            ' when no handler is attached nothing is raised and the outcome of the call is
            ' discarded.
            If (Not (Me.bevestigenSteekproefCompletedEvent) Is Nothing) Then
                ' The callback argument is typed Object only because SendOrPostCallback requires
                ' it; InvokeAsync hands over an InvokeCompletedEventArgs, which this cast relies
                ' on.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is still the raw object array here; the answer sits in its first slot.
                RaiseEvent bevestigenSteekproefCompleted(Me, New bevestigenSteekproefCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("opvoerenMeldingAfkeuringAPK", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare),  _
         ActivateExtensionAttribute(active:=true)>  _
        Public Function opvoerenMeldingAfkeuringAPK(<System.Xml.Serialization.XmlElementAttribute("opvoerenMeldingAfkeuringAPK", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal opvoerenMeldingAfkeuringAPK1 As opvoerenMeldingAfkeuringAPK) As <System.Xml.Serialization.XmlElementAttribute("opvoerenMeldingAfkeuringAPKAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> opvoerenMeldingAfkeuringAPKAntw
            ' Invoke finds the SOAP settings of the call by this method name, so the string must
            ' equal the function's own name; renaming one without the other fails at run time, not
            ' at compile time.
            Dim results() As Object = Me.Invoke("opvoerenMeldingAfkeuringAPK", New Object() {opvoerenMeldingAfkeuringAPK1})
            ' The cast type must match the return element declared on the function; a different
            ' answer type would raise InvalidCastException.
            Return CType(results(0),opvoerenMeldingAfkeuringAPKAntw)
        End Function
        
        '''<remarks/>
        Public Overloads Sub opvoerenMeldingAfkeuringAPKAsync(ByVal opvoerenMeldingAfkeuringAPK1 As opvoerenMeldingAfkeuringAPK)
            ' As with the one-argument bevestigenSteekproefAsync, no user state is attached.
            Me.opvoerenMeldingAfkeuringAPKAsync(opvoerenMeldingAfkeuringAPK1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub opvoerenMeldingAfkeuringAPKAsync(ByVal opvoerenMeldingAfkeuringAPK1 As opvoerenMeldingAfkeuringAPK, ByVal userState As Object)
            If (Me.opvoerenMeldingAfkeuringAPKOperationCompleted Is Nothing) Then
                ' Bound once to the private handler below, which turns the base class's untyped
                ' callback into the typed opvoerenMeldingAfkeuringAPKCompleted event.
                Me.opvoerenMeldingAfkeuringAPKOperationCompleted = AddressOf Me.OnopvoerenMeldingAfkeuringAPKOperationCompleted
            End If
            ' The single argument is wrapped in a one-element array, matching the Bare style's one
            ' body element per request.
            Me.InvokeAsync("opvoerenMeldingAfkeuringAPK", New Object() {opvoerenMeldingAfkeuringAPK1}, Me.opvoerenMeldingAfkeuringAPKOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Mirrors OnbevestigenSteekproefOperationCompleted; only the event and its argument type
        ''' differ.
        ''' </summary>
        Private Sub OnopvoerenMeldingAfkeuringAPKOperationCompleted(ByVal arg As Object)
            If (Not (Me.opvoerenMeldingAfkeuringAPKCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Sender is this proxy, so one handler can serve several proxy objects and still
                ' tell them apart.
                RaiseEvent opvoerenMeldingAfkeuringAPKCompleted(Me, New opvoerenMeldingAfkeuringAPKCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("opvoerenMeldingGoedkeuringAPK", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare),  _
         ActivateExtensionAttribute(active:=true)>  _
        Public Function opvoerenMeldingGoedkeuringAPK(<System.Xml.Serialization.XmlElementAttribute("opvoerenMeldingGoedkeuringAPK", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal opvoerenMeldingGoedkeuringAPK1 As opvoerenMeldingGoedkeuringAPK) As <System.Xml.Serialization.XmlElementAttribute("opvoerenMeldingGoedkeuringAPKAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> opvoerenMeldingGoedkeuringAPKAntw
            ' Sent as it stands: nothing in this class fills, trims or checks the request, so
            ' required fields must be set by the caller before the call.
            Dim results() As Object = Me.Invoke("opvoerenMeldingGoedkeuringAPK", New Object() {opvoerenMeldingGoedkeuringAPK1})
            Return CType(results(0),opvoerenMeldingGoedkeuringAPKAntw)
        End Function
        
        '''<remarks/>
        Public Overloads Sub opvoerenMeldingGoedkeuringAPKAsync(ByVal opvoerenMeldingGoedkeuringAPK1 As opvoerenMeldingGoedkeuringAPK)
            Me.opvoerenMeldingGoedkeuringAPKAsync(opvoerenMeldingGoedkeuringAPK1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub opvoerenMeldingGoedkeuringAPKAsync(ByVal opvoerenMeldingGoedkeuringAPK1 As opvoerenMeldingGoedkeuringAPK, ByVal userState As Object)
            If (Me.opvoerenMeldingGoedkeuringAPKOperationCompleted Is Nothing) Then
                Me.opvoerenMeldingGoedkeuringAPKOperationCompleted = AddressOf Me.OnopvoerenMeldingGoedkeuringAPKOperationCompleted
            End If
            Me.InvokeAsync("opvoerenMeldingGoedkeuringAPK", New Object() {opvoerenMeldingGoedkeuringAPK1}, Me.opvoerenMeldingGoedkeuringAPKOperationCompleted, userState)
        End Sub
        
        Private Sub OnopvoerenMeldingGoedkeuringAPKOperationCompleted(ByVal arg As Object)
            If (Not (Me.opvoerenMeldingGoedkeuringAPKCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent opvoerenMeldingGoedkeuringAPKCompleted(Me, New opvoerenMeldingGoedkeuringAPKCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("opvragenTechnischeGegevensTbvKeuringsinstantie", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare),  _
         ActivateExtensionAttribute(active:=true)>  _
        Public Function opvragenTechnischeGegevensTbvKeuringsinstantie(<System.Xml.Serialization.XmlElementAttribute("opvragenTechnischeGegevensTbvKeuringsinstantie", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal opvragenTechnischeGegevensTbvKeuringsinstantie1 As opvragenTechnischeGegevensTbvKeuringsinstantie) As <System.Xml.Serialization.XmlElementAttribute("opvragenTechnischeGegevensTbvKeuringsinstantieAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> opvragenTechnischeGegevensTbvKeuringsinstantieAntw
            ' The answer of this query is the richest type in the file, with nested objects and
            ' three arrays; any of them is Nothing when the reply leaves the element out, so
            ' readers must test before use.
            Dim results() As Object = Me.Invoke("opvragenTechnischeGegevensTbvKeuringsinstantie", New Object() {opvragenTechnischeGegevensTbvKeuringsinstantie1})
            Return CType(results(0),opvragenTechnischeGegevensTbvKeuringsinstantieAntw)
        End Function
        
        '''<remarks/>
        Public Overloads Sub opvragenTechnischeGegevensTbvKeuringsinstantieAsync(ByVal opvragenTechnischeGegevensTbvKeuringsinstantie1 As opvragenTechnischeGegevensTbvKeuringsinstantie)
            Me.opvragenTechnischeGegevensTbvKeuringsinstantieAsync(opvragenTechnischeGegevensTbvKeuringsinstantie1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub opvragenTechnischeGegevensTbvKeuringsinstantieAsync(ByVal opvragenTechnischeGegevensTbvKeuringsinstantie1 As opvragenTechnischeGegevensTbvKeuringsinstantie, ByVal userState As Object)
            If (Me.opvragenTechnischeGegevensTbvKeuringsinstantieOperationCompleted Is Nothing) Then
                Me.opvragenTechnischeGegevensTbvKeuringsinstantieOperationCompleted = AddressOf Me.OnopvragenTechnischeGegevensTbvKeuringsinstantieOperationCompleted
            End If
            ' Several calls may be pending at once; give each its own userState so handlers and
            ' CancelAsync can tell them apart.
            Me.InvokeAsync("opvragenTechnischeGegevensTbvKeuringsinstantie", New Object() {opvragenTechnischeGegevensTbvKeuringsinstantie1}, Me.opvragenTechnischeGegevensTbvKeuringsinstantieOperationCompleted, userState)
        End Sub
        
        Private Sub OnopvragenTechnischeGegevensTbvKeuringsinstantieOperationCompleted(ByVal arg As Object)
            If (Not (Me.opvragenTechnischeGegevensTbvKeuringsinstantieCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent opvragenTechnischeGegevensTbvKeuringsinstantieCompleted(Me, New opvragenTechnischeGegevensTbvKeuringsinstantieCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("wijzigenPincode", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare),  _
         ActivateExtensionAttribute(active:=true)>  _
        Public Function wijzigenPincode(<System.Xml.Serialization.XmlElementAttribute("wijzigenPincode", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal wijzigenPincode1 As wijzigenPincode) As <System.Xml.Serialization.XmlElementAttribute("wijzigenPincodeAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> wijzigenPincodeAntw
            ' A reply that cannot be deserialized into the declared answer type makes Invoke throw
            ' instead of returning.
            Dim results() As Object = Me.Invoke("wijzigenPincode", New Object() {wijzigenPincode1})
            Return CType(results(0),wijzigenPincodeAntw)
        End Function
        
        '''<remarks/>
        Public Overloads Sub wijzigenPincodeAsync(ByVal wijzigenPincode1 As wijzigenPincode)
            Me.wijzigenPincodeAsync(wijzigenPincode1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub wijzigenPincodeAsync(ByVal wijzigenPincode1 As wijzigenPincode, ByVal userState As Object)
            If (Me.wijzigenPincodeOperationCompleted Is Nothing) Then
                Me.wijzigenPincodeOperationCompleted = AddressOf Me.OnwijzigenPincodeOperationCompleted
            End If
            ' The operation name passed to InvokeAsync must match the synchronous wijzigenPincode
            ' function, whose attributes describe the message.
            Me.InvokeAsync("wijzigenPincode", New Object() {wijzigenPincode1}, Me.wijzigenPincodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnwijzigenPincodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.wijzigenPincodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent wijzigenPincodeCompleted(Me, New wijzigenPincodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' HttpWebClientProtocol declares CancelAsync Protected; shadowing it as Public lets
            ' callers stop a pending call by passing the same userState object they gave to the
            ' matching Async method.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as local for the credential rules above. A Nothing
        ''' address returns False before parsing; a string that is not an absolute URI makes New Uri
        ''' throw UriFormatException, which then surfaces from the constructor or the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Example: host LocalHost on port 8080 gives True, as the name is compared without
            ' regard to case; the same host on port 80, or an http address with no port and so
            ' port 80, gives False; a numeric loopback address on port 8080 also gives False
            ' because only the host name is compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub bevestigenSteekproefCompletedEventHandler(ByVal sender As Object, ByVal e As bevestigenSteekproefCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub opvoerenMeldingAfkeuringAPKCompletedEventHandler(ByVal sender As Object, ByVal e As opvoerenMeldingAfkeuringAPKCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub opvoerenMeldingGoedkeuringAPKCompletedEventHandler(ByVal sender As Object, ByVal e As opvoerenMeldingGoedkeuringAPKCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub opvragenTechnischeGegevensTbvKeuringsinstantieCompletedEventHandler(ByVal sender As Object, ByVal e As opvragenTechnischeGegevensTbvKeuringsinstantieCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub wijzigenPincodeCompletedEventHandler(ByVal sender As Object, ByVal e As wijzigenPincodeCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvoerenMeldingGoedkeuringAPK
        
        ''' <summary>
        ''' Request body of opvoerenMeldingGoedkeuringAPK. XmlSerializer reads and writes the public
        ''' properties below, not these fields, and writes elements in property declaration order,
        ''' so reordering properties reorders the message.
        ''' </summary>
        Private rDCNummerField As String
        
        Private referentieField As String
        
        Private kINummerMeldingField As String
        
        Private pasnummerKeurmeesterField As String
        
        Private pincodeKeurmeesterField As String
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        ''' <summary>
        ''' GeenTeller and Tellerstand are independent elements; each is written only when its
        ''' property is not Nothing. [void] has no members, so a New [void] yields an empty
        ''' GeenTeller element and Nothing leaves it out.
        ''' </summary>
        Private geenTellerField As [void]
        
        Private tellerstandField As TellerstandSpecificatie
        
        Private indicatieLichtZwaarField As IndicatieLichtZwaar
        
        Private soortErkenningKeuringsinstantieField As SoortErkenningKeuringsinstantie
        
        ''' <summary>
        ''' Together with the value above, decides whether SoortErkenningKeuringsinstantie is sent;
        ''' see the matching Specified property.
        ''' </summary>
        Private soortErkenningKeuringsinstantieFieldSpecified As Boolean
        
        Private soortMeldingKeuringsinstantieField As SoortMeldingKeuringsinstantie
        
        Private soortMeldingKeuringsinstantieFieldSpecified As Boolean
        
        ''' <summary>
        ''' Of the two melding requests only this one has AdresSteekproef; the afkeuring request has
        ''' KINummerInrichting instead.
        ''' </summary>
        Private adresSteekproefField As Adres
        
        ''' <summary>
        ''' Nothing here means no defects element at all; see the property for the array rules.
        ''' </summary>
        Private voertuigGebrekenField As VoertuigGebrek()
        
        ''' <summary>
        ''' nonNegativeInteger only names the schema type; the value stays a String, so nothing in
        ''' this class converts it to a number or checks that it holds digits.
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
        
        ''' <summary>
        ''' Every answer class in this file has a Referentie as well, so the reference sent can be
        ''' compared with the one returned.
        ''' </summary>
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
        
        Public Property KINummerMelding() As String
            Get
                Return Me.kINummerMeldingField
            End Get
            Set
                Me.kINummerMeldingField = value
            End Set
        End Property
        
        Public Property PasnummerKeurmeester() As String
            Get
                Return Me.pasnummerKeurmeesterField
            End Get
            Set
                Me.pasnummerKeurmeesterField = value
            End Set
        End Property
        
        Public Property PincodeKeurmeester() As String
            Get
                Return Me.pincodeKeurmeesterField
            End Get
            Set
                Me.pincodeKeurmeesterField = value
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
        
        Public Property Meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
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
        
        ''' <summary>
        ''' Carries the unit as an attribute and the count as element text; see
        ''' TellerstandSpecificatie.
        ''' </summary>
        Public Property Tellerstand() As TellerstandSpecificatie
            Get
                Return Me.tellerstandField
            End Get
            Set
                Me.tellerstandField = value
            End Set
        End Property
        
        Public Property IndicatieLichtZwaar() As IndicatieLichtZwaar
            Get
                Return Me.indicatieLichtZwaarField
            End Get
            Set
                Me.indicatieLichtZwaarField = value
            End Set
        End Property
        
        Public Property SoortErkenningKeuringsinstantie() As SoortErkenningKeuringsinstantie
            Get
                Return Me.soortErkenningKeuringsinstantieField
            End Get
            Set
                Me.soortErkenningKeuringsinstantieField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. XmlSerializer treats a Boolean named after a
        ''' member plus Specified as that member's presence flag: it writes the member only when the
        ''' flag is True and sets the flag to True when it reads the element. Example: assigning
        ''' SoortErkenningKeuringsinstantie while this stays False sends a request without that
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SoortErkenningKeuringsinstantieSpecified() As Boolean
            Get
                Return Me.soortErkenningKeuringsinstantieFieldSpecified
            End Get
            Set
                Me.soortErkenningKeuringsinstantieFieldSpecified = value
            End Set
        End Property
        
        Public Property SoortMeldingKeuringsinstantie() As SoortMeldingKeuringsinstantie
            Get
                Return Me.soortMeldingKeuringsinstantieField
            End Get
            Set
                Me.soortMeldingKeuringsinstantieField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set independently of the value above; that setter does not touch this flag, so the
        ''' caller must set both.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SoortMeldingKeuringsinstantieSpecified() As Boolean
            Get
                Return Me.soortMeldingKeuringsinstantieFieldSpecified
            End Get
            Set
                Me.soortMeldingKeuringsinstantieFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing omits the AdresSteekproef element; a filled Adres is written with its own
        ''' optional WoonwagenAanBoordVerwijzing.
        ''' </summary>
        Public Property AdresSteekproef() As Adres
            Get
                Return Me.adresSteekproefField
            End Get
            Set
                Me.adresSteekproefField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a VoertuigGebreken wrapper with one VoertuigGebrek child per item. IsNullable
        ''' False drops Nothing items instead of writing them as nil; a Nothing array leaves the
        ''' wrapper out, an empty array writes an empty wrapper. Read back, a missing wrapper leaves
        ''' the property Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property VoertuigGebreken() As VoertuigGebrek()
            Get
                Return Me.voertuigGebrekenField
            End Get
            Set
                Me.voertuigGebrekenField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvoerenMeldingGoedkeuringAPKAntw
        
        ''' <summary>
        ''' Answer body of opvoerenMeldingGoedkeuringAPK, filled by XmlSerializer from the reply. It
        ''' repeats the request's fields except AdresSteekproef and adds KINummerInrichting,
        ''' Kwaliteitsklasse, TransactiecodeErkenning, dates and RDWMelding; an element missing from
        ''' the reply leaves its field Nothing or at its type's default.
        ''' </summary>
        Private rDCNummerField As String
        
        Private referentieField As String
        
        Private kINummerInrichtingField As String
        
        Private kINummerMeldingField As String
        
        Private pasnummerKeurmeesterField As String
        
        Private pincodeKeurmeesterField As String
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private geenTellerField As [void]
        
        Private tellerstandField As TellerstandSpecificatie
        
        Private indicatieLichtZwaarField As IndicatieLichtZwaar
        
        ''' <summary>
        ''' Unlike the request, neither SoortErkenningKeuringsinstantie nor
        ''' SoortMeldingKeuringsinstantie has a Specified flag here, so a missing element cannot be
        ''' told apart from one holding the type's default.
        ''' </summary>
        Private soortErkenningKeuringsinstantieField As SoortErkenningKeuringsinstantie
        
        Private soortMeldingKeuringsinstantieField As SoortMeldingKeuringsinstantie
        
        Private kwaliteitsklasseKeuringsinstantieField As Kwaliteitsklasse
        
        ''' <summary>
        ''' Same name as the TransactiecodeErkenning member that the bevestigenSteekproef request
        ''' sends.
        ''' </summary>
        Private transactiecodeErkenningField As String
        
        ''' <summary>
        ''' Date and time of the melding arrive as two members, one date-only and one time-only.
        ''' </summary>
        Private meldingsdatumKeuringsinstantieField As Date
        
        Private meldingstijdKeuringsinstantieField As Date
        
        ''' <summary>
        ''' No Specified flag, so a reply without VervaldatumKeuring leaves Date's default, the
        ''' first day of year 1.
        ''' </summary>
        Private vervaldatumKeuringField As Date
        
        Private eindeQuarantaineTijdField As Date
        
        ''' <summary>
        ''' The only presence flag among the Dates of this answer.
        ''' </summary>
        Private eindeQuarantaineTijdFieldSpecified As Boolean
        
        Private voertuigGebrekenField As VoertuigGebrek()
        
        Private rDWMeldingField As String
        
        ''' <summary>
        ''' Kept as a String as in the request, so the value returned can be compared as plain text
        ''' with the one sent.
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
        
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returned in this answer although the goedkeuring request does not send it.
        ''' </summary>
        Public Property KINummerInrichting() As String
            Get
                Return Me.kINummerInrichtingField
            End Get
            Set
                Me.kINummerInrichtingField = value
            End Set
        End Property
        
        Public Property KINummerMelding() As String
            Get
                Return Me.kINummerMeldingField
            End Get
            Set
                Me.kINummerMeldingField = value
            End Set
        End Property
        
        Public Property PasnummerKeurmeester() As String
            Get
                Return Me.pasnummerKeurmeesterField
            End Get
            Set
                Me.pasnummerKeurmeesterField = value
            End Set
        End Property
        
        Public Property PincodeKeurmeester() As String
            Get
                Return Me.pincodeKeurmeesterField
            End Get
            Set
                Me.pincodeKeurmeesterField = value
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
        
        Public Property Meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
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
        
        Public Property Tellerstand() As TellerstandSpecificatie
            Get
                Return Me.tellerstandField
            End Get
            Set
                Me.tellerstandField = value
            End Set
        End Property
        
        Public Property IndicatieLichtZwaar() As IndicatieLichtZwaar
            Get
                Return Me.indicatieLichtZwaarField
            End Get
            Set
                Me.indicatieLichtZwaarField = value
            End Set
        End Property
        
        Public Property SoortErkenningKeuringsinstantie() As SoortErkenningKeuringsinstantie
            Get
                Return Me.soortErkenningKeuringsinstantieField
            End Get
            Set
                Me.soortErkenningKeuringsinstantieField = value
            End Set
        End Property
        
        Public Property SoortMeldingKeuringsinstantie() As SoortMeldingKeuringsinstantie
            Get
                Return Me.soortMeldingKeuringsinstantieField
            End Get
            Set
                Me.soortMeldingKeuringsinstantieField = value
            End Set
        End Property
        
        Public Property KwaliteitsklasseKeuringsinstantie() As Kwaliteitsklasse
            Get
                Return Me.kwaliteitsklasseKeuringsinstantieField
            End Get
            Set
                Me.kwaliteitsklasseKeuringsinstantieField = value
            End Set
        End Property
        
        Public Property TransactiecodeErkenning() As String
            Get
                Return Me.transactiecodeErkenningField
            End Get
            Set
                Me.transactiecodeErkenningField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date writes only the calendar day; any time part of the Date is dropped on
        ''' write and reads back as midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property MeldingsdatumKeuringsinstantie() As Date
            Get
                Return Me.meldingsdatumKeuringsinstantieField
            End Get
            Set
                Me.meldingsdatumKeuringsinstantieField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType time carries only the time of day; its date part holds nothing useful, so
        ''' combine it with MeldingsdatumKeuringsinstantie for a full moment.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property MeldingstijdKeuringsinstantie() As Date
            Get
                Return Me.meldingstijdKeuringsinstantieField
            End Get
            Set
                Me.meldingstijdKeuringsinstantieField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property VervaldatumKeuring() As Date
            Get
                Return Me.vervaldatumKeuringField
            End Get
            Set
                Me.vervaldatumKeuringField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No DataType, so this one is a full date and time value, unlike the date-only and
        ''' time-only members above.
        ''' </summary>
        Public Property EindeQuarantaineTijd() As Date
            Get
                Return Me.eindeQuarantaineTijdField
            End Get
            Set
                Me.eindeQuarantaineTijdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' True only when the reply held the element; read EindeQuarantaineTijd only then, since
        ''' otherwise it holds Date's default.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EindeQuarantaineTijdSpecified() As Boolean
            Get
                Return Me.eindeQuarantaineTijdFieldSpecified
            End Get
            Set
                Me.eindeQuarantaineTijdFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same array rules as in the request; a reply without the wrapper element leaves this
        ''' Nothing rather than an empty array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property VoertuigGebreken() As VoertuigGebrek()
            Get
                Return Me.voertuigGebrekenField
            End Get
            Set
                Me.voertuigGebrekenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain String; Nothing when the reply has no RDWMelding element.
        ''' </summary>
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvoerenMeldingAfkeuringAPK
        
        ''' <summary>
        ''' Request body of opvoerenMeldingAfkeuringAPK. Compared with the goedkeuring request it
        ''' adds KINummerInrichting and lacks AdresSteekproef; the shared fields keep the same names
        ''' and relative order, but the two classes share no base type.
        ''' </summary>
        Private rDCNummerField As String
        
        Private referentieField As String
        
        ''' <summary>
        ''' Placed between Referentie and KINummerMelding; since elements follow property order,
        ''' moving the property moves the element.
        ''' </summary>
        Private kINummerInrichtingField As String
        
        Private kINummerMeldingField As String
        
        Private pasnummerKeurmeesterField As String
        
        Private pincodeKeurmeesterField As String
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        ''' <summary>
        ''' As in the goedkeuring request, Nothing omits GeenTeller and a New [void] sends it as an
        ''' empty element; Tellerstand beside it follows the same rule.
        ''' </summary>
        Private geenTellerField As [void]
        
        Private tellerstandField As TellerstandSpecificatie
        
        Private indicatieLichtZwaarField As IndicatieLichtZwaar
        
        Private soortErkenningKeuringsinstantieField As SoortErkenningKeuringsinstantie
        
        ''' <summary>
        ''' Presence flag for the value above; see SoortErkenningKeuringsinstantieSpecified.
        ''' </summary>
        Private soortErkenningKeuringsinstantieFieldSpecified As Boolean
        
        Private soortMeldingKeuringsinstantieField As SoortMeldingKeuringsinstantie
        
        ''' <summary>
        ''' Must be True for SoortMeldingKeuringsinstantie to be written; the default False leaves
        ''' the element out.
        ''' </summary>
        Private soortMeldingKeuringsinstantieFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defects list, with the same array rules as the goedkeuring request's VoertuigGebreken.
        ''' </summary>
        Private voertuigGebrekenField As VoertuigGebrek()
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
        
        Public Property KINummerInrichting() As String
            Get
                Return Me.kINummerInrichtingField
            End Get
            Set
                Me.kINummerInrichtingField = value
            End Set
        End Property
        
        Public Property KINummerMelding() As String
            Get
                Return Me.kINummerMeldingField
            End Get
            Set
                Me.kINummerMeldingField = value
            End Set
        End Property
        
        Public Property PasnummerKeurmeester() As String
            Get
                Return Me.pasnummerKeurmeesterField
            End Get
            Set
                Me.pasnummerKeurmeesterField = value
            End Set
        End Property
        
        Public Property PincodeKeurmeester() As String
            Get
                Return Me.pincodeKeurmeesterField
            End Get
            Set
                Me.pincodeKeurmeesterField = value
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
        
        Public Property Meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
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
        
        Public Property Tellerstand() As TellerstandSpecificatie
            Get
                Return Me.tellerstandField
            End Get
            Set
                Me.tellerstandField = value
            End Set
        End Property
        
        Public Property IndicatieLichtZwaar() As IndicatieLichtZwaar
            Get
                Return Me.indicatieLichtZwaarField
            End Get
            Set
                Me.indicatieLichtZwaarField = value
            End Set
        End Property
        
        Public Property SoortErkenningKeuringsinstantie() As SoortErkenningKeuringsinstantie
            Get
                Return Me.soortErkenningKeuringsinstantieField
            End Get
            Set
                Me.soortErkenningKeuringsinstantieField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SoortErkenningKeuringsinstantieSpecified() As Boolean
            Get
                Return Me.soortErkenningKeuringsinstantieFieldSpecified
            End Get
            Set
                Me.soortErkenningKeuringsinstantieFieldSpecified = value
            End Set
        End Property
        
        Public Property SoortMeldingKeuringsinstantie() As SoortMeldingKeuringsinstantie
            Get
                Return Me.soortMeldingKeuringsinstantieField
            End Get
            Set
                Me.soortMeldingKeuringsinstantieField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SoortMeldingKeuringsinstantieSpecified() As Boolean
            Get
                Return Me.soortMeldingKeuringsinstantieFieldSpecified
            End Get
            Set
                Me.soortMeldingKeuringsinstantieFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing entries are skipped when written, so the number of VoertuigGebrek elements can
        ''' be lower than the array's Length. Example: an array of three with one Nothing entry
        ''' sends two elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property VoertuigGebreken() As VoertuigGebrek()
            Get
                Return Me.voertuigGebrekenField
            End Get
            Set
                Me.voertuigGebrekenField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvoerenMeldingAfkeuringAPKAntw
        
        ''' <summary>
        ''' Same members in the same order as opvoerenMeldingGoedkeuringAPKAntw, but a separate
        ''' class with no shared base, so code reading both answers needs one path for each or a
        ''' copy between them.
        ''' </summary>
        Private rDCNummerField As String
        
        Private referentieField As String
        
        Private kINummerInrichtingField As String
        
        Private kINummerMeldingField As String
        
        Private pasnummerKeurmeesterField As String
        
        Private pincodeKeurmeesterField As String
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private geenTellerField As [void]
        
        Private tellerstandField As TellerstandSpecificatie
        
        Private indicatieLichtZwaarField As IndicatieLichtZwaar
        
        Private soortErkenningKeuringsinstantieField As SoortErkenningKeuringsinstantie
        
        Private soortMeldingKeuringsinstantieField As SoortMeldingKeuringsinstantie
        
        ''' <summary>
        ''' No Specified flag, so KwaliteitsklasseKeuringsinstantie is read as if always present.
        ''' </summary>
        Private kwaliteitsklasseKeuringsinstantieField As Kwaliteitsklasse
        
        ''' <summary>
        ''' Also returned in the goedkeuring answer; the bevestigenSteekproef request has a member
        ''' of the same name.
        ''' </summary>
        Private transactiecodeErkenningField As String
        
        ''' <summary>
        ''' These three Dates have no Specified flags; a reply that leaves any out gives Date's
        ''' default for it.
        ''' </summary>
        Private meldingsdatumKeuringsinstantieField As Date
        
        Private meldingstijdKeuringsinstantieField As Date
        
        Private vervaldatumKeuringField As Date
        
        ''' <summary>
        ''' EindeQuarantaineTijd and its flag below form the only optional Date of this answer.
        ''' </summary>
        Private eindeQuarantaineTijdField As Date
        
        Private eindeQuarantaineTijdFieldSpecified As Boolean
        
        Private voertuigGebrekenField As VoertuigGebrek()
        
        Private rDWMeldingField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
        
        Public Property KINummerInrichting() As String
            Get
                Return Me.kINummerInrichtingField
            End Get
            Set
                Me.kINummerInrichtingField = value
            End Set
        End Property
        
        Public Property KINummerMelding() As String
            Get
                Return Me.kINummerMeldingField
            End Get
            Set
                Me.kINummerMeldingField = value
            End Set
        End Property
        
        Public Property PasnummerKeurmeester() As String
            Get
                Return Me.pasnummerKeurmeesterField
            End Get
            Set
                Me.pasnummerKeurmeesterField = value
            End Set
        End Property
        
        Public Property PincodeKeurmeester() As String
            Get
                Return Me.pincodeKeurmeesterField
            End Get
            Set
                Me.pincodeKeurmeesterField = value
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
        
        Public Property Meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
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
        
        Public Property Tellerstand() As TellerstandSpecificatie
            Get
                Return Me.tellerstandField
            End Get
            Set
                Me.tellerstandField = value
            End Set
        End Property
        
        Public Property IndicatieLichtZwaar() As IndicatieLichtZwaar
            Get
                Return Me.indicatieLichtZwaarField
            End Get
            Set
                Me.indicatieLichtZwaarField = value
            End Set
        End Property
        
        Public Property SoortErkenningKeuringsinstantie() As SoortErkenningKeuringsinstantie
            Get
                Return Me.soortErkenningKeuringsinstantieField
            End Get
            Set
                Me.soortErkenningKeuringsinstantieField = value
            End Set
        End Property
        
        Public Property SoortMeldingKeuringsinstantie() As SoortMeldingKeuringsinstantie
            Get
                Return Me.soortMeldingKeuringsinstantieField
            End Get
            Set
                Me.soortMeldingKeuringsinstantieField = value
            End Set
        End Property
        
        Public Property KwaliteitsklasseKeuringsinstantie() As Kwaliteitsklasse
            Get
                Return Me.kwaliteitsklasseKeuringsinstantieField
            End Get
            Set
                Me.kwaliteitsklasseKeuringsinstantieField = value
            End Set
        End Property
        
        Public Property TransactiecodeErkenning() As String
            Get
                Return Me.transactiecodeErkenningField
            End Get
            Set
                Me.transactiecodeErkenningField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date-only, as in the goedkeuring answer: a time part never reaches the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property MeldingsdatumKeuringsinstantie() As Date
            Get
                Return Me.meldingsdatumKeuringsinstantieField
            End Get
            Set
                Me.meldingsdatumKeuringsinstantieField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Time-only: take the day from MeldingsdatumKeuringsinstantie.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property MeldingstijdKeuringsinstantie() As Date
            Get
                Return Me.meldingstijdKeuringsinstantieField
            End Get
            Set
                Me.meldingstijdKeuringsinstantieField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property VervaldatumKeuring() As Date
            Get
                Return Me.vervaldatumKeuringField
            End Get
            Set
                Me.vervaldatumKeuringField = value
            End Set
        End Property
        
        Public Property EindeQuarantaineTijd() As Date
            Get
                Return Me.eindeQuarantaineTijdField
            End Get
            Set
                Me.eindeQuarantaineTijdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set by XmlSerializer when EindeQuarantaineTijd is in the reply; stays False otherwise.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EindeQuarantaineTijdSpecified() As Boolean
            Get
                Return Me.eindeQuarantaineTijdFieldSpecified
            End Get
            Set
                Me.eindeQuarantaineTijdFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read back from the reply; Nothing when the reply has no defects wrapper element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property VoertuigGebreken() As VoertuigGebrek()
            Get
                Return Me.voertuigGebrekenField
            End Get
            Set
                Me.voertuigGebrekenField = value
            End Set
        End Property
        
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class bevestigenSteekproef
        
        ''' <summary>
        ''' Request body of bevestigenSteekproef. Unlike the melding requests it has no
        ''' PasnummerKeurmeester, PincodeKeurmeester or Tellerstand, but Chassisnummer,
        ''' TransactiecodeErkenning and a date and time each guarded by its own Specified flag.
        ''' </summary>
        Private rDCNummerField As String
        
        Private referentieField As String
        
        Private kINummerMeldingField As String
        
        Private kentekenField As String
        
        Private chassisnummerField As String
        
        ''' <summary>
        ''' Same member name as the value returned in both melding answers.
        ''' </summary>
        Private transactiecodeErkenningField As String
        
        Private bevestigingsdatumField As Date
        
        ''' <summary>
        ''' Must be set to True along with the date, or the Bevestigingsdatum element is left out.
        ''' </summary>
        Private bevestigingsdatumFieldSpecified As Boolean
        
        Private bevestigingstijdField As Date
        
        ''' <summary>
        ''' Independent of the date flag: a date can go without a time and the reverse.
        ''' </summary>
        Private bevestigingstijdFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
        
        Public Property KINummerMelding() As String
            Get
                Return Me.kINummerMeldingField
            End Get
            Set
                Me.kINummerMeldingField = value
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
        ''' The technical-data answer also has a Chassisnummer member.
        ''' </summary>
        Public Property Chassisnummer() As String
            Get
                Return Me.chassisnummerField
            End Get
            Set
                Me.chassisnummerField = value
            End Set
        End Property
        
        Public Property TransactiecodeErkenning() As String
            Get
                Return Me.transactiecodeErkenningField
            End Get
            Set
                Me.transactiecodeErkenningField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date-only on the wire; the time goes through Bevestigingstijd.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property Bevestigingsdatum() As Date
            Get
                Return Me.bevestigingsdatumField
            End Get
            Set
                Me.bevestigingsdatumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag itself out of the message; it only steers whether
        ''' Bevestigingsdatum is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BevestigingsdatumSpecified() As Boolean
            Get
                Return Me.bevestigingsdatumFieldSpecified
            End Get
            Set
                Me.bevestigingsdatumFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Time-only on the wire; the date part of this Date is not sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property Bevestigingstijd() As Date
            Get
                Return Me.bevestigingstijdField
            End Get
            Set
                Me.bevestigingstijdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: Bevestigingstijd set and this left False sends the request without a time
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BevestigingstijdSpecified() As Boolean
            Get
                Return Me.bevestigingstijdFieldSpecified
            End Get
            Set
                Me.bevestigingstijdFieldSpecified = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class bevestigenSteekproefAntw
        
        ''' <summary>
        ''' Answer body of bevestigenSteekproef: the header fields, the transaction code and a
        ''' Boolean result.
        ''' </summary>
        Private rDCNummerField As String
        
        Private referentieField As String
        
        Private transactiecodeErkenningField As String
        
        ''' <summary>
        ''' A Boolean without Specified flag: if the reply lacks the element it reads as False, the
        ''' same as an explicit false.
        ''' </summary>
        Private steekproefBevestigdField As Boolean
        
        Private rDWMeldingField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
        
        Public Property TransactiecodeErkenning() As String
            Get
                Return Me.transactiecodeErkenningField
            End Get
            Set
                Me.transactiecodeErkenningField = value
            End Set
        End Property
        
        Public Property SteekproefBevestigd() As Boolean
            Get
                Return Me.steekproefBevestigdField
            End Get
            Set
                Me.steekproefBevestigdField = value
            End Set
        End Property
        
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvragenTechnischeGegevensTbvKeuringsinstantie
        
        ''' <summary>
        ''' Request body of the technical-data query: five Strings and nothing else; each left
        ''' Nothing is left out of the message.
        ''' </summary>
        Private rDCNummerField As String
        
        Private referentieField As String
        
        Private kINummerMeldingField As String
        
        Private kentekenField As String
        
        ''' <summary>
        ''' The answer class has a Meldcode member too.
        ''' </summary>
        Private meldcodeField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
        
        Public Property KINummerMelding() As String
            Get
                Return Me.kINummerMeldingField
            End Get
            Set
                Me.kINummerMeldingField = value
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
        
        Public Property Meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvragenTechnischeGegevensTbvKeuringsinstantieAntw
        
        ''' <summary>
        ''' Answer body of the technical-data query: identifiers, codes, a nested
        ''' UitgebreideVoertuigGegevens and ToegevoegdObject, and three arrays; every String, object
        ''' or array member is Nothing when the reply leaves it out.
        ''' </summary>
        Private rDCNummerField As String
        
        Private referentieField As String
        
        Private kINummerMeldingField As String
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private chassisnummerField As String
        
        Private plaatsChassisnummerOmschrijvingField As String
        
        ''' <summary>
        ''' No Specified flag, unlike the fuel and category members that follow.
        ''' </summary>
        Private voertuigsoortRDWField As VoertuigsoortRDW
        
        Private brandstofcodeField As Brandstofcode
        
        ''' <summary>
        ''' Main and secondary fuel share the Brandstofcode type but have separate flags; an answer
        ''' with only a main fuel leaves BrandstofcodeNevenSpecified False.
        ''' </summary>
        Private brandstofcodeFieldSpecified As Boolean
        
        Private brandstofcodeNevenField As Brandstofcode
        
        Private brandstofcodeNevenFieldSpecified As Boolean
        
        Private eegVoertuigCategorieToevoegingField As EEGVoertuigCategorieToevoeging
        
        Private eegVoertuigCategorieToevoegingFieldSpecified As Boolean
        
        ''' <summary>
        ''' Here VervaldatumKeuring has a presence flag, unlike in the melding answers, so check
        ''' VervaldatumKeuringSpecified before using it.
        ''' </summary>
        Private vervaldatumKeuringField As Date
        
        Private vervaldatumKeuringFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested object, Nothing when the reply has no such element.
        ''' </summary>
        Private uitgebreideVoertuigGegevensField As UitgebreideVoertuigGegevens
        
        Private toegevoegdObjectField As ToegevoegdObject
        
        ''' <summary>
        ''' The three arrays AsGegevensRDW, BijzonderhedenRDW and CarrosserieGegevensRDW are read
        ''' with the same wrapper and item rules as VoertuigGebreken.
        ''' </summary>
        Private asGegevensRDWField As AsGegevens()
        
        Private bijzonderhedenRDWField As BijzonderheidRDW()
        
        Private carrosserieGegevensRDWField As CarrosserieGegevens()
        
        Private rDWMeldingField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
        
        Public Property KINummerMelding() As String
            Get
                Return Me.kINummerMeldingField
            End Get
            Set
                Me.kINummerMeldingField = value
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
        
        Public Property Meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        Public Property Chassisnummer() As String
            Get
                Return Me.chassisnummerField
            End Get
            Set
                Me.chassisnummerField = value
            End Set
        End Property
        
        Public Property PlaatsChassisnummerOmschrijving() As String
            Get
                Return Me.plaatsChassisnummerOmschrijvingField
            End Get
            Set
                Me.plaatsChassisnummerOmschrijvingField = value
            End Set
        End Property
        
        Public Property VoertuigsoortRDW() As VoertuigsoortRDW
            Get
                Return Me.voertuigsoortRDWField
            End Get
            Set
                Me.voertuigsoortRDWField = value
            End Set
        End Property
        
        Public Property Brandstofcode() As Brandstofcode
            Get
                Return Me.brandstofcodeField
            End Get
            Set
                Me.brandstofcodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BrandstofcodeSpecified() As Boolean
            Get
                Return Me.brandstofcodeFieldSpecified
            End Get
            Set
                Me.brandstofcodeFieldSpecified = value
            End Set
        End Property
        
        Public Property BrandstofcodeNeven() As Brandstofcode
            Get
                Return Me.brandstofcodeNevenField
            End Get
            Set
                Me.brandstofcodeNevenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Check before reading BrandstofcodeNeven; when False that member holds its type's
        ''' default, not a reported value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BrandstofcodeNevenSpecified() As Boolean
            Get
                Return Me.brandstofcodeNevenFieldSpecified
            End Get
            Set
                Me.brandstofcodeNevenFieldSpecified = value
            End Set
        End Property
        
        Public Property EegVoertuigCategorieToevoeging() As EEGVoertuigCategorieToevoeging
            Get
                Return Me.eegVoertuigCategorieToevoegingField
            End Get
            Set
                Me.eegVoertuigCategorieToevoegingField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EegVoertuigCategorieToevoegingSpecified() As Boolean
            Get
                Return Me.eegVoertuigCategorieToevoegingFieldSpecified
            End Get
            Set
                Me.eegVoertuigCategorieToevoegingFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date-only on the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property VervaldatumKeuring() As Date
            Get
                Return Me.vervaldatumKeuringField
            End Get
            Set
                Me.vervaldatumKeuringField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VervaldatumKeuringSpecified() As Boolean
            Get
                Return Me.vervaldatumKeuringFieldSpecified
            End Get
            Set
                Me.vervaldatumKeuringFieldSpecified = value
            End Set
        End Property
        
        Public Property UitgebreideVoertuigGegevens() As UitgebreideVoertuigGegevens
            Get
                Return Me.uitgebreideVoertuigGegevensField
            End Get
            Set
                Me.uitgebreideVoertuigGegevensField = value
            End Set
        End Property
        
        Public Property ToegevoegdObject() As ToegevoegdObject
            Get
                Return Me.toegevoegdObjectField
            End Get
            Set
                Me.toegevoegdObjectField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each item element is named after its type, AsGegevens; a Nothing item is dropped when
        ''' written.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property AsGegevensRDW() As AsGegevens()
            Get
                Return Me.asGegevensRDWField
            End Get
            Set
                Me.asGegevensRDWField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Items are BijzonderheidRDW elements; with no wrapper element in the reply the property
        ''' stays Nothing, not an empty array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property BijzonderhedenRDW() As BijzonderheidRDW()
            Get
                Return Me.bijzonderhedenRDWField
            End Get
            Set
                Me.bijzonderhedenRDWField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Items are CarrosserieGegevens elements; an empty wrapper reads back as an empty array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property CarrosserieGegevensRDW() As CarrosserieGegevens()
            Get
                Return Me.carrosserieGegevensRDWField
            End Get
            Set
                Me.carrosserieGegevensRDWField = value
            End Set
        End Property
        
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class UitgebreideVoertuigGegevens
        
        ''' <summary>
        ''' Nested data of the technical-data answer. Its XmlType is not anonymous, so it maps to a
        ''' named type in the schema namespace rather than to one element only.
        ''' </summary>
        Private eegVoertuigCategorieField As String
        
        ''' <summary>
        ''' Same type as the answer's EegVoertuigCategorieToevoeging and, like it, optional through
        ''' a Specified flag.
        ''' </summary>
        Private eegVoertuigUitvoeringToevoegingField As EEGVoertuigCategorieToevoeging
        
        Private eegVoertuigUitvoeringToevoegingFieldSpecified As Boolean
        
        Private inrichtingsOmschrijvingField As String
        
        ''' <summary>
        ''' Cilinders, the Massa members, Wielbasis and AfstandHartKoppelingEnVoorzijdeVoertuig are
        ''' all Strings, so no numeric parsing or range check happens when reading; callers convert
        ''' them and must allow for Nothing when an element is absent.
        ''' </summary>
        Private cilindersField As String
        
        Private massaLeegVoertuigField As String
        
        Private massaBedrijfsklaarField As String
        
        Private maximumMassaVoertuigField As String
        
        Private maximumMassaVoertuigTechnischField As String
        
        Private wielbasisField As String
        
        Private afstandHartKoppelingEnVoorzijdeVoertuigField As String
        
        ''' <summary>
        ''' The only Date here; the flag below tells whether the reply held it.
        ''' </summary>
        Private datumEersteToelatingField As Date
        
        Private datumEersteToelatingFieldSpecified As Boolean
        
        Public Property EegVoertuigCategorie() As String
            Get
                Return Me.eegVoertuigCategorieField
            End Get
            Set
                Me.eegVoertuigCategorieField = value
            End Set
        End Property
        
        Public Property EegVoertuigUitvoeringToevoeging() As EEGVoertuigCategorieToevoeging
            Get
                Return Me.eegVoertuigUitvoeringToevoegingField
            End Get
            Set
                Me.eegVoertuigUitvoeringToevoegingField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EegVoertuigUitvoeringToevoegingSpecified() As Boolean
            Get
                Return Me.eegVoertuigUitvoeringToevoegingFieldSpecified
            End Get
            Set
                Me.eegVoertuigUitvoeringToevoegingFieldSpecified = value
            End Set
        End Property
        
        Public Property InrichtingsOmschrijving() As String
            Get
                Return Me.inrichtingsOmschrijvingField
            End Get
            Set
                Me.inrichtingsOmschrijvingField = value
            End Set
        End Property
        
        Public Property Cilinders() As String
            Get
                Return Me.cilindersField
            End Get
            Set
                Me.cilindersField = value
            End Set
        End Property
        
        Public Property MassaLeegVoertuig() As String
            Get
                Return Me.massaLeegVoertuigField
            End Get
            Set
                Me.massaLeegVoertuigField = value
            End Set
        End Property
        
        Public Property MassaBedrijfsklaar() As String
            Get
                Return Me.massaBedrijfsklaarField
            End Get
            Set
                Me.massaBedrijfsklaarField = value
            End Set
        End Property
        
        Public Property MaximumMassaVoertuig() As String
            Get
                Return Me.maximumMassaVoertuigField
            End Get
            Set
                Me.maximumMassaVoertuigField = value
            End Set
        End Property
        
        Public Property MaximumMassaVoertuigTechnisch() As String
            Get
                Return Me.maximumMassaVoertuigTechnischField
            End Get
            Set
                Me.maximumMassaVoertuigTechnischField = value
            End Set
        End Property
        
        Public Property Wielbasis() As String
            Get
                Return Me.wielbasisField
            End Get
            Set
                Me.wielbasisField = value
            End Set
        End Property
        
        Public Property AfstandHartKoppelingEnVoorzijdeVoertuig() As String
            Get
                Return Me.afstandHartKoppelingEnVoorzijdeVoertuigField
            End Get
            Set
                Me.afstandHartKoppelingEnVoorzijdeVoertuigField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date-only on the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DatumEersteToelating() As Date
            Get
                Return Me.datumEersteToelatingField
            End Get
            Set
                Me.datumEersteToelatingField = value
            End Set
        End Property
        
        ''' <summary>
        ''' False leaves DatumEersteToelating at Date's default.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumEersteToelatingSpecified() As Boolean
            Get
                Return Me.datumEersteToelatingFieldSpecified
            End Get
            Set
                Me.datumEersteToelatingFieldSpecified = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class ToegevoegdObject
        
        ''' <summary>
        ''' Nested in the technical-data answer; its first member is optional through the flag
        ''' below, while ClassificatieToegevoegdObject has no flag of its own.
        ''' </summary>
        Private soortToegestaanObjectToegevoegdField As SoortToegestaanObject
        
        Private soortToegestaanObjectToegevoegdFieldSpecified As Boolean
        
        Private classificatieToegevoegdObjectField As ClassificatieObject
        
        Public Property SoortToegestaanObjectToegevoegd() As SoortToegestaanObject
            Get
                Return Me.soortToegestaanObjectToegevoegdField
            End Get
            Set
                Me.soortToegestaanObjectToegevoegdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SoortToegestaanObjectToegevoegdSpecified() As Boolean
            Get
                Return Me.soortToegestaanObjectToegevoegdFieldSpecified
            End Get
            Set
                Me.soortToegestaanObjectToegevoegdFieldSpecified = value
            End Set
        End Property
        
        Public Property ClassificatieToegevoegdObject() As ClassificatieObject
            Get
                Return Me.classificatieToegevoegdObjectField
            End Get
            Set
                Me.classificatieToegevoegdObjectField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class AsGegevens
        
        ''' <summary>
        ''' Item of AsGegevensRDW. Asvolgnummer is a String, so ordering by it as text puts 10
        ''' before 2; convert to a number first when sorting.
        ''' </summary>
        Private asvolgnummerField As String
        
        Private maximumLastAsField As String
        
        Public Property Asvolgnummer() As String
            Get
                Return Me.asvolgnummerField
            End Get
            Set
                Me.asvolgnummerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' MaximumLastAs is a String too; nothing here parses or checks it.
        ''' </summary>
        Public Property MaximumLastAs() As String
            Get
                Return Me.maximumLastAsField
            End Get
            Set
                Me.maximumLastAsField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class BijzonderheidRDW
        
        ''' <summary>
        ''' Item of BijzonderhedenRDW: a sequence number and a text, both Strings; the same
        ''' text-ordering caveat as Asvolgnummer applies.
        ''' </summary>
        Private bijzonderheidvolgnummerField As String
        
        Private bijzonderheidField As String
        
        Public Property Bijzonderheidvolgnummer() As String
            Get
                Return Me.bijzonderheidvolgnummerField
            End Get
            Set
                Me.bijzonderheidvolgnummerField = value
            End Set
        End Property
        
        Public Property Bijzonderheid() As String
            Get
                Return Me.bijzonderheidField
            End Get
            Set
                Me.bijzonderheidField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class CarrosserieGegevens
        
        ''' <summary>
        ''' Item of CarrosserieGegevensRDW with a String sequence number and EegCarrosserieType.
        ''' </summary>
        Private carrosserievolgnummerField As String
        
        Private eegCarrosserieTypeField As String
        
        Public Property Carrosserievolgnummer() As String
            Get
                Return Me.carrosserievolgnummerField
            End Get
            Set
                Me.carrosserievolgnummerField = value
            End Set
        End Property
        
        Public Property EegCarrosserieType() As String
            Get
                Return Me.eegCarrosserieTypeField
            End Get
            Set
                Me.eegCarrosserieTypeField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class VoertuigGebrek
        
        ''' <summary>
        ''' Item of the VoertuigGebreken arrays of both melding requests and both melding answers;
        ''' the members are Strings, GebrekAantal included, so a count is not checked as a number
        ''' before sending.
        ''' </summary>
        Private gebrekIdentificatieField As String
        
        Private gebrekActieField As String
        
        Private gebrekAantalField As String
        
        Public Property GebrekIdentificatie() As String
            Get
                Return Me.gebrekIdentificatieField
            End Get
            Set
                Me.gebrekIdentificatieField = value
            End Set
        End Property
        
        Public Property GebrekActie() As String
            Get
                Return Me.gebrekActieField
            End Get
            Set
                Me.gebrekActieField = value
            End Set
        End Property
        
        Public Property GebrekAantal() As String
            Get
                Return Me.gebrekAantalField
            End Get
            Set
                Me.gebrekAantalField = value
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
        ''' Type of AdresSteekproef. Compared with AdresKeurmeester it adds Landcode and the
        ''' optional WoonwagenAanBoordVerwijzing; each String left Nothing is left out when written.
        ''' </summary>
        Private straatField As String
        
        Private huisnummerField As String
        
        Private huisnummerToevoegingField As String
        
        Private postcodeField As String
        
        Private woonplaatsField As String
        
        Private landcodeField As String
        
        ''' <summary>
        ''' The enum at the end of the file defaults to WW, its first member. Since that default is
        ''' a valid member, only the Specified flag below separates "not given" from WW.
        ''' </summary>
        Private woonwagenAanBoordVerwijzingField As WoonwagenAanBoordVerwijzing
        
        Private woonwagenAanBoordVerwijzingFieldSpecified As Boolean
        
        Public Property Straat() As String
            Get
                Return Me.straatField
            End Get
            Set
                Me.straatField = value
            End Set
        End Property
        
        Public Property Huisnummer() As String
            Get
                Return Me.huisnummerField
            End Get
            Set
                Me.huisnummerField = value
            End Set
        End Property
        
        Public Property HuisnummerToevoeging() As String
            Get
                Return Me.huisnummerToevoegingField
            End Get
            Set
                Me.huisnummerToevoegingField = value
            End Set
        End Property
        
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set
                Me.postcodeField = value
            End Set
        End Property
        
        Public Property Woonplaats() As String
            Get
                Return Me.woonplaatsField
            End Get
            Set
                Me.woonplaatsField = value
            End Set
        End Property
        
        Public Property Landcode() As String
            Get
                Return Me.landcodeField
            End Get
            Set
                Me.landcodeField = value
            End Set
        End Property
        
        Public Property WoonwagenAanBoordVerwijzing() As WoonwagenAanBoordVerwijzing
            Get
                Return Me.woonwagenAanBoordVerwijzingField
            End Get
            Set
                Me.woonwagenAanBoordVerwijzingField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: WoonwagenAanBoordVerwijzing set to AB with this still False sends the address
        ''' without that element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property WoonwagenAanBoordVerwijzingSpecified() As Boolean
            Get
                Return Me.woonwagenAanBoordVerwijzingFieldSpecified
            End Get
            Set
                Me.woonwagenAanBoordVerwijzingFieldSpecified = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class AdresKeurmeester
        
        ''' <summary>
        ''' The first five address fields of Adres, in the same order, as a separate class without
        ''' Landcode or WoonwagenAanBoordVerwijzing; values move between the two only by copying
        ''' member by member.
        ''' </summary>
        Private straatField As String
        
        Private huisnummerField As String
        
        Private huisnummerToevoegingField As String
        
        Private postcodeField As String
        
        Private woonplaatsField As String
        
        Public Property Straat() As String
            Get
                Return Me.straatField
            End Get
            Set
                Me.straatField = value
            End Set
        End Property
        
        Public Property Huisnummer() As String
            Get
                Return Me.huisnummerField
            End Get
            Set
                Me.huisnummerField = value
            End Set
        End Property
        
        Public Property HuisnummerToevoeging() As String
            Get
                Return Me.huisnummerToevoegingField
            End Get
            Set
                Me.huisnummerToevoegingField = value
            End Set
        End Property
        
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set
                Me.postcodeField = value
            End Set
        End Property
        
        Public Property Woonplaats() As String
            Get
                Return Me.woonplaatsField
            End Get
            Set
                Me.woonplaatsField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class Controlepunt
        
        ''' <summary>
        ''' A code and description pair, both Strings, with no Specified flags.
        ''' </summary>
        Private controlepuntcodeField As String
        
        Private omschrijvingField As String
        
        Public Property Controlepuntcode() As String
            Get
                Return Me.controlepuntcodeField
            End Get
            Set
                Me.controlepuntcodeField = value
            End Set
        End Property
        
        Public Property Omschrijving() As String
            Get
                Return Me.omschrijvingField
            End Get
            Set
                Me.omschrijvingField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class TellerstandSpecificatie
        
        ''' <summary>
        ''' Unit and count of the Tellerstand element.
        ''' </summary>
        Private eenheidField As TellerstandEenheid
        
        Private valueField As String
        
        ''' <summary>
        ''' XmlAttribute writes Eenheid as an attribute of the Tellerstand element rather than as a
        ''' child element.
        ''' </summary>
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
        ''' XmlText makes Value the element's own text: with Value 123456 the Tellerstand element's
        ''' text is 123456, next to the Eenheid attribute; a Nothing Value gives an element with no
        ''' text. nonNegativeInteger again only names the schema type.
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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class [void]
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvragenAPKrapportAntw
        
        ''' <summary>
        ''' Carries only the three header members found in every answer class of this file:
        ''' RDCNummer, Referentie and RDWMelding.
        ''' </summary>
        Private rDCNummerField As String
        
        Private referentieField As String
        
        Private rDWMeldingField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
        
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvragenKeuringsinstantieAntw
        
        ''' <summary>
        ''' Same three members, in the same order, as opvragenAPKrapportAntw; the classes share no
        ''' base, so a change to this header must be made in each one.
        ''' </summary>
        Private rDCNummerField As String
        
        Private referentieField As String
        
        Private rDWMeldingField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
        
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvragenKeurmeesterAntw
        
        ''' <summary>
        ''' Another three-member answer class of the same shape; XmlSerializer handles each such
        ''' class on its own.
        ''' </summary>
        Private rDCNummerField As String
        
        Private referentieField As String
        
        Private rDWMeldingField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
        
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvragenMeldingAfkeuringAntw
        
        ''' <summary>
        ''' Same shape again; as its XmlType is anonymous, the element name in a reply is set where
        ''' the class is used.
        ''' </summary>
        Private rDCNummerField As String
        
        Private referentieField As String
        
        Private rDWMeldingField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
        
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvragenMeldingGoedkeuringAntw
        
        ''' <summary>
        ''' Last of the five header-only answer classes; RDCNummer keeps the nonNegativeInteger
        ''' schema type as elsewhere.
        ''' </summary>
        Private rDCNummerField As String
        
        Private referentieField As String
        
        Private rDWMeldingField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
        
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Enum WoonwagenAanBoordVerwijzing
        
        '''<remarks/>
        WW
        
        '''<remarks/>
        AB
    End Enum

End Namespace
