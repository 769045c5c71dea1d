Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.vwe.diensten.orb
    
    ''' <summary>
    ''' Proxy for the wsORB SOAP binding. The XmlInclude entries register the base request and
    ''' response types so XmlSerializer can handle their derived types when they appear as xsi:type
    ''' in a message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsORBSoap", [Namespace]:="http://www.xmlMode.net/orb/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cORB_XMLOutBaseV2)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cORB_XMLOutBase)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cORB_XMLInBase))>  _
    Public Class wsORB
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion callback for VersturenAsync. It stays Nothing until the first
        ''' asynchronous call, which stores a delegate to OnVersturenOperationCompleted here so
        ''' later calls reuse the same instance instead of building a new one.
        ''' </summary>
        Private VersturenOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for OpvragenAsync. It is filled lazily on the first call, like the
        ''' other OperationCompleted fields, and points at OnOpvragenOperationCompleted.
        ''' </summary>
        Private OpvragenOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for VersturenV2Async. It is kept apart from the Versturen one so the two
        ''' operations raise their own events with their own result types.
        ''' </summary>
        Private VersturenV2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for OpvragenV2Async. OpvragenAsync shares its input type but not this
        ''' callback, so each operation's completion is still routed to its own event.
        ''' </summary>
        Private OpvragenV2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for VersturenRuwAsync. It is set on the first call and pointed at
        ''' OnVersturenRuwOperationCompleted.
        ''' </summary>
        Private VersturenRuwOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for OpvragenRuwAsync. It is filled the same lazy way as the other
        ''' callback fields.
        ''' </summary>
        Private OpvragenRuwOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for OpvragenVrijwaringsbewijsAsync. It routes completion to
        ''' OnOpvragenVrijwaringsbewijsOperationCompleted.
        ''' </summary>
        Private OpvragenVrijwaringsbewijsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for OpvragenVrijwaringsbewijsRuwAsync. It is the last of the eight
        ''' lazily filled completion delegates, one per operation.
        ''' </summary>
        Private OpvragenVrijwaringsbewijsRuwOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the URL is a local address (localhost on a port of 1024 or more) and no
        ''' caller has set UseDefaultCredentials. The Url setter uses it to decide whether to turn
        ''' default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The steps run in a fixed order: set the URL, test whether it is local, then settle the
        ''' credential flag. The flag must be decided after the URL is known, because the Url setter
        ''' reads it on every later change of address.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter. MyBase.Url is still Nothing
            ' here, so IsLocalFileSystemWebService returns False and credentials are left alone.
            Me.Url = Global.torvoDex.My.MySettings.Default.torvoDex_nl_vwe_acceptatie_xmlmode_easy_wsORB
            ' The test runs on the URL just stored. If the settings value is on localhost with a
            ' port of 1024 or more (8080, for example), the first branch runs. A value on another
            ' host, or on localhost with port 80, takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting the shadowed property also sets the flag to True, so the next line must
                ' follow it. Otherwise a later move to a remote URL would keep the Windows
                ' credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting URL marks credentials as explicitly chosen, so later URL
                ' changes never clear UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides: code holding a SoapHttpClientProtocol reference reaches the base
        ''' Url and skips the credential handling below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads the base value directly, so the getter adds no logic. All the credential
                ' handling sits in the setter.
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. Example: the old address is localhost on port
                ' 5000, the flag is False, and the new address is on another host. In that case
                ' default credentials are switched off before the move. If the new address is also
                ' local, or a caller has set UseDefaultCredentials, nothing changes. An old
                ' address of Nothing never passes the first test.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the explicit flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base is updated after the check because the check must read the old address.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even to the current value, marks the choice as explicit, and the Url
        ''' setter will then leave it unchanged.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reports the base setting as it stands, whether the constructor, the Url setter
                ' or a caller last changed it.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value is written to the base first, so the flag only records a choice that
                ' has already taken effect.
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter's first condition can no longer pass the flag check,
                ' so this instance keeps whatever credential choice was made here.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only from OnVersturenOperationCompleted, after a VersturenAsync call finishes.
        ''' Handlers attached after a call has started still receive it, because the check for a
        ''' handler happens at completion time.
        ''' </summary>
        Public Event VersturenCompleted As VersturenCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnOpvragenOperationCompleted when an OpvragenAsync call finishes, fails or
        ''' is cancelled.
        ''' </summary>
        Public Event OpvragenCompleted As OpvragenCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnVersturenV2OperationCompleted. Its arguments type is separate from the
        ''' Versturen one because the result type differs.
        ''' </summary>
        Public Event VersturenV2Completed As VersturenV2CompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnOpvragenV2OperationCompleted, even though OpvragenAsync takes the same
        ''' input type.
        ''' </summary>
        Public Event OpvragenV2Completed As OpvragenV2CompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnVersturenRuwOperationCompleted. The result carried is the plain response
        ''' string.
        ''' </summary>
        Public Event VersturenRuwCompleted As VersturenRuwCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnOpvragenRuwOperationCompleted when OpvragenRuwAsync completes.
        ''' </summary>
        Public Event OpvragenRuwCompleted As OpvragenRuwCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnOpvragenVrijwaringsbewijsOperationCompleted for the typed asynchronous
        ''' query.
        ''' </summary>
        Public Event OpvragenVrijwaringsbewijsCompleted As OpvragenVrijwaringsbewijsCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnOpvragenVrijwaringsbewijsRuwOperationCompleted for the string-based
        ''' asynchronous query.
        ''' </summary>
        Public Event OpvragenVrijwaringsbewijsRuwCompleted As OpvragenVrijwaringsbewijsRuwCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal, wrapped: the argument is written as an xml_in_versturen child inside a
        ''' versturen element, and the result is read from the xml_out_versturen child of
        ''' versturenResponse. IsNullable on both means Nothing travels as an xsi:nil element rather
        ''' than being left out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/orb/versturen", RequestElementName:="versturen", RequestNamespace:="http://www.xmlMode.net/orb/", ResponseElementName:="versturenResponse", ResponseNamespace:="http://www.xmlMode.net/orb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Versturen(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_versturen As cORB_XMLInVersturen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_versturen", IsNullable:=true)> cORB_XMLOutVersturen
            ' The operation name passed to Invoke must match this method's name, because the SOAP
            ' metadata is looked up from it. The first result is the return value. It is Nothing
            ' when the response element is absent or xsi:nil.
            Dim results() As Object = Me.Invoke("Versturen", New Object() {xml_in_versturen})
            ' Invoke returns one slot per return value and out parameter. This operation has only
            ' a return value, so slot 0 holds it. A SOAP fault is raised by Invoke as an exception
            ' before this line is reached.
            Return CType(results(0),cORB_XMLOutVersturen)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. A call started this way cannot be told apart from others by
        ''' userState in the completion event or in CancelAsync.
        ''' </summary>
        Public Overloads Sub VersturenAsync(ByVal xml_in_versturen As cORB_XMLInVersturen)
            Me.VersturenAsync(xml_in_versturen, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState object comes back unchanged in the completed event's arguments and is the
        ''' key that CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub VersturenAsync(ByVal xml_in_versturen As cORB_XMLInVersturen, ByVal userState As Object)
            ' The delegate is created on first use and then reused for every later call.
            If (Me.VersturenOperationCompleted Is Nothing) Then
                Me.VersturenOperationCompleted = AddressOf Me.OnVersturenOperationCompleted
            End If
            ' Returns straight away. The request runs in the background, and the cached delegate
            ' is invoked when it ends, with an InvokeCompletedEventArgs as its argument.
            Me.InvokeAsync("Versturen", New Object() {xml_in_versturen}, Me.VersturenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs that InvokeAsync produced and turns it into the
        ''' typed arguments for VersturenCompleted.
        ''' </summary>
        Private Sub OnVersturenOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result, including any error, is dropped without
            ' notice.
            If (Not (Me.VersturenCompletedEvent) Is Nothing) Then
                ' Results, Error and Cancelled are passed on unchanged. Handlers must check Error
                ' and Cancelled before they read the result.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is handed on as it is. Turning slot 0 into
                ' cORB_XMLOutVersturen is left to VersturenCompletedEventArgs.
                RaiseEvent VersturenCompleted(Me, New VersturenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal layout as Versturen. The argument goes in an opvragen element and
        ''' the result is read from xml_out_opvragen inside opvragenResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/orb/opvragen", RequestElementName:="opvragen", RequestNamespace:="http://www.xmlMode.net/orb/", ResponseElementName:="opvragenResponse", ResponseNamespace:="http://www.xmlMode.net/orb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Opvragen(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragen As cORB_XMLInOpvragen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragen", IsNullable:=true)> cORB_XMLOutOpvragen
            ' The operation name string must match the method name, or Invoke cannot find the SOAP
            ' metadata in the attribute above.
            Dim results() As Object = Me.Invoke("Opvragen", New Object() {xml_in_opvragen})
            ' Slot 0 is the only return value. It is Nothing when the response carries
            ' xml_out_opvragen as nil.
            Return CType(results(0),cORB_XMLOutOpvragen)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState, as the other single-argument Async overloads do.
        ''' </summary>
        Public Overloads Sub OpvragenAsync(ByVal xml_in_opvragen As cORB_XMLInOpvragen)
            Me.OpvragenAsync(xml_in_opvragen, Nothing)
        End Sub
        
        ''' <summary>
        ''' Fills the cached delegate on first use, then starts the background call keyed by
        ''' userState.
        ''' </summary>
        Public Overloads Sub OpvragenAsync(ByVal xml_in_opvragen As cORB_XMLInOpvragen, ByVal userState As Object)
            If (Me.OpvragenOperationCompleted Is Nothing) Then
                Me.OpvragenOperationCompleted = AddressOf Me.OnOpvragenOperationCompleted
            End If
            ' The name given to InvokeAsync selects the Opvragen attribute metadata, the same
            ' lookup the synchronous method relies on.
            Me.InvokeAsync("Opvragen", New Object() {xml_in_opvragen}, Me.OpvragenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' With no OpvragenCompleted handler attached, the finished call's result or error is
        ''' dropped.
        ''' </summary>
        Private Sub OnOpvragenOperationCompleted(ByVal arg As Object)
            ' Reads the compiler-generated backing delegate of the event. It is Nothing while no
            ' handler is attached.
            If (Not (Me.OpvragenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through, so handlers must check them before they
                ' read the result.
                RaiseEvent OpvragenCompleted(Me, New OpvragenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same response element name as the first version, xml_out_versturen, but a different SOAP
        ''' action and result type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/orb/versturenv2", RequestElementName:="versturenv2", RequestNamespace:="http://www.xmlMode.net/orb/", ResponseElementName:="versturenv2Response", ResponseNamespace:="http://www.xmlMode.net/orb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VersturenV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_versturen As cORB_XMLInVersturenV2) As <System.Xml.Serialization.XmlElementAttribute("xml_out_versturen", IsNullable:=true)> cORB_XMLOutVersturenV2
            ' The operation name VersturenV2 selects the versturenv2 action. Sending a V1 request
            ' object here is ruled out by the parameter type, cORB_XMLInVersturenV2.
            Dim results() As Object = Me.Invoke("VersturenV2", New Object() {xml_in_versturen})
            ' The response is read as cORB_XMLOutVersturenV2. That type is one of the XmlInclude
            ' types on cORB_XMLOutBaseV2.
            Return CType(results(0),cORB_XMLOutVersturenV2)
        End Function
        
        ''' <summary>
        ''' Forwards to the two-argument overload with a Nothing userState.
        ''' </summary>
        Public Overloads Sub VersturenV2Async(ByVal xml_in_versturen As cORB_XMLInVersturenV2)
            Me.VersturenV2Async(xml_in_versturen, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback setup as the other Async methods, but with the V2 field and handler.
        ''' </summary>
        Public Overloads Sub VersturenV2Async(ByVal xml_in_versturen As cORB_XMLInVersturenV2, ByVal userState As Object)
            If (Me.VersturenV2OperationCompleted Is Nothing) Then
                Me.VersturenV2OperationCompleted = AddressOf Me.OnVersturenV2OperationCompleted
            End If
            ' The name string VersturenV2 must match the synchronous method, because the SOAP
            ' metadata is looked up from it.
            Me.InvokeAsync("VersturenV2", New Object() {xml_in_versturen}, Me.VersturenV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the framework completion arguments into VersturenV2CompletedEventArgs, but only
        ''' when a handler is attached.
        ''' </summary>
        Private Sub OnVersturenV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.VersturenV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on without change.
                RaiseEvent VersturenV2Completed(Me, New VersturenV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same input type as Opvragen. Only the action and the result type,
        ''' cORB_XMLOutOpvragenV2, differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/orb/opvragenv2", RequestElementName:="opvragenv2", RequestNamespace:="http://www.xmlMode.net/orb/", ResponseElementName:="opvragenv2Response", ResponseNamespace:="http://www.xmlMode.net/orb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragen As cORB_XMLInOpvragen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragen", IsNullable:=true)> cORB_XMLOutOpvragenV2
            ' The opvragenv2 action is sent with the same xml_in_opvragen element Opvragen uses.
            ' The response element is also named xml_out_opvragen, but it is read as the V2 type.
            Dim results() As Object = Me.Invoke("OpvragenV2", New Object() {xml_in_opvragen})
            ' Slot 0 is cast to cORB_XMLOutOpvragenV2. A nil response element gives Nothing.
            Return CType(results(0),cORB_XMLOutOpvragenV2)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub OpvragenV2Async(ByVal xml_in_opvragen As cORB_XMLInOpvragen)
            Me.OpvragenV2Async(xml_in_opvragen, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the OnOpvragenV2OperationCompleted delegate on first use, then starts the call.
        ''' </summary>
        Public Overloads Sub OpvragenV2Async(ByVal xml_in_opvragen As cORB_XMLInOpvragen, ByVal userState As Object)
            If (Me.OpvragenV2OperationCompleted Is Nothing) Then
                Me.OpvragenV2OperationCompleted = AddressOf Me.OnOpvragenV2OperationCompleted
            End If
            ' The operation name string picks the opvragenv2 metadata.
            Me.InvokeAsync("OpvragenV2", New Object() {xml_in_opvragen}, Me.OpvragenV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises OpvragenV2Completed only when a handler is attached.
        ''' </summary>
        Private Sub OnOpvragenV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.OpvragenV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is wrapped unchanged in OpvragenV2CompletedEventArgs.
                RaiseEvent OpvragenV2Completed(Me, New OpvragenV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The raw operations send and receive XML as a plain string. XmlSerializer escapes it as
        ''' element text, so the caller builds and parses the payload itself.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/orb/versturen_ruw", RequestElementName:="versturen_ruw", RequestNamespace:="http://www.xmlMode.net/orb/", ResponseElementName:="versturen_ruwResponse", ResponseNamespace:="http://www.xmlMode.net/orb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VersturenRuw(ByVal xml_in_ruw As String) As <System.Xml.Serialization.XmlElementAttribute("versturen_ruwResult")> String
            ' The string is sent as the text of an xml_in_ruw element. That parameter has no
            ' IsNullable setting, so XmlSerializer leaves the element out when the string is
            ' Nothing.
            Dim results() As Object = Me.Invoke("VersturenRuw", New Object() {xml_in_ruw})
            ' The response text comes from versturen_ruwResult as a single string, so slot 0 is
            ' cast straight to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub VersturenRuwAsync(ByVal xml_in_ruw As String)
            Me.VersturenRuwAsync(xml_in_ruw, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazy setup of the VersturenRuw completion callback, then a background call.
        ''' </summary>
        Public Overloads Sub VersturenRuwAsync(ByVal xml_in_ruw As String, ByVal userState As Object)
            If (Me.VersturenRuwOperationCompleted Is Nothing) Then
                Me.VersturenRuwOperationCompleted = AddressOf Me.OnVersturenRuwOperationCompleted
            End If
            ' The operation name string selects the versturen_ruw action metadata.
            Me.InvokeAsync("VersturenRuw", New Object() {xml_in_ruw}, Me.VersturenRuwOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises VersturenRuwCompleted when a handler is attached. Otherwise the outcome is
        ''' dropped.
        ''' </summary>
        Private Sub OnVersturenRuwOperationCompleted(ByVal arg As Object)
            If (Not (Me.VersturenRuwCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result stays in the Results array. VersturenRuwCompletedEventArgs does the
                ' reading.
                RaiseEvent VersturenRuwCompleted(Me, New VersturenRuwCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/orb/opvragen_ruw", RequestElementName:="opvragen_ruw", RequestNamespace:="http://www.xmlMode.net/orb/", ResponseElementName:="opvragen_ruwResponse", ResponseNamespace:="http://www.xmlMode.net/orb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenRuw(ByVal xml_in_ruw As String) As <System.Xml.Serialization.XmlElementAttribute("opvragen_ruwResult")> String
            ' Same string-in, string-out pattern as VersturenRuw, under the opvragen_ruw action.
            Dim results() As Object = Me.Invoke("OpvragenRuw", New Object() {xml_in_ruw})
            ' The result is read from opvragen_ruwResult and returned as the response text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub OpvragenRuwAsync(ByVal xml_in_ruw As String)
            Me.OpvragenRuwAsync(xml_in_ruw, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion callback on first use, then starts the background call.
        ''' </summary>
        Public Overloads Sub OpvragenRuwAsync(ByVal xml_in_ruw As String, ByVal userState As Object)
            If (Me.OpvragenRuwOperationCompleted Is Nothing) Then
                Me.OpvragenRuwOperationCompleted = AddressOf Me.OnOpvragenRuwOperationCompleted
            End If
            ' The operation name string must stay OpvragenRuw to match the synchronous method's
            ' metadata.
            Me.InvokeAsync("OpvragenRuw", New Object() {xml_in_ruw}, Me.OpvragenRuwOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion arguments only when OpvragenRuwCompleted has a handler.
        ''' </summary>
        Private Sub OnOpvragenRuwOperationCompleted(ByVal arg As Object)
            If (Not (Me.OpvragenRuwCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are carried through for handlers to check first.
                RaiseEvent OpvragenRuwCompleted(Me, New OpvragenRuwCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The typed form of the proof of indemnity query. OpvragenVrijwaringsbewijsRuw is the same
        ''' call using strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/orb/opvragenvrijwaringsbewijs", RequestElementName:="opvragenvrijwaringsbewijs", RequestNamespace:="http://www.xmlMode.net/orb/", ResponseElementName:="opvragenvrijwaringsbewijsResponse", ResponseNamespace:="http://www.xmlMode.net/orb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenVrijwaringsbewijs(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragenvrijwaringsbewijs As cORB_XMLInOpvragenVrijwaringsbewijs) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragenvrijwaringsbewijs", IsNullable:=true)> cORB_XMLOutOpvragenVrijwaringsbewijs
            ' The request goes out as xml_in_opvragenvrijwaringsbewijs inside
            ' opvragenvrijwaringsbewijs. Nothing is sent as xsi:nil.
            Dim results() As Object = Me.Invoke("OpvragenVrijwaringsbewijs", New Object() {xml_in_opvragenvrijwaringsbewijs})
            ' The result is read from xml_out_opvragenvrijwaringsbewijs. It is Nothing when that
            ' element is nil.
            Return CType(results(0),cORB_XMLOutOpvragenVrijwaringsbewijs)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub OpvragenVrijwaringsbewijsAsync(ByVal xml_in_opvragenvrijwaringsbewijs As cORB_XMLInOpvragenVrijwaringsbewijs)
            Me.OpvragenVrijwaringsbewijsAsync(xml_in_opvragenvrijwaringsbewijs, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as the other Async methods.
        ''' </summary>
        Public Overloads Sub OpvragenVrijwaringsbewijsAsync(ByVal xml_in_opvragenvrijwaringsbewijs As cORB_XMLInOpvragenVrijwaringsbewijs, ByVal userState As Object)
            If (Me.OpvragenVrijwaringsbewijsOperationCompleted Is Nothing) Then
                Me.OpvragenVrijwaringsbewijsOperationCompleted = AddressOf Me.OnOpvragenVrijwaringsbewijsOperationCompleted
            End If
            ' The operation name string selects the opvragenvrijwaringsbewijs metadata.
            Me.InvokeAsync("OpvragenVrijwaringsbewijs", New Object() {xml_in_opvragenvrijwaringsbewijs}, Me.OpvragenVrijwaringsbewijsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the typed completion event only when a handler is attached.
        ''' </summary>
        Private Sub OnOpvragenVrijwaringsbewijsOperationCompleted(ByVal arg As Object)
            If (Not (Me.OpvragenVrijwaringsbewijsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is handed to OpvragenVrijwaringsbewijsCompletedEventArgs
                ' unchanged.
                RaiseEvent OpvragenVrijwaringsbewijsCompleted(Me, New OpvragenVrijwaringsbewijsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/orb/opvragenvrijwaringsbewijs_ruw", RequestElementName:="opvragenvrijwaringsbewijs_ruw", RequestNamespace:="http://www.xmlMode.net/orb/", ResponseElementName:="opvragenvrijwaringsbewijs_ruwResponse", ResponseNamespace:="http://www.xmlMode.net/orb/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenVrijwaringsbewijsRuw(ByVal xml_in_ruw As String) As <System.Xml.Serialization.XmlElementAttribute("opvragenvrijwaringsbewijs_ruwResult")> String
            ' The string goes out as xml_in_ruw and comes back from
            ' opvragenvrijwaringsbewijs_ruwResult. The caller builds the request and parses the
            ' reply.
            Dim results() As Object = Me.Invoke("OpvragenVrijwaringsbewijsRuw", New Object() {xml_in_ruw})
            ' Slot 0 holds the response text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub OpvragenVrijwaringsbewijsRuwAsync(ByVal xml_in_ruw As String)
            Me.OpvragenVrijwaringsbewijsRuwAsync(xml_in_ruw, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the callback on first use, then starts the background string query.
        ''' </summary>
        Public Overloads Sub OpvragenVrijwaringsbewijsRuwAsync(ByVal xml_in_ruw As String, ByVal userState As Object)
            If (Me.OpvragenVrijwaringsbewijsRuwOperationCompleted Is Nothing) Then
                Me.OpvragenVrijwaringsbewijsRuwOperationCompleted = AddressOf Me.OnOpvragenVrijwaringsbewijsRuwOperationCompleted
            End If
            ' The operation name string must match OpvragenVrijwaringsbewijsRuw for the metadata
            ' lookup.
            Me.InvokeAsync("OpvragenVrijwaringsbewijsRuw", New Object() {xml_in_ruw}, Me.OpvragenVrijwaringsbewijsRuwOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion arguments only when a handler is attached.
        ''' </summary>
        Private Sub OnOpvragenVrijwaringsbewijsRuwOperationCompleted(ByVal arg As Object)
            If (Not (Me.OpvragenVrijwaringsbewijsRuwCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged.
                RaiseEvent OpvragenVrijwaringsbewijsRuwCompleted(Me, New OpvragenVrijwaringsbewijsRuwCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels only the pending call that was started with this same userState object. A
        ''' completion event then arrives with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Hands the call straight to the base class. The only effect of the Shadows
            ' declaration is that the method is declared on this type.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute address whose host is localhost and whose port is 1024
        ''' or more. The constructor and the Url setter use this result to decide on default
        ''' credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing address returns False before any parsing. This is also why the first Url
            ' assignment in the constructor, made while the base Url is still Nothing, never
            ' counts as local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed address. That
            ' exception then escapes the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' The host comparison ignores case, so LOCALHOST and localhost are treated the
                ' same.
                Return true
            End If
            ' Any other host, or any port below 1024, falls through to here.
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request for Versturen. It adds the vehicle to the fields inherited from cORB_XMLInBase.
    ''' </summary>
    <System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233")>  _
    Public Class cORB_XMLInVersturen
        Inherits cORB_XMLInBase
        
        ''' <summary>
        ''' Backing field for voertuig. It is Nothing until set.
        ''' </summary>
        Private voertuigField As cVoertuigInput
        
        ''' <summary>
        ''' Serialized as a voertuig element after the base-class elements. When it is Nothing,
        ''' XmlSerializer leaves the element out.
        ''' </summary>
        Public Property voertuig() As cVoertuigInput
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The vehicle data sent in a Versturen request. The string members are left out of the XML
    ''' when Nothing, while the Integer and Boolean members are always written.
    ''' </summary>
    <System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233")>  _
    Public Class cVoertuigInput
        
        ''' <summary>
        ''' Backing field for kenteken. It is Nothing until set.
        ''' </summary>
        Private kentekenField As String
        
        ''' <summary>
        ''' Backing field for meldcode. It is Nothing until set.
        ''' </summary>
        Private meldcodeField As String
        
        ''' <summary>
        ''' This is a value type, so "not provided" cannot be expressed. A default instance reports
        ''' an odometer reading of 0.
        ''' </summary>
        Private kilometerstandField As Integer
        
        ''' <summary>
        ''' Backing field for duplicaatcode. It is Nothing until set.
        ''' </summary>
        Private duplicaatcodeField As String
        
        ''' <summary>
        ''' Backing field for rdwverkopernummer, kept as a string.
        ''' </summary>
        Private rdwverkopernummerField As String
        
        ''' <summary>
        ''' Backing field for kenmerkvrijwaring. It is Nothing until set.
        ''' </summary>
        Private kenmerkvrijwaringField As String
        
        ''' <summary>
        ''' Always serialized. Leaving it unset sends false, not an absent element.
        ''' </summary>
        Private napepasaanvragenField As Boolean
        
        ''' <summary>
        ''' Always serialized, defaulting to false, like napepasaanvragen.
        ''' </summary>
        Private blokkerenbijwokstatusField As Boolean
        
        ''' <summary>
        ''' No checks on format or length. Any string, Nothing included, is stored as given.
        ''' </summary>
        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as given. When it is Nothing, the meldcode element is left out.
        ''' </summary>
        Public Property meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any Integer is accepted, negative values included. The property does no range check.
        ''' </summary>
        Public Property kilometerstand() As Integer
            Get
                Return Me.kilometerstandField
            End Get
            Set
                Me.kilometerstandField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as given, with no checks.
        ''' </summary>
        Public Property duplicaatcode() As String
            Get
                Return Me.duplicaatcodeField
            End Get
            Set
                Me.duplicaatcodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A string rather than a number, so leading zeros and non-digits pass through as written.
        ''' </summary>
        Public Property rdwverkopernummer() As String
            Get
                Return Me.rdwverkopernummerField
            End Get
            Set
                Me.rdwverkopernummerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as given. When it is Nothing, the element is left out.
        ''' </summary>
        Public Property kenmerkvrijwaring() As String
            Get
                Return Me.kenmerkvrijwaringField
            End Get
            Set
                Me.kenmerkvrijwaringField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A plain Boolean with no Specified companion, so the element is always written.
        ''' </summary>
        Public Property napepasaanvragen() As Boolean
            Get
                Return Me.napepasaanvragenField
            End Get
            Set
                Me.napepasaanvragenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A plain Boolean, written even when false.
        ''' </summary>
        Public Property blokkerenbijwokstatus() As Boolean
            Get
                Return Me.blokkerenbijwokstatusField
            End Get
            Set
                Me.blokkerenbijwokstatusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Common shape of the V2 responses. Its XmlInclude entries let the serializer read the derived
    ''' V2 result types from the same element.
    ''' </summary>
    <System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cORB_XMLOutOpvragenV2)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cORB_XMLOutVersturenV2))>  _
    Public Class cORB_XMLOutBaseV2
        
        ''' <summary>
        ''' Backing field for client. It is Nothing until set or deserialized.
        ''' </summary>
        Private clientField As cClient
        
        ''' <summary>
        ''' Backing field for loginresult.
        ''' </summary>
        Private loginresultField As cLoginResult
        
        ''' <summary>
        ''' Backing array for nieuwsberichten. It is Nothing when no wrapper element was received.
        ''' </summary>
        Private nieuwsberichtenField() As CNieuwsBericht
        
        ''' <summary>
        ''' Backing field for the echoed V2 vehicle.
        ''' </summary>
        Private voertuigField As cVoertuigInputV2
        
        ''' <summary>
        ''' Backing field for transactie.
        ''' </summary>
        Private transactieField As cTransactieOutput
        
        ''' <summary>
        ''' Read from a client element in the response. It stays Nothing when that element is
        ''' absent.
        ''' </summary>
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read from a loginresult element. It stays Nothing when that element is absent.
        ''' </summary>
        Public Property loginresult() As cLoginResult
            Get
                Return Me.loginresultField
            End Get
            Set
                Me.loginresultField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as a nieuwsberichten wrapper holding nieuwsbericht items. Entries that are
        ''' Nothing are left out, not written as nil. The array itself is Nothing when the wrapper
        ''' element is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The response echoes the vehicle as cVoertuigInputV2, not the cVoertuigInput type the
        ''' first version sends.
        ''' </summary>
        Public Property voertuig() As cVoertuigInputV2
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read from a transactie element. It stays Nothing when that element is absent.
        ''' </summary>
        Public Property transactie() As cTransactieOutput
            Get
                Return Me.transactieField
            End Get
            Set
                Me.transactieField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A container for three nested objects that XmlSerializer fills from the authenticatie, sessie
    ''' and referentie child elements. Any of them can be Nothing.
    ''' </summary>
    <System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cClient
        
        ''' <summary>
        ''' Backing field for authenticatie.
        ''' </summary>
        Private authenticatieField As cAuthenticatie
        
        ''' <summary>
        ''' Backing field for sessie.
        ''' </summary>
        Private sessieField As cSessie
        
        ''' <summary>
        ''' Backing field for referentie.
        ''' </summary>
        Private referentieField As cClientReferentie
        
        ''' <summary>
        ''' Stored and returned as given. Missing XML leaves it Nothing.
        ''' </summary>
        Public Property authenticatie() As cAuthenticatie
            Get
                Return Me.authenticatieField
            End Get
            Set
                Me.authenticatieField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and returned as given. Missing XML leaves it Nothing.
        ''' </summary>
        Public Property sessie() As cSessie
            Get
                Return Me.sessieField
            End Get
            Set
                Me.sessieField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and returned as given. Missing XML leaves it Nothing.
        ''' </summary>
        Public Property referentie() As cClientReferentie
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
    End Class
    
End Namespace
