' Implements a SOAP client for a remote service with five operations, along with the
' XML-serializable message classes those operations exchange. Each operation has two forms. The
' blocking method hands its single argument to Invoke and casts the first result. The Async
' overloads start InvokeAsync with a cached callback, which raises the matching Completed event
' when the call ends. The constructor reads the endpoint address from application settings. The
' Url and UseDefaultCredentials properties share one flag, so default credentials that were
' switched on automatically for a local endpoint are dropped when the address moves to a remote
' host. The message classes are plain property bags whose nesting matches the request and response
' XML elements in the service namespace.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.vwe.diensten.oreh
    
    ''' <summary>
    ''' The binding name and namespace declared here are the ones the SoapDocumentMethod attributes
    ''' below reuse. Every operation uses document/literal with the wrapped parameter style, so each
    ''' request is one element named after the operation, and that element contains the single
    ''' argument.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="xmlMode_OREHSoap", [Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class xmlMode_OREH
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' There is one SendOrPostCallback per operation. Each is created on the first async call
        ''' of that operation and reused for every later call, and each points at the matching
        ''' On...OperationCompleted handler.
        ''' </summary>
        Private VersturenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpvragenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VersturenV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpvragenV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateTransactieMetWOKStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when a caller assigned UseDefaultCredentials, or when the constructor found a
        ''' remote endpoint. False only when the constructor switched credentials on for a local
        ''' endpoint. The Url setter reads it to decide whether it may turn those credentials off
        ''' again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Takes the endpoint from application settings, then chooses credentials according to
        ''' whether that endpoint is local.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowing setter below. The base URL is not yet
            ' the settings value at that point, so the local test on the old address does not pass
            ' and the address is stored without touching credentials.
            Me.Url = My.MySettings.Default.torvoDex_nl_vwe_acceptatie_xmlmode_easy_xmlMode_OREH
            ' A local endpoint, meaning host localhost on port 1024 or above, gets the current
            ' user's default credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must come after the assignment above. The UseDefaultCredentials setter has
                ' just marked the choice as explicit, and resetting the flag here marks it as
                ' automatic, so a later Url change may undo it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint nothing was switched on, yet the flag is set to true. As a
                ' result, the Url setter never alters credentials on this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving from a local address to a remote one also removes
        ''' credentials that only the constructor enabled.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Worked case: the instance was built for localhost on port 8080, so default
                ' credentials are on and the flag is False. Assigning a URL whose host is another
                ' machine passes all three tests, and credentials go off. If a caller had set
                ' UseDefaultCredentials, the flag would be True and the credentials would stay as
                ' set. Because AndAlso short-circuits, the new value is only parsed when the first
                ' two tests hold, so only then can an unparsable address throw here.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly rather than the shadowing property, so the flag keeps
                    ' saying the choice was automatic.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every caller assignment is recorded as explicit, even
        ''' one that writes the value already held. Afterwards, URL changes leave credentials alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each of these events is raised once for each finished async call of its operation. The
        ''' event arguments carry the userState that was given to the Async overload, so handlers
        ''' can tell overlapping calls apart.
        ''' </summary>
        Public Event VersturenCompleted As VersturenCompletedEventHandler
        
        Public Event OpvragenCompleted As OpvragenCompletedEventHandler
        
        Public Event VersturenV2Completed As VersturenV2CompletedEventHandler
        
        Public Event OpvragenV2Completed As OpvragenV2CompletedEventHandler
        
        Public Event UpdateTransactieMetWOKStatusCompleted As UpdateTransactieMetWOKStatusCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call. Invoke serializes the argument into the versturen request element, posts
        ''' it with this SOAPAction, and deserializes the versturenResponse element. A SOAP fault or
        ''' transport failure comes back as an exception rather than as a result. IsNullable on the
        ''' parameter means a Nothing argument is sent as an element marked nil, not left out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/oreh/versturen", RequestElementName:="versturen", RequestNamespace:="http://www.xmlMode.net/oreh/", ResponseElementName:="versturenResponse", ResponseNamespace:="http://www.xmlMode.net/oreh/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Versturen(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_versturen As cOREH_XMLInVersturen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_versturen", IsNullable:=true)> cOREH_XMLOutVersturen
            ' The string must match this method's own name, because Invoke looks up the method by
            ' that name to read its SOAP and XML attributes. results(0) holds the one return
            ' value.
            Dim results() As Object = Me.Invoke("Versturen", New Object() {xml_in_versturen})
            Return CType(results(0),cOREH_XMLOutVersturen)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completion event carries no caller state and this
        ''' call cannot be picked out by CancelAsync.
        ''' </summary>
        Public Overloads Sub VersturenAsync(ByVal xml_in_versturen As cOREH_XMLInVersturen)
            Me.VersturenAsync(xml_in_versturen, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once, and the outcome arrives through VersturenCompleted. The delegate is
        ''' created only on the first call and kept in the field for reuse.
        ''' </summary>
        Public Overloads Sub VersturenAsync(ByVal xml_in_versturen As cOREH_XMLInVersturen, ByVal userState As Object)
            If (Me.VersturenOperationCompleted Is Nothing) Then
                Me.VersturenOperationCompleted = AddressOf Me.OnVersturenOperationCompleted
            End If
            ' Sends the same request as Versturen in the background. The outcome is posted to the
            ' callback through the synchronization context that was current when the call began,
            ' so in a UI application the event is raised on the starting thread.
            Me.InvokeAsync("Versturen", New Object() {xml_in_versturen}, Me.VersturenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once for each finished Versturen async call, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnVersturenOperationCompleted(ByVal arg As Object)
            ' VersturenCompletedEvent is the hidden delegate field behind the event. When no
            ' handler is attached, the result is dropped without building event arguments.
            If (Not (Me.VersturenCompletedEvent) Is Nothing) Then
                ' The callback argument is the InvokeCompletedEventArgs passed back by the base
                ' class. Its Results, Error, Cancelled and UserState are handed to the
                ' operation-specific argument type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VersturenCompleted(Me, New VersturenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Works the same way as Versturen, but with the opvragen action and wrapper elements. The
        ''' returned element is named xml_out_opvragen.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/oreh/opvragen", RequestElementName:="opvragen", RequestNamespace:="http://www.xmlMode.net/oreh/", ResponseElementName:="opvragenResponse", ResponseNamespace:="http://www.xmlMode.net/oreh/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Opvragen(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragen As cOREH_XMLInOpvragen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragen", IsNullable:=true)> cOREH_XMLOutOpvragen
            ' As with every operation here, the name string and the method name must stay
            ' identical.
            Dim results() As Object = Me.Invoke("Opvragen", New Object() {xml_in_opvragen})
            Return CType(results(0),cOREH_XMLOutOpvragen)
        End Function
        
        Public Overloads Sub OpvragenAsync(ByVal xml_in_opvragen As cOREH_XMLInOpvragen)
            Me.OpvragenAsync(xml_in_opvragen, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-callback pattern as VersturenAsync, using the Opvragen callback
        ''' field and event.
        ''' </summary>
        Public Overloads Sub OpvragenAsync(ByVal xml_in_opvragen As cOREH_XMLInOpvragen, ByVal userState As Object)
            If (Me.OpvragenOperationCompleted Is Nothing) Then
                Me.OpvragenOperationCompleted = AddressOf Me.OnOpvragenOperationCompleted
            End If
            Me.InvokeAsync("Opvragen", New Object() {xml_in_opvragen}, Me.OpvragenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises OpvragenCompleted only when at least one handler is attached.
        ''' </summary>
        Private Sub OnOpvragenOperationCompleted(ByVal arg As Object)
            If (Not (Me.OpvragenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpvragenCompleted(Me, New OpvragenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the versturenv2 action and the V2 message types. Its return element is named
        ''' xml_out_versturen, the same as Versturen's, so only the enclosing response element
        ''' distinguishes the two replies.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/oreh/versturenv2", RequestElementName:="versturenv2", RequestNamespace:="http://www.xmlMode.net/oreh/", ResponseElementName:="versturenv2Response", ResponseNamespace:="http://www.xmlMode.net/oreh/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VersturenV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_versturen As cOREH_XMLInVersturenV2) As <System.Xml.Serialization.XmlElementAttribute("xml_out_versturen", IsNullable:=true)> cOREH_XMLOutVersturenV2
            Dim results() As Object = Me.Invoke("VersturenV2", New Object() {xml_in_versturen})
            Return CType(results(0),cOREH_XMLOutVersturenV2)
        End Function
        
        Public Overloads Sub VersturenV2Async(ByVal xml_in_versturen As cOREH_XMLInVersturenV2)
            Me.VersturenV2Async(xml_in_versturen, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches its own callback, which is separate from the one used by VersturenAsync, so
        ''' completions of the two operations reach different events.
        ''' </summary>
        Public Overloads Sub VersturenV2Async(ByVal xml_in_versturen As cOREH_XMLInVersturenV2, ByVal userState As Object)
            If (Me.VersturenV2OperationCompleted Is Nothing) Then
                Me.VersturenV2OperationCompleted = AddressOf Me.OnVersturenV2OperationCompleted
            End If
            Me.InvokeAsync("VersturenV2", New Object() {xml_in_versturen}, Me.VersturenV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the V2 completion to VersturenV2Completed, with the same null-handler check as
        ''' the other handlers.
        ''' </summary>
        Private Sub OnVersturenV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.VersturenV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VersturenV2Completed(Me, New VersturenV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same input type as Opvragen. It differs only in action, wrapper names and
        ''' result type: cOREH_XMLOutOpvragenV2 also carries nieuwsberichten, transactie and koper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/oreh/opvragenv2", RequestElementName:="opvragenv2", RequestNamespace:="http://www.xmlMode.net/oreh/", ResponseElementName:="opvragenv2Response", ResponseNamespace:="http://www.xmlMode.net/oreh/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragen As cOREH_XMLInOpvragen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragen", IsNullable:=true)> cOREH_XMLOutOpvragenV2
            Dim results() As Object = Me.Invoke("OpvragenV2", New Object() {xml_in_opvragen})
            Return CType(results(0),cOREH_XMLOutOpvragenV2)
        End Function
        
        Public Overloads Sub OpvragenV2Async(ByVal xml_in_opvragen As cOREH_XMLInOpvragen)
            Me.OpvragenV2Async(xml_in_opvragen, Nothing)
        End Sub
        
        ''' <summary>
        ''' Works like OpvragenAsync, but the completion goes to OpvragenV2Completed through a
        ''' separate cached callback.
        ''' </summary>
        Public Overloads Sub OpvragenV2Async(ByVal xml_in_opvragen As cOREH_XMLInOpvragen, ByVal userState As Object)
            If (Me.OpvragenV2OperationCompleted Is Nothing) Then
                Me.OpvragenV2OperationCompleted = AddressOf Me.OnOpvragenV2OperationCompleted
            End If
            Me.InvokeAsync("OpvragenV2", New Object() {xml_in_opvragen}, Me.OpvragenV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Copies the base completion data into OpvragenV2CompletedEventArgs when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnOpvragenV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.OpvragenV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpvragenV2Completed(Me, New OpvragenV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other operations, the parameter has no XmlElement attribute, so it is written
        ''' as element xml_in without the nullable marking. The return element reuses the name
        ''' xml_out_opvragen.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/oreh/updatetransactiemetwokstatus", RequestElementName:="updatetransactiemetwokstatus", RequestNamespace:="http://www.xmlMode.net/oreh/", ResponseElementName:="updatetransactiemetwokstatusResponse", ResponseNamespace:="http://www.xmlMode.net/oreh/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateTransactieMetWOKStatus(ByVal xml_in As cTransactieInputBijWOKStatus) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragen", IsNullable:=true)> cTransactieOuputBijWOKStatus
            Dim results() As Object = Me.Invoke("UpdateTransactieMetWOKStatus", New Object() {xml_in})
            Return CType(results(0),cTransactieOuputBijWOKStatus)
        End Function
        
        Public Overloads Sub UpdateTransactieMetWOKStatusAsync(ByVal xml_in As cTransactieInputBijWOKStatus)
            Me.UpdateTransactieMetWOKStatusAsync(xml_in, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other Async overloads, with its own cached callback for this
        ''' operation.
        ''' </summary>
        Public Overloads Sub UpdateTransactieMetWOKStatusAsync(ByVal xml_in As cTransactieInputBijWOKStatus, ByVal userState As Object)
            If (Me.UpdateTransactieMetWOKStatusOperationCompleted Is Nothing) Then
                Me.UpdateTransactieMetWOKStatusOperationCompleted = AddressOf Me.OnUpdateTransactieMetWOKStatusOperationCompleted
            End If
            Me.InvokeAsync("UpdateTransactieMetWOKStatus", New Object() {xml_in}, Me.UpdateTransactieMetWOKStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises UpdateTransactieMetWOKStatusCompleted with the results, error, cancel flag and
        ''' userState of the finished call.
        ''' </summary>
        Private Sub OnUpdateTransactieMetWOKStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateTransactieMetWOKStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateTransactieMetWOKStatusCompleted(Me, New UpdateTransactieMetWOKStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes the userState to the base class, which cancels the pending async call that was
        ''' started with that same state object. Callers that want to cancel individual calls should
        ''' therefore give each call its own state object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Reports whether an address is a local server on a non-privileged port. Both the
        ''' constructor and the Url setter use it to decide on automatic credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL, or the String.Empty instance, counts as not local and is never
            ' parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri throws UriFormatException for a relative or malformed string. Such an
            ' address therefore raises an exception here instead of returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Worked cases: localhost on port 8080 returns True. A localhost URL without a port
            ' uses the scheme default (80 for http), so it returns False. An IP-address host
            ' returns False on any port, because only the name localhost matches, compared
            ' case-insensitively.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request body for Versturen. XmlSerializer writes client, voertuig and koper as child
    ''' elements in the service namespace, in declaration order. A property left Nothing produces no
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cOREH_XMLInVersturen
        
        Private clientField As cClient
        
        Private voertuigField As cVoertuigInput
        
        Private koperField As cKoper
        
        ''' <summary>
        ''' The same cClient type appears in the requests and in the responses of this client.
        ''' </summary>
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
        Public Property voertuig() As cVoertuigInput
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property koper() As cKoper
            Get
                Return Me.koperField
            End Get
            Set
                Me.koperField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Groups authenticatie, sessie and referentie. It is part of the Versturen request, the
    ''' WOK-status input and output, and the OpvragenV2 result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cClient
        
        Private authenticatieField As cAuthenticatie
        
        Private sessieField As cSessie
        
        Private referentieField As cClientReferentie
        
        Public Property authenticatie() As cAuthenticatie
            Get
                Return Me.authenticatieField
            End Get
            Set
                Me.authenticatieField = value
            End Set
        End Property
        
        Public Property sessie() As cSessie
            Get
                Return Me.sessieField
            End Get
            Set
                Me.sessieField = value
            End Set
        End Property
        
        Public Property referentie() As cClientReferentie
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the two credential parts, reseller and eindgebruiker. Either may be Nothing, in which
    ''' case it is left out of the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cAuthenticatie
        
        Private resellerField As cReseller
        
        Private eindgebruikerField As cEindgebruiker
        
        Public Property reseller() As cReseller
            Get
                Return Me.resellerField
            End Get
            Set
                Me.resellerField = value
            End Set
        End Property
        
        Public Property eindgebruiker() As cEindgebruiker
            Get
                Return Me.eindgebruikerField
            End Get
            Set
                Me.eindgebruikerField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three string values sent as element text in each request that includes a reseller. The class
    ''' performs no checks, so values reach the service exactly as assigned, and Nothing values are
    ''' omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cReseller
        
        Private klantnummerField As String
        
        Private inlognaamField As String
        
        Private wachtwoordField As String
        
        Public Property klantnummer() As String
            Get
                Return Me.klantnummerField
            End Get
            Set
                Me.klantnummerField = value
            End Set
        End Property
        
        Public Property inlognaam() As String
            Get
                Return Me.inlognaamField
            End Get
            Set
                Me.inlognaamField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and serialized as a plain string, with the same handling as the other two fields.
        ''' </summary>
        Public Property wachtwoord() As String
            Get
                Return Me.wachtwoordField
            End Get
            Set
                Me.wachtwoordField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of UpdateTransactieMetWOKStatus, combining the client block, a login result and a
    ''' single Boolean outcome.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cTransactieOuputBijWOKStatus
        
        Private clientField As cClient
        
        Private loginresultField As cLoginResult
        
        ''' <summary>
        ''' Being a value type, this is always written. When a response lacks the element it reads
        ''' as False, so False alone does not show whether the element was sent.
        ''' </summary>
        Private resultaatField As Boolean
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
        Public Property loginresult() As cLoginResult
            Get
                Return Me.loginresultField
            End Get
            Set
                Me.loginresultField = value
            End Set
        End Property
        
        Public Property resultaat() As Boolean
            Get
                Return Me.resultaatField
            End Get
            Set
                Me.resultaatField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs a numeric code with a melding text. The code values are not interpreted anywhere in
    ''' this code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cLoginResult
        
        ''' <summary>
        ''' Short is 16 bits. A response value outside -32768 to 32767, or one containing a
        ''' fraction, makes deserialization of the whole response fail.
        ''' </summary>
        Private codeField As Short
        
        Private meldingField As String
        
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
    
    ''' <summary>
    ''' Input of UpdateTransactieMetWOKStatus. The client block plus referentieidhen,
    ''' datumtijdregistratierdw and transactiecoderdw travel in the xml_in element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cTransactieInputBijWOKStatus
        
        Private clientField As cClient
        
        Private referentieidhenField As String
        
        ''' <summary>
        ''' A Date is always serialized, even when never assigned, in which case DateTime.MinValue
        ''' is sent. Its Kind decides the form: Utc values get a Z suffix, Local values get the
        ''' machine's offset, and Unspecified values get none.
        ''' </summary>
        Private datumtijdregistratierdwField As Date
        
        Private transactiecoderdwField As String
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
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
        
        Public Property datumtijdregistratierdw() As Date
            Get
                Return Me.datumtijdregistratierdwField
            End Get
            Set
                Me.datumtijdregistratierdwField = value
            End Set
        End Property
        
        Public Property transactiecoderdw() As String
            Get
                Return Me.transactiecoderdwField
            End Get
            Set
                Me.transactiecoderdwField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of OpvragenV2. Besides the client and loginresult blocks, it carries a news list, the
    ''' vehicle data, the transaction status and koper. Any of these stays Nothing when the response
    ''' leaves it out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cOREH_XMLOutOpvragenV2
        
        Private clientField As cClient
        
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        Private voertuigField As cVoertuigOutputV2
        
        Private transactieField As cTransactieOutput
        
        Private koperField As cKoper
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
        Public Property loginresult() As cLoginResult
            Get
                Return Me.loginresultField
            End Get
            Set
                Me.loginresultField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as a nieuwsberichten wrapper holding one nieuwsbericht element per entry.
        ''' With IsNullable False, Nothing entries in the array produce no item, and a Nothing array
        ''' produces no wrapper.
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
        
        Public Property voertuig() As cVoertuigOutputV2
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property transactie() As cTransactieOutput
            Get
                Return Me.transactieField
            End Get
            Set
                Me.transactieField = value
            End Set
        End Property
        
        Public Property koper() As cKoper
            Get
                Return Me.koperField
            End Get
            Set
                Me.koperField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A single news item with two text fields, kop and bericht, each written as its own element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class CNieuwsBericht
        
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
    ''' Vehicle data in the OpvragenV2 result. The string fields stay Nothing when their elements
    ''' are missing. The numeric and Boolean fields are value types, so missing elements leave them
    ''' at 0 or False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cVoertuigOutputV2
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private duplicaatcodeField As String
        
        Private merkField As String
        
        Private chassisnummerField As String
        
        Private modeltypeField As String
        
        ''' <summary>
        ''' An Integer read from the XML must fit the 32-bit range and have no fraction, or
        ''' deserialization fails.
        ''' </summary>
        Private massaledigField As Integer
        
        ''' <summary>
        ''' XmlSerializer parses this Double with culture-invariant rules, so a value such as 1234.5
        ''' uses a point as the decimal separator regardless of the machine's regional settings.
        ''' </summary>
        Private brutobpmField As Double
        
        ''' <summary>
        ''' xs:boolean accepts true, false, 1 and 0. Any other text makes the response unreadable.
        ''' </summary>
        Private inclusiefuitvoerkentekenField As Boolean
        
        Private statuscodetellerstandField As String
        
        ''' <summary>
        ''' A missing tellerstand reads as 0, which looks the same as a reported reading of zero.
        ''' statuscodetellerstand and afstandseenheidtellerstand travel separately as strings.
        ''' </summary>
        Private tellerstandField As Integer
        
        Private afstandseenheidtellerstandField As String
        
        Private uitvoerkentekenField As String
        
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
        
        Public Property duplicaatcode() As String
            Get
                Return Me.duplicaatcodeField
            End Get
            Set
                Me.duplicaatcodeField = value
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
        
        Public Property chassisnummer() As String
            Get
                Return Me.chassisnummerField
            End Get
            Set
                Me.chassisnummerField = value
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
        
        Public Property massaledig() As Integer
            Get
                Return Me.massaledigField
            End Get
            Set
                Me.massaledigField = value
            End Set
        End Property
        
        Public Property brutobpm() As Double
            Get
                Return Me.brutobpmField
            End Get
            Set
                Me.brutobpmField = value
            End Set
        End Property
        
        Public Property inclusiefuitvoerkenteken() As Boolean
            Get
                Return Me.inclusiefuitvoerkentekenField
            End Get
            Set
                Me.inclusiefuitvoerkentekenField = value
            End Set
        End Property
        
        Public Property statuscodetellerstand() As String
            Get
                Return Me.statuscodetellerstandField
            End Get
            Set
                Me.statuscodetellerstandField = value
            End Set
        End Property
        
        Public Property tellerstand() As Integer
            Get
                Return Me.tellerstandField
            End Get
            Set
                Me.tellerstandField = value
            End Set
        End Property
        
        Public Property afstandseenheidtellerstand() As String
            Get
                Return Me.afstandseenheidtellerstandField
            End Get
            Set
                Me.afstandseenheidtellerstandField = value
            End Set
        End Property
        
        Public Property uitvoerkenteken() As String
            Get
                Return Me.uitvoerkentekenField
            End Get
            Set
                Me.uitvoerkentekenField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Transaction status inside the OpvragenV2 result. referentieidhen, datumtijdregistratierdw
    ''' and transactiecoderdw have the same names as the fields sent to
    ''' UpdateTransactieMetWOKStatus, so values read here can be copied into that input.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cTransactieOutput
        
        Private statuscodeField As String
        
        Private kortemeldingField As String
        
        Private extrameldingField As String
        
        Private referentieidhenField As String
        
        ''' <summary>
        ''' A Boolean value type that defaults to False when the response does not include it.
        ''' </summary>
        Private isteruggemeldrdwField As Boolean
        
        ''' <summary>
        ''' Both Date fields read as DateTime.MinValue when their elements are absent. Comparing
        ''' against that value is the only way to detect a missing date.
        ''' </summary>
        Private datumtijdregistratierdwField As Date
        
        Private datumtijdeerstetoelatingField As Date
        
        Private transactiecoderdwField As String
        
        ''' <summary>
        ''' statuscode, kortemelding and extramelding are plain strings. Their contents are not
        ''' parsed or checked in this code.
        ''' </summary>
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
        
        Public Property isteruggemeldrdw() As Boolean
            Get
                Return Me.isteruggemeldrdwField
            End Get
            Set
                Me.isteruggemeldrdwField = value
            End Set
        End Property
        
        Public Property datumtijdregistratierdw() As Date
            Get
                Return Me.datumtijdregistratierdwField
            End Get
            Set
                Me.datumtijdregistratierdwField = value
            End Set
        End Property
        
        Public Property datumtijdeerstetoelating() As Date
            Get
                Return Me.datumtijdeerstetoelatingField
            End Get
            Set
                Me.datumtijdeerstetoelatingField = value
            End Set
        End Property
        
        Public Property transactiecoderdw() As String
            Get
                Return Me.transactiecoderdwField
            End Get
            Set
                Me.transactiecoderdwField = value
            End Set
        End Property
    End Class
End Namespace
