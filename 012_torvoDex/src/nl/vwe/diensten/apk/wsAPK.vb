' Wraps a remote SOAP service as a client proxy with fourteen operations. Each operation offers a
' blocking function, two Async overloads and a Completed event. Blocking calls go through Invoke
' and return the first deserialized result. Async calls go through InvokeAsync, and a callback
' cached for that operation later turns the base class's completion data into a typed event
' argument and raises the event. The endpoint comes from application settings. Url and
' UseDefaultCredentials are shadowed so that default credentials the proxy switched on for a local
' endpoint are switched off again when it is pointed at another host.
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
    ''' The XmlInclude entries register GebrekBase and CVoertuigBase with the XmlSerializer that
    ''' this proxy uses for every operation, so those types are known when they appear in requests
    ''' or responses. The binding name ties all methods to the wsAPKSoap binding.
    ''' DebuggerStepThrough makes the debugger step over this class's code, and the designer
    ''' category opens the file in code view.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsAPKSoap", [Namespace]:="http://www.xmlMode.net/apk/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GebrekBase)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CVoertuigBase))>  _
    Public Class wsAPK
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one cached SendOrPostCallback like this one. It stays Nothing until
        ''' the first Async call of that operation creates it, and every later call of the same
        ''' operation reuses the same delegate.
        ''' </summary>
        Private VersturenV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpvragenV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpvragenRdwV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SteekproefGezienV2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The V3 callback fields mirror the V2 ones above. Each field is read and written only by
        ''' its own operation's two-argument Async overload.
        ''' </summary>
        Private VersturenV3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpvragenV3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpvragenRdwV3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SteekproefGezienV3OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' These last fields serve the operations that have no V2 or V3 variant. Each Async
        ''' overload refers to its own field by name, so a field, its handler and its event must be
        ''' renamed together.
        ''' </summary>
        Private OpvragenGebrekenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WijzigKmPincodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpvragenKiGegevensOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpvragenKmGegevensOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WijzigenKmGegevensOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpvragenKeuringsrapportOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials is under the caller's control. It is True when the
        ''' caller assigned the property, or when the constructor found a non-local endpoint. It is
        ''' False only when the constructor itself turned default credentials on for a local
        ''' endpoint. That is the one case the Url setter undoes.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so the base Url and credential properties exist
            ' before the shadowed Url setter below reads them.
            MyBase.New
            ' This assignment goes through the shadowed Url setter, not the base property. At this
            ' point the flag still holds its default False, so the setter's reset can fire only if
            ' the base Url already held a local address. The address is read from an application
            ' setting through My.MySettings.Default. To change the target, change that setting or
            ' assign Url after construction.
            Me.Url = Global.torvoDex.My.MySettings.Default.torvoDex_nl_vwe_acceptatie_xmlmode_easy_wsAPK
            ' A localhost endpoint with a port of 1024 or above gets default credentials
            ' automatically. For example, localhost on port 8080 takes this branch, while the same
            ' host on the default http port 80 takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' False marks the credentials as set by the proxy rather than by the caller. A
                ' later move of Url to a non-local address then clears them again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the flag becomes True. The Url setter then never changes
                ' UseDefaultCredentials for this instance, and the base property keeps whatever
                ' value it already had.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides the base Url. The credential handling therefore runs only
        ''' when the proxy is used through a reference typed as wsAPK; through a
        ''' SoapHttpClientProtocol reference the plain base property is used.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current address is local, the proxy itself
                ' turned default credentials on, and the new address is not local. For example,
                ' moving from localhost on port 8080 to a remote host clears the credentials.
                ' Moving between two local ports leaves them as they are, and so does any move
                ' after the caller has assigned UseDefaultCredentials.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the flag stays False. Going through
                    ' the shadowed setter would record the value as the caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check needs the old
                ' value still held in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment counts as the caller's choice, even one that repeats the current value.
        ''' It turns off the automatic reset in the Url setter for the rest of this instance's life.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once True, the flag is never set back to False by any code in this class; only
                ' the constructor ever writes False.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event VersturenV2Completed As VersturenV2CompletedEventHandler
        
        '''<remarks/>
        Public Event OpvragenV2Completed As OpvragenV2CompletedEventHandler
        
        '''<remarks/>
        Public Event OpvragenRdwV2Completed As OpvragenRdwV2CompletedEventHandler
        
        '''<remarks/>
        Public Event SteekproefGezienV2Completed As SteekproefGezienV2CompletedEventHandler
        
        '''<remarks/>
        Public Event VersturenV3Completed As VersturenV3CompletedEventHandler
        
        '''<remarks/>
        Public Event OpvragenV3Completed As OpvragenV3CompletedEventHandler
        
        '''<remarks/>
        Public Event OpvragenRdwV3Completed As OpvragenRdwV3CompletedEventHandler
        
        '''<remarks/>
        Public Event SteekproefGezienV3Completed As SteekproefGezienV3CompletedEventHandler
        
        '''<remarks/>
        Public Event OpvragenGebrekenCompleted As OpvragenGebrekenCompletedEventHandler
        
        '''<remarks/>
        Public Event WijzigKmPincodeCompleted As WijzigKmPincodeCompletedEventHandler
        
        '''<remarks/>
        Public Event OpvragenKiGegevensCompleted As OpvragenKiGegevensCompletedEventHandler
        
        '''<remarks/>
        Public Event OpvragenKmGegevensCompleted As OpvragenKmGegevensCompletedEventHandler
        
        '''<remarks/>
        Public Event WijzigenKmGegevensCompleted As WijzigenKmGegevensCompletedEventHandler
        
        '''<remarks/>
        Public Event OpvragenKeuringsrapportCompleted As OpvragenKeuringsrapportCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/apk/versturenNieuw", RequestElementName:="versturenNieuw", RequestNamespace:="http://www.xmlMode.net/apk/", ResponseElementName:="versturenNieuwResponse", ResponseNamespace:="http://www.xmlMode.net/apk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VersturenV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_versturen As cAPK_XMLInVersturenV2) As <System.Xml.Serialization.XmlElementAttribute("xml_out_versturen", IsNullable:=true)> cAPK_XMLOutVersturenV2
            ' Invoke looks up this method by the name string, so the string must match the method
            ' name exactly. The argument is serialized under the versturenNieuw request element
            ' named in the attribute, and the call blocks until the response has been read. A SOAP
            ' fault from the service surfaces here as a SoapException. Because the parameter is
            ' marked IsNullable, a Nothing argument is still sent, as a nil element.
            Dim results() As Object = Me.Invoke("VersturenV2", New Object() {xml_in_versturen})
            ' The wrapped response carries a single return part, so only results(0) is used. It is
            ' Nothing when the service sends a nil xml_out_versturen element, so callers must test
            ' the result before reading its members.
            Return CType(results(0),cAPK_XMLOutVersturenV2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VersturenV2Async(ByVal xml_in_versturen As cAPK_XMLInVersturenV2)
            ' Passes Nothing as the state object. When several calls of this operation may be
            ' outstanding at once, use the two-argument overload with a distinct state object, so
            ' that each completion can be matched to its request and cancelled on its own.
            Me.VersturenV2Async(xml_in_versturen, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VersturenV2Async(ByVal xml_in_versturen As cAPK_XMLInVersturenV2, ByVal userState As Object)
            ' The delegate pointing at OnVersturenV2OperationCompleted is built on the first
            ' asynchronous call and cached. The test is not locked, so two threads starting the
            ' first call together may each build one. Both delegates point at the same handler,
            ' and the last assignment stays.
            If (Me.VersturenV2OperationCompleted Is Nothing) Then
                Me.VersturenV2OperationCompleted = AddressOf Me.OnVersturenV2OperationCompleted
            End If
            ' InvokeAsync returns at once. When the exchange finishes, the base class posts the
            ' callback through the SynchronizationContext captured at this point. In a Windows
            ' Forms or WPF application, the Completed event is therefore raised on the thread that
            ' started the call.
            Me.InvokeAsync("VersturenV2", New Object() {xml_in_versturen}, Me.VersturenV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnVersturenV2OperationCompleted(ByVal arg As Object)
            ' VersturenV2CompletedEvent is the hidden delegate field that Visual Basic declares
            ' behind the VersturenV2Completed event. It is Nothing while no handler is attached,
            ' and in that case the result, including any error, is dropped without notice.
            If (Not (Me.VersturenV2CompletedEvent) Is Nothing) Then
                ' The parameter is typed Object to fit SendOrPostCallback. The base class passes
                ' an InvokeCompletedEventArgs here, which the direct CType relies on.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed unchanged to the typed event
                ' argument, with this proxy as the sender. A handler should check Error and
                ' Cancelled first, since a failed or cancelled call has no usable result.
                RaiseEvent VersturenV2Completed(Me, New VersturenV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/apk/opvragenNieuw", RequestElementName:="opvragenNieuw", RequestNamespace:="http://www.xmlMode.net/apk/", ResponseElementName:="opvragenNieuwResponse", ResponseNamespace:="http://www.xmlMode.net/apk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragen As cAPK_XMLInOpvragen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragen", IsNullable:=true)> cAPK_XMLOutOpvragenV2
            ' OpvragenV2 and OpvragenV3 take the same input type, cAPK_XMLInOpvragen. They are
            ' sent under different request elements, opvragenNieuw here and opvragenv3 below, and
            ' return different output classes. Choosing the method therefore selects the variant
            ' of the exchange.
            Dim results() As Object = Me.Invoke("OpvragenV2", New Object() {xml_in_opvragen})
            ' Both variants answer with an element named xml_out_opvragen. Only the declared
            ' return type of the method tells the serializer which class to build, and the cast
            ' follows that type.
            Return CType(results(0),cAPK_XMLOutOpvragenV2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OpvragenV2Async(ByVal xml_in_opvragen As cAPK_XMLInOpvragen)
            Me.OpvragenV2Async(xml_in_opvragen, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OpvragenV2Async(ByVal xml_in_opvragen As cAPK_XMLInOpvragen, ByVal userState As Object)
            ' Uses the same lazy caching as the other operations. This field belongs to OpvragenV2
            ' alone, so OpvragenV3 completions never reach this handler, even though the request
            ' type is shared.
            If (Me.OpvragenV2OperationCompleted Is Nothing) Then
                Me.OpvragenV2OperationCompleted = AddressOf Me.OnOpvragenV2OperationCompleted
            End If
            ' The first argument names the blocking OpvragenV2 method, whose attributes also
            ' supply the message layout for the asynchronous call.
            Me.InvokeAsync("OpvragenV2", New Object() {xml_in_opvragen}, Me.OpvragenV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnOpvragenV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.OpvragenV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpvragenV2Completed(Me, New OpvragenV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/apk/opvragenrdwNieuw", RequestElementName:="opvragenrdwNieuw", RequestNamespace:="http://www.xmlMode.net/apk/", ResponseElementName:="opvragenrdwNieuwResponse", ResponseNamespace:="http://www.xmlMode.net/apk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenRdwV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragen_rdw As cAPK_XMLInOpvragenRDW) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragen_rdw", IsNullable:=true)> cAPK_XMLOutOpvragenRDWV2
            ' Like every blocking call here, this holds the calling thread for the full round
            ' trip, bounded by the Timeout inherited from the base class. On a user interface
            ' thread, the Async overloads keep the interface responsive instead.
            Dim results() As Object = Me.Invoke("OpvragenRdwV2", New Object() {xml_in_opvragen_rdw})
            ' CType passes Nothing through unchanged. An empty or nil xml_out_opvragen_rdw element
            ' therefore reaches the caller as Nothing, not as an exception.
            Return CType(results(0),cAPK_XMLOutOpvragenRDWV2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OpvragenRdwV2Async(ByVal xml_in_opvragen_rdw As cAPK_XMLInOpvragenRDW)
            Me.OpvragenRdwV2Async(xml_in_opvragen_rdw, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OpvragenRdwV2Async(ByVal xml_in_opvragen_rdw As cAPK_XMLInOpvragenRDW, ByVal userState As Object)
            If (Me.OpvragenRdwV2OperationCompleted Is Nothing) Then
                Me.OpvragenRdwV2OperationCompleted = AddressOf Me.OnOpvragenRdwV2OperationCompleted
            End If
            ' The state object travels with the request and returns in the event's UserState. A
            ' single OpvragenRdwV2Completed handler can use it to route each result to the code
            ' that asked for it.
            Me.InvokeAsync("OpvragenRdwV2", New Object() {xml_in_opvragen_rdw}, Me.OpvragenRdwV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnOpvragenRdwV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.OpvragenRdwV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpvragenRdwV2Completed(Me, New OpvragenRdwV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/apk/steekproefgezienNieuw", RequestElementName:="steekproefgezienNieuw", RequestNamespace:="http://www.xmlMode.net/apk/", ResponseElementName:="steekproefgezienNieuwResponse", ResponseNamespace:="http://www.xmlMode.net/apk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SteekproefGezienV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_steekproef As cAPK_XMLInSteekproef) As <System.Xml.Serialization.XmlElementAttribute("xml_out_steekproef", IsNullable:=true)> cAPK_XMLOutSteekproefV2
            ' The parameter array holds one entry because the wrapped steekproefgezienNieuw
            ' element carries a single part, xml_in_steekproef. Entries must follow the method's
            ' parameter order.
            Dim results() As Object = Me.Invoke("SteekproefGezienV2", New Object() {xml_in_steekproef})
            Return CType(results(0),cAPK_XMLOutSteekproefV2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SteekproefGezienV2Async(ByVal xml_in_steekproef As cAPK_XMLInSteekproef)
            Me.SteekproefGezienV2Async(xml_in_steekproef, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SteekproefGezienV2Async(ByVal xml_in_steekproef As cAPK_XMLInSteekproef, ByVal userState As Object)
            If (Me.SteekproefGezienV2OperationCompleted Is Nothing) Then
                ' The handler is bound to this operation's own event. A SteekproefGezienV2Async
                ' call therefore never raises SteekproefGezienV3Completed, even though the V3
                ' method takes the same input type.
                Me.SteekproefGezienV2OperationCompleted = AddressOf Me.OnSteekproefGezienV2OperationCompleted
            End If
            Me.InvokeAsync("SteekproefGezienV2", New Object() {xml_in_steekproef}, Me.SteekproefGezienV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSteekproefGezienV2OperationCompleted(ByVal arg As Object)
            ' When nothing has subscribed, this check turns the callback into a no-op. Callers
            ' that use only the blocking SteekproefGezienV2 are unaffected by this path.
            If (Not (Me.SteekproefGezienV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SteekproefGezienV2Completed(Me, New SteekproefGezienV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/apk/versturenv3", RequestElementName:="versturenv3", RequestNamespace:="http://www.xmlMode.net/apk/", ResponseElementName:="versturenv3Response", ResponseNamespace:="http://www.xmlMode.net/apk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VersturenV3(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_versturen As cAPK_XMLInVersturenV3) As <System.Xml.Serialization.XmlElementAttribute("xml_out_versturen", IsNullable:=true)> cAPK_XMLOutVersturenV3
            ' VersturenV3 uses the same parameter and response element names as VersturenV2. It
            ' uses the V3 input and output classes and the versturenv3 request element, so the
            ' wrapping element, not the part name, separates the two variants on the wire.
            Dim results() As Object = Me.Invoke("VersturenV3", New Object() {xml_in_versturen})
            Return CType(results(0),cAPK_XMLOutVersturenV3)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VersturenV3Async(ByVal xml_in_versturen As cAPK_XMLInVersturenV3)
            ' Forwards to the two-argument overload with no state, so both overloads share one
            ' callback field and one event.
            Me.VersturenV3Async(xml_in_versturen, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VersturenV3Async(ByVal xml_in_versturen As cAPK_XMLInVersturenV3, ByVal userState As Object)
            If (Me.VersturenV3OperationCompleted Is Nothing) Then
                Me.VersturenV3OperationCompleted = AddressOf Me.OnVersturenV3OperationCompleted
            End If
            ' Like the other Async methods, this does not wait for the response. Anything that
            ' goes wrong in transit is reported through the Error of VersturenV3Completed, not
            ' thrown from this call.
            Me.InvokeAsync("VersturenV3", New Object() {xml_in_versturen}, Me.VersturenV3OperationCompleted, userState)
        End Sub
        
        Private Sub OnVersturenV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.VersturenV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the posting context, not on a pool thread, when a context was captured
                ' at the start of the call.
                RaiseEvent VersturenV3Completed(Me, New VersturenV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/apk/opvragenv3", RequestElementName:="opvragenv3", RequestNamespace:="http://www.xmlMode.net/apk/", ResponseElementName:="opvragenv3Response", ResponseNamespace:="http://www.xmlMode.net/apk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenV3(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragen As cAPK_XMLInOpvragen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragen", IsNullable:=true)> cAPK_XMLOutOpvragenV3
            ' Sent as the opvragenv3 element and answered by opvragenv3Response. The element
            ' inside the response is deserialized as cAPK_XMLOutOpvragenV3.
            Dim results() As Object = Me.Invoke("OpvragenV3", New Object() {xml_in_opvragen})
            Return CType(results(0),cAPK_XMLOutOpvragenV3)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OpvragenV3Async(ByVal xml_in_opvragen As cAPK_XMLInOpvragen)
            Me.OpvragenV3Async(xml_in_opvragen, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OpvragenV3Async(ByVal xml_in_opvragen As cAPK_XMLInOpvragen, ByVal userState As Object)
            If (Me.OpvragenV3OperationCompleted Is Nothing) Then
                Me.OpvragenV3OperationCompleted = AddressOf Me.OnOpvragenV3OperationCompleted
            End If
            ' Several OpvragenV3 calls can run at once through this method. Each completion raises
            ' OpvragenV3Completed separately, and they may arrive in a different order from the
            ' requests.
            Me.InvokeAsync("OpvragenV3", New Object() {xml_in_opvragen}, Me.OpvragenV3OperationCompleted, userState)
        End Sub
        
        Private Sub OnOpvragenV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.OpvragenV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpvragenV3Completed(Me, New OpvragenV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/apk/opvragenrdwv3", RequestElementName:="opvragenrdwv3", RequestNamespace:="http://www.xmlMode.net/apk/", ResponseElementName:="opvragenrdwv3Response", ResponseNamespace:="http://www.xmlMode.net/apk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenRdwV3(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragen_rdw As cAPK_XMLInOpvragenRDW) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragen_rdw", IsNullable:=true)> cAPK_XMLOutOpvragenRDWV3
            ' Sent as opvragenrdwv3 with the same input class as OpvragenRdwV2. Only the output
            ' class, cAPK_XMLOutOpvragenRDWV3, differs between the two.
            Dim results() As Object = Me.Invoke("OpvragenRdwV3", New Object() {xml_in_opvragen_rdw})
            Return CType(results(0),cAPK_XMLOutOpvragenRDWV3)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OpvragenRdwV3Async(ByVal xml_in_opvragen_rdw As cAPK_XMLInOpvragenRDW)
            Me.OpvragenRdwV3Async(xml_in_opvragen_rdw, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OpvragenRdwV3Async(ByVal xml_in_opvragen_rdw As cAPK_XMLInOpvragenRDW, ByVal userState As Object)
            If (Me.OpvragenRdwV3OperationCompleted Is Nothing) Then
                Me.OpvragenRdwV3OperationCompleted = AddressOf Me.OnOpvragenRdwV3OperationCompleted
            End If
            ' Reuses the delegate cached above, so repeated calls allocate only the parameter
            ' array and the base class's bookkeeping.
            Me.InvokeAsync("OpvragenRdwV3", New Object() {xml_in_opvragen_rdw}, Me.OpvragenRdwV3OperationCompleted, userState)
        End Sub
        
        Private Sub OnOpvragenRdwV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.OpvragenRdwV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed argument receives the raw Results array; reading its result is left to
                ' that class.
                RaiseEvent OpvragenRdwV3Completed(Me, New OpvragenRdwV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/apk/steekproefgezienv3", RequestElementName:="steekproefgezienv3", RequestNamespace:="http://www.xmlMode.net/apk/", ResponseElementName:="steekproefgezienv3Response", ResponseNamespace:="http://www.xmlMode.net/apk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SteekproefGezienV3(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_steekproef As cAPK_XMLInSteekproef) As <System.Xml.Serialization.XmlElementAttribute("xml_out_steekproef", IsNullable:=true)> cAPK_XMLOutSteekproefV3
            ' Sent as steekproefgezienv3. A nil xml_out_steekproef element in the response returns
            ' Nothing.
            Dim results() As Object = Me.Invoke("SteekproefGezienV3", New Object() {xml_in_steekproef})
            Return CType(results(0),cAPK_XMLOutSteekproefV3)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SteekproefGezienV3Async(ByVal xml_in_steekproef As cAPK_XMLInSteekproef)
            Me.SteekproefGezienV3Async(xml_in_steekproef, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SteekproefGezienV3Async(ByVal xml_in_steekproef As cAPK_XMLInSteekproef, ByVal userState As Object)
            If (Me.SteekproefGezienV3OperationCompleted Is Nothing) Then
                Me.SteekproefGezienV3OperationCompleted = AddressOf Me.OnSteekproefGezienV3OperationCompleted
            End If
            ' Pass a state object that is unique among pending calls if CancelAsync must be able
            ' to stop this particular request.
            Me.InvokeAsync("SteekproefGezienV3", New Object() {xml_in_steekproef}, Me.SteekproefGezienV3OperationCompleted, userState)
        End Sub
        
        Private Sub OnSteekproefGezienV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.SteekproefGezienV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SteekproefGezienV3Completed(Me, New SteekproefGezienV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/apk/opvragengebreken", RequestElementName:="opvragengebreken", RequestNamespace:="http://www.xmlMode.net/apk/", ResponseElementName:="opvragengebrekenResponse", ResponseNamespace:="http://www.xmlMode.net/apk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenGebreken(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragengebreken As cAPK_XMLInOpvragenGebreken) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragengebreken", IsNullable:=true)> cAPK_XMLOutOpvragenGebreken
            ' The request element is opvragengebreken. The response is read from
            ' xml_out_opvragengebreken inside opvragengebrekenResponse and returned as
            ' cAPK_XMLOutOpvragenGebreken.
            Dim results() As Object = Me.Invoke("OpvragenGebreken", New Object() {xml_in_opvragengebreken})
            Return CType(results(0),cAPK_XMLOutOpvragenGebreken)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OpvragenGebrekenAsync(ByVal xml_in_opvragengebreken As cAPK_XMLInOpvragenGebreken)
            Me.OpvragenGebrekenAsync(xml_in_opvragengebreken, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OpvragenGebrekenAsync(ByVal xml_in_opvragengebreken As cAPK_XMLInOpvragenGebreken, ByVal userState As Object)
            If (Me.OpvragenGebrekenOperationCompleted Is Nothing) Then
                Me.OpvragenGebrekenOperationCompleted = AddressOf Me.OnOpvragenGebrekenOperationCompleted
            End If
            ' The name string must match the blocking OpvragenGebreken method, or the base class
            ' cannot find the message layout for the call.
            Me.InvokeAsync("OpvragenGebreken", New Object() {xml_in_opvragengebreken}, Me.OpvragenGebrekenOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpvragenGebrekenOperationCompleted(ByVal arg As Object)
            If (Not (Me.OpvragenGebrekenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpvragenGebrekenCompleted(Me, New OpvragenGebrekenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/apk/wijzigkmpincode", RequestElementName:="wijzigkmpincode", RequestNamespace:="http://www.xmlMode.net/apk/", ResponseElementName:="wijzigkmpincodeResponse", ResponseNamespace:="http://www.xmlMode.net/apk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WijzigKmPincode(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_wijzigkmpincode As cAPK_XMLInWijzigKmPincode) As <System.Xml.Serialization.XmlElementAttribute("xml_out_wijzigkmpincode", IsNullable:=true)> cAPK_XMLOutWijzigKmPincode
            ' Sent as wijzigkmpincode. A SOAP fault raised by the service is thrown to the caller
            ' here, and a nil response element is returned as Nothing.
            Dim results() As Object = Me.Invoke("WijzigKmPincode", New Object() {xml_in_wijzigkmpincode})
            Return CType(results(0),cAPK_XMLOutWijzigKmPincode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WijzigKmPincodeAsync(ByVal xml_in_wijzigkmpincode As cAPK_XMLInWijzigKmPincode)
            Me.WijzigKmPincodeAsync(xml_in_wijzigkmpincode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WijzigKmPincodeAsync(ByVal xml_in_wijzigkmpincode As cAPK_XMLInWijzigKmPincode, ByVal userState As Object)
            If (Me.WijzigKmPincodeOperationCompleted Is Nothing) Then
                Me.WijzigKmPincodeOperationCompleted = AddressOf Me.OnWijzigKmPincodeOperationCompleted
            End If
            ' Any error, including a fault, is delivered through WijzigKmPincodeCompleted and
            ' never thrown from this method.
            Me.InvokeAsync("WijzigKmPincode", New Object() {xml_in_wijzigkmpincode}, Me.WijzigKmPincodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnWijzigKmPincodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.WijzigKmPincodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WijzigKmPincodeCompleted(Me, New WijzigKmPincodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/apk/opvragenkigegevens", RequestElementName:="opvragenkigegevens", RequestNamespace:="http://www.xmlMode.net/apk/", ResponseElementName:="opvragenkigegevensResponse", ResponseNamespace:="http://www.xmlMode.net/apk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenKiGegevens(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragenkigegevens As cAPK_XMLInOpvragenKiGegevens) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragenkigegevens", IsNullable:=true)> cAPK_XMLOutOpvragenKiGegevens
            ' Sent as opvragenkigegevens, with xml_out_opvragenkigegevens as the single result
            ' part.
            Dim results() As Object = Me.Invoke("OpvragenKiGegevens", New Object() {xml_in_opvragenkigegevens})
            Return CType(results(0),cAPK_XMLOutOpvragenKiGegevens)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OpvragenKiGegevensAsync(ByVal xml_in_opvragenkigegevens As cAPK_XMLInOpvragenKiGegevens)
            Me.OpvragenKiGegevensAsync(xml_in_opvragenkigegevens, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OpvragenKiGegevensAsync(ByVal xml_in_opvragenkigegevens As cAPK_XMLInOpvragenKiGegevens, ByVal userState As Object)
            If (Me.OpvragenKiGegevensOperationCompleted Is Nothing) Then
                Me.OpvragenKiGegevensOperationCompleted = AddressOf Me.OnOpvragenKiGegevensOperationCompleted
            End If
            ' Shares no state with other operations except the base class's connection settings,
            ' Url and credentials. Changing those while a call is pending does not redirect that
            ' call.
            Me.InvokeAsync("OpvragenKiGegevens", New Object() {xml_in_opvragenkigegevens}, Me.OpvragenKiGegevensOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpvragenKiGegevensOperationCompleted(ByVal arg As Object)
            If (Not (Me.OpvragenKiGegevensCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpvragenKiGegevensCompleted(Me, New OpvragenKiGegevensCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/apk/opvragenkmgegevens", RequestElementName:="opvragenkmgegevens", RequestNamespace:="http://www.xmlMode.net/apk/", ResponseElementName:="opvragenkmgegevensResponse", ResponseNamespace:="http://www.xmlMode.net/apk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenKmGegevens(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragenkmgegevens As cAPK_XMLInOpvragenKmGegevens) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragenkmgegevens", IsNullable:=true)> cAPK_XMLOutOpvragenKmGegevens
            ' Sent as opvragenkmgegevens. The result is deserialized as
            ' cAPK_XMLOutOpvragenKmGegevens.
            Dim results() As Object = Me.Invoke("OpvragenKmGegevens", New Object() {xml_in_opvragenkmgegevens})
            Return CType(results(0),cAPK_XMLOutOpvragenKmGegevens)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OpvragenKmGegevensAsync(ByVal xml_in_opvragenkmgegevens As cAPK_XMLInOpvragenKmGegevens)
            Me.OpvragenKmGegevensAsync(xml_in_opvragenkmgegevens, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OpvragenKmGegevensAsync(ByVal xml_in_opvragenkmgegevens As cAPK_XMLInOpvragenKmGegevens, ByVal userState As Object)
            If (Me.OpvragenKmGegevensOperationCompleted Is Nothing) Then
                Me.OpvragenKmGegevensOperationCompleted = AddressOf Me.OnOpvragenKmGegevensOperationCompleted
            End If
            Me.InvokeAsync("OpvragenKmGegevens", New Object() {xml_in_opvragenkmgegevens}, Me.OpvragenKmGegevensOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpvragenKmGegevensOperationCompleted(ByVal arg As Object)
            ' As with every operation, a result that arrives while no handler is attached is lost.
            ' Subscribe to OpvragenKmGegevensCompleted before calling OpvragenKmGegevensAsync.
            If (Not (Me.OpvragenKmGegevensCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpvragenKmGegevensCompleted(Me, New OpvragenKmGegevensCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/apk/wijzigenkmgegevens", RequestElementName:="wijzigenkmgegevens", RequestNamespace:="http://www.xmlMode.net/apk/", ResponseElementName:="wijzigenkmgegevensResponse", ResponseNamespace:="http://www.xmlMode.net/apk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WijzigenKmGegevens(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_wijzigenkmgegevens As cAPK_XMLInWijzigenKmGegevens) As <System.Xml.Serialization.XmlElementAttribute("xml_out_wijzigenkmgegevens", IsNullable:=true)> cAPK_XMLOutWijzigenKmGegevens
            ' Sent as wijzigenkmgegevens. Note that this name differs from wijzigkmpincode above,
            ' and each string must match its own method exactly.
            Dim results() As Object = Me.Invoke("WijzigenKmGegevens", New Object() {xml_in_wijzigenkmgegevens})
            Return CType(results(0),cAPK_XMLOutWijzigenKmGegevens)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WijzigenKmGegevensAsync(ByVal xml_in_wijzigenkmgegevens As cAPK_XMLInWijzigenKmGegevens)
            Me.WijzigenKmGegevensAsync(xml_in_wijzigenkmgegevens, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WijzigenKmGegevensAsync(ByVal xml_in_wijzigenkmgegevens As cAPK_XMLInWijzigenKmGegevens, ByVal userState As Object)
            If (Me.WijzigenKmGegevensOperationCompleted Is Nothing) Then
                Me.WijzigenKmGegevensOperationCompleted = AddressOf Me.OnWijzigenKmGegevensOperationCompleted
            End If
            ' The call starts immediately. The matching WijzigenKmGegevensCompleted event is the
            ' only place its outcome becomes visible.
            Me.InvokeAsync("WijzigenKmGegevens", New Object() {xml_in_wijzigenkmgegevens}, Me.WijzigenKmGegevensOperationCompleted, userState)
        End Sub
        
        Private Sub OnWijzigenKmGegevensOperationCompleted(ByVal arg As Object)
            If (Not (Me.WijzigenKmGegevensCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WijzigenKmGegevensCompleted(Me, New WijzigenKmGegevensCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/apk/opvragenkeuringsrapport", RequestElementName:="opvragenkeuringsrapport", RequestNamespace:="http://www.xmlMode.net/apk/", ResponseElementName:="opvragenkeuringsrapportResponse", ResponseNamespace:="http://www.xmlMode.net/apk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenKeuringsrapport(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragenkeuringsrapport As cAPK_XMLInOpvragenKeuringsrapport) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragenkeuringsrapport", IsNullable:=true)> cAPK_XMLOutOpvragenKeuringsrapport
            ' Sent as opvragenkeuringsrapport. The response part xml_out_opvragenkeuringsrapport
            ' is returned as cAPK_XMLOutOpvragenKeuringsrapport, or as Nothing when it is nil.
            Dim results() As Object = Me.Invoke("OpvragenKeuringsrapport", New Object() {xml_in_opvragenkeuringsrapport})
            Return CType(results(0),cAPK_XMLOutOpvragenKeuringsrapport)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OpvragenKeuringsrapportAsync(ByVal xml_in_opvragenkeuringsrapport As cAPK_XMLInOpvragenKeuringsrapport)
            Me.OpvragenKeuringsrapportAsync(xml_in_opvragenkeuringsrapport, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OpvragenKeuringsrapportAsync(ByVal xml_in_opvragenkeuringsrapport As cAPK_XMLInOpvragenKeuringsrapport, ByVal userState As Object)
            If (Me.OpvragenKeuringsrapportOperationCompleted Is Nothing) Then
                Me.OpvragenKeuringsrapportOperationCompleted = AddressOf Me.OnOpvragenKeuringsrapportOperationCompleted
            End If
            ' As in every two-argument overload, the callback field is filled before InvokeAsync
            ' reads it, so the base class never receives a Nothing callback.
            Me.InvokeAsync("OpvragenKeuringsrapport", New Object() {xml_in_opvragenkeuringsrapport}, Me.OpvragenKeuringsrapportOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpvragenKeuringsrapportOperationCompleted(ByVal arg As Object)
            If (Not (Me.OpvragenKeuringsrapportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This last handler follows the same pattern as the others. A new operation added
                ' to this class needs the same set: a callback field, an event, a blocking method,
                ' two Async overloads and a handler of this shape.
                RaiseEvent OpvragenKeuringsrapportCompleted(Me, New OpvragenKeuringsrapportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Only forwards to the base method. The pending asynchronous call started with this
            ' same state object is aborted, and its Completed event reports Cancelled as True.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as a local server. Only an absolute address with host
        ''' localhost and a port of 1024 or higher qualifies.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returns False for Nothing, or for a string that is the String.Empty instance itself,
            ' since Is compares references. Either way the Uri is never built, so an unset Url
            ' never counts as local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed address. Such a value
            ' makes this check throw, and with it the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Example: a localhost address on port 8080 has Port 8080 and Host localhost, so
                ' it returns True.
                Return true
            End If
            ' Every other host, and localhost on a port below 1024, ends here.
            Return false
        End Function
    End Class
    
End Namespace
