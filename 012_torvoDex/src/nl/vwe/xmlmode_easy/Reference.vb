' Client-side types for calling a SOAP web service and reading its answers synchronously or
' asynchronously. The first namespace holds completion-argument classes: each keeps the raw
' results array from an asynchronous call and exposes its first element as a typed response, after
' rethrowing any stored error or cancellation. The second namespace holds a client class with six
' operations. Each operation has a blocking method that calls Invoke and casts element 0, and
' asynchronous overloads that call InvokeAsync with a cached callback, which then raises a
' matching completion event. The client also switches default credentials on or off depending on
' whether its URL points to a localhost port, and XmlSerializer turns the request and data classes
' into the message body.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.vwe.diensten.apk
    
    ''' <summary>
    ''' Completion arguments for an asynchronous call whose answer is a cAPK_XMLOutOpvragenGebreken;
    ''' the error, cancelled flag and user state are kept by the AsyncCompletedEventArgs base.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class OpvragenGebrekenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results array from the asynchronous invoke; only element 0, the operation's return
        ''' value, is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can create it, normally a completion callback
        ''' passing the pieces of an InvokeCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Typed view of the answer; read it only after checking Error and Cancelled, or catch what
        ''' it throws.
        ''' </summary>
        Public ReadOnly Property Result() As cAPK_XMLOutOpvragenGebreken
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' the call failed, and an InvalidOperationException when it was cancelled. The
                ' cast below therefore runs only for a call that completed normally.
                Me.RaiseExceptionIfNecessary
                ' The cast throws InvalidCastException if element 0 holds some other type; a
                ' Nothing element comes back as Nothing.
                Return CType(Me.results(0),cAPK_XMLOutOpvragenGebreken)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern as the class above, for an answer of type cAPK_XMLOutOpvragenV2.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class OpvragenV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As cAPK_XMLOutOpvragenV2
            Get
                Me.RaiseExceptionIfNecessary
                ' As in every class here, the exception check on the previous line must stay first
                ' so a failed call never reaches this cast.
                Return CType(Me.results(0),cAPK_XMLOutOpvragenV2)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result is a cAPK_XMLOutOpvragenRDWV2; Result behaves like the
    ''' other classes in this namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class OpvragenRdwV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As cAPK_XMLOutOpvragenRDWV2
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),cAPK_XMLOutOpvragenRDWV2)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result is a cAPK_XMLOutSteekproefV2.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class SteekproefGezienV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As cAPK_XMLOutSteekproefV2
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),cAPK_XMLOutSteekproefV2)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result is a cAPK_XMLOutWijzigKmPincode.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class WijzigKmPincodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As cAPK_XMLOutWijzigKmPincode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),cAPK_XMLOutWijzigKmPincode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result is a cAPK_XMLOutOpvragenKiGegevens.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class OpvragenKiGegevensCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As cAPK_XMLOutOpvragenKiGegevens
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),cAPK_XMLOutOpvragenKiGegevens)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result is a cAPK_XMLOutOpvragenKmGegevens.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class OpvragenKmGegevensCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As cAPK_XMLOutOpvragenKmGegevens
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),cAPK_XMLOutOpvragenKmGegevens)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result is a cAPK_XMLOutWijzigenKmGegevens.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class WijzigenKmGegevensCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As cAPK_XMLOutWijzigenKmGegevens
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),cAPK_XMLOutWijzigenKmGegevens)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result is a cAPK_XMLOutOpvragenKeuringsrapport; like the others,
    ''' it stores the array without copying or checking it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class OpvragenKeuringsrapportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As cAPK_XMLOutOpvragenKeuringsrapport
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),cAPK_XMLOutOpvragenKeuringsrapport)
            End Get
        End Property
    End Class
    
End Namespace

Namespace nl.vwe.xmlmode_easyOkr
    
    ''' <summary>
    ''' SOAP client for six operations. The registration, overview and reliability calls each have a
    ''' counterpart taking a NavraagRequest that returns the same response type. The XmlInclude
    ''' attributes register the RequestBase and ResponseBase types with the serializer, so derived
    ''' request and response classes can be written and read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsOKRSoap", [Namespace]:="http://www.xmlMode.net/okr/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RequestBase)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ResponseBase))>  _
    Public Class wsOKR
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback for the asynchronous registration call. It is created on the first asynchronous
        ''' call and then reused, so later calls do not allocate a new delegate.
        ''' </summary>
        Private RegistrerenTellerstandOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NavragenRegistrerenTellerstandOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpvragenTellerstandoverzichtOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NavragenTellerstandoverzichtOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpvragenbetrouwbaarheidTellerstandOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NavragenBetrouwbaarheidTellerstandOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the constructor's localhost choice of default credentials is still in
        ''' force. The Url setter reads it to decide whether leaving localhost should switch those
        ''' credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The order of steps matters: the URL is set first, and the credential decision is then
        ''' made from it.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings. This assignment goes through the
            ' shadowed Url setter, but at this point the base URL is not yet a localhost one, so
            ' no credential change happens.
            Me.Url = Global.torvoDex.My.MySettings.Default.torvoDex_nl_vwe_xmlmode_easy1_wsOKR
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property sets the flag to true as a side effect.
                ' The next line must come after it to set the flag back to false.
                Me.UseDefaultCredentials = true
                ' Marks the default credentials as chosen automatically, so a later move to a
                ' non-local URL can undo them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the flag is set to true, so later URL changes never touch
                ' UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides: code that holds this object through a SoapHttpClientProtocol
        ''' reference sets the base Url directly and skips the credential logic below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. The current URL is localhost on port 1024 or
                ' above, nobody set the credentials explicitly, and the new URL is not such a
                ' localhost one. Example: the constructor picked localhost on port 8080, so
                ' credentials are on and the flag is false; assigning a remote host turns them
                ' off. Because of AndAlso short-circuiting, the new value is parsed only when the
                ' first two tests pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the explicit-setting flag stays false.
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
                ' Every assignment through this class counts as explicit, including assigning the
                ' value the property already has.
                MyBase.UseDefaultCredentials = value
                ' Once true, the flag is never cleared again, so later URL changes leave
                ' credentials as the caller set them.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised on completion of RegistrerenTellerstandAsync. The handler runs through the
        ''' callback that InvokeAsync was given.
        ''' </summary>
        Public Event RegistrerenTellerstandCompleted As RegistrerenTellerstandCompletedEventHandler
        
        Public Event NavragenRegistrerenTellerstandCompleted As NavragenRegistrerenTellerstandCompletedEventHandler
        
        Public Event OpvragenTellerstandoverzichtCompleted As OpvragenTellerstandoverzichtCompletedEventHandler
        
        Public Event NavragenTellerstandoverzichtCompleted As NavragenTellerstandoverzichtCompletedEventHandler
        
        Public Event OpvragenbetrouwbaarheidTellerstandCompleted As OpvragenbetrouwbaarheidTellerstandCompletedEventHandler
        
        Public Event NavragenBetrouwbaarheidTellerstandCompleted As NavragenBetrouwbaarheidTellerstandCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action and wrapped element names must match the service contract. Wrapped style
        ''' puts the request inside a registrerentellerstand element and reads the answer from a
        ''' child element named response. IsNullable makes a Nothing request go out as a nil element
        ''' rather than being left out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/okr/registrerentellerstand", RequestElementName:="registrerentellerstand", RequestNamespace:="http://www.xmlMode.net/okr/", ResponseElementName:="registrerentellerstandResponse", ResponseNamespace:="http://www.xmlMode.net/okr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegistrerenTellerstand(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal request As RegistrerenTellerstandRequest) As <System.Xml.Serialization.XmlElementAttribute("response", IsNullable:=true)> RegistrerenTellerstandResponse
            ' Invoke blocks until the reply arrives, uses the name to find this method's SOAP
            ' attributes, and returns the deserialized out values with the return value at index
            ' 0. A SOAP fault surfaces as a SoapException here.
            Dim results() As Object = Me.Invoke("RegistrerenTellerstand", New Object() {request})
            Return CType(results(0),RegistrerenTellerstandResponse)
        End Function
        
        ''' <summary>
        ''' Convenience overload; with userState Nothing, the call cannot be told apart from others
        ''' when cancelling or handling completion.
        ''' </summary>
        Public Overloads Sub RegistrerenTellerstandAsync(ByVal request As RegistrerenTellerstandRequest)
            Me.RegistrerenTellerstandAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged in the completion arguments, and it is the key
        ''' CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub RegistrerenTellerstandAsync(ByVal request As RegistrerenTellerstandRequest, ByVal userState As Object)
            ' Lazy, unsynchronized initialisation of the cached callback. It creates a delegate to
            ' the same method each time, so a race here only creates an extra delegate.
            If (Me.RegistrerenTellerstandOperationCompleted Is Nothing) Then
                Me.RegistrerenTellerstandOperationCompleted = AddressOf Me.OnRegistrerenTellerstandOperationCompleted
            End If
            Me.InvokeAsync("RegistrerenTellerstand", New Object() {request}, Me.RegistrerenTellerstandOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous call ends, on the synchronization context that was current
        ''' when the call started.
        ''' </summary>
        Private Sub OnRegistrerenTellerstandOperationCompleted(ByVal arg As Object)
            ' RegistrerenTellerstandCompletedEvent is the hidden delegate field VB creates for the
            ' event. When it is Nothing, no arguments object is built and the completion is
            ' silently dropped.
            If (Not (Me.RegistrerenTellerstandCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands its callback an InvokeCompletedEventArgs, so this cast
                ' matches the callback it was passed.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancelled flag and state are repacked into the typed
                ' arguments class. Result on that class then does the exception check and the
                ' cast.
                RaiseEvent RegistrerenTellerstandCompleted(Me, New RegistrerenTellerstandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a NavraagRequest but returns the same response type as RegistrerenTellerstand.
        ''' Callers can handle both answers with one code path.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/okr/navragenregistrerentellerstand", RequestElementName:="navragenregistrerentellerstand", RequestNamespace:="http://www.xmlMode.net/okr/", ResponseElementName:="navragenregistrerentellerstandResponse", ResponseNamespace:="http://www.xmlMode.net/okr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NavragenRegistrerenTellerstand(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal request As NavraagRequest) As <System.Xml.Serialization.XmlElementAttribute("response", IsNullable:=true)> RegistrerenTellerstandResponse
            ' The first argument must equal this method's name, because Invoke looks up the SOAP
            ' attributes by that name.
            Dim results() As Object = Me.Invoke("NavragenRegistrerenTellerstand", New Object() {request})
            Return CType(results(0),RegistrerenTellerstandResponse)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, as in the other single-argument overloads.
        ''' </summary>
        Public Overloads Sub NavragenRegistrerenTellerstandAsync(ByVal request As NavraagRequest)
            Me.NavragenRegistrerenTellerstandAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses a separate cached callback from RegistrerenTellerstand, so each event is raised
        ''' only for its own operation.
        ''' </summary>
        Public Overloads Sub NavragenRegistrerenTellerstandAsync(ByVal request As NavraagRequest, ByVal userState As Object)
            If (Me.NavragenRegistrerenTellerstandOperationCompleted Is Nothing) Then
                Me.NavragenRegistrerenTellerstandOperationCompleted = AddressOf Me.OnNavragenRegistrerenTellerstandOperationCompleted
            End If
            Me.InvokeAsync("NavragenRegistrerenTellerstand", New Object() {request}, Me.NavragenRegistrerenTellerstandOperationCompleted, userState)
        End Sub
        
        Private Sub OnNavragenRegistrerenTellerstandOperationCompleted(ByVal arg As Object)
            ' Nobody subscribed means nothing happens, not even an error report.
            If (Not (Me.NavragenRegistrerenTellerstandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NavragenRegistrerenTellerstandCompleted(Me, New NavragenRegistrerenTellerstandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike its neighbours, the request parameter has no IsNullable setting. XmlSerializer
        ''' therefore leaves out a Nothing request instead of writing a nil element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/okr/opvragentellerstandoverzicht", RequestElementName:="opvragentellerstandoverzicht", RequestNamespace:="http://www.xmlMode.net/okr/", ResponseElementName:="opvragentellerstandoverzichtResponse", ResponseNamespace:="http://www.xmlMode.net/okr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenTellerstandoverzicht(ByVal request As OpvragenTellerstandOverzichtRequest) As <System.Xml.Serialization.XmlElementAttribute("response", IsNullable:=true)> OpvragenTellerstandOverzichtResponse
            ' The response is read from the element named response inside
            ' opvragentellerstandoverzichtResponse.
            Dim results() As Object = Me.Invoke("OpvragenTellerstandoverzicht", New Object() {request})
            Return CType(results(0),OpvragenTellerstandOverzichtResponse)
        End Function
        
        Public Overloads Sub OpvragenTellerstandoverzichtAsync(ByVal request As OpvragenTellerstandOverzichtRequest)
            Me.OpvragenTellerstandoverzichtAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same pattern as the other asynchronous methods: the callback is created
        ''' once, then the operation is started by name.
        ''' </summary>
        Public Overloads Sub OpvragenTellerstandoverzichtAsync(ByVal request As OpvragenTellerstandOverzichtRequest, ByVal userState As Object)
            If (Me.OpvragenTellerstandoverzichtOperationCompleted Is Nothing) Then
                Me.OpvragenTellerstandoverzichtOperationCompleted = AddressOf Me.OnOpvragenTellerstandoverzichtOperationCompleted
            End If
            Me.InvokeAsync("OpvragenTellerstandoverzicht", New Object() {request}, Me.OpvragenTellerstandoverzichtOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpvragenTellerstandoverzichtOperationCompleted(ByVal arg As Object)
            ' The event's hidden delegate field is checked so the cast and the arguments object
            ' are skipped when there are no listeners.
            If (Not (Me.OpvragenTellerstandoverzichtCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpvragenTellerstandoverzichtCompleted(Me, New OpvragenTellerstandoverzichtCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares its response type with OpvragenTellerstandoverzicht, but takes a NavraagRequest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/okr/navragentellerstandoverzicht", RequestElementName:="navragentellerstandoverzicht", RequestNamespace:="http://www.xmlMode.net/okr/", ResponseElementName:="navragentellerstandoverzichtResponse", ResponseNamespace:="http://www.xmlMode.net/okr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NavragenTellerstandoverzicht(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal request As NavraagRequest) As <System.Xml.Serialization.XmlElementAttribute("response", IsNullable:=true)> OpvragenTellerstandOverzichtResponse
            Dim results() As Object = Me.Invoke("NavragenTellerstandoverzicht", New Object() {request})
            Return CType(results(0),OpvragenTellerstandOverzichtResponse)
        End Function
        
        Public Overloads Sub NavragenTellerstandoverzichtAsync(ByVal request As NavraagRequest)
            Me.NavragenTellerstandoverzichtAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' If the callback field has been set by an earlier call, it is reused here.
        ''' </summary>
        Public Overloads Sub NavragenTellerstandoverzichtAsync(ByVal request As NavraagRequest, ByVal userState As Object)
            If (Me.NavragenTellerstandoverzichtOperationCompleted Is Nothing) Then
                Me.NavragenTellerstandoverzichtOperationCompleted = AddressOf Me.OnNavragenTellerstandoverzichtOperationCompleted
            End If
            Me.InvokeAsync("NavragenTellerstandoverzicht", New Object() {request}, Me.NavragenTellerstandoverzichtOperationCompleted, userState)
        End Sub
        
        Private Sub OnNavragenTellerstandoverzichtOperationCompleted(ByVal arg As Object)
            If (Not (Me.NavragenTellerstandoverzichtCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NavragenTellerstandoverzichtCompleted(Me, New NavragenTellerstandoverzichtCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The method name keeps its lower-case "betrouwbaarheid". The string passed to Invoke
        ''' below must match it exactly, whatever the spelling of its counterpart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/okr/opvragenbetrouwbaarheidtellerstand", RequestElementName:="opvragenbetrouwbaarheidtellerstand", RequestNamespace:="http://www.xmlMode.net/okr/", ResponseElementName:="opvragenbetrouwbaarheidtellerstandResponse", ResponseNamespace:="http://www.xmlMode.net/okr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenbetrouwbaarheidTellerstand(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal request As OpvragenBetrouwbaarheidTellerstandRequest) As <System.Xml.Serialization.XmlElementAttribute("response", IsNullable:=true)> OpvragenBetrouwbaarheidTellerstandResponse
            ' The name string matches this method's spelling, not
            ' NavragenBetrouwbaarheidTellerstand's.
            Dim results() As Object = Me.Invoke("OpvragenbetrouwbaarheidTellerstand", New Object() {request})
            Return CType(results(0),OpvragenBetrouwbaarheidTellerstandResponse)
        End Function
        
        Public Overloads Sub OpvragenbetrouwbaarheidTellerstandAsync(ByVal request As OpvragenBetrouwbaarheidTellerstandRequest)
            Me.OpvragenbetrouwbaarheidTellerstandAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback is created once and then reused, as in the other asynchronous methods.
        ''' </summary>
        Public Overloads Sub OpvragenbetrouwbaarheidTellerstandAsync(ByVal request As OpvragenBetrouwbaarheidTellerstandRequest, ByVal userState As Object)
            If (Me.OpvragenbetrouwbaarheidTellerstandOperationCompleted Is Nothing) Then
                Me.OpvragenbetrouwbaarheidTellerstandOperationCompleted = AddressOf Me.OnOpvragenbetrouwbaarheidTellerstandOperationCompleted
            End If
            Me.InvokeAsync("OpvragenbetrouwbaarheidTellerstand", New Object() {request}, Me.OpvragenbetrouwbaarheidTellerstandOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpvragenbetrouwbaarheidTellerstandOperationCompleted(ByVal arg As Object)
            ' As in the other handlers, no listener means the result is dropped.
            If (Not (Me.OpvragenbetrouwbaarheidTellerstandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpvragenbetrouwbaarheidTellerstandCompleted(Me, New OpvragenbetrouwbaarheidTellerstandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares its response type with OpvragenbetrouwbaarheidTellerstand, but takes a
        ''' NavraagRequest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/okr/navragenbetrouwbaarheidtellerstand", RequestElementName:="navragenbetrouwbaarheidtellerstand", RequestNamespace:="http://www.xmlMode.net/okr/", ResponseElementName:="navragenbetrouwbaarheidtellerstandResponse", ResponseNamespace:="http://www.xmlMode.net/okr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NavragenBetrouwbaarheidTellerstand(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal request As NavraagRequest) As <System.Xml.Serialization.XmlElementAttribute("response", IsNullable:=true)> OpvragenBetrouwbaarheidTellerstandResponse
            Dim results() As Object = Me.Invoke("NavragenBetrouwbaarheidTellerstand", New Object() {request})
            Return CType(results(0),OpvragenBetrouwbaarheidTellerstandResponse)
        End Function
        
        Public Overloads Sub NavragenBetrouwbaarheidTellerstandAsync(ByVal request As NavraagRequest)
            Me.NavragenBetrouwbaarheidTellerstandAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is passed through so CancelAsync and the completion event can match this call.
        ''' </summary>
        Public Overloads Sub NavragenBetrouwbaarheidTellerstandAsync(ByVal request As NavraagRequest, ByVal userState As Object)
            If (Me.NavragenBetrouwbaarheidTellerstandOperationCompleted Is Nothing) Then
                Me.NavragenBetrouwbaarheidTellerstandOperationCompleted = AddressOf Me.OnNavragenBetrouwbaarheidTellerstandOperationCompleted
            End If
            Me.InvokeAsync("NavragenBetrouwbaarheidTellerstand", New Object() {request}, Me.NavragenBetrouwbaarheidTellerstandOperationCompleted, userState)
        End Sub
        
        Private Sub OnNavragenBetrouwbaarheidTellerstandOperationCompleted(ByVal arg As Object)
            ' The hidden field for this event is checked before the completion arguments are
            ' built.
            If (Not (Me.NavragenBetrouwbaarheidTellerstandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NavragenBetrouwbaarheidTellerstandCompleted(Me, New NavragenBetrouwbaarheidTellerstandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call started with this userState. Its completion event
        ''' then reports Cancelled, and reading Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A missing URL counts as not local, so the constructor's first Url assignment
                ' leaves credentials untouched.
                Return false
            End If
            ' A relative or badly formed string makes the Uri constructor throw
            ' UriFormatException, which reaches whoever set the URL.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' An address without an explicit port uses its scheme's default (80 for http, 443 for
            ' https), which is below 1024 and so never counts as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request body for RegistrerenTellerstand, serialized as an XML type in the service's
    ''' namespace. Serializable also allows binary serialization of the object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
    Public Class RegistrerenTellerstandRequest
        Inherits RequestBase
        
        ''' <summary>
        ''' Backing field; the serializer reaches it only through the public property, which becomes
        ''' the tellerstanddata child element.
        ''' </summary>
        Private tellerstanddataField As RegistrerenTellerstandData
        
        ''' <summary>
        ''' No validation is done; Nothing is allowed, and the serializer then leaves the element
        ''' out.
        ''' </summary>
        Public Property tellerstanddata() As RegistrerenTellerstandData
            Get
                Return Me.tellerstanddataField
            End Get
            Set
                Me.tellerstanddataField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Counter-reading data for registration: TellerstandData plus two string codes. XmlSerializer
    ''' writes the base class's elements before these two.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
    Public Class RegistrerenTellerstandData
        Inherits TellerstandData
        
        ''' <summary>
        ''' Backing field for statuscodetellerstand; it is stored as given, with no check against
        ''' any set of codes.
        ''' </summary>
        Private statuscodetellerstandField As String
        
        Private broncodetellerstandField As String
        
        ''' <summary>
        ''' Becomes the statuscodetellerstand element; Nothing leaves the element out of the
        ''' message.
        ''' </summary>
        Public Property statuscodetellerstand() As String
            Get
                Return Me.statuscodetellerstandField
            End Get
            Set
                Me.statuscodetellerstandField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Becomes the broncodetellerstand element and follows statuscodetellerstand in the XML, in
        ''' the order the properties are declared.
        ''' </summary>
        Public Property broncodetellerstand() As String
            Get
                Return Me.broncodetellerstandField
            End Get
            Set
                Me.broncodetellerstandField = value
            End Set
        End Property
    End Class
    
End Namespace
