' Declares a SOAP client for four remote operations, plus the classes that the XML serializer
' turns into their request and response bodies. Each operation is sent in two ways: a blocking
' call that returns the typed result, or an Async call that returns at once and later raises a
' matching Completed event. Two operations submit data, and two take an OpvragenIn query and
' return the same response types as the submitting ones. The client holds its endpoint URL and a
' credentials flag, and changing the URL can reset the credentials setting. The classes below the
' client only hold data, and their nesting mirrors the XML element tree.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.vwe.diensten.nap
    
    ''' <summary>
    ''' Proxy over SoapHttpClientProtocol; every call is a literal, wrapped SOAP document sent to
    ''' Url. The binding attribute supplies the namespace shared with the attributes on each
    ''' operation and on every data class, so all of them must agree when the service contract
    ''' changes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsNAPSoap", [Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class wsNAP
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Per-operation completion delegates, created on first use by the matching Async overload
        ''' and reused for every later call of that operation on this instance.
        ''' </summary>
        Private OpvoerenKMstandOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AanvragenPasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpvragenOpvoerenKMstandOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpvragenAanvragenPasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once UseDefaultCredentials has been chosen by the caller. It stays False only when
        ''' the constructor turned default credentials on for a local endpoint, and that False value
        ''' is what allows the Url setter to turn them off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Takes the endpoint from application settings. For a localhost endpoint on a port of 1024
        ''' or higher, it switches on the current user's default credentials and marks that choice
        ''' as implicit; for any other endpoint it marks the credentials as explicitly chosen, so a
        ''' later Url change leaves them alone.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter below rather than MyBase.Url, so the
            ' local-to-remote credential rule already applies here, judged against whatever base
            ' URL exists at this point.
            Me.Url = My.MySettings.Default.torvoDex_nl_vwe_acceptatie_xmlmode_easy_wsNAP
            ' The order of the next two lines matters: the shadowed UseDefaultCredentials setter
            ' always sets the flag to True, so the flag must be reset to False afterwards to
            ' record the choice as implicit.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving away from a local endpoint also drops credentials
        ''' the caller never asked for.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller made an explicit choice.
        ''' Setting it to either True or False pins it against the Url setter's reset.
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
        ''' One event per operation, each raised only for calls made through that operation's Async
        ''' overloads; blocking calls never raise them.
        ''' </summary>
        Public Event OpvoerenKMstandCompleted As OpvoerenKMstandCompletedEventHandler
        
        Public Event AanvragenPasCompleted As AanvragenPasCompletedEventHandler
        
        Public Event OpvragenOpvoerenKMstandCompleted As OpvragenOpvoerenKMstandCompletedEventHandler
        
        Public Event OpvragenAanvragenPasCompleted As OpvragenAanvragenPasCompletedEventHandler
        
        ''' <summary>
        ''' Send the request as element opvoerenkmstand in the service namespace, under the named
        ''' SOAP action. Because the parameter is marked nullable, a Nothing input is sent as a nil
        ''' element rather than left out. The reply is read from
        ''' opvoerenkmstandResponse/opvoerenkmstand_out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/nap/opvoerenkmstand", RequestElementName:="opvoerenkmstand", RequestNamespace:="http://www.xmlMode.net/nap/", ResponseElementName:="opvoerenkmstandResponse", ResponseNamespace:="http://www.xmlMode.net/nap/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvoerenKMstand(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal opvoerenkmstand_in As OpvoerenKMStandIn) As <System.Xml.Serialization.XmlElementAttribute("opvoerenkmstand_out", IsNullable:=true)> OpvoerenKMStandOut
            ' Invoke blocks until the reply arrives. It serializes the argument array in order, so
            ' the single element here maps to the one wrapped parameter; SOAP faults and transport
            ' failures surface as exceptions from this call.
            Dim results() As Object = Me.Invoke("OpvoerenKMstand", New Object() {opvoerenkmstand_in})
            ' The reply carries one return value, at index 0. A nil response element yields
            ' Nothing, which CType passes through unchanged.
            Return CType(results(0),OpvoerenKMStandOut)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no user state, so such a call cannot be singled out later
        ''' through CancelAsync.
        ''' </summary>
        Public Overloads Sub OpvoerenKMstandAsync(ByVal opvoerenkmstand_in As OpvoerenKMStandIn)
            Me.OpvoerenKMstandAsync(opvoerenkmstand_in, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request without blocking. userState comes back unchanged in the Completed
        ''' event args and is the key that CancelAsync matches, so concurrent calls need distinct
        ''' state objects to be told apart.
        ''' </summary>
        Public Overloads Sub OpvoerenKMstandAsync(ByVal opvoerenkmstand_in As OpvoerenKMStandIn, ByVal userState As Object)
            ' The delegate is built only once; later calls reuse the same instance.
            If (Me.OpvoerenKMstandOperationCompleted Is Nothing) Then
                Me.OpvoerenKMstandOperationCompleted = AddressOf Me.OnOpvoerenKMstandOperationCompleted
            End If
            ' The base class runs the request in the background and then calls the completion
            ' delegate, passing InvokeCompletedEventArgs as its argument.
            Me.InvokeAsync("OpvoerenKMstand", New Object() {opvoerenkmstand_in}, Me.OpvoerenKMstandOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion from InvokeAsync and hands it on as the typed event. Results,
        ''' Error, Cancelled and UserState are passed through unchanged, so a failed or cancelled
        ''' call still raises the event, and its handler must check Error and Cancelled before
        ''' reading the result.
        ''' </summary>
        Private Sub OnOpvoerenKMstandOperationCompleted(ByVal arg As Object)
            ' OpvoerenKMstandCompletedEvent is the delegate field that Visual Basic creates behind
            ' the event. When no handler is attached the completion is dropped, and the argument
            ' is not even cast.
            If (Not (Me.OpvoerenKMstandCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs here, so this cast only
                ' fails if the delegate is reused for a different purpose.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpvoerenKMstandCompleted(Me, New OpvoerenKMstandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal shape as OpvoerenKMstand, using the aanvragenpas request element
        ''' and the aanvragenpas_out result element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/nap/aanvragenpas", RequestElementName:="aanvragenpas", RequestNamespace:="http://www.xmlMode.net/nap/", ResponseElementName:="aanvragenpasResponse", ResponseNamespace:="http://www.xmlMode.net/nap/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AanvragenPas(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal aanvragenpas_in As AanvragenPasIn) As <System.Xml.Serialization.XmlElementAttribute("aanvragenpas_out", IsNullable:=true)> AanvragenPasOut
            ' Blocks until the reply arrives, sending the single AanvragenPasIn argument as the
            ' wrapped parameter; a fault is raised as an exception.
            Dim results() As Object = Me.Invoke("AanvragenPas", New Object() {aanvragenpas_in})
            Return CType(results(0),AanvragenPasOut)
        End Function
        
        Public Overloads Sub AanvragenPasAsync(ByVal aanvragenpas_in As AanvragenPasIn)
            Me.AanvragenPasAsync(aanvragenpas_in, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same pattern as OpvoerenKMstandAsync: a lazily built delegate, a background
        ''' invoke and a completion raised through OnAanvragenPasOperationCompleted.
        ''' </summary>
        Public Overloads Sub AanvragenPasAsync(ByVal aanvragenpas_in As AanvragenPasIn, ByVal userState As Object)
            If (Me.AanvragenPasOperationCompleted Is Nothing) Then
                Me.AanvragenPasOperationCompleted = AddressOf Me.OnAanvragenPasOperationCompleted
            End If
            Me.InvokeAsync("AanvragenPas", New Object() {aanvragenpas_in}, Me.AanvragenPasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises AanvragenPasCompleted only when at least one handler is attached, passing on the
        ''' error, cancel flag and user state alongside the results.
        ''' </summary>
        Private Sub OnAanvragenPasOperationCompleted(ByVal arg As Object)
            If (Not (Me.AanvragenPasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AanvragenPasCompleted(Me, New AanvragenPasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an OpvragenIn query but declares the same result element name and type as
        ''' OpvoerenKMstand, so callers can handle the replies of both operations with the same
        ''' code.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/nap/opvragenopvoerenkmstand", RequestElementName:="opvragenopvoerenkmstand", RequestNamespace:="http://www.xmlMode.net/nap/", ResponseElementName:="opvragenopvoerenkmstandResponse", ResponseNamespace:="http://www.xmlMode.net/nap/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenOpvoerenKMstand(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal opvragen_in As OpvragenIn) As <System.Xml.Serialization.XmlElementAttribute("opvoerenkmstand_out", IsNullable:=true)> OpvoerenKMStandOut
            ' The operation name passed to Invoke must match this method's name, because the base
            ' class uses it to find the SOAP attributes above.
            Dim results() As Object = Me.Invoke("OpvragenOpvoerenKMstand", New Object() {opvragen_in})
            Return CType(results(0),OpvoerenKMStandOut)
        End Function
        
        Public Overloads Sub OpvragenOpvoerenKMstandAsync(ByVal opvragen_in As OpvragenIn)
            Me.OpvragenOpvoerenKMstandAsync(opvragen_in, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same async pattern as the other operations, with its own completion delegate and event.
        ''' </summary>
        Public Overloads Sub OpvragenOpvoerenKMstandAsync(ByVal opvragen_in As OpvragenIn, ByVal userState As Object)
            If (Me.OpvragenOpvoerenKMstandOperationCompleted Is Nothing) Then
                Me.OpvragenOpvoerenKMstandOperationCompleted = AddressOf Me.OnOpvragenOpvoerenKMstandOperationCompleted
            End If
            Me.InvokeAsync("OpvragenOpvoerenKMstand", New Object() {opvragen_in}, Me.OpvragenOpvoerenKMstandOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the completion as OpvragenOpvoerenKMstandCompleted; this event is kept separate
        ''' from OpvoerenKMstandCompleted even though both return the same result type.
        ''' </summary>
        Private Sub OnOpvragenOpvoerenKMstandOperationCompleted(ByVal arg As Object)
            If (Not (Me.OpvragenOpvoerenKMstandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpvragenOpvoerenKMstandCompleted(Me, New OpvragenOpvoerenKMstandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Query counterpart of AanvragenPas: it sends the shared OpvragenIn shape and reads back
        ''' an AanvragenPasOut from the aanvragenpas_out element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/nap/opvragenaanvragenpas", RequestElementName:="opvragenaanvragenpas", RequestNamespace:="http://www.xmlMode.net/nap/", ResponseElementName:="opvragenaanvragenpasResponse", ResponseNamespace:="http://www.xmlMode.net/nap/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenAanvragenPas(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal opvragen_in As OpvragenIn) As <System.Xml.Serialization.XmlElementAttribute("aanvragenpas_out", IsNullable:=true)> AanvragenPasOut
            ' Blocks until the reply arrives and casts the single returned value; a nil result
            ' gives Nothing.
            Dim results() As Object = Me.Invoke("OpvragenAanvragenPas", New Object() {opvragen_in})
            Return CType(results(0),AanvragenPasOut)
        End Function
        
        Public Overloads Sub OpvragenAanvragenPasAsync(ByVal opvragen_in As OpvragenIn)
            Me.OpvragenAanvragenPasAsync(opvragen_in, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same async pattern, using its own delegate field, so completions of this operation never
        ''' reach the handlers of the other operations.
        ''' </summary>
        Public Overloads Sub OpvragenAanvragenPasAsync(ByVal opvragen_in As OpvragenIn, ByVal userState As Object)
            If (Me.OpvragenAanvragenPasOperationCompleted Is Nothing) Then
                Me.OpvragenAanvragenPasOperationCompleted = AddressOf Me.OnOpvragenAanvragenPasOperationCompleted
            End If
            Me.InvokeAsync("OpvragenAanvragenPas", New Object() {opvragen_in}, Me.OpvragenAanvragenPasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises OpvragenAanvragenPasCompleted with the wrapped completion data, and only when a
        ''' handler is attached.
        ''' </summary>
        Private Sub OnOpvragenAanvragenPasOperationCompleted(ByVal arg As Object)
            If (Not (Me.OpvragenAanvragenPasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpvragenAanvragenPasCompleted(Me, New OpvragenAanvragenPasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call started with the same userState; the operation's
        ''' Completed event then reports Cancelled. Calls started with the overloads that pass no
        ''' user state cannot be targeted this way.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing is treated as not local, which matters during construction, before any base
            ' URL exists.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that is not an absolute URI makes the Uri constructor throw, and that
            ' exception propagates out of the constructor or out of the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' When the URL gives no explicit port, Uri.Port returns the scheme's default port (80
            ' or 443), so such URLs fail the 1024 test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request body for OpvoerenKMstand. The serializer writes client, voertuig and nap as child
    ''' elements in the order they are declared, and leaves out any property that is Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class OpvoerenKMStandIn
        
        ''' <summary>
        ''' A reference typed field like this one is omitted from the XML when it is Nothing,
        ''' because no element here is marked nullable.
        ''' </summary>
        Private clientField As cClient
        
        Private voertuigField As VoertuigIn
        
        Private napField As NAPOpvoerenKMstandIn
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
        Public Property voertuig() As VoertuigIn
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property nap() As NAPOpvoerenKMstandIn
            Get
                Return Me.napField
            End Get
            Set
                Me.napField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Client identity block. The same type appears in every request and in both response types, so
    ''' a reply can carry the client data back to the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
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
    ''' Groups the reseller credentials with the end-user identity; either part is omitted from the
    ''' XML when it is Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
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
    ''' Holds the reseller login as three strings. A property left as Nothing produces no element at
    ''' all, rather than an empty one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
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
    ''' Query selector inside OpvragenIn. Its referentieidhen field has the same name as the one
    ''' returned in cTransactieOutput, and kenteken sits alongside it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class cTransOpvraging
        
        Private referentieidhenField As String
        
        Private kentekenField As String
        
        Public Property referentieidhen() As String
            Get
                Return Me.referentieidhenField
            End Get
            Set
                Me.referentieidhenField = value
            End Set
        End Property
        
        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request body shared by both query operations, OpvragenOpvoerenKMstand and
    ''' OpvragenAanvragenPas: the client block plus a cTransOpvraging selector.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class OpvragenIn
        
        Private clientField As cClient
        
        Private transactieopvragingField As cTransOpvraging
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
        Public Property transactieopvraging() As cTransOpvraging
            Get
                Return Me.transactieopvragingField
            End Get
            Set
                Me.transactieopvragingField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response of AanvragenPas and OpvragenAanvragenPas. Its voertuig and nap members reuse the
    ''' request types VoertuigInPas and NAPAanvragenPasIn, so the reply has the same shape as the
    ''' data that was submitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class AanvragenPasOut
        
        Private clientField As cClient
        
        Private loginresultField As cLoginResult
        
        ''' <summary>
        ''' Serialized as a wrapper element that holds one nieuwsbericht element per array entry;
        ''' see the attribute on the property.
        ''' </summary>
        Private nieuwsberichtenField() As CNieuwsBericht
        
        Private voertuigField As VoertuigInPas
        
        Private napField As NAPAanvragenPasIn
        
        Private transactieField As cTransactieOutput
        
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
        ''' IsNullable False means no nil element is written for a Nothing entry in the array. When
        ''' the whole array is Nothing, the wrapper element is left out.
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
        
        Public Property voertuig() As VoertuigInPas
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property nap() As NAPAanvragenPasIn
            Get
                Return Me.napField
            End Get
            Set
                Me.napField = value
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
    End Class
    
    ''' <summary>
    ''' Login outcome returned with every response. code is a Short, so the serializer accepts only
    ''' values from -32768 to 32767 and rejects anything outside that range.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class cLoginResult
        
        ''' <summary>
        ''' A value type with no matching Specified flag, so it is always written and reads as 0
        ''' when the element is absent.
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
    ''' One news item, a kop and a bericht string, used as an array entry in both response types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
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
    ''' Vehicle block for the pas operations, used both in AanvragenPasIn and in AanvragenPasOut.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class VoertuigInPas
        
        Private kentekenField As String
        
        ''' <summary>
        ''' Always serialized. An unset value is sent as 0, because the serializer cannot tell 0
        ''' apart from a value that was never given.
        ''' </summary>
        Private kilometerstandField As Integer
        
        Private meldcodeField As String
        
        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        Public Property kilometerstand() As Integer
            Get
                Return Me.kilometerstandField
            End Get
            Set
                Me.kilometerstandField = value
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
    ''' Pas-specific data, sent in AanvragenPasIn and returned in AanvragenPasOut; autobovaggarantie
    ''' is omitted when it is Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class NAPAanvragenPasIn
        
        Private wachtwoordField As String
        
        Private naamtavField As String
        
        Private autobovaggarantieField As NAPAutoBovagGarantie
        
        Public Property wachtwoord() As String
            Get
                Return Me.wachtwoordField
            End Get
            Set
                Me.wachtwoordField = value
            End Set
        End Property
        
        Public Property naamtav() As String
            Get
                Return Me.naamtavField
            End Get
            Set
                Me.naamtavField = value
            End Set
        End Property
        
        Public Property autobovaggarantie() As NAPAutoBovagGarantie
            Get
                Return Me.autobovaggarantieField
            End Get
            Set
                Me.autobovaggarantieField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Two month counts and a code. Both Integer fields are always written, so unset counts go out
    ''' as 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class NAPAutoBovagGarantie
        
        ''' <summary>
        ''' Integer, so the value must fit in 32 bits; unset means 0.
        ''' </summary>
        Private maandengarantiestandaardField As Integer
        
        Private maandengarantieaanvullendField As Integer
        
        Private merkcodebovagField As String
        
        Public Property maandengarantiestandaard() As Integer
            Get
                Return Me.maandengarantiestandaardField
            End Get
            Set
                Me.maandengarantiestandaardField = value
            End Set
        End Property
        
        Public Property maandengarantieaanvullend() As Integer
            Get
                Return Me.maandengarantieaanvullendField
            End Get
            Set
                Me.maandengarantieaanvullendField = value
            End Set
        End Property
        
        Public Property merkcodebovag() As String
            Get
                Return Me.merkcodebovagField
            End Get
            Set
                Me.merkcodebovagField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Transaction outcome present in both response types. All of its string fields are optional in
    ''' the XML, so each may come back as Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class cTransactieOutput
        
        Private statuscodeField As String
        
        Private kortemeldingField As String
        
        Private extrameldingField As String
        
        Private referentieidhenField As String
        
        ''' <summary>
        ''' Date is a value type and is always serialized, as xs:dateTime. If the element is absent,
        ''' the property keeps Date's default value, which differs from a real registration time.
        ''' </summary>
        Private datumtijdregistratienapField As Date
        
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
        
        Public Property datumtijdregistratienap() As Date
            Get
                Return Me.datumtijdregistratienapField
            End Get
            Set
                Me.datumtijdregistratienapField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request body for AanvragenPas. It has the same three-part layout as OpvoerenKMStandIn, but
    ''' with the pas-specific vehicle and nap types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class AanvragenPasIn
        
        Private clientField As cClient
        
        Private voertuigField As VoertuigInPas
        
        Private napField As NAPAanvragenPasIn
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
        Public Property voertuig() As VoertuigInPas
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property nap() As NAPAanvragenPasIn
            Get
                Return Me.napField
            End Get
            Set
                Me.napField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of kilometerhistorie. All three fields are value types, so every entry always
    ''' carries a count, a date and a flag, whether or not they were set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class NAPKMstand
        
        Private kmstandField As Integer
        
        ''' <summary>
        ''' Written as xs:dateTime; an unset value sends Date's default rather than leaving the
        ''' element out.
        ''' </summary>
        Private datumField As Date
        
        Private vervangentellerField As Boolean
        
        Public Property kmstand() As Integer
            Get
                Return Me.kmstandField
            End Get
            Set
                Me.kmstandField = value
            End Set
        End Property
        
        Public Property datum() As Date
            Get
                Return Me.datumField
            End Get
            Set
                Me.datumField = value
            End Set
        End Property
        
        Public Property vervangenteller() As Boolean
            Get
                Return Me.vervangentellerField
            End Get
            Set
                Me.vervangentellerField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' nap block of OpvoerenKMStandOut: two Boolean flags, a count and the list of earlier entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class NAPAntwoordOpvoerenKMstand
        
        Private trendbreukopgetredenField As Boolean
        
        Private trendbreukaanwezigField As Boolean
        
        ''' <summary>
        ''' This count is a separate field from kilometerhistorie, and nothing here keeps it equal
        ''' to the array's length, so code that loops over the entries should use the array itself.
        ''' </summary>
        Private aantalkilometerstandenField As Short
        
        Private kilometerhistorieField() As NAPKMstand
        
        Public Property trendbreukopgetreden() As Boolean
            Get
                Return Me.trendbreukopgetredenField
            End Get
            Set
                Me.trendbreukopgetredenField = value
            End Set
        End Property
        
        Public Property trendbreukaanwezig() As Boolean
            Get
                Return Me.trendbreukaanwezigField
            End Get
            Set
                Me.trendbreukaanwezigField = value
            End Set
        End Property
        
        Public Property aantalkilometerstanden() As Short
            Get
                Return Me.aantalkilometerstandenField
            End Get
            Set
                Me.aantalkilometerstandenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each NAPKMstand entry is written as an opvoering element inside the kilometerhistorie
        ''' wrapper; a Nothing array omits the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("opvoering")>  _
        Public Property kilometerhistorie() As NAPKMstand()
            Get
                Return Me.kilometerhistorieField
            End Get
            Set
                Me.kilometerhistorieField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Vehicle data returned by the kilometer-stand operations. Its numeric and date members are
    ''' always present in the XML, so values that are missing read as 0 or as Date's default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class VoertuigOut
        
        Private kentekenField As String
        
        Private merkField As String
        
        Private modeltypeField As String
        
        ''' <summary>
        ''' Integer, so the value must fit in 32 bits; this is separate from the kmstand values
        ''' inside NAPKMstand entries.
        ''' </summary>
        Private kmstandField As Integer
        
        Private bouwjaarField As Integer
        
        Private datumdeel1Field As Date
        
        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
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
        
        Public Property modeltype() As String
            Get
                Return Me.modeltypeField
            End Get
            Set
                Me.modeltypeField = value
            End Set
        End Property
        
        Public Property kmstand() As Integer
            Get
                Return Me.kmstandField
            End Get
            Set
                Me.kmstandField = value
            End Set
        End Property
        
        Public Property bouwjaar() As Integer
            Get
                Return Me.bouwjaarField
            End Get
            Set
                Me.bouwjaarField = value
            End Set
        End Property
        
        Public Property datumdeel1() As Date
            Get
                Return Me.datumdeel1Field
            End Get
            Set
                Me.datumdeel1Field = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response of OpvoerenKMstand and OpvragenOpvoerenKMstand. Apart from voertuig and nap it has
    ''' the same layout as AanvragenPasOut, so code that reads loginresult, nieuwsberichten or
    ''' transactie works the same way on both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class OpvoerenKMStandOut
        
        Private clientField As cClient
        
        Private loginresultField As cLoginResult
        
        ''' <summary>
        ''' Backing array for nieuwsberichten; when the reply contains no wrapper element it remains
        ''' Nothing, not an empty array.
        ''' </summary>
        Private nieuwsberichtenField() As CNieuwsBericht
        
        Private voertuigField As VoertuigOut
        
        Private napField As NAPAntwoordOpvoerenKMstand
        
        Private transactieField As cTransactieOutput
        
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
            End Set
        End Property
        
        Public Property voertuig() As VoertuigOut
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property nap() As NAPAntwoordOpvoerenKMstand
            Get
                Return Me.napField
            End Get
            Set
                Me.napField = value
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
    End Class
    
End Namespace
