Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.vwe.xmlmode_easyRV

    ''' <summary>
    ''' SOAP client for four operations. Each has a blocking call, two async overloads and a
    ''' completion event. XmlInclude registers the base types cRV_XMLIn and cRV_XMLOut with the
    ''' serializer, since request and response classes derive from them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsRVSoap", [Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cRV_XMLIn)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cRV_XMLOut))>  _
    Public Class wsRV
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Filled on the first async call and kept for the lifetime of the instance.
        ''' </summary>
        Private VersturenOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Holds the completion callback for OpvragenAsync. InvokeAsync hands it the finished
        ''' call's arguments, and it then raises OpvragenCompleted.
        ''' </summary>
        Private OpvragenOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion callback for VersturenV2Async. It is kept apart from the Versturen one so
        ''' that each operation raises its own event with its own args class.
        ''' </summary>
        Private VersturenV2OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Completion callback for OpvragenV2Async. It is set up on first use in the same way as
        ''' the other three.
        ''' </summary>
        Private OpvragenV2OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once a caller has chosen UseDefaultCredentials, or once the constructor saw a
        ''' non-local address. While it is true, Url changes leave the credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' Gives each new client the default https endpoint and decides whether default credentials
        ''' are treated as an explicit choice from the start.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url property, so that setter already runs
            ' here, while useDefaultCredentialsSetExplicitly still holds its Boolean default of
            ' False.
            Me.Url = "https://xmlmode.vwe.nl/wsRV/wsRV.asmx"
            ' For the default address, the https scheme gives port 443, which is below 1024, so
            ' IsLocalFileSystemWebService returns False and the Else branch is taken.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' For a local address, default credentials are switched on but not marked
                ' explicit. A later move to a non-local address will switch them off again.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Reached for the default address, so a fresh instance already has the Url
                ' setter's switch-off path disabled. It also means default credentials are never
                ' switched on by this constructor for that address.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' MyBase.Url is read here, before the assignment below replaces it, so the old
                ' address is tested against value. AndAlso stops early, so value is parsed as a
                ' Uri only when the first two tests pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This only switches default credentials off. No path in this setter switches
                    ' them on, and useDefaultCredentialsSetExplicitly stays False, so moving back
                    ' to a localhost address later does not bring them back.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored after the credential decision. If parsing value throws,
                ' the old address stays in place.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Shadows hides the base property in the same way. A set made through a base-typed
        ''' reference does not mark the choice as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' After this, any later Url change leaves the credential choice alone, whether the
                ' value was True or False.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised only from OnVersturenOperationCompleted, after a VersturenAsync call succeeds,
        ''' fails or is cancelled. The blocking Versturen call never raises it.
        ''' </summary>
        Public Event VersturenCompleted As VersturenCompletedEventHandler

        ''' <summary>
        ''' Raised only from OnOpvragenOperationCompleted, for calls started with OpvragenAsync. A
        ''' handler must be attached before the call finishes, or nothing is reported.
        ''' </summary>
        Public Event OpvragenCompleted As OpvragenCompletedEventHandler

        ''' <summary>
        ''' Raised only from OnVersturenV2OperationCompleted. It is separate from
        ''' VersturenCompleted, so one handler cannot receive results of both the versturen and
        ''' versturenNieuw operations.
        ''' </summary>
        Public Event VersturenV2Completed As VersturenV2CompletedEventHandler

        ''' <summary>
        ''' Raised only from OnOpvragenV2OperationCompleted, carrying OpvragenV2CompletedEventArgs
        ''' built from the base class's InvokeCompletedEventArgs.
        ''' </summary>
        Public Event OpvragenV2Completed As OpvragenV2CompletedEventHandler

        ''' <summary>
        ''' IsNullable on the parameter sends a Nothing argument as a nil element rather than
        ''' leaving the element out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/rv/versturen", RequestElementName:="versturen", RequestNamespace:="http://www.xmlMode.net/rv/", ResponseElementName:="versturenResponse", ResponseNamespace:="http://www.xmlMode.net/rv/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Versturen(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_versturen As cRV_XMLInVersturen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_versturen", IsNullable:=true)> cRV_XMLOutVersturen
            ' Invoke looks up the method by this name to read its SoapDocumentMethodAttribute.
            ' Renaming the method without changing the string breaks the call. The array must list
            ' the arguments in parameter order.
            Dim results() As Object = Me.Invoke("Versturen", New Object() {xml_in_versturen})
            ' results(0) is the return value. Because the response element is nullable, a nil
            ' response arrives as Nothing, and callers must check for it before reading fields.
            Return CType(results(0),cRV_XMLOutVersturen)
        End Function

        ''' <summary>
        ''' Forwards to the two-argument overload with Nothing as userState. The caller then has no
        ''' token of its own to tell this call apart in the completion handler or to pass to
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub VersturenAsync(ByVal xml_in_versturen As cRV_XMLInVersturen)
            Me.VersturenAsync(xml_in_versturen, Nothing)
        End Sub

        ''' <summary>
        ''' Returns before any response arrives. The string given to InvokeAsync names the
        ''' synchronous Versturen method, so the SOAP action, element names and nullability all come
        ''' from that method's attributes.
        ''' </summary>
        Public Overloads Sub VersturenAsync(ByVal xml_in_versturen As cRV_XMLInVersturen, ByVal userState As Object)
            ' The completion delegate is created on the first async call and reused for every
            ' later call of this operation.
            If (Me.VersturenOperationCompleted Is Nothing) Then
                Me.VersturenOperationCompleted = AddressOf Me.OnVersturenOperationCompleted
            End If
            ' InvokeAsync returns at once, and the result arrives through
            ' OnVersturenOperationCompleted. userState comes back in the event args, and
            ' CancelAsync uses it to pick out this call.
            Me.InvokeAsync("Versturen", New Object() {xml_in_versturen}, Me.VersturenOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs object the base class builds for the finished call.
        ''' This private method is reached only through the delegate handed to InvokeAsync, so the
        ''' cast below matches what arrives.
        ''' </summary>
        Private Sub OnVersturenOperationCompleted(ByVal arg As Object)
            ' VersturenCompletedEvent is the hidden backing field of the event. With no handler
            ' attached, the result and any error are dropped without notice.
            If (Not (Me.VersturenCompletedEvent) Is Nothing) Then
                ' Results, Error and Cancelled are passed on unchanged. When Error is set or the
                ' call was cancelled, the handler has to check those before using a result.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A new args object is built for each completion. The sender is always this
                ' client, and UserState is the object given to VersturenAsync, or Nothing when the
                ' one-argument overload was used.
                RaiseEvent VersturenCompleted(Me, New VersturenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Wrapped literal binding, as in Versturen: the request body is an opvragen element
        ''' holding xml_in_opvragen, and the reply is opvragenResponse holding xml_out_opvragen.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/rv/opvragen", RequestElementName:="opvragen", RequestNamespace:="http://www.xmlMode.net/rv/", ResponseElementName:="opvragenResponse", ResponseNamespace:="http://www.xmlMode.net/rv/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Opvragen(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragen As cRV_XMLInOpvragen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragen", IsNullable:=true)> cRV_XMLOutOpvragen
            ' Blocks until the response has been parsed. A SOAP fault comes back as a
            ' SoapException and a transport failure as a WebException, and neither is caught here.
            Dim results() As Object = Me.Invoke("Opvragen", New Object() {xml_in_opvragen})
            ' CType on Nothing gives Nothing rather than throwing, so a nil xml_out_opvragen
            ' reaches the caller as Nothing.
            Return CType(results(0),cRV_XMLOutOpvragen)
        End Function

        ''' <summary>
        ''' Shorthand with Nothing as userState. Completions of several such calls cannot then be
        ''' told apart by their UserState.
        ''' </summary>
        Public Overloads Sub OpvragenAsync(ByVal xml_in_opvragen As cRV_XMLInOpvragen)
            Me.OpvragenAsync(xml_in_opvragen, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the opvragen request without blocking. The outcome is reported only through
        ''' OpvragenCompleted, and userState comes back in its args unchanged.
        ''' </summary>
        Public Overloads Sub OpvragenAsync(ByVal xml_in_opvragen As cRV_XMLInOpvragen, ByVal userState As Object)
            ' Same lazy caching of the completion delegate as in VersturenAsync.
            If (Me.OpvragenOperationCompleted Is Nothing) Then
                Me.OpvragenOperationCompleted = AddressOf Me.OnOpvragenOperationCompleted
            End If
            ' The name Opvragen must match the synchronous method exactly, because InvokeAsync
            ' reads that method's SoapDocumentMethodAttribute to build the message.
            Me.InvokeAsync("Opvragen", New Object() {xml_in_opvragen}, Me.OpvragenOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the base class's generic completion args into OpvragenCompletedEventArgs, so
        ''' handlers receive a type tied to this operation.
        ''' </summary>
        Private Sub OnOpvragenOperationCompleted(ByVal arg As Object)
            ' With no OpvragenCompleted handler attached, the result and any error are dropped.
            If (Not (Me.OpvragenCompletedEvent) Is Nothing) Then
                ' The cast is safe only because this callback is wired solely to the InvokeAsync
                ' call in OpvragenAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through as received. No check
                ' or unwrapping happens here.
                RaiseEvent OpvragenCompleted(Me, New OpvragenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' On the wire this operation is versturenNieuw, while the .NET name is VersturenV2. It
        ''' takes the same input type as Versturen and differs only in its response type. Both
        ''' responses use the element name xml_out_versturen, so the method called decides which
        ''' class the XML is read into.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/rv/versturenNieuw", RequestElementName:="versturenNieuw", RequestNamespace:="http://www.xmlMode.net/rv/", ResponseElementName:="versturenNieuwResponse", ResponseNamespace:="http://www.xmlMode.net/rv/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VersturenV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_versturen As cRV_XMLInVersturen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_versturen", IsNullable:=true)> cRV_XMLOutVersturenV2
            ' The request object has the same type as for Versturen, but it goes inside a
            ' versturenNieuw wrapper with its own SOAP action, so the server handles it as a
            ' separate operation.
            Dim results() As Object = Me.Invoke("VersturenV2", New Object() {xml_in_versturen})
            ' Invoke has already read the response into cRV_XMLOutVersturenV2, based on the
            ' declared return type. This cast only changes the static type and converts nothing.
            Return CType(results(0),cRV_XMLOutVersturenV2)
        End Function

        ''' <summary>
        ''' Shorthand for VersturenV2Async with Nothing as userState.
        ''' </summary>
        Public Overloads Sub VersturenV2Async(ByVal xml_in_versturen As cRV_XMLInVersturen)
            Me.VersturenV2Async(xml_in_versturen, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the versturenNieuw request without blocking. Its result arrives only through
        ''' VersturenV2Completed, never through VersturenCompleted.
        ''' </summary>
        Public Overloads Sub VersturenV2Async(ByVal xml_in_versturen As cRV_XMLInVersturen, ByVal userState As Object)
            ' Same lazy caching of the completion delegate as in VersturenAsync.
            If (Me.VersturenV2OperationCompleted Is Nothing) Then
                Me.VersturenV2OperationCompleted = AddressOf Me.OnVersturenV2OperationCompleted
            End If
            ' The string must match the method name VersturenV2, not the wire name versturenNieuw.
            Me.InvokeAsync("VersturenV2", New Object() {xml_in_versturen}, Me.VersturenV2OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the completed call's data in VersturenV2CompletedEventArgs for handlers of
        ''' VersturenV2Completed.
        ''' </summary>
        Private Sub OnVersturenV2OperationCompleted(ByVal arg As Object)
            ' With no VersturenV2Completed handler attached, the result and any error are dropped.
            If (Not (Me.VersturenV2CompletedEvent) Is Nothing) Then
                ' The cast relies on this callback being reachable only through the delegate
                ' handed to InvokeAsync in VersturenV2Async.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The outcome fields are passed through unchanged. A handler has to read Error and
                ' Cancelled before using any result.
                RaiseEvent VersturenV2Completed(Me, New VersturenV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' On the wire this operation is opvragenNieuw. It shares its input type and its response
        ''' element name xml_out_opvragen with Opvragen, and only the response class differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/rv/opvragenNieuw", RequestElementName:="opvragenNieuw", RequestNamespace:="http://www.xmlMode.net/rv/", ResponseElementName:="opvragenNieuwResponse", ResponseNamespace:="http://www.xmlMode.net/rv/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragen As cRV_XMLInOpvragen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragen", IsNullable:=true)> cRV_XMLOutOpvragenV2
            ' Sends the input inside an opvragenNieuw wrapper, so the message differs from
            ' Opvragen only in its wrapper names and SOAP action.
            Dim results() As Object = Me.Invoke("OpvragenV2", New Object() {xml_in_opvragen})
            ' The response was already read as cRV_XMLOutOpvragenV2 because of the declared return
            ' type. A nil element gives Nothing here.
            Return CType(results(0),cRV_XMLOutOpvragenV2)
        End Function

        ''' <summary>
        ''' Shorthand for OpvragenV2Async with Nothing as userState.
        ''' </summary>
        Public Overloads Sub OpvragenV2Async(ByVal xml_in_opvragen As cRV_XMLInOpvragen)
            Me.OpvragenV2Async(xml_in_opvragen, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the opvragenNieuw request without blocking. The result is delivered through
        ''' OpvragenV2Completed.
        ''' </summary>
        Public Overloads Sub OpvragenV2Async(ByVal xml_in_opvragen As cRV_XMLInOpvragen, ByVal userState As Object)
            ' The delegate is created on the first call and reused after that, as for the other
            ' three operations.
            If (Me.OpvragenV2OperationCompleted Is Nothing) Then
                Me.OpvragenV2OperationCompleted = AddressOf Me.OnOpvragenV2OperationCompleted
            End If
            ' The string must match the method name OpvragenV2, not the wire name opvragenNieuw.
            Me.InvokeAsync("OpvragenV2", New Object() {xml_in_opvragen}, Me.OpvragenV2OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Builds OpvragenV2CompletedEventArgs from the base class's completion data for handlers
        ''' of OpvragenV2Completed.
        ''' </summary>
        Private Sub OnOpvragenV2OperationCompleted(ByVal arg As Object)
            ' With no OpvragenV2Completed handler attached, the result and any error are dropped.
            If (Not (Me.OpvragenV2CompletedEvent) Is Nothing) Then
                ' The cast holds because this callback is wired only to the InvokeAsync call in
                ' OpvragenV2Async.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results and error state are forwarded as received. The sender is always this
                ' client instance.
                RaiseEvent OpvragenV2Completed(Me, New OpvragenV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This only passes through to the base class. The userState given must be the same object
        ''' that was handed to the Async call to be cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Because the method is Shadows, a call made through a base-typed reference goes
            ' straight to the base method. The effect is the same, since this one only forwards.
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the empty string count as not local, so the Url setter makes no
            ' credential change when the previous address is Nothing or empty.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed address.
            ' Nothing catches it here, so it reaches the code that set Url or built the client.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port holds the explicit port or the scheme's default, 80 for http and 443 for https.
            ' A localhost address without a port is therefore never treated as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Request body for Versturen and VersturenV2. It inherits the common request members from
    ''' cRV_XMLIn and adds the vehicle in voertuig.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class cRV_XMLInVersturen
        Inherits cRV_XMLIn

        ''' <summary>
        ''' Serialized as the voertuig element. Left as Nothing, it is simply omitted from the
        ''' request, because this member is not marked nullable.
        ''' </summary>
        Private voertuigField As cVoertuigInput

        ''' <summary>
        ''' The getter returns the stored object itself, so changes made to the returned
        ''' cVoertuigInput also change this request.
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
    ''' Identifies the vehicle in a request by kenteken and meldcode. This class checks neither
    ''' value, so whatever is set is sent as it stands.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class cVoertuigInput

        ''' <summary>
        ''' If Nothing, the kenteken element is left out of the request. An empty string sends an
        ''' empty element instead.
        ''' </summary>
        Private kentekenField As String

        ''' <summary>
        ''' Follows the same rule as kenteken: Nothing omits the element, and an empty string sends
        ''' it empty.
        ''' </summary>
        Private meldcodeField As String

        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property

        Public Property meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of cTechGegV2.carrosserieen, read from a carrosserie item element inside the
    ''' carrosserieen wrapper.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class cCarrosserie

        ''' <summary>
        ''' Integer, so a carrosserie without a nummer element reads as 0, the same as a real 0.
        ''' </summary>
        Private nummerField As Integer

        ''' <summary>
        ''' A String, so a missing element gives Nothing and an empty one gives an empty string, and
        ''' the two can be told apart.
        ''' </summary>
        Private carrosseriecodeField As String

        Private omschrijvingField As String

        Public Property nummer() As Integer
            Get
                Return Me.nummerField
            End Get
            Set
                Me.nummerField = value
            End Set
        End Property

        Public Property carrosseriecode() As String
            Get
                Return Me.carrosseriecodeField
            End Get
            Set
                Me.carrosseriecodeField = value
            End Set
        End Property

        Public Property omschrijving() As String
            Get
                Return Me.omschrijvingField
            End Get
            Set
                Me.omschrijvingField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of cTechGegV2.bijzonderheden, read from a bijzonderheid item element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class cBijzonderheid

        ''' <summary>
        ''' Integer, so non-numeric text in nummer makes the whole response fail to deserialize
        ''' rather than only this entry.
        ''' </summary>
        Private nummerField As Integer

        Private omschrijvingField As String

        Public Property nummer() As Integer
            Get
                Return Me.nummerField
            End Get
            Set
                Me.nummerField = value
            End Set
        End Property

        Public Property omschrijving() As String
            Get
                Return Me.omschrijvingField
            End Get
            Set
                Me.omschrijvingField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of cTechGegV2.assen, read from an as item element, with one object per axle in
    ''' document order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class cAs

        ''' <summary>
        ''' A missing nummer element leaves 0, so a real axle number 0 cannot be told apart from an
        ''' absent one.
        ''' </summary>
        Private nummerField As Integer

        ''' <summary>
        ''' An Integer, so the value in the XML must be a whole number that fits in 32 bits. Text
        ''' with decimals fails deserialization.
        ''' </summary>
        Private maxlastField As Integer

        Public Property nummer() As Integer
            Get
                Return Me.nummerField
            End Get
            Set
                Me.nummerField = value
            End Set
        End Property

        Public Property maxlast() As Integer
            Get
                Return Me.maxlastField
            End Get
            Set
                Me.maxlastField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response vehicle data for the newer operations. Value-type properties cannot be Nothing. A
    ''' missing element leaves 0 or Date.MinValue, which cannot be told apart from a real zero.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class cTechGegV2

        ''' <summary>
        ''' The string members of this class are Nothing when their element is missing and an empty
        ''' string when it is present but empty, unlike the numeric members, which fall back to 0.
        ''' </summary>
        Private kentekenField As String

        Private meldcodeField As String

        Private soortField As String

        Private chassisnummerField As String

        Private plaatschassisnummerField As String

        ''' <summary>
        ''' The main fuel code. It is held apart from brandstofcode2 and gasinstallatie, and this
        ''' class does not combine them.
        ''' </summary>
        Private brandstofcodeField As String

        Private gasinstallatieField As String

        Private brandstofcode2Field As String

        ''' <summary>
        ''' Short holds only -32768 to 32767. A larger number in the response makes deserialization
        ''' fail for the whole message.
        ''' </summary>
        Private aantalcilindersField As Short

        ''' <summary>
        ''' A Short, so the XML value must be written without decimals. A value such as 2.5 makes
        ''' the whole response fail to deserialize.
        ''' </summary>
        Private wielbasisField As Short

        Private inrichtingField As String

        ''' <summary>
        ''' The four mass members are separate Integers. This class does no check between them, such
        ''' as one exceeding another.
        ''' </summary>
        Private maxmassaField As Integer

        Private maxmassatechnischField As Integer

        Private massabedrijfsklaarField As Integer

        Private massaleegvoertuigField As Integer

        ''' <summary>
        ''' Holds Date.MinValue until a value is deserialized or set.
        ''' </summary>
        Private datumeerstetoelatingField As Date

        ''' <summary>
        ''' A Short, like aantalcilinders and wielbasis, so the same whole-number rules apply to
        ''' this distance.
        ''' </summary>
        Private afstandvoorzhartkoppelingField As Short

        Private keuringField As cKeuring

        Private eegvoertuigcategorieField As String

        Private eegvoertuigcategorietoevoegingField As String

        Private eeguitvoeringtoevoegingField As String

        ''' <summary>
        ''' The setter keeps the caller's array reference and makes no copy, so later changes to
        ''' that array show through assen.
        ''' </summary>
        Private assenField() As cAs

        ''' <summary>
        ''' Filled from the bijzonderheden wrapper. The property's item attribute sets the name of
        ''' each child element.
        ''' </summary>
        Private bijzonderhedenField() As cBijzonderheid

        ''' <summary>
        ''' Filled from the carrosserieen wrapper with one cCarrosserie per carrosserie element.
        ''' </summary>
        Private carrosserieenField() As cCarrosserie

        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property

        Public Property meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property

        Public Property soort() As String
            Get
                Return Me.soortField
            End Get
            Set
                Me.soortField = value
            End Set
        End Property

        Public Property chassisnummer() As String
            Get
                Return Me.chassisnummerField
            End Get
            Set
                Me.chassisnummerField = value
            End Set
        End Property

        Public Property plaatschassisnummer() As String
            Get
                Return Me.plaatschassisnummerField
            End Get
            Set
                Me.plaatschassisnummerField = value
            End Set
        End Property

        Public Property brandstofcode() As String
            Get
                Return Me.brandstofcodeField
            End Get
            Set
                Me.brandstofcodeField = value
            End Set
        End Property

        Public Property gasinstallatie() As String
            Get
                Return Me.gasinstallatieField
            End Get
            Set
                Me.gasinstallatieField = value
            End Set
        End Property

        Public Property brandstofcode2() As String
            Get
                Return Me.brandstofcode2Field
            End Get
            Set
                Me.brandstofcode2Field = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the stored Short as it is. Any limit beyond the Short range is left to callers.
        ''' </summary>
        Public Property aantalcilinders() As Short
            Get
                Return Me.aantalcilindersField
            End Get
            Set
                Me.aantalcilindersField = value
            End Set
        End Property

        Public Property wielbasis() As Short
            Get
                Return Me.wielbasisField
            End Get
            Set
                Me.wielbasisField = value
            End Set
        End Property

        Public Property inrichting() As String
            Get
                Return Me.inrichtingField
            End Get
            Set
                Me.inrichtingField = value
            End Set
        End Property

        ''' <summary>
        ''' For maxmassa, 0 can mean a missing element as well as a real zero, so callers cannot
        ''' rely on it alone.
        ''' </summary>
        Public Property maxmassa() As Integer
            Get
                Return Me.maxmassaField
            End Get
            Set
                Me.maxmassaField = value
            End Set
        End Property

        Public Property maxmassatechnisch() As Integer
            Get
                Return Me.maxmassatechnischField
            End Get
            Set
                Me.maxmassatechnischField = value
            End Set
        End Property

        Public Property massabedrijfsklaar() As Integer
            Get
                Return Me.massabedrijfsklaarField
            End Get
            Set
                Me.massabedrijfsklaarField = value
            End Set
        End Property

        Public Property massaleegvoertuig() As Integer
            Get
                Return Me.massaleegvoertuigField
            End Get
            Set
                Me.massaleegvoertuigField = value
            End Set
        End Property

        ''' <summary>
        ''' Without a DataType this travels as a full date and time, unlike vervaldatumapk, which
        ''' carries only the date.
        ''' </summary>
        Public Property datumeerstetoelating() As Date
            Get
                Return Me.datumeerstetoelatingField
            End Get
            Set
                Me.datumeerstetoelatingField = value
            End Set
        End Property

        ''' <summary>
        ''' Like the other Short members, reads as 0 when the element is missing.
        ''' </summary>
        Public Property afstandvoorzhartkoppeling() As Short
            Get
                Return Me.afstandvoorzhartkoppelingField
            End Get
            Set
                Me.afstandvoorzhartkoppelingField = value
            End Set
        End Property

        ''' <summary>
        ''' Stays Nothing when the response has no keuring element, so check it before reading
        ''' vervaldatumapk.
        ''' </summary>
        Public Property keuring() As cKeuring
            Get
                Return Me.keuringField
            End Get
            Set
                Me.keuringField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as text. This class does no lookup or validation against any category list.
        ''' </summary>
        Public Property eegvoertuigcategorie() As String
            Get
                Return Me.eegvoertuigcategorieField
            End Get
            Set
                Me.eegvoertuigcategorieField = value
            End Set
        End Property

        Public Property eegvoertuigcategorietoevoeging() As String
            Get
                Return Me.eegvoertuigcategorietoevoegingField
            End Get
            Set
                Me.eegvoertuigcategorietoevoegingField = value
            End Set
        End Property

        Public Property eeguitvoeringtoevoeging() As String
            Get
                Return Me.eeguitvoeringtoevoegingField
            End Get
            Set
                Me.eeguitvoeringtoevoegingField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as an assen wrapper with one as element per axle. A missing wrapper leaves
        ''' Nothing, while an empty wrapper gives an empty array, so both cases need handling.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("as")>  _
        Public Property assen() As cAs()
            Get
                Return Me.assenField
            End Get
            Set
                Me.assenField = value
            End Set
        End Property

        ''' <summary>
        ''' Same wrapper form, with bijzonderheid items. It may be Nothing or empty.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("bijzonderheid")>  _
        Public Property bijzonderheden() As cBijzonderheid()
            Get
                Return Me.bijzonderhedenField
            End Get
            Set
                Me.bijzonderhedenField = value
            End Set
        End Property

        ''' <summary>
        ''' Same wrapper form, with carrosserie items. It may be Nothing or empty.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("carrosserie")>  _
        Public Property carrosserieen() As cCarrosserie()
            Get
                Return Me.carrosserieenField
            End Get
            Set
                Me.carrosserieenField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Wraps the inspection date in its own element, so the whole keuring can be absent. A keuring
    ''' that is present but has no vervaldatumapk still yields Date.MinValue.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class cKeuring

        ''' <summary>
        ''' Starts as Date.MinValue, which is also what a present keuring without a date element
        ''' leaves behind.
        ''' </summary>
        Private vervaldatumapkField As Date

        ''' <summary>
        ''' DataType date sends only the date part. Time of day and time zone are dropped on the way
        ''' out, and values read back are at midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property vervaldatumapk() As Date
            Get
                Return Me.vervaldatumapkField
            End Get
            Set
                Me.vervaldatumapkField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A plain holder of values in the same XML namespace. Its numeric members are Integer, except
    ''' roetuitstoot, which is Single.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class cRoetmeet

        Private motorcodeField As String

        ''' <summary>
        ''' An Integer, so the XML must carry a whole number. A missing element reads as 0.
        ''' </summary>
        Private vermogenField As Integer

        Private verschilspecField As String

        Private plaatscodeField As String

        ''' <summary>
        ''' Each paired og and test or og and bg value is an independent Integer. This class does no
        ''' comparison between them.
        ''' </summary>
        Private olietemperatuurogField As Integer

        Private olietemperatuurtestField As Integer

        Private toerenstationairogField As Integer

        Private toerenstationairbgField As Integer

        Private toerenafregelingogField As Integer

        Private toerenafregelingbgField As Integer

        ''' <summary>
        ''' Read with the fixed XML number format, so the decimal separator in the XML is a dot
        ''' whatever the culture of the machine.
        ''' </summary>
        Private roetuitstootField As Single

        Public Property motorcode() As String
            Get
                Return Me.motorcodeField
            End Get
            Set
                Me.motorcodeField = value
            End Set
        End Property

        Public Property vermogen() As Integer
            Get
                Return Me.vermogenField
            End Get
            Set
                Me.vermogenField = value
            End Set
        End Property

        Public Property verschilspec() As String
            Get
                Return Me.verschilspecField
            End Get
            Set
                Me.verschilspecField = value
            End Set
        End Property

        Public Property plaatscode() As String
            Get
                Return Me.plaatscodeField
            End Get
            Set
                Me.plaatscodeField = value
            End Set
        End Property

        Public Property olietemperatuurog() As Integer
            Get
                Return Me.olietemperatuurogField
            End Get
            Set
                Me.olietemperatuurogField = value
            End Set
        End Property

        Public Property olietemperatuurtest() As Integer
            Get
                Return Me.olietemperatuurtestField
            End Get
            Set
                Me.olietemperatuurtestField = value
            End Set
        End Property

        Public Property toerenstationairog() As Integer
            Get
                Return Me.toerenstationairogField
            End Get
            Set
                Me.toerenstationairogField = value
            End Set
        End Property

        Public Property toerenstationairbg() As Integer
            Get
                Return Me.toerenstationairbgField
            End Get
            Set
                Me.toerenstationairbgField = value
            End Set
        End Property

        Public Property toerenafregelingog() As Integer
            Get
                Return Me.toerenafregelingogField
            End Get
            Set
                Me.toerenafregelingogField = value
            End Set
        End Property

        Public Property toerenafregelingbg() As Integer
            Get
                Return Me.toerenafregelingbgField
            End Get
            Set
                Me.toerenafregelingbgField = value
            End Set
        End Property

        ''' <summary>
        ''' Single keeps about seven significant digits.
        ''' </summary>
        Public Property roetuitstoot() As Single
            Get
                Return Me.roetuitstootField
            End Get
            Set
                Me.roetuitstootField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A flat vehicle data shape. Compared with cTechGegV2 it adds modeltype, merk, counts of
    ''' axles, wheels and doors, breedte and the rear coupling distance, and it has no assen,
    ''' bijzonderheden or carrosserieen arrays and no mass member other than maxmassa.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class cTechGeg

        Private kentekenField As String

        Private meldcodeField As String

        Private soortField As String

        Private modeltypeField As String

        Private chassisnummerField As String

        Private plaatschassisnummerField As String

        Private brandstofcodeField As String

        Private brandstofcode2Field As String

        ''' <summary>
        ''' Only a count: this class has no axle array, so it carries no data for individual axles.
        ''' </summary>
        Private aantalassenField As Short

        Private aantalwielenField As Short

        Private aantalcilindersField As Short

        Private aantaldeurenField As Short

        Private wielbasisField As Short

        ''' <summary>
        ''' An Integer, unlike the Short dimensions around it, so it can hold values above 32767.
        ''' </summary>
        Private breedteField As Integer

        Private inrichtingField As String

        Private maxmassaField As Integer

        ''' <summary>
        ''' A Short, so a distance above 32767 in the response makes deserialization fail.
        ''' </summary>
        Private afstandvoorzhartkoppelingField As Short

        Private afstandachterzhartkoppelingField As Short

        ''' <summary>
        ''' The same cKeuring type as in cTechGegV2. It is Nothing when the element is missing, so
        ''' check it before reading vervaldatumapk.
        ''' </summary>
        Private keuringField As cKeuring

        Private merkField As String

        Private eegvoertuigcategorietoevoegingField As String

        Private aantalkentekenbewijzenduplicatenField As String

        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property

        Public Property meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property

        Public Property soort() As String
            Get
                Return Me.soortField
            End Get
            Set
                Me.soortField = value
            End Set
        End Property

        Public Property modeltype() As String
            Get
                Return Me.modeltypeField
            End Get
            Set
                Me.modeltypeField = value
            End Set
        End Property

        Public Property chassisnummer() As String
            Get
                Return Me.chassisnummerField
            End Get
            Set
                Me.chassisnummerField = value
            End Set
        End Property

        Public Property plaatschassisnummer() As String
            Get
                Return Me.plaatschassisnummerField
            End Get
            Set
                Me.plaatschassisnummerField = value
            End Set
        End Property

        Public Property brandstofcode() As String
            Get
                Return Me.brandstofcodeField
            End Get
            Set
                Me.brandstofcodeField = value
            End Set
        End Property

        Public Property brandstofcode2() As String
            Get
                Return Me.brandstofcode2Field
            End Get
            Set
                Me.brandstofcode2Field = value
            End Set
        End Property

        Public Property aantalassen() As Short
            Get
                Return Me.aantalassenField
            End Get
            Set
                Me.aantalassenField = value
            End Set
        End Property

        Public Property aantalwielen() As Short
            Get
                Return Me.aantalwielenField
            End Get
            Set
                Me.aantalwielenField = value
            End Set
        End Property

        Public Property aantalcilinders() As Short
            Get
                Return Me.aantalcilindersField
            End Get
            Set
                Me.aantalcilindersField = value
            End Set
        End Property

        Public Property aantaldeuren() As Short
            Get
                Return Me.aantaldeurenField
            End Get
            Set
                Me.aantaldeurenField = value
            End Set
        End Property

        Public Property wielbasis() As Short
            Get
                Return Me.wielbasisField
            End Get
            Set
                Me.wielbasisField = value
            End Set
        End Property

        Public Property breedte() As Integer
            Get
                Return Me.breedteField
            End Get
            Set
                Me.breedteField = value
            End Set
        End Property

        Public Property inrichting() As String
            Get
                Return Me.inrichtingField
            End Get
            Set
                Me.inrichtingField = value
            End Set
        End Property

        Public Property maxmassa() As Integer
            Get
                Return Me.maxmassaField
            End Get
            Set
                Me.maxmassaField = value
            End Set
        End Property

        Public Property afstandvoorzhartkoppeling() As Short
            Get
                Return Me.afstandvoorzhartkoppelingField
            End Get
            Set
                Me.afstandvoorzhartkoppelingField = value
            End Set
        End Property

        Public Property afstandachterzhartkoppeling() As Short
            Get
                Return Me.afstandachterzhartkoppelingField
            End Get
            Set
                Me.afstandachterzhartkoppelingField = value
            End Set
        End Property

        Public Property keuring() As cKeuring
            Get
                Return Me.keuringField
            End Get
            Set
                Me.keuringField = value
            End Set
        End Property

        Public Property merk() As String
            Get
                Return Me.merkField
            End Get
            Set
                Me.merkField = value
            End Set
        End Property

        Public Property eegvoertuigcategorietoevoeging() As String
            Get
                Return Me.eegvoertuigcategorietoevoegingField
            End Get
            Set
                Me.eegvoertuigcategorietoevoegingField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as a String, although the other counts are Short. Any conversion to a number is
        ''' left to the caller.
        ''' </summary>
        Public Property aantalkentekenbewijzenduplicaten() As String
            Get
                Return Me.aantalkentekenbewijzenduplicatenField
            End Get
            Set
                Me.aantalkentekenbewijzenduplicatenField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Outcome of a transaction: a status code, two message texts, a reference and one flag. All
    ''' members except the flag are strings and are Nothing when missing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class cTransactieOutput

        ''' <summary>
        ''' Kept as a String, so any numeric meaning is left to the caller, and "01" and "1" stay
        ''' different values.
        ''' </summary>
        Private statuscodeField As String

        Private kortemeldingField As String

        Private extrameldingField As String

        ''' <summary>
        ''' Held as text and never parsed, so it is returned exactly as the response gave it.
        ''' </summary>
        Private referentieidhenField As String

        ''' <summary>
        ''' The XML must carry true, false, 1 or 0. Any other text makes deserialization of the
        ''' whole response fail.
        ''' </summary>
        Private isteruggemeldrdwField As Boolean

        Public Property statuscode() As String
            Get
                Return Me.statuscodeField
            End Get
            Set
                Me.statuscodeField = value
            End Set
        End Property

        Public Property kortemelding() As String
            Get
                Return Me.kortemeldingField
            End Get
            Set
                Me.kortemeldingField = value
            End Set
        End Property

        Public Property extramelding() As String
            Get
                Return Me.extrameldingField
            End Get
            Set
                Me.extrameldingField = value
            End Set
        End Property

        Public Property referentieidhen() As String
            Get
                Return Me.referentieidhenField
            End Get
            Set
                Me.referentieidhenField = value
            End Set
        End Property

        ''' <summary>
        ''' False covers both an explicit false and an absent element.
        ''' </summary>
        Public Property isteruggemeldrdw() As Boolean
            Get
                Return Me.isteruggemeldrdwField
            End Get
            Set
                Me.isteruggemeldrdwField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Pairs a heading, kop, with body text, bericht. Both are Strings, and this class sets no
    ''' length or content rule.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class CNieuwsBericht

        ''' <summary>
        ''' Nothing when the kop element is missing, so check it before using string methods on it.
        ''' </summary>
        Private kopField As String

        Private berichtField As String

        Public Property kop() As String
            Get
                Return Me.kopField
            End Get
            Set
                Me.kopField = value
            End Set
        End Property

        Public Property bericht() As String
            Get
                Return Me.berichtField
            End Get
            Set
                Me.berichtField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Pairs a numeric code with a text, melding. The meaning of the code values is not set in this
    ''' class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class cLoginResult

        ''' <summary>
        ''' Reads as 0 both for a code of 0 and for a missing code element.
        ''' </summary>
        Private codeField As Short

        ''' <summary>
        ''' Nothing when the melding element is missing, and an empty string when it is present but
        ''' empty.
        ''' </summary>
        Private meldingField As String

        ''' <summary>
        ''' Short, so codes range from -32768 to 32767.
        ''' </summary>
        Public Property code() As Short
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property

        Public Property melding() As String
            Get
                Return Me.meldingField
            End Get
            Set
                Me.meldingField = value
            End Set
        End Property
    End Class
End Namespace
